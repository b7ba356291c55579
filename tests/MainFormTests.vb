''' <summary>Start, patient lookup, stays, diagnoses and day counts on the main window.</summary>
Public Class MainFormTests

    ''' <summary>
    ''' Before any search, the stay grid shows its eight headers in this order and the two other
    ''' grids have six columns each. The doctors appear in list order and the issue date is today. A
    ''' slot start date that holds no value reads as empty text.
    ''' </summary>
    Public Shared Sub Start_Shows_Grids_Doctors_And_Today()
        Equal("病棟|初回|初歴|入院科|入院日|退院日|日数|備考", String.Join("|", Main_Form.dgvData.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
        Equal(6, Main_Form.dgvData2.Columns.Count)
        Equal(6, Main_Form.dgvData3.Columns.Count)
        Equal("山田 一郎|佐藤 花子", String.Join("|", Main_Form.cmbDoctor.Items.Cast(Of String)))
        Equal(Date.Today, Main_Form.txtHakkouDay.Value)
        Equal("", Main_Form.txtSDay1.Text)
    End Sub

    Public Shared Sub Number_Search_Fills_Patient_History_Diagnoses_And_First_Stay()
        Search_Patient("12345")

        Equal("12345|山田 太郎|ヤマダ タロウ|S50.04.01|男|03-1234-5678", String.Join("|", {Main_Form.lbCode.Text, Main_Form.lbName.Text, Main_Form.lbKana.Text, Main_Form.lbBirth.Text, Main_Form.lbSex.Text, Main_Form.lbTel.Text}))
        ' the superseded edit (rrkedanum 2) is left out; an open stay has no day count
        Equal("2026/12/05|2025/04/20|", String.Join("|", Column(Main_Form.dgvData, 5)))
        ' Row 0 is the newest stay. Counting both ends, 7 October days from the 25th, 30 in
        ' November and 5 in December give its 42.
        Equal("01-一般病棟|継続|01内科|42", String.Join("|", {0, 1, 3, 6}.Select(Function(c) Main_Form.dgvData.Rows(0).Cells(c).Value)))
        Equal("", Convert.ToString(Main_Form.dgvData.Rows(2).Cells(6).Value))
        Equal("高血圧症|肺炎|２型糖尿病", String.Join("|", Column(Main_Form.dgvData2, 2)))
        Equal("内科|主|肺炎|R08.10.25|治ゆ|R08.12.05", String.Join("|", Enumerable.Range(0, 6).Select(Function(c) Main_Form.dgvData2.Rows(1).Cells(c).Value)))
        ' first and last months sum their day flags; middle months show their count
        Equal("7|15|15|5", String.Join("|", Column(Main_Form.dgvData3, 3)))
        ' The four summary rows split November at the 15th and 16th, where the stay changes ward.
        ' Their 7+15+15+5 days add up to the stay's 42.
        Equal("25-31|1-15|16-30|1-5", String.Join("|", Main_Form.dgvData3.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(4).Value & "-" & r.Cells(5).Value)))
    End Sub

    Public Shared Sub Number_Search_Empty_And_Unknown_Give_Messages()
        ' A successful search comes first, so the blank labels show that each failed search clears
        ' what an earlier one filled. This holds for an empty number and for an unknown one.
        Search_Patient("12345")
        Search_Patient("")
        Equal("患者番号を指定して下さい。", Dialogs.Messages.Last)
        Equal("", Main_Form.lbName.Text)

        Search_Patient("99999")
        Equal("患者未登録です。", Dialogs.Messages.Last)
        Equal("", Main_Form.lbCode.Text)
    End Sub

    Public Shared Sub Name_Search_Pick_Shows_Patient()
        ' The answer runs inside the name-search dialog: it searches by kana, then takes the first
        ' row and picks it. After that the main window must hold 23456 and that patient's details.
        Dialogs.Answer(Of frmPatientSearchORCA)(Sub(frm)
                           frm.txtSName.Text = "スズキ"
                           frm.cmdSearch.PerformClick()
                           frm.dgvData.CurrentCell = frm.dgvData.Rows(0).Cells(0)
                           frm.cmdSelect.PerformClick()
                       End Sub)
        Main_Form.cmdSearchName.PerformClick()

        Equal("23456", Main_Form.txtSCode.Text)
        Equal("鈴木 花子|女|S63.05.12", Main_Form.lbName.Text & "|" & Main_Form.lbSex.Text & "|" & Main_Form.lbBirth.Text)
        Equal("2026/11/01", Main_Form.dgvData.Rows(0).Cells(4).Value)
    End Sub

    Public Shared Sub Name_Search_Empty_NoMatch_And_Close_Without_Pick()
        ' Starts at -1 so that a dialog which never reached the count cannot pass as zero rows.
        Dim intRows As Integer = -1
        Search_Patient("12345")
        Dialogs.Answer(Of frmPatientSearchORCA)(Sub(frm)
                           frm.cmdSearch.PerformClick()
                           frm.txtSName.Text = "存在しない"
                           frm.cmdSearch.PerformClick()
                           intRows = frm.dgvData.Rows.Count
                           frm.cmdClose.PerformClick()
                       End Sub)
        Main_Form.cmdSearchName.PerformClick()

        ' All messages joined must equal the single prompt from the empty search. So the no-match
        ' search adds none, and closing without a pick keeps 12345.
        Equal("氏名またはカナを指定して下さい。", String.Join("|", Dialogs.Messages))
        Equal(0, intRows)
        Equal("12345", Main_Form.lbCode.Text)
    End Sub

    Public Shared Sub Click_Stay_Shows_Its_Summary_Or_Message()
        Search_Patient("12345")
        ' Row 1 is the 2025 stay, whose summary has one row of 20 days.
        Click_Cell(Main_Form.dgvData, 1)
        ' the fee code's older name is out of its validity period
        Equal("一般病棟入院基本料（急性期一般入院料１）|2025/04|20", String.Join("|", {0, 1, 3}.Select(Function(c) Main_Form.dgvData3.Rows(0).Cells(c).Value)))
        Equal(1, Main_Form.dgvData3.Rows.Count)

        ' Row 2 is the open stay, which has no discharge and gives a message instead of a summary.
        Click_Cell(Main_Form.dgvData, 2)
        Equal("退院データではありません。", Dialogs.Messages.Last)
    End Sub

    Public Shared Sub Select_Stay_Fills_Dates_And_Merged_Slots()
        Search_Patient("12345")
        ' Four summary rows over two wards merge into two slots. They give 7+15 = 22 days up to
        ' 11/15 and 15+5 = 20 days from 11/16, leaving slot 3 blank.
        Main_Form.cmdSelectNyuin.PerformClick()

        Equal(#10/25/2026#, Main_Form.txtNyuinDay.Value)
        Equal(#12/5/2026#, Main_Form.txtTaiinDay.Value)
        Equal("一般病棟入院基本料（急性期一般入院料１）|22|2026/10/25|2026/11/15", String.Join("|", {Main_Form.cmbNyuin1.Text, Main_Form.txtNisu1.Text, Main_Form.txtSDay1.Text, Main_Form.txtEDay1.Text}))
        Equal("地域包括ケア病棟入院料１|20|2026/11/16|2026/12/05", String.Join("|", {Main_Form.cmbNyuin2.Text, Main_Form.txtNisu2.Text, Main_Form.txtSDay2.Text, Main_Form.txtEDay2.Text}))
        Equal("||", String.Join("|", {Main_Form.cmbNyuin3.Text, Main_Form.txtNisu3.Text, Main_Form.txtSDay3.Text}))
        Equal("0", Main_Form.txtSantei.Text)
        Equal(#12/5/2026#, Main_Form.txtGenzaiDay.Value)

        ' a stay whose summary ends with a single row on a new ward
        Main_Form.dgvData3.Rows.RemoveAt(3)
        ' With the December row gone, the second ward has only its 16-30 row. The slot must still
        ' close on 11/30 with 15 days.
        Main_Form.cmdSelectNyuin.PerformClick()
        Equal("地域包括ケア病棟入院料１|15|2026/11/16|2026/11/30", String.Join("|", {Main_Form.cmbNyuin2.Text, Main_Form.txtNisu2.Text, Main_Form.txtSDay2.Text, Main_Form.txtEDay2.Text}))
    End Sub

    Public Shared Sub Select_Diagnosis_Appends_Names()
        Search_Patient("12345")
        ' Emptied first so the text holds only the two picks. The second pick is appended after 、
        ' rather than replacing the first.
        Main_Form.txtByomei.Text = ""
        Main_Form.TabControl1.SelectedIndex = 1
        For Each i In {1, 2}
            Main_Form.dgvData2.CurrentCell = Main_Form.dgvData2.Rows(i).Cells(0)
            Main_Form.cmdSelectByomei.PerformClick()
        Next
        Main_Form.TabControl1.SelectedIndex = 0

        Equal("肺炎、２型糖尿病", Main_Form.txtByomei.Text)
    End Sub

    Public Shared Sub Calc_Asks_Before_Overwriting_Then_Counts_Both_Ends()
        Search_Patient("12345")
        Main_Form.cmdSelectNyuin.PerformClick()
        ' Moving slot 1's end makes its count stale. Answering No keeps 22; answering Yes recounts
        ' 10/25 to 11/10 at both ends as 7+10 = 17, while slot 2 stays 20.
        Main_Form.txtEDay1.Value = #11/10/2026#

        Dialogs.Answer(Of Form)(Sub(f) f.DialogResult = DialogResult.No)
        Main_Form.cmdCalc.PerformClick()
        Equal("22", Main_Form.txtNisu1.Text)

        Dialogs.Answer(Of Form)(Sub(f) f.DialogResult = DialogResult.Yes)
        Main_Form.cmdCalc.PerformClick()
        Equal("17|20", Main_Form.txtNisu1.Text & "|" & Main_Form.txtNisu2.Text)
    End Sub

End Class

''' <summary>Run last: the menu's 終了 closes the program.</summary>
Public Class ExitTests

    Public Shared Sub Exit_Menu_Closes_Main_Window()
        Main_Form.mnuFileEnd.PerformClick()
        ' DoEvents lets a close that is queued, rather than done at once, finish before the check.
        ' A disposed window and a merely hidden one both pass.
        Application.DoEvents()
        Check(Main_Form.IsDisposed OrElse Not Main_Form.Visible, "main window still open")
    End Sub

End Class
