''' <summary>
''' Searches discharge-certificate records in the table 退院証明データ, shows them in dgvData, opens the
''' file stored for the selected record, and exports the grid to CSV. On Load the form creates the
''' 32 grid columns with Set_Grid and fills the doctor list. A search builds a WHERE clause from the
''' filter fields and, depending on intDBType, fills the grid through Set_Data or Set_Data2, which
''' write the same cell layout. Column 31 holds the file name that cmdDisp opens, so Set_Grid's
''' column order and the fill methods' cell indices must stay in step. The fill methods read rows
''' from the shared SqlCeResultSet or sqlDataRdr and close them once rows have been read.
''' </summary>
Public Class frmSearch

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click

        Close()

    End Sub

    ''' <summary>
    ''' Opens the file recorded for the selected row. The row comes from the current cell, which
    ''' under the full-row selection set by Set_Grid is the highlighted row.
    ''' </summary>
    Private Sub cmdDisp_Click(sender As System.Object, e As System.EventArgs) Handles cmdDisp.Click

        ' With no rows there is no current cell to read, so the handler does nothing.
        If dgvData.Rows.Count = 0 Then
            Return
        End If

        Dim intWRow As Integer
        intWRow = dgvData.CurrentCellAddress.Y

        '退院証明
        Dim strFileName As String = Convert.ToString(dgvData.Rows(intWRow).Cells(31).Value)

        ' Set_Data and Set_Data2 fill column 31 only when the record has a file name.
        ' Convert.ToString turns an unset cell (Nothing) into an empty string, so records without
        ' a file skip the open.
        If strFileName.Length > 0 Then
            ' The wait cursor covers the time Open_Shell takes and is reset afterwards.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Open_Shell(strFileName)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If


    End Sub


    ''' <summary>
    ''' Saves the whole grid as CSV after asking for a path. The timestamped suggested name, the
    ''' folder from Get_AppPath2, the file filter and the title are passed to Get_FileName.
    ''' </summary>
    Private Sub cmdOut_Click(sender As Object, e As EventArgs) Handles cmdOut.Click

        ' An empty grid produces no file and no message.
        If dgvData.Rows.Count = 0 Then
            Return
        End If

        ' HH is the 24-hour clock, so a save at 15:05:09 puts "150509" in the default name.
        Dim strFileName As String = "退院証明データ-" & Date.Now.ToString("yyyyMMdd-HHmmss") & ".csv"
        ' The filter offers CSV files and all files. The returned path replaces the suggested
        ' name, and an empty result means nothing is saved.
        strFileName = Get_FileName(strFileName, Get_AppPath2(), "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存ファイル名")

        If strFileName.Length > 0 Then

            ' DGV2CSV reports success as 0. Any other value shows a generic error message that
            ' gives no detail about the cause.
            Dim intRtn As Integer = DGV2CSV(dgvData, strFileName)
            If intRtn = 0 Then
                MessageBox.Show(strFileName & "に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Builds SELECT * FROM 退院証明データ plus a WHERE clause from the filled-in fields, then refills the
    ''' grid from the database chosen by intDBType. Empty fields add no condition, so a search with
    ''' every field empty returns the whole table.
    ''' </summary>
    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click

        Dim intRtn As Integer

        Dim strWhere As String = ""
        ' intWhere records whether strWhere already starts with WHERE. At 0 the next condition
        ' opens the clause; at 1 it is joined with AND.
        Dim intWhere As Integer = 0

        ' The period must be given as both dates or neither, and a Value equal to Nothing counts
        ' as unset. Exactly one set date stops the search with a message, which is why the
        ' issue-date step below tests only txtSDay1.
        If txtSDay1.Value = Nothing AndAlso txtSDay2.Value = Nothing Then
        Else
            If Not txtSDay1.Value = Nothing AndAlso Not txtSDay2.Value = Nothing Then
            Else
                MessageBox.Show("期間は両方指定して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        Dim strSQL As String
        ' The base query selects every column. The fill methods read columns by name, so the table
        ' must supply each name they use.
        strSQL = "SELECT * FROM 退院証明データ"

        '-----
        '--- 患者番号または患者名----------------------------------------------------------------------------
        '-----
        If txtSCode.Text.Length > 0 Then
            ' The patient number is an exact match and takes priority over the name, which is
            ' ignored whenever a number is entered. Single quotes are doubled so the text stays
            ' inside the SQL literal.
            strWhere = " WHERE 患者番号='" & txtSCode.Text.Replace("'", "''") & "'"
            intWhere = 1
        ElseIf txtSName.Text.Length > 0 Then
            ' The name is a prefix match, so input ab'c becomes 氏名 LIKE 'ab''c%'.
            strWhere = " WHERE 氏名 LIKE '" & txtSName.Text.Replace("'", "''") & "%'"
            intWhere = 1
        End If

        '-----
        '--- 発行日----------------------------------------------------------------------------
        '-----
        If Not (txtSDay1.Value = Nothing) Then
            ' Both ends of the issue-date range are inclusive, and both dates are inserted from
            ' the pickers' Text as displayed.
            If intWhere = 0 Then
                strWhere = " WHERE (発行日 >='" & txtSDay1.Text & "' AND 発行日<='" & txtSDay2.Text & "')"
                intWhere = 1
            Else
                strWhere = strWhere & " AND (発行日 >='" & txtSDay1.Text & "' AND 発行日<='" & txtSDay2.Text & "')"
            End If
        End If

        '-----
        '--- 傷病名----------------------------------------------------------------------------
        '-----
        If txtSByomei.Text.Length > 0 Then
            ' The disease name is a prefix match, built the same way as the name condition.
            If intWhere = 0 Then
                strWhere = " WHERE 傷病名 Like '" & txtSByomei.Text.Replace("'", "''") & "%'"
                intWhere = 1
            Else
                strWhere = strWhere & " AND 傷病名 Like '" & txtSByomei.Text.Replace("'", "''") & "%'"
            End If
        End If

        '-----
        '--- 主治医----------------------------------------------------------------------------
        '-----
        If cmbDoctor.Text.Length > 0 Then
            ' The doctor condition is an exact match on cmbDoctor.Text. For example, with number
            ' 123 and doctor X, strWhere becomes " WHERE 患者番号='123' AND 主治医='X'".
            If intWhere = 0 Then
                strWhere = " WHERE 主治医='" & cmbDoctor.Text.Replace("'", "''") & "'"
                intWhere = 1
            Else
                strWhere = strWhere & " AND 主治医='" & cmbDoctor.Text.Replace("'", "''") & "'"
            End If
        End If

        ' The button stays disabled while the fill runs. Set_Data and Set_Data2 call DoEvents per
        ' row, and a second click could otherwise start another search over the same grid.
        cmdSearch.Enabled = False
        ' intDBType 1 uses DB_Open_SQL, Set_Data2 and DB_Close_SQL, and any other value uses the
        ' compact path. Each open is paired with its close. The return codes are not examined
        ' here; the fill methods show their own error messages.
        If intDBType = 1 Then
            intRtn = DB_Open_SQL()
            intRtn = Set_Data2(strSQL & strWhere)
            intRtn = DB_Close_SQL()
        Else
            intRtn = DB_Open_Compact()
            intRtn = Set_Data(strSQL & strWhere)
            intRtn = DB_Close_Compact()
        End If
        cmdSearch.Enabled = True


    End Sub

    ''' <summary>
    ''' Prepares the form: icon, empty date pickers, doctor list and grid columns. No search runs
    ''' here, so the grid starts empty.
    ''' </summary>
    Private Sub frmSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The icon is taken from frmMain so this window shows the same icon as the main form.
        Me.Icon = frmMain.Icon

        ' Setting today and then Nothing leaves both pickers unset, which cmdSearch reads as no
        ' date filter.
        txtSDay1.Value = Date.Today
        txtSDay2.Value = Date.Today
        txtSDay1.Value = Nothing
        txtSDay2.Value = Nothing
        '検索用の開始終了日

        cmbDoctor.Items.Clear()
        ' The doctor names are read from index 1 up to the count, so that array is used as
        ' 1-based. A count of 0 leaves the list empty.
        If intORCADoctorCount > 0 Then
            For i = 1 To intORCADoctorCount
                cmbDoctor.Items.Add(strORCADoctorName(i))
            Next
        End If

        ' Set_Grid must run before any search, because Set_Data and Set_Data2 write cell indices 0
        ' through 31 of the columns it creates. Its return value is not acted on.
        Dim intRtn As Integer


        '''''戻り値0以外はエラー
        intRtn = Set_Grid()

    End Sub

    ''' <summary>
    ''' This fills the grid from SqlCeResultSet after running strWSQL on the compact database. It
    ''' returns 0 on success. On an exception it shows the message, leaves the grid with whatever
    ''' rows were already added and returns -1.
    ''' </summary>
    Private Function Set_Data(strWSQL As String) As Integer

        Dim intRtn As Integer

        Dim intRow As Integer = 0
        Dim i As Integer

        Dim wstrDate As String = ""

        Try
            ' Existing rows are removed one at a time from index 0. The loop bound is Rows.Count,
            ' read once at the start, so every row present then is removed. Hiding the grid avoids
            ' a repaint after each removal.
            With dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next i
                End If
                .Visible = True
            End With

            ' The result code is not checked. Rows are then read from SqlCeResultSet, which this
            ' method reads and closes but does not assign.
            intRtn = Execute_Query_Compact2(strWSQL, 1)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' A missing or empty result skips the loop and still returns 0, leaving the grid
            ' empty.
            If Not SqlCeResultSet Is Nothing AndAlso SqlCeResultSet.HasRows Then
                ' intRow starts at -1 and is raised before each Rows.Add, so it always indexes the
                ' row just added: 0 for the first record, 1 for the second.
                intRow = -1
                With dgvData
                    .Visible = False
                    Do While SqlCeResultSet.Read
                        intRow = intRow + 1
                        .Rows.Add()


                        .Rows(intRow).Cells(0).Value = SqlCeResultSet("患者番号").ToString().Trim()           '患者番号
                        .Rows(intRow).Cells(1).Value = SqlCeResultSet("氏名").ToString().Trim()           '氏名
                        .Rows(intRow).Cells(2).Value = SqlCeResultSet("性別").ToString().Trim()           '性別
                        ' Convert_Date_Wareki reformats the birth date before display, while the
                        ' other fields are shown as trimmed text.
                        wstrDate = Convert_Date_Wareki(SqlCeResultSet("生年月日").ToString().Trim(), 3)           '生年月日

                        .Rows(intRow).Cells(3).Value = wstrDate         '生年月日
                        .Rows(intRow).Cells(4).Value = SqlCeResultSet("住所").ToString().Trim()         '住所
                        .Rows(intRow).Cells(5).Value = SqlCeResultSet("電話番号").ToString().Trim()         '電話番号
                        ' Date fields become text and any 0:00:00 is removed. Trim then drops the
                        ' space that separated it, so a date followed by a midnight time shows as
                        ' the date alone.
                        .Rows(intRow).Cells(6).Value = SqlCeResultSet("発行日").ToString().Replace("0:00:00", "").Trim()         '発行日
                        .Rows(intRow).Cells(7).Value = SqlCeResultSet("入院日").ToString().Replace("0:00:00", "").Trim()         '入院日
                        .Rows(intRow).Cells(8).Value = SqlCeResultSet("退院日").ToString().Replace("0:00:00", "").Trim()         '退院日
                        .Rows(intRow).Cells(9).Value = SqlCeResultSet("入院1種別").ToString().Trim()         '入院1種別
                        .Rows(intRow).Cells(10).Value = SqlCeResultSet("入院1日数").ToString().Trim()         '入院1日数
                        .Rows(intRow).Cells(11).Value = SqlCeResultSet("入院1自").ToString().Replace("0:00:00", "").Trim()         '入院1自
                        .Rows(intRow).Cells(12).Value = SqlCeResultSet("入院1至").ToString().Replace("0:00:00", "").Trim()         '入院1至

                        ' The extra admission periods nest. Period 2 is shown only when its type
                        ' is non-empty, period 3 only inside period 2, and period 4 only inside
                        ' period 3, so a record with a period 3 type but an empty period 2 type
                        ' shows neither 3 nor 4. Inside a shown period, empty fields leave their
                        ' cells unset.
                        If SqlCeResultSet("入院2種別").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(13).Value = SqlCeResultSet("入院2種別").ToString().Trim()         '入院2種別
                            If SqlCeResultSet("入院2日数").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(14).Value = SqlCeResultSet("入院2日数").ToString().Trim()         '入院2日数
                            End If
                            If SqlCeResultSet("入院2自").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(15).Value = SqlCeResultSet("入院2自").ToString().Replace("0:00:00", "").Trim()         '入院2自
                            End If
                            If SqlCeResultSet("入院2至").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(16).Value = SqlCeResultSet("入院2至").ToString().Replace("0:00:00", "").Trim()         '入院2至
                            End If

                            If SqlCeResultSet("入院3種別").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(17).Value = SqlCeResultSet("入院3種別").ToString().Trim()         '入院3種別
                                If SqlCeResultSet("入院3日数").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(18).Value = SqlCeResultSet("入院3日数").ToString().Trim()         '入院3日数
                                End If
                                If SqlCeResultSet("入院3自").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(19).Value = SqlCeResultSet("入院3自").ToString().Replace("0:00:00", "").Trim()         '入院3自
                                End If
                                If SqlCeResultSet("入院3至").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(20).Value = SqlCeResultSet("入院3至").ToString().Replace("0:00:00", "").Trim()         '入院3至
                                End If


                                If SqlCeResultSet("入院4種別").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(21).Value = SqlCeResultSet("入院4種別").ToString().Trim()         '入院4種別
                                    If SqlCeResultSet("入院4日数").ToString().Trim().Length > 0 Then
                                        .Rows(intRow).Cells(22).Value = SqlCeResultSet("入院4日数").ToString().Trim()         '入院4日数
                                    End If
                                    If SqlCeResultSet("入院4自").ToString().Trim().Length > 0 Then
                                        .Rows(intRow).Cells(23).Value = SqlCeResultSet("入院4自").ToString().Replace("0:00:00", "").Trim()         '入院4自
                                    End If
                                    If SqlCeResultSet("入院4至").ToString().Trim().Length > 0 Then
                                        .Rows(intRow).Cells(24).Value = SqlCeResultSet("入院4至").ToString().Replace("0:00:00", "").Trim()         '入院4至
                                    End If

                                End If

                            End If

                        End If

                        ' From here each column is written only when its value is non-empty. An
                        ' empty value leaves the cell Nothing, which cmdDisp reads as no file for
                        ' column 31.
                        If SqlCeResultSet("通算算定期間").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(25).Value = SqlCeResultSet("通算算定期間").ToString().Trim()         '通算算定期間
                        End If
                        If SqlCeResultSet("通算算定日").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(26).Value = SqlCeResultSet("通算算定日").ToString().Replace("0:00:00", "").Trim()         '通算算定日
                        End If


                        If SqlCeResultSet("傷病名").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(27).Value = SqlCeResultSet("傷病名").ToString().Trim()         '傷病名
                        End If
                        If SqlCeResultSet("転帰").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(28).Value = SqlCeResultSet("転帰").ToString().Trim()         '転帰
                        End If

                        If SqlCeResultSet("その他").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(29).Value = SqlCeResultSet("その他").ToString().Trim()         'その他
                        End If

                        If SqlCeResultSet("主治医").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(30).Value = SqlCeResultSet("主治医").ToString().Trim()         '主治医
                        End If

                        If SqlCeResultSet("ファイル名").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(31).Value = SqlCeResultSet("ファイル名").ToString().Trim()           '帳票ファイル名
                        End If


                        ' DoEvents lets the window process messages between records while the
                        ' hidden grid fills. Because cmdSearch is disabled, this cannot start
                        ' another search.
                        System.Windows.Forms.Application.DoEvents()

                    Loop
                    .Visible = True
                End With
                ' The result set is closed here only on the path that read rows.
                SqlCeResultSet.Close()
            End If

            Return 0

        Catch ex As Exception
            ' The grid is made visible again because the exception may arrive while it is hidden.
            dgvData.Visible = True
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
        ' Only the exception path reaches this point, since the Try block returns 0 on success.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Return -1

    End Function

    ''' <summary>
    ''' Fills the grid exactly as Set_Data does, with the same nested admission periods, blank-field
    ''' rules and return codes. The query runs through Execute_Query and rows come from sqlDataRdr
    ''' instead. The two methods must be changed together to keep the grid layout identical.
    ''' </summary>
    Private Function Set_Data2(strWSQL As String) As Integer

        Dim intRtn As Integer

        Dim intRow As Integer = 0
        Dim i As Integer

        Dim wstrDate As String = ""

        Try
            With dgvData
                .Visible = False
                ' Rows are cleared as in Set_Data, with the row count taken once when the loop
                ' starts.
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next i
                End If
                .Visible = True
            End With

            ' The result code is ignored. sqlDataRdr is read and closed here but not assigned.
            intRtn = Execute_Query(strWSQL, 1)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If Not sqlDataRdr Is Nothing AndAlso sqlDataRdr.HasRows Then
                intRow = -1
                With dgvData
                    .Visible = False
                    Do While sqlDataRdr.Read
                        intRow = intRow + 1
                        .Rows.Add()


                        .Rows(intRow).Cells(0).Value = sqlDataRdr("患者番号").ToString().Trim()           '患者番号
                        .Rows(intRow).Cells(1).Value = sqlDataRdr("氏名").ToString().Trim()           '氏名
                        .Rows(intRow).Cells(2).Value = sqlDataRdr("性別").ToString().Trim()           '性別
                        wstrDate = Convert_Date_Wareki(sqlDataRdr("生年月日").ToString().Trim(), 3)           '生年月日

                        .Rows(intRow).Cells(3).Value = wstrDate         '生年月日
                        .Rows(intRow).Cells(4).Value = sqlDataRdr("住所").ToString().Trim()         '住所
                        .Rows(intRow).Cells(5).Value = sqlDataRdr("電話番号").ToString().Trim()         '電話番号
                        .Rows(intRow).Cells(6).Value = sqlDataRdr("発行日").ToString().Replace("0:00:00", "").Trim()         '発行日
                        .Rows(intRow).Cells(7).Value = sqlDataRdr("入院日").ToString().Replace("0:00:00", "").Trim()         '入院日
                        .Rows(intRow).Cells(8).Value = sqlDataRdr("退院日").ToString().Replace("0:00:00", "").Trim()         '退院日
                        .Rows(intRow).Cells(9).Value = sqlDataRdr("入院1種別").ToString().Trim()         '入院1種別
                        .Rows(intRow).Cells(10).Value = sqlDataRdr("入院1日数").ToString().Trim()         '入院1日数
                        .Rows(intRow).Cells(11).Value = sqlDataRdr("入院1自").ToString().Replace("0:00:00", "").Trim()         '入院1自
                        .Rows(intRow).Cells(12).Value = sqlDataRdr("入院1至").ToString().Replace("0:00:00", "").Trim()         '入院1至

                        ' Periods 2 to 4 nest the same way as in Set_Data.
                        If sqlDataRdr("入院2種別").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(13).Value = sqlDataRdr("入院2種別").ToString().Trim()         '入院2種別
                            If sqlDataRdr("入院2日数").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(14).Value = sqlDataRdr("入院2日数").ToString().Trim()         '入院2日数
                            End If
                            If sqlDataRdr("入院2自").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(15).Value = sqlDataRdr("入院2自").ToString().Replace("0:00:00", "").Trim()         '入院2自
                            End If
                            If sqlDataRdr("入院2至").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(16).Value = sqlDataRdr("入院2至").ToString().Replace("0:00:00", "").Trim()         '入院2至
                            End If

                            If sqlDataRdr("入院3種別").ToString().Trim().Length > 0 Then
                                .Rows(intRow).Cells(17).Value = sqlDataRdr("入院3種別").ToString().Trim()         '入院3種別
                                If sqlDataRdr("入院3日数").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(18).Value = sqlDataRdr("入院3日数").ToString().Trim()         '入院3日数
                                End If
                                If sqlDataRdr("入院3自").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(19).Value = sqlDataRdr("入院3自").ToString().Replace("0:00:00", "").Trim()         '入院3自
                                End If
                                If sqlDataRdr("入院3至").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(20).Value = sqlDataRdr("入院3至").ToString().Replace("0:00:00", "").Trim()         '入院3至
                                End If


                                If sqlDataRdr("入院4種別").ToString().Trim().Length > 0 Then
                                    .Rows(intRow).Cells(21).Value = sqlDataRdr("入院4種別").ToString().Trim()         '入院4種別
                                    If sqlDataRdr("入院4日数").ToString().Trim().Length > 0 Then
                                        .Rows(intRow).Cells(22).Value = sqlDataRdr("入院4日数").ToString().Trim()         '入院4日数
                                    End If
                                    If sqlDataRdr("入院4自").ToString().Trim().Length > 0 Then
                                        .Rows(intRow).Cells(23).Value = sqlDataRdr("入院4自").ToString().Replace("0:00:00", "").Trim()         '入院4自
                                    End If
                                    If sqlDataRdr("入院4至").ToString().Trim().Length > 0 Then
                                        .Rows(intRow).Cells(24).Value = sqlDataRdr("入院4至").ToString().Replace("0:00:00", "").Trim()         '入院4至
                                    End If

                                End If

                            End If

                        End If

                        If sqlDataRdr("通算算定期間").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(25).Value = sqlDataRdr("通算算定期間").ToString().Trim()         '通算算定期間
                        End If
                        If sqlDataRdr("通算算定日").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(26).Value = sqlDataRdr("通算算定日").ToString().Replace("0:00:00", "").Trim()         '通算算定日
                        End If


                        If sqlDataRdr("傷病名").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(27).Value = sqlDataRdr("傷病名").ToString().Trim()         '傷病名
                        End If
                        If sqlDataRdr("転帰").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(28).Value = sqlDataRdr("転帰").ToString().Trim()         '転帰
                        End If

                        If sqlDataRdr("その他").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(29).Value = sqlDataRdr("その他").ToString().Trim()         'その他
                        End If

                        If sqlDataRdr("主治医").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(30).Value = sqlDataRdr("主治医").ToString().Trim()         '主治医
                        End If

                        If sqlDataRdr("ファイル名").ToString().Trim().Length > 0 Then
                            .Rows(intRow).Cells(31).Value = sqlDataRdr("ファイル名").ToString().Trim()           '帳票ファイル名
                        End If


                        ' Messages are processed per record, as in Set_Data.
                        System.Windows.Forms.Application.DoEvents()

                    Loop
                    .Visible = True
                End With
                ' The reader is closed only when rows were read. A missing or empty reader returns
                ' 0 with an empty grid.
                sqlDataRdr.Close()
            End If

            Return 0

        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
        ' Only the exception path reaches this point, and it returns -1.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Return -1

    End Function

    ''' <summary>
    ''' Creates the 32 columns whose indices the fill methods write, then sets sorting and
    ''' selection. Columns are appended to whatever already exists, so this is called once, from
    ''' Load. Returns 0, or -1 after showing the exception message.
    ''' </summary>
    Private Function Set_Grid() As Integer

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try

            With dgvData
                .Visible = False
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Each column is added with a name and header, then adjusted by index. Each index
                ' must equal the position of its Add call.
                .Columns.Add("column1", "患者番号")
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 160
                .Columns.Add("column3", "性別")
                ' The sex column's header is replaced by the shorter 性 to fit its 30-pixel width.
                .Columns(2).HeaderText = "性"
                .Columns(2).Width = 30
                .Columns.Add("column4", "生年月日")
                .Columns(3).HeaderText = "生年月日"
                .Columns(3).Width = 85
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column5", "住所")
                .Columns(4).HeaderText = "住所"
                ' The address column is set to its minimum width rather than a fixed size.
                .Columns(4).Width = .Columns(4).MinimumWidth
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column6", "電話番号")
                .Columns(5).HeaderText = "電話番号"
                .Columns(5).Width = 120
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column7", "発行日")
                .Columns(6).HeaderText = "発行日"
                .Columns(6).Width = 90
                ' Issue dates are right-aligned, while the other date columns keep the default
                ' alignment.
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column8", "入院日")
                .Columns(7).HeaderText = "入院日"
                .Columns(7).Width = 90
                .Columns.Add("column9", "退院日")
                .Columns(8).HeaderText = "退院日"
                .Columns(8).Width = 90
                .Columns.Add("column10", "入院1種別")
                .Columns(9).HeaderText = "入院1種別"
                .Columns(9).Width = 120
                ' Each admission period takes four columns: type, day count, start and end.
                ' Periods 1 to 4 occupy indices 9 to 24.
                .Columns.Add("column11", "日数1")
                .Columns(10).HeaderText = "日数1"
                .Columns(10).Width = 60
                .Columns.Add("column12", "開始1")
                .Columns(11).HeaderText = "開始1"
                .Columns(11).Width = 90
                .Columns.Add("column13", "終了1")
                .Columns(12).HeaderText = "終了1"
                .Columns(12).Width = 90
                .Columns.Add("column14", "入院2種別")
                .Columns(13).HeaderText = "入院2種別"
                .Columns(13).Width = 120
                .Columns.Add("column15", "日数2")
                .Columns(14).HeaderText = "日数2"
                .Columns(14).Width = 60
                .Columns.Add("column16", "開始2")
                .Columns(15).HeaderText = "開始2"
                .Columns(15).Width = 90
                .Columns.Add("column17", "終了2")
                .Columns(16).HeaderText = "終了2"
                .Columns(16).Width = 90
                .Columns.Add("column18", "入院3種別")
                .Columns(17).HeaderText = "入院3種別"
                .Columns(17).Width = 120
                .Columns.Add("column19", "日数3")
                .Columns(18).HeaderText = "日数3"
                .Columns(18).Width = 60
                .Columns.Add("column20", "開始3")
                .Columns(19).HeaderText = "開始3"
                .Columns(19).Width = 90
                .Columns.Add("column21", "終了3")
                .Columns(20).HeaderText = "終了3"
                .Columns(20).Width = 90
                .Columns.Add("column22", "入院4種別")
                .Columns(21).HeaderText = "入院4種別"
                .Columns(21).Width = 120
                .Columns.Add("column23", "日数4")
                .Columns(22).HeaderText = "日数4"
                .Columns(22).Width = 60
                .Columns.Add("column24", "開始4")
                .Columns(23).HeaderText = "開始4"
                .Columns(23).Width = 90
                .Columns.Add("column25", "終了4")
                .Columns(24).HeaderText = "終了4"
                .Columns(24).Width = 90

                .Columns.Add("column26", "通算算定")
                .Columns(25).HeaderText = "通算算定"
                .Columns(25).Width = 80
                .Columns.Add("column27", "通算日")
                .Columns(26).HeaderText = "通算日"
                .Columns(26).Width = 90

                .Columns.Add("column28", "傷病名")
                .Columns(27).HeaderText = "傷病名"
                .Columns(27).Width = 190

                .Columns.Add("column29", "転帰")
                .Columns(28).HeaderText = "転帰"
                .Columns(28).Width = 60

                .Columns.Add("column30", "その他")
                .Columns(29).HeaderText = "その他"
                .Columns(29).Width = 190

                .Columns.Add("column31", "主治医")
                .Columns(30).HeaderText = "主治医"
                .Columns(30).Width = 120


                ' Index 31 is the file-name column that cmdDisp opens.
                .Columns.Add("column32", "ファイル名")
                .Columns(31).HeaderText = "ファイル名"
                .Columns(31).Width = 120


                ' Freezing column 1 keeps it and column 0 (patient number and name) in place while
                ' scrolling sideways. The 1-pixel divider marks the frozen edge.
                .Columns(1).Frozen = True
                .Columns(1).DividerWidth = 1

            End With

            Dim clm As DataGridViewColumn
            ' Header clicks do not sort, so rows stay in the order the query returned them.
            For Each clm In dgvData.Columns
                clm.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            'Gridの１行選択モードに
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Full-row selection is set before the grid is shown, so the current cell's row is the
            ' highlighted record.
            dgvData.Visible = True

            Return 0

        Catch ex As Exception
            ' On failure the grid stays hidden, since Visible was set to False before the columns
            ' were added.
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

    End Function


End Class
