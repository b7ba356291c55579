''' <summary>Searching the recorded certificates, showing a report and the CSV export.</summary>
Public Class SearchTests

    ''' <summary>
    ''' Shared across the class so that the four certificates are printed once, whichever search
    ''' test runs first.
    ''' </summary>
    Private Shared blnReady As Boolean

    ''' <summary>Prints two certificates on each database, once.</summary>
    Private Shared Sub Ensure_Certificates()
        If blnReady Then Return
        For Each intType In {0, 1}
            ' Each database is emptied and then gets two certificates. One is for 12345 with 肺炎
            ' and 山田 一郎; the other is for 23456 with its first diagnosis row and 佐藤 花子.
            PrintTests.Clear_Recorded(intType)
            PrintTests.Load_Stay("12345", 1, "山田 一郎")
            PrintTests.Print(intType, False)
            PrintTests.Load_Stay("23456", 0, "佐藤 花子")
            PrintTests.Print(intType, False)
        Next
        blnReady = True
    End Sub

    ''' <summary>Opens 作成履歴→検索, sets the conditions, searches and returns the found patient numbers.</summary>
    Private Shared Function Found(ByVal intType As Integer, ByVal setup As Action(Of frmSearch), Optional ByVal after As Action(Of frmSearch) = Nothing) As String
        Dim strFound As String = Nothing
        Ensure_Certificates()
        ' Set before the menu opens the dialog, so the search reads that database. The numbers are
        ' sorted so row order does not matter, and strFound stays Nothing if the dialog never
        ' opened.
        intDBType = intType
        Dialogs.Answer(Of frmSearch)(Sub(frm)
                           setup(frm)
                           frm.cmdSearch.PerformClick()
                           strFound = String.Join("|", Column(frm.dgvData, 0).OrderBy(Function(s) s))
                           If after IsNot Nothing Then after(frm)
                           frm.cmdClose.PerformClick()
                       End Sub)
        Main_Form.mnuHistorySearch.PerformClick()
        Return strFound
    End Function

    Private Shared Sub Search_Each_Condition(ByVal intType As Integer)
        ' With no condition both certificates are found; each later condition narrows the result.
        Equal("12345|23456", Found(intType, Sub(f)
                                             End Sub))
        Equal("23456", Found(intType, Sub(f) f.txtSCode.Text = "23456"))
        Equal("23456", Found(intType, Sub(f) f.txtSName.Text = "鈴木"))
        ' The test expects a name to match from its start only: 鈴木 finds 鈴木 花子, but 花子 finds
        ' nothing.
        Equal("", Found(intType, Sub(f) f.txtSName.Text = "花子"))
        Equal("12345|23456", Found(intType, Sub(f)
                                                f.txtSDay1.Value = Date.Today.AddDays(-7)
                                                f.txtSDay2.Value = Date.Today
                                            End Sub))
        ' Both certificates were issued today, so a range ending yesterday finds none.
        Equal("", Found(intType, Sub(f)
                                     f.txtSDay1.Value = Date.Today.AddDays(-30)
                                     f.txtSDay2.Value = Date.Today.AddDays(-1)
                                 End Sub))
        Equal("23456", Found(intType, Sub(f) f.txtSByomei.Text = "大腿"))
        Equal("12345", Found(intType, Sub(f) f.cmbDoctor.Text = "山田 一郎"))
        ' Two conditions together keep only the rows that meet both.
        Equal("12345", Found(intType, Sub(f)
                                          f.txtSName.Text = "山田"
                                          f.txtSByomei.Text = "肺"
                                      End Sub))
    End Sub

    Public Shared Sub Search_Local_Database_By_Each_Condition()
        Search_Each_Condition(0)
    End Sub

    Public Shared Sub Search_Server_Database_By_Each_Condition()
        Search_Each_Condition(1)
    End Sub

    Public Shared Sub One_Date_Alone_Gives_Message()
        Equal("", Found(0, Sub(f) f.txtSDay1.Value = Date.Today))
        ' A lone start date gives this message and no rows.
        Equal("期間は両方指定して下さい。", Dialogs.Messages.Last)
    End Sub

    Public Shared Sub Display_Opens_Saved_Report_Through_Shell()
        Dim strFile As String = Nothing
        Found(0, Sub(f) f.txtSCode.Text = "23456", Sub(f)
                                                     ' Cell 31 of the found row holds the saved report's
                                                     ' path. Its file name must match what Shell_Opened
                                                     ' reports.
                                                     strFile = f.dgvData.Rows(0).Cells(31).Value
                                                     f.cmdDisp.PerformClick()
                                                 End Sub)
        Dim strOpened = Shell_Opened()
        Check(strFile.EndsWith(".pdf") AndAlso File.Exists(strOpened), "the report file was not opened")
        Equal(Path.GetFileName(strFile.Replace("\", "/")), Path.GetFileName(strOpened))
    End Sub

    Public Shared Sub Csv_Export_Writes_Found_Rows()
        Dim strCsv = Path.Combine(Work, "found.csv")
        Found(1, Sub(f)
                 End Sub, Sub(f)
                              ' The save dialog is answered with the CSV path. The file then holds
                              ' a header line and one line for each of the two certificates, hence
                              ' three lines.
                              Dialogs.Answer(Of Form)(Sub(d) Dialogs.Save_As(d, strCsv))
                              f.cmdOut.PerformClick()
                          End Sub)

        Equal(strCsv & "に保存しました。", Dialogs.Messages.Last)
        Dim strLines = File.ReadAllLines(strCsv)
        Check(strLines(0).StartsWith("患者番号,氏名,性,生年月日"), "CSV lacks its header")
        Equal(3, strLines.Length)
        Check(strLines.Any(Function(l) l.StartsWith("23456,鈴木 花子,女,S63.05.12,")), "CSV lacks a found row")
    End Sub

End Class
