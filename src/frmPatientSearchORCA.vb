''' <summary>
''' ORCAの患者を氏名・カナの一部で検索し、選んだ患者の番号を strNowKanjyaCode に入れて閉じる。
''' 選ばずに閉じた時は strNowKanjyaCode は空のまま。
''' </summary>
Public Class frmPatientSearchORCA

    Private Sub frmPatientSearchORCA_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon

        ' Column 0 must stay the patient number, because cmdSelect reads Cells(0) as the chosen
        ' code.
        With dgvData
            .Columns.Add("column1", "患者番号")
            .Columns.Add("column2", "氏名")
            .Columns.Add("column3", "カナ氏名")
            .Columns.Add("column4", "生年月日")
            .Columns.Add("column5", "性別")
            .Columns(1).Width = 160
            .Columns(2).Width = 160
            .Columns(4).Width = 50
        End With
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSearch.Click
        ' The list is cleared before the empty-input check, so an empty search also leaves an
        ' empty grid.
        dgvData.Rows.Clear()

        If txtSName.Text.Trim.Length = 0 Then
            MessageBox.Show("氏名またはカナを指定して下さい。", "未入力", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The trimmed text is wrapped in % so it matches anywhere in either the name or the kana;
        ' for example, "山" becomes "%山%". A nonzero result stops here, before the reader is used.
        If Execute_QueryNpgSQL("SELECT ptnum, name, kananame, birthday, sex FROM tbl_ptnum INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid WHERE name LIKE @p0 OR kananame LIKE @p0 ORDER BY ptnum", 1, "%" & txtSName.Text.Trim & "%") <> 0 Then
            Exit Sub
        End If

        Do While NpgsqlDataRdr.Read()
            ' The birthday is shown as a Japanese-era date. A sex code of "1" shows 男, and any
            ' other value shows 女.
            dgvData.Rows.Add(NpgsqlDataRdr("ptnum").ToString.Trim, NpgsqlDataRdr("name").ToString.Trim, NpgsqlDataRdr("kananame").ToString.Trim,
                             Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim), If(NpgsqlDataRdr("sex").ToString.Trim = "1", "男", "女"))
        Loop
        NpgsqlDataRdr.Close()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelect.Click
        ' With no current row nothing is chosen, and the form stays open.
        If dgvData.CurrentRow Is Nothing Then Exit Sub

        strNowKanjyaCode = dgvData.CurrentRow.Cells(0).Value.ToString
        Me.Close()
    End Sub

    Private Sub dgvData_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvData.CellDoubleClick
        ' A header double-click has RowIndex -1 and is ignored. A double-click on a data row acts
        ' like pressing Select.
        If e.RowIndex >= 0 Then cmdSelect.PerformClick()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
