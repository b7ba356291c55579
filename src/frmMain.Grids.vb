' Builds the column layouts of three DataGridView controls and fills the third one with inpatient
' fee rows for a chosen stay. Set_NyuinData takes the admission and discharge dates from a row of
' dgvData. It composes a PostgreSQL query for the current patient in strNowPatientID and hands it
' to Set_Data3 with those two dates. Set_Data3 runs the query through Execute_QueryNpgSQL, reads
' the shared NpgsqlDataRdr field and writes six cells per row of dgvData3. Cells are addressed by
' position, so Set_Grid3 must lay out dgvData3 before Set_Data3 runs, and Set_Grid must lay out
' dgvData before Set_NyuinData reads its cells 4 and 5.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills dgvData3 from the query in strWSQL, where strWDay1 and strWDay2 are the first and last
    ''' dates of the stay in a yyyy/MM/dd shape. A run with no exception returns 0. When an
    ''' exception is caught, the value last assigned is returned: either the query call's result or
    ''' the initial 0.
    ''' </summary>
    Private Function Set_Data3(ByVal strWSQL As String, ByVal strWDay1 As String, ByVal strWDay2 As String) As Integer
        Dim intWRows As Integer
        Dim strWFieldName As String
        Dim ssnum, sknum, stnum, edate, sdate, id As Integer
        Dim strWKeishinYM, strWKeishinYM2 As String

        intWRows = 0
        id = 0
        ssnum = 0

        strWFieldName = ""

        strWKeishinYM2 = ""
        strWKeishinYM = ""

        sdate = 0
        edate = 0
        sknum = 0
        stnum = 0

        Try
            '診療年月の選択
            strWKeishinYM2 = strWDay1.Replace("/", "").Substring(0, 6)      '補正用(yyyyMM)
            ' Removing the slashes and keeping six characters turns each date into yyyyMM, the
            ' same form as the sryym field, so the first and last months can be matched against
            ' each result row.
            strWKeishinYM = strWDay2.Replace("/", "").Substring(0, 6)       '検索用(yyyyMM)
            ' Characters 8 and 9 of a yyyy/MM/dd string are the day. A shorter or non-numeric
            ' input throws here and lands in the Catch block.
            sdate = Integer.Parse(strWDay1.Substring(8, 2))                 '初日
            edate = Integer.Parse(strWDay2.Substring(8, 2))                 '末日

            '入院科歴表示の初期化
            With dgvData3
                .Visible = False

                ' Rows.Count is read once when the loop starts, and removing index 0 that many
                ' times empties the grid, so the row counter below starts from a clean grid.
                If .Rows.Count > 0 Then
                    For id = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With

            'SQL文の実行（入院科歴)
            Set_Data3 = Execute_QueryNpgSQL(strWSQL, 1)
            Cursor.Current = Cursors.WaitCursor

            'データ取得時
            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows = True Then
                'datagrdview 入院科歴情報のセット
                intWRows = -1

                With dgvData3
                    .Visible = False

                    Do While NpgsqlDataRdr.Read()
                        ' intWRows starts at -1 and is raised before each Rows.Add, so it equals
                        ' the index of the row just appended to the emptied grid.
                        intWRows = intWRows + 1
                        .Rows.Add()

                        strWFieldName = NpgsqlDataRdr("name").ToString().Trim
                        .Rows(intWRows).Cells(0).Value = strWFieldName

                        'yyyy/MM形式に変換
                        strWFieldName = NpgsqlDataRdr("sryym").ToString().Trim
                        ' Characters 0-3 and 4-5 of the yyyyMM value become the yyyy/MM text
                        ' shown. strWFieldName keeps the raw yyyyMM value, which the month
                        ' comparison below relies on.
                        .Rows(intWRows).Cells(1).Value = strWFieldName.Substring(0, 4) & "/" & strWFieldName.Substring(4, 2)

                        .Rows(intWRows).Cells(2).Value = NpgsqlDataRdr("zaiten").ToString().Trim

                        ' Only the first and last months of the stay have their count rebuilt from
                        ' the day_1 to day_31 fields; other months use zaikaisu as stored. When
                        ' both dates fall in the same month, the first-month branch is taken,
                        ' because it is tested first.
                        If (strWFieldName = strWKeishinYM2 OrElse strWFieldName = strWKeishinYM) Then
                            If strWFieldName = strWKeishinYM2 Then        '最初の月
                                sknum = sdate
                                stnum = 31      '月の最終日（必ず31として可)
                            Else                                                                    '最後の月
                                sknum = 1
                                stnum = edate   '指定最終日
                            End If
                            ssnum = 0
                            ' Sums day_n from sknum to stnum. For example, a first month starting
                            ' on day 28 adds day_28 through day_31, and a last month ending on day
                            ' 3 adds day_1 through day_3.
                            For id = sknum To stnum
                                strWFieldName = "day_" + id.ToString
                                ' The field value is added to an Integer without an explicit
                                ' conversion, so it relies on late binding turning it into a
                                ' number.
                                ssnum = ssnum + NpgsqlDataRdr(strWFieldName)
                            Next
                            .Rows(intWRows).Cells(3).Value = ssnum.ToString
                        Else
                            .Rows(intWRows).Cells(3).Value = NpgsqlDataRdr("zaikaisu").ToString().Trim
                        End If

                        '仮初歴の患者の場合は初日と末日を補正
                        'フィールドday_nの値を走査（初めて1がたつ日を最初の日、初めて0が立つ日の前日を最後の日とする)
                        sknum = 0
                        ' After the scan, sknum is the first day whose field reads "1", and stnum
                        ' is the day before the first "0" that follows it. For example, day_1 to
                        ' day_4 reading "0","1","1","0" gives 2 and 3. With no "0" after the run,
                        ' stnum stays 31; with no "1" at all, sknum stays 0 and stnum stays 31.
                        stnum = 31
                        For id = 1 To 31
                            strWFieldName = "day_" + id.ToString
                            ' The test is on the string form, so values other than "1" and "0"
                            ' neither start nor end the run.
                            If NpgsqlDataRdr(strWFieldName).ToString() = "1" Then
                                If sknum = 0 Then
                                    sknum = id
                                End If
                            Else
                                ' A "0" seen before the first "1" is passed over, because sknum is
                                ' still 0.
                                If NpgsqlDataRdr(strWFieldName).ToString() = "0" AndAlso sknum <> 0 AndAlso stnum = 31 Then
                                    stnum = id - 1
                                    Exit For
                                End If
                            End If
                        Next
                        '補正データをセット
                        .Rows(intWRows).Cells(4).Value = sknum.ToString
                        .Rows(intWRows).Cells(5).Value = stnum.ToString

                        ' Lets the window process pending messages between rows, so the form stays
                        ' responsive while a long result is read.
                        Application.DoEvents()

                    Loop

                    '入院科歴一覧の表示
                    .Visible = True
                End With

                'データリーダーのクローズ
                NpgsqlDataRdr.Close()
            End If

            ' Overwrites the query call's return value, so a completed run returns 0 whatever
            ' Execute_QueryNpgSQL returned.
            Set_Data3 = 0

        Catch exp As Exception
            ' Restores the grid, which may have been hidden mid-fill, and the cursor before
            ' showing the message, so the form stays usable after an error.
            dgvData3.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(exp.Message(), "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Cursor.Current = Cursors.Default

        Return Set_Data3

    End Function

    ''' <summary>
    ''' Adds the eight fixed columns of dgvData and makes the grid row-selectable and unsortable.
    ''' Returns 0, or -1 after showing the exception message. Columns are appended rather than
    ''' replaced, so the index-based settings here and the cell reads in Set_NyuinData assume one
    ''' call on a grid without columns.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Set_Grid = 0

        Cursor.Current = Cursors.WaitCursor

        Try
            ' Columns 4 and 5 hold the admission and discharge dates that Set_NyuinData reads by
            ' index.
            With dgvData
                '初期化
                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                '列項目追加
                '病棟
                .Columns.Add("column1", "病棟")
                .Columns(0).HeaderText = "病棟"
                .Columns(0).Width = 120
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '初回
                .Columns.Add("column2", "初回")
                .Columns(1).HeaderText = "初回"
                .Columns(1).Width = 50
                '初歴
                .Columns.Add("column3", "初歴")
                .Columns(2).HeaderText = "初歴"
                .Columns(2).Width = 50
                '入院科
                .Columns.Add("column4", "入院科")
                .Columns(3).HeaderText = "入院科"
                .Columns(3).Width = 200
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '入院日
                .Columns.Add("column5", "入院日")
                .Columns(4).HeaderText = "入院日"
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '退院日
                .Columns.Add("column6", "退院日")
                .Columns(5).HeaderText = "退院日"
                .Columns(5).Width = 90
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '日数
                .Columns.Add("column7", "日数")
                .Columns(6).HeaderText = "日数"
                .Columns(6).Width = 50
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                '備考
                .Columns.Add("column8", "備考")
                .Columns(7).HeaderText = "備考"
                .Columns(7).Width = 90

            End With

            ' Turning sorting off keeps rows in the order they were added.
            For Each objColumn As DataGridViewColumn In dgvData.Columns
                objColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            '使用許可
            dgvData.Visible = True

            Set_Grid = 0

        Catch exp As Exception
            MessageBox.Show(exp.Message(), "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Set_Grid = -1
        End Try

        Return Set_Grid

    End Function

    ''' <summary>
    ''' Follows the same pattern as Set_Grid, for dgvData2. It adds six columns for department, main
    ''' flag, diagnosis name, start date, outcome and outcome date. Returns 0, or -1 after an
    ''' exception.
    ''' </summary>
    Private Function Set_Grid2() As Integer
        Set_Grid2 = 0

        Cursor.Current = Cursors.WaitCursor

        Try
            With dgvData2
                '初期化
                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                '列項目追加
                '診療科
                .Columns.Add("column1", "診療科")
                .Columns(0).HeaderText = "診療科"
                .Columns(0).Width = 120
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '主
                .Columns.Add("column2", "主")
                .Columns(1).HeaderText = "主"
                .Columns(1).Width = 30
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '傷病名
                .Columns.Add("column3", "傷病名")
                .Columns(2).HeaderText = "傷病名"
                .Columns(2).Width = 350
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '開始日
                .Columns.Add("column4", "開始日")
                .Columns(3).HeaderText = "開始日"
                .Columns(3).Width = 85
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '転帰
                .Columns.Add("column5", "転帰")
                .Columns(4).HeaderText = "転帰"
                .Columns(4).Width = 100
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '転帰日
                .Columns.Add("column6", "転帰日")
                .Columns(5).HeaderText = "転帰日"
                .Columns(5).Width = 85
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            For Each objColumn As DataGridViewColumn In dgvData2.Columns
                objColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            '使用許可
            dgvData2.Visible = True

            Set_Grid2 = 0

        Catch exp As Exception
            MessageBox.Show(exp.Message(), "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Set_Grid2 = -1
        End Try

        Return Set_Grid2

    End Function

    ''' <summary>
    ''' Lays out the six columns of dgvData3 in the order Set_Data3 writes them: fee name, month as
    ''' yyyy/MM, points, count, and the corrected first and last day. Returns 0, or -1 after an
    ''' exception.
    ''' </summary>
    Private Function Set_Grid3() As Integer
        Set_Grid3 = 0

        Cursor.Current = Cursors.WaitCursor

        Try
            With dgvData3
                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                '列項目追加
                '入院料
                .Columns.Add("column1", "入院料")
                .Columns(0).HeaderText = "入院料"
                .Columns(0).Width = 260
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '診療月
                .Columns.Add("column2", "診療月")
                .Columns(1).HeaderText = "診療月"
                .Columns(1).Width = 100
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '点数
                .Columns.Add("column3", "点数")
                .Columns(2).HeaderText = "点数"
                .Columns(2).Width = 60
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                '回数
                .Columns.Add("column4", "回数")
                .Columns(3).HeaderText = "回数"
                .Columns(3).Width = 85
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                '開始
                .Columns.Add("column5", "開始")
                .Columns(4).HeaderText = "開始"
                .Columns(4).Width = 85
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                '終了
                .Columns.Add("column6", "終了")
                .Columns(5).HeaderText = "終了"
                .Columns(5).Width = 85
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

            For Each objColumn As DataGridViewColumn In dgvData3.Columns
                objColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData3.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            '使用許可
            dgvData3.Visible = True

            Set_Grid3 = 0

        Catch exp As Exception
            MessageBox.Show(exp.Message(), "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Set_Grid3 = -1
        End Try

        Return Set_Grid3

    End Function

    ''' <summary>
    ''' intwrow is a row index of dgvData. The function returns 0 on every path.
    ''' </summary>
    Private Function Set_NyuinData(ByVal intwrow As Integer) As Integer
        Dim strWSQL As String
        Dim strWKeishinYMs, strWKeishinYMe As String
        Dim intInit As Integer

        Set_NyuinData = 0
        ' CStr of an empty cell gives an empty string, which is how the length test below detects
        ' a stay with no discharge date.
        strWKeishinYMs = CStr(dgvData.Rows(intwrow).Cells(4).Value)
        strWKeishinYMe = CStr(dgvData.Rows(intwrow).Cells(5).Value)

        If strWKeishinYMe.Length = 0 Then
            MessageBox.Show("退院データではありません。", "入院歴指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Set_NyuinData = 0
            Exit Function
        End If

        ' The five join keys pair each tbl_nyuinacct row with its tbl_nyuinact rows, and tbl_tensu
        ' supplies the display name through srycd1. DISTINCT drops repeated combinations.
        strWSQL = "SELECT DISTINCT tbl_tensu.name, tbl_nyuinacct.*, tbl_nyuinact.srycd1, tbl_nyuinact.srysuryo1, tbl_nyuinact.srykaisu1 " & _
                  "FROM (tbl_nyuinacct INNER JOIN tbl_nyuinact ON (tbl_nyuinacct.nyugaikbn = tbl_nyuinact.nyugaikbn) AND (tbl_nyuinacct.ptid = tbl_nyuinact.ptid) AND (tbl_nyuinacct.sryka = tbl_nyuinact.sryka) AND (tbl_nyuinacct.sryym = tbl_nyuinact.sryym) AND (tbl_nyuinacct.zainum = tbl_nyuinact.zainum)) INNER JOIN tbl_tensu ON tbl_nyuinact.srycd1 = tbl_tensu.srycd"
        strWSQL = strWSQL & " WHERE tbl_nyuinacct.ptid=" & strNowPatientID
        ' Both dates are cut to yyyyMM, so the range is compared against sryym month by month,
        ' including the partial first and last months that Set_Data3 recounts.
        strWSQL = strWSQL & " AND tbl_nyuinacct.sryym>='" & strWKeishinYMs.Replace("/", "").Substring(0, 6) & "' AND tbl_nyuinacct.sryym<='" & strWKeishinYMe.Replace("/", "").Substring(0, 6) & "'"
        ' Keeps only rows with srykbn '90', zaiskbkbn '1' and a positive zaikaisu. Only tbl_tensu
        ' entries whose validity start month is at or before the row month are kept, and whose end
        ' month is at or after it or equals '9999999'.
        strWSQL = strWSQL & " AND tbl_nyuinact.srykbn='90' AND tbl_nyuinacct.zaiskbkbn='1' AND tbl_nyuinacct.zaikaisu>0" & _
                            " AND substr(tbl_tensu.yukostymd,1,6)<=tbl_nyuinacct.sryym " & _
                            " AND (substr(tbl_tensu.yukoedymd,1,6)>=tbl_nyuinacct.sryym Or tbl_tensu.yukoedymd='9999999')"

        ' Sorting by sryym puts the rows in month order. The two dates are passed along so
        ' Set_Data3 can recount the first and last months.
        intInit = Set_Data3(strWSQL & " ORDER BY tbl_nyuinacct.sryym", strWKeishinYMs, strWKeishinYMe)

    End Function

End Class
