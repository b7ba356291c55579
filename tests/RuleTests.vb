''' <summary>The rules the jobs rest on: day counts, age, and the Japanese-era date forms.</summary>
Public Class RuleTests

    Public Shared Sub Days_Count_Both_Ends_And_Age_Counts_Full_Years()
        ' Both ends count, so equal dates give 1, and the time of day is dropped: 7+30+5 = 42. Age
        ' goes up only on the birthday itself.
        Equal(1, Calc_Days(#12/5/2026#, #12/5/2026#))
        Equal(42, Calc_Days(#10/25/2026 3:00:00 PM#, #12/5/2026#))
        Equal(51, Age(#4/1/1975#, #4/1/2026#))
        Equal(50, Age(#4/1/1975#, #3/31/2026#))
    End Sub

    Public Shared Sub Era_Forms_Change_On_The_First_Day_Of_An_Era()
        ' Each pair is an era's last day followed by its first day, where the year restarts at 01.
        Equal("H31.04.30|R01.05.01|S64.01.07|H01.01.08|T15.12.24|S01.12.25", String.Join("|",
              {#4/30/2019#, #5/1/2019#, #1/7/1989#, #1/8/1989#, #12/24/1926#, #12/25/1926#}.Select(Function(d) Convert_Date_Wareki(d, 3))))
        Equal("令和8年12月16日", Convert_Date_Wareki(#12/16/2026#, 1))
        Equal("M45.07.29", Convert_ORCADate_Wareki2("19120729"))
        Equal("", Convert_ORCADate(""))
    End Sub

End Class
