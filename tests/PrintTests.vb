''' <summary>Preview, print with the PDF copy, and the row recorded on the chosen database.</summary>
Public Class PrintTests

    ''' <summary>Loads patient 12345's finished stay with 肺炎, 治癒 and a doctor, as a clerk does.</summary>
    Friend Shared Sub Load_Stay(ByVal strCode As String, ByVal intByomeiRow As Integer, ByVal strDoctor As String)
        Search_Patient(strCode)
        Main_Form.cmdSelectNyuin.PerformClick()
        ' The diagnosis is the name in column 2 of the chosen diagnosis row. The remarks are
        ' cleared so that text set by an earlier test is not printed.
        Main_Form.txtByomei.Text = Main_Form.dgvData2.Rows(intByomeiRow).Cells(2).Value
        Main_Form.optTenki1.Checked = True
        Main_Form.cmbDoctor.Text = strDoctor
        Main_Form.txtSonota.Text = ""
    End Sub

    Friend Shared Sub Print(ByVal intType As Integer, ByVal blnPreview As Boolean)
        ' The database type and the save folder are globals set before the click, so the print
        ' uses them. The preview box chooses between the preview window and printing.
        intDBType = intType
        strSaveForderName = Path.Combine(Work, "save")
        Main_Form.chkPreview.Checked = blnPreview
        Main_Form.cmdPrint.PerformClick()
    End Sub

    ''' <summary>The recorded certificates' values of one column, through the program's database modules.</summary>
    Friend Shared Function Recorded(ByVal intType As Integer, ByVal strColumn As String) As Object()
        Dim lst As New List(Of Object)
        ' Type 1 reads the server database through its reader, and any other value reads the local
        ' one. Values come in row order; callers use Single, so each test first empties the table.
        If intType = 1 Then
            DB_Open_SQL()
            Execute_Query("SELECT * FROM 退院証明データ", 1)
            Do While sqlDataRdr.Read()
                lst.Add(sqlDataRdr(strColumn))
            Loop
            DB_Close_SQL()
        Else
            DB_Open_Compact()
            Execute_Query_Compact2("SELECT * FROM 退院証明データ", 1)
            Do While SqlCeResultSet.Read()
                lst.Add(SqlCeResultSet(strColumn))
            Loop
            DB_Close_Compact()
        End If
        Return lst.ToArray
    End Function

    Friend Shared Sub Clear_Recorded(ByVal intType As Integer)
        If intType = 1 Then
            DB_Open_SQL()
            Execute_Query("DELETE FROM 退院証明データ", 0)
            DB_Close_SQL()
        Else
            DB_Open_Compact()
            Execute_Query_Compact("DELETE FROM 退院証明データ", 0)
            DB_Close_Compact()
        End If
    End Sub

    Public Shared Sub Preview_Shows_Filled_Page_And_Records_Nothing()
        Clear_Recorded(0)
        ' The save folder is removed first, so its absence afterwards shows that the preview wrote
        ' no copy.
        If Directory.Exists(Path.Combine(Work, "save")) Then Directory.Delete(Path.Combine(Work, "save"), True)
        Load_Stay("12345", 1, "山田 一郎")
        Main_Form.txtSonota.Text = "特記事項なし"
        Print(0, True)

        Dim frmView = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Text = "退院証明書")
        Dim strLines = CType(frmView.Controls(0), TextBox).Lines
        frmView.Close()
        ' patient, male circle, Showa circle and birth date parts, age, slots 1 and 2, diagnosis, outcome,
        ' the total period's day beside the remarks
        For Each strCell In {"AD1" & vbTab & "12345", "G10" & vbTab & "山田 太郎", "AB10" & vbTab & "○", "L13" & vbTab & "○",
                             "P13" & vbTab & "50", "S13" & vbTab & "4", "V13" & vbTab & "1", "V7" & vbTab & "山田 一郎",
                             "K18" & vbTab & "8", "N18" & vbTab & "10", "Q18" & vbTab & "25", "K24" & vbTab & "一般病棟入院基本料（急性期一般入院料１）",
                             "H25" & vbTab & "22", "AA28" & vbTab & "12", "AD28" & vbTab & "5", "G45" & vbTab & "肺炎", "C51" & vbTab & "○",
                             "P41" & vbTab & "5", "G55" & vbTab & "特記事項なし"}
            ' The birth date S50.04.01 fills P13, S13 and V13 with 50, 4 and 1. The admission
            ' 令和8年10月25日 fills K18, N18 and Q18. The discharge month and day go to AA28 and AD28.
            Check(strLines.Contains(strCell), "preview lacks " & strCell)
        Next
        ' The issue date is today, so only its era prefix is checked.
        Check(strLines.Any(Function(l) l.StartsWith("AD2" & vbTab & "令和")), "preview lacks the issue date")
        Check(Not strLines.Any(Function(l) l.StartsWith("K30")), "slot 3 is empty")
        Check(Not Directory.Exists(Path.Combine(Work, "save")), "preview wrote a PDF")
        Equal(0, Recorded(0, "患者番号").Length)
    End Sub

    Public Shared Sub Print_Writes_Pdf_Copy_And_Local_Row()
        Clear_Recorded(0)
        Load_Stay("12345", 1, "山田 一郎")
        Print(0, False)

        ' The copy is filed under the number padded to nine digits, inside its thousand and
        ' hundred groups: 12345 gives 000012000, 000012300 and 000012345.
        Dim strPdf = Directory.GetFiles(Path.Combine(Work, "save", "Sdata", "000012000", "000012300", "000012345"), "退院証明書-*.pdf").Single
        ' The stub's PDF output is plain text lines, which is why the page can be read back with
        ' ReadAllLines.
        Check(File.ReadAllLines(strPdf).Contains("AD1" & vbTab & "12345"), "PDF copy lacks the page")
        Equal("12345|山田 太郎|男|肺炎|治癒|山田 一郎|22|20", String.Join("|", {"患者番号", "氏名", "性別", "傷病名", "転帰", "主治医", "入院1日数", "入院2日数"}.Select(Function(c) Recorded(0, c).Single)))
        Equal(Date.Today, Recorded(0, "発行日").Single)
        Equal(#11/16/2026#, Recorded(0, "入院2自").Single)
        ' Backslashes become slashes so that Path.GetFileName splits the stored path the same way
        ' whatever the platform's separator.
        Equal(Path.GetFileName(strPdf), Path.GetFileName(Recorded(0, "ファイル名").Single.Replace("\", "/")))
        ' optional columns stay empty when their fields are
        Check(Recorded(0, "入院3種別").Single Is DBNull.Value AndAlso Recorded(0, "その他").Single Is DBNull.Value, "unfilled columns were written")
    End Sub

    Public Shared Sub Print_On_Server_Database_Keeps_Quoted_Name()
        Clear_Recorded(1)
        Load_Stay("12345", 1, "山田 一郎")
        ' A name holding a single quote must be stored and read back unchanged on the server
        ' database.
        Main_Form.lbName.Text = "山田 太郎's"
        Print(1, False)

        Equal("山田 太郎's|肺炎|22", String.Join("|", {"氏名", "傷病名", "入院1日数"}.Select(Function(c) Recorded(1, c).Single)))
        Equal(#12/5/2026#, Recorded(1, "退院日").Single)
    End Sub

End Class
