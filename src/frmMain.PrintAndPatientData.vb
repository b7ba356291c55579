' Fills a discharge-certificate spreadsheet template from the form's patient fields, then either
' previews it or prints it and saves a PDF. In the print case it also records the issued
' certificate as a row in a SQL Server or SQL Server Compact table. Two other functions load
' admission rows and disease rows from the ORCA PostgreSQL database into the two grids. A third
' looks up a patient by number, filling the header labels and strNowPatientID. The three query
' functions all read the shared NpgsqlDataRdr that Execute_QueryNpgSQL leaves set. Print_Sheet
' reads the labels that Print_Patient_Data fills, so a patient must be loaded before printing or
' the parse of lbCode fails.
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports Npgsql
Imports VBReport
Imports VB = Microsoft.VisualBasic
Imports ORCA_TaiinDoc.basNetKyoutuu
Imports ORCA_TaiinDoc.basORCA_TaiinDoc
Imports ORCA_TaiinDoc.basADOdotNet
Imports ORCA_TaiinDoc.basNpgsql
Imports ORCA_TaiinDoc.basORCA
Imports ORCA_TaiinDoc.basACTDB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "印刷"
    ''' <summary>
    ''' Builds and outputs the certificate, then, unless preview is checked, inserts one history row
    ''' describing what was printed.
    ''' </summary>
    Private Function Print_Sheet() As Integer
        Dim bRet As Boolean
        Dim iRet, intExcelCode As Integer
        Dim strInsert, strField, strValue, strDataField As String
        Dim strBirth, strPath, strPDFFileName, strAge As String
        Dim MyFile As String
        Dim s As FileStream

        strValue = ""
        strField = ""
        strDataField = ""
        strInsert = ""

        ' Integer.Parse throws on an empty or non-numeric patient code, and nothing here catches
        ' it.
        intExcelCode = Integer.Parse(lbCode.Text)

        If strSaveForderName.Length > 0 Then
            ' Three folder levels bucket the code by thousands, hundreds and itself, each padded
            ' to nine digits; "/" yields a Double and Fix truncates it. For code 12345 this gives
            ' Sdata\000012000\000012300\000012345.
            strPath = strSaveForderName & "\Sdata\" & Format(Fix(intExcelCode / 1000) * 1000, "000000000") & "\" & Format((Fix(intExcelCode / 100) * 100), "000000000") & "\" & Format(intExcelCode, "000000000")
        Else
            strPath = ""
        End If

        If strPath.Length > 0 Then
            ' The timestamp to the second gives each issue its own PDF name; an empty strPath
            ' leaves the name empty, which later keeps the file-name column out of the INSERT.
            strPDFFileName = strPath & "\" & "退院証明書-" & Date.Now.ToString("yyyyMMdd-HHmmss") & ".pdf"

        Else
            strPDFFileName = ""
        End If


        ' The template is opened from the application folder, and the page begun below uses the
        ' template sheet of the same name.
        MyFile = Get_AppPath2() & "\" & "退院証明書.xls"

        With XlsReportCtrl1

            .FileName = MyFile
            .Start.File()

            .Page.Begin("退院証明書", "1")

            ' 患者基本情報
            .Cell("AD1").Str = lbCode.Text ' 患者ID
            ' The printed issue date is always today, while the database row stores
            ' txtHakkouDay.Value.
            .Cell("AD2").Str = Convert_Date_Wareki(Date.Today, 1)　'発行日
            .Cell("V4").Str = strUserName　'病院名
            .Cell("V5").Str = strUserAdd　'病院住所
            .Cell("V6").Str = strUserTel　'連絡先
            .Cell("V7").Str = cmbDoctor.Text　'担当医

            .Cell("G10").Str = lbName.Text    '氏名
            .Cell("G11").Str = lbAddress.Text '住所
            .Cell("G12").Str = lbTel.Text     '電話番号
            ' Any value other than "男" circles the female cell; Print_Patient_Data only ever sets
            ' "男" or "女".
            If lbSex.Text = "男" Then
                .Cell("AB10").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '男
            Else
                .Cell("AD10").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '女
            End If
            strBirth = lbBirth.Text
            ' lbBirth is read by position: era letter at index 0, two-digit year at 1–2, month at
            ' 4–5 and day at 7–8. An era letter other than M, T, S or H circles nothing.
            If strBirth.Substring(0, 1) = "M" Then
                .Cell("H13").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '明治
            ElseIf strBirth.Substring(0, 1) = "T" Then
                .Cell("J13").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '大正
            ElseIf strBirth.Substring(0, 1) = "S" Then
                .Cell("L13").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '昭和
            ElseIf strBirth.Substring(0, 1) = "H" Then
                .Cell("N13").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '平成
            End If
            ' Integer.Parse drops leading zeros, so a month text "03" prints as 3.
            .Cell("P13").Str = Integer.Parse(strBirth.Substring(1, 2))
            .Cell("S13").Str = Integer.Parse(strBirth.Substring(4, 2))
            .Cell("V13").Str = Integer.Parse(strBirth.Substring(7, 2))
            strAge = Age(Date.Parse(lbBirth.Text), Date.Today) '運用する時は引数:退院証明書を作成している日になる
            .Cell("Z13").Str = strAge

            '診療期間
            strBirth = Convert_Date_Wareki(CDate(txtNyuinDay.Value), 3)
            ' Mode 3 output is sliced at the same positions as lbBirth, so that conversion must
            ' keep the same layout; strBirth is reused here only as scratch.
            .Cell("K18").Str = Integer.Parse(strBirth.Substring(1, 2))
            .Cell("N18").Str = Integer.Parse(strBirth.Substring(4, 2))
            .Cell("Q18").Str = Integer.Parse(strBirth.Substring(7, 2))
            strBirth = Convert_Date_Wareki(CDate(txtTaiinDay.Value), 3)
            .Cell("K19").Str = Integer.Parse(strBirth.Substring(1, 2))
            .Cell("N19").Str = Integer.Parse(strBirth.Substring(4, 2))
            .Cell("Q19").Str = Integer.Parse(strBirth.Substring(7, 2))

            '入院　区分
            If cmbNyuin1.Text.Length > 0 Then
                ' The four admission periods print on row pairs three rows apart (24/25, 27/28,
                ' 30/31, 33/34). Each is printed only when every earlier category is filled. The
                ' INSERT below checks each period independently, so a later period saved in the
                ' database may not appear on paper.
                .Cell("K24").Str = cmbNyuin1.Text　　　'区分
                .Cell("H25").Str = txtNisu1.Text 　　　'日数
                strValue = Convert_Date_Wareki(CDate(txtSDay1.Value), 3) '開始日
                .Cell("M25").Str = Integer.Parse(strValue.Substring(1, 2))
                .Cell("P25").Str = Integer.Parse(strValue.Substring(4, 2))
                .Cell("S25").Str = Integer.Parse(strValue.Substring(7, 2))
                strValue = Convert_Date_Wareki(CDate(txtEDay1.Value), 3) '終了日
                .Cell("X25").Str = Integer.Parse(strValue.Substring(1, 2))
                .Cell("AA25").Str = Integer.Parse(strValue.Substring(4, 2))
                .Cell("AD25").Str = Integer.Parse(strValue.Substring(7, 2))

                If cmbNyuin2.Text.Length > 0 Then
                    .Cell("K27").Str = cmbNyuin2.Text　　　'区分
                    .Cell("H28").Str = txtNisu2.Text 　　　'日数
                    strValue = Convert_Date_Wareki(CDate(txtSDay2.Value), 3) '開始日
                    .Cell("M28").Str = Integer.Parse(strValue.Substring(1, 2))
                    .Cell("P28").Str = Integer.Parse(strValue.Substring(4, 2))
                    .Cell("S28").Str = Integer.Parse(strValue.Substring(7, 2))
                    strValue = Convert_Date_Wareki(CDate(txtEDay2.Value), 3) '終了日
                    .Cell("X28").Str = Integer.Parse(strValue.Substring(1, 2))
                    .Cell("AA28").Str = Integer.Parse(strValue.Substring(4, 2))
                    .Cell("AD28").Str = Integer.Parse(strValue.Substring(7, 2))

                    If cmbNyuin3.Text.Length > 0 Then
                        .Cell("K30").Str = cmbNyuin3.Text　　　'区分
                        .Cell("H31").Str = txtNisu3.Text 　　　'日数
                        strValue = Convert_Date_Wareki(CDate(txtSDay3.Value), 3) '開始日
                        .Cell("M31").Str = Integer.Parse(strValue.Substring(1, 2))
                        .Cell("P31").Str = Integer.Parse(strValue.Substring(4, 2))
                        .Cell("S31").Str = Integer.Parse(strValue.Substring(7, 2))
                        strValue = Convert_Date_Wareki(CDate(txtEDay3.Value), 3) '終了日
                        .Cell("X31").Str = Integer.Parse(strValue.Substring(1, 2))
                        .Cell("AA31").Str = Integer.Parse(strValue.Substring(4, 2))
                        .Cell("AD31").Str = Integer.Parse(strValue.Substring(7, 2))

                        If cmbNyuin4.Text.Length > 0 Then
                            .Cell("K33").Str = cmbNyuin4.Text　　　'区分
                            .Cell("H34").Str = txtNisu4.Text 　　　'日数
                            strValue = Convert_Date_Wareki(CDate(txtSDay4.Value), 3) '開始日
                            .Cell("M34").Str = Integer.Parse(strValue.Substring(1, 2))
                            .Cell("P34").Str = Integer.Parse(strValue.Substring(4, 2))
                            .Cell("S34").Str = Integer.Parse(strValue.Substring(7, 2))
                            strValue = Convert_Date_Wareki(CDate(txtEDay4.Value), 3) '終了日
                            .Cell("X34").Str = Integer.Parse(strValue.Substring(1, 2))
                            .Cell("AA34").Str = Integer.Parse(strValue.Substring(4, 2))
                            .Cell("AD34").Str = Integer.Parse(strValue.Substring(7, 2))
                        End If
                    End If
                End If
            End If

            '通算算定期間
            If txtSantei.Text.Length > 0 Then
                ' The cumulative period is printed only when its text box is non-empty, with the
                ' date taken from txtGenzaiDay.
                .Cell("E41").Str = txtSantei.Text '期間は手入力です
                strValue = Convert_Date_Wareki(CDate(txtGenzaiDay.Value), 3)
                .Cell("J41").Str = Integer.Parse(strValue.Substring(1, 2))
                .Cell("M41").Str = Integer.Parse(strValue.Substring(4, 2))
                .Cell("P41").Str = Integer.Parse(strValue.Substring(7, 2))
            End If

            '傷病名
            If txtByomei.Text.Length > 0 Then
                ' The outcome circle is drawn only when a disease name exists; the INSERT records
                ' the outcome even without one.
                .Cell("G45").Str = txtByomei.Text
                '転帰
                If optTenki1.Checked = True Then
                    .Cell("C51").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '治癒
                ElseIf optTenki2.Checked = True Then
                    .Cell("C52").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) '治癒に近い
                ElseIf optTenki3.Checked = True Then
                    .Cell("C53").Canvas.Shape(0, 0, 4, 4, XlsReportCtrl.xlShapeType.Round) 'その他
                End If
            End If
            'その他
            If txtSonota.Text.Length > 0 Then
                .Cell("G55").Str = txtSonota.Text
            End If

            ' Page attributes must be set before Page.End closes the page; the viewer options
            ' below apply to the preview window.
            .Page.Attr.Center = XlsReportCtrl.xlPageCenter.CenterHorizontal
            .Page.End()

            .Option.ViewCaption = strViewCaption

            .Option.ViewWindowState = FormWindowState.Maximized 'Windowを最大にする。
            .Option.ViewZoom = -2　'ページ幅に合わせる。

            ' Preview produces no printout, no saved PDF and no database row, because of the early
            ' exit after this block.
            If chkPreview.Checked = True Then
                ' 内部的に ..Out.PDF を実施して、その後に、PDF閲覧する。
                .Out.PreView()

            Else
                ' Selects strPrinterName as the output printer before DoPrint sends the page.
                bRet = .Option.SetPrinter(False, strPrinterName)

                ' 印刷は常に行う。
                .Out.DoPrint("退院証明書")

                ' PDFファイルは、プレビュー時以外に常に作成する。
                If strSaveForderName.Length > 0 Then
                    ' Create_Forder makes the nested bucket folders first, because FileStream does
                    ' not create missing directories.
                    iRet = Create_Forder(strPath)
                    ' The stream is closed right after the PDF is written so the file is released.
                    s = New FileStream(strPDFFileName, FileMode.OpenOrCreate)
                    .Out.PDF(s)
                    s.Close()
                End If

            End If

        End With


        ' Stops here after a preview so nothing is recorded for a certificate that was only
        ' viewed.
        If chkPreview.Checked = True Then Exit Function

        ' The column list and the VALUES list are built in parallel. strField and strDataField
        ' must gain entries in the same order and count, or the INSERT fails.
        strInsert = "INSERT INTO 退院証明データ(患者番号,氏名,性別,生年月日,発行日,入院日,退院日,主治医,更新日"
        ' Text values pass through SqlQuote before being wrapped in quotes. Dates are concatenated
        ' in their default string form, so the database has to accept that format.
        strValue = " VALUES ('" & SqlQuote(lbCode.Text) & "','" & SqlQuote(lbName.Text) & "','" & SqlQuote(lbSex.Text) & "','" & Date.Parse(lbBirth.Text) & "','" & txtHakkouDay.Value & "','" & txtNyuinDay.Value & "','" & txtTaiinDay.Value & "','" & SqlQuote(cmbDoctor.Text) & "','" & Date.Now & "'"

        '入院区分
        If cmbNyuin1.Text.Length > 0 Then
            ' The first period assigns rather than appends; both strings start empty, so this is
            ' equivalent.
            strField = ",入院1種別,入院1日数,入院1自,入院1至"
            strDataField = ",'" & SqlQuote(cmbNyuin1.Text) & "','" & SqlQuote(txtNisu1.Text) & "','" & txtSDay1.Value & "','" & txtEDay1.Value & "'"
        End If
        If cmbNyuin2.Text.Length > 0 Then
            strField &= ",入院2種別,入院2日数,入院2自,入院2至"
            strDataField &= ",'" & SqlQuote(cmbNyuin2.Text) & "','" & SqlQuote(txtNisu2.Text) & "','" & txtSDay2.Value & "','" & txtEDay2.Value & "'"
        End If
        If cmbNyuin3.Text.Length > 0 Then
            strField &= ",入院3種別,入院3日数,入院3自,入院3至"
            strDataField &= ",'" & SqlQuote(cmbNyuin3.Text) & "','" & SqlQuote(txtNisu3.Text) & "','" & txtSDay3.Value & "','" & txtEDay3.Value & "'"
        End If
        If cmbNyuin4.Text.Length > 0 Then
            strField &= ",入院4種別,入院4日数,入院4自,入院4至"
            strDataField &= ",'" & SqlQuote(cmbNyuin4.Text) & "','" & SqlQuote(txtNisu4.Text) & "','" & txtSDay4.Value & "','" & txtEDay4.Value & "'"
        End If

        '通算算定期間
        If txtSantei.Text.Length > 0 Then
            strField &= ",通算算定期間,通算算定日"
            ' This date is stored from the control's display Text, unlike the other dates, which
            ' use Value.
            strDataField &= ",'" & SqlQuote(txtSantei.Text) & "','" & SqlQuote(txtGenzaiDay.Text) & "'"
        End If

        '傷病名
        If txtByomei.Text.Length > 0 Then
            strField &= ",傷病名"
            strDataField &= ",'" & SqlQuote(txtByomei.Text) & "'"
        End If

        '転帰
        If optTenki1.Checked = True Then
            strField &= ",転帰"
            strDataField &= ",'治癒'"
        ElseIf optTenki2.Checked = True Then
            strField &= ",転帰"
            strDataField &= ",'治癒に近い'"
        ElseIf optTenki3.Checked = True Then
            strField &= ",転帰"
            strDataField &= ",'その他'"
        End If
        'その他
        If txtSonota.Text.Length > 0 Then
            strField &= ",その他"
            strDataField &= ",'" & SqlQuote(txtSonota.Text) & "'"
        End If

        '住所
        If lbAddress.Text.Length > 0 Then
            strField &= ",住所"
            strDataField &= ",'" & SqlQuote(lbAddress.Text) & "'"
        End If

        '電話番号
        If lbTel.Text.Length > 0 Then
            strField &= ",電話番号"
            strDataField &= ",'" & SqlQuote(lbTel.Text) & "'"
        End If

        'ファイル名
        If strPDFFileName.Length > 0 Then
            strField &= ",ファイル名"
            strDataField &= ",'" & SqlQuote(strPDFFileName) & "'"
        End If

        ' intDBType 1 selects SQL Server; every other value goes to SQL Server Compact. Both
        ' branches build the identical statement.
        If intDBType = 1 Then
            iRet = DB_Open_SQL()

            ' Result shape: INSERT INTO 退院証明データ(base columns + optional columns) VALUES (base
            ' values + optional values).
            strInsert = strInsert & strField & ")" & strValue & strDataField & ")"
            iRet = Execute_Query(strInsert, 0)

            iRet = DB_Close_SQL()

        Else
            iRet = DB_Open_Compact()

            strInsert = strInsert & strField & ")" & strValue & strDataField & ")"
            iRet = Execute_Query_Compact(strInsert, 0)

            iRet = DB_Close_Compact()


        End If


    End Function

    ''' <summary>
    ''' Doubles each single quote so text sits inside a '...' SQL literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing is returned unchanged.
    ''' </summary>
    Private Function SqlQuote(ByVal strText As String) As String
        If strText Is Nothing Then Return strText
        Return strText.Replace("'", "''")
    End Function
#End Region
#Region "データ表示（ADO.NET使用）"

    ''' <summary>
    ''' Clears dgvData, runs the given query into the shared reader, and adds one grid row per
    ''' record: seven cells, with the day count only when a discharge date exists. Returns 0 after a
    ''' complete load.
    ''' </summary>
    Private Function Set_Data(ByVal strWSQL As String) As Integer
        Dim intRet, i As Integer
        Dim intPoint As Integer
        Dim intDay As Integer
        Dim strNyuubi, strTaiinYMD As String
        Dim strBTU, strWork As String

        strBTU = ""
        strWork = ""
        strNyuubi = ""
        strTaiinYMD = ""

        Try
            With dgvData
                .Visible = False

                ' Removing index 0 repeatedly empties the grid; the loop bound is fixed from the
                ' count at loop start.
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            intRet = Execute_QueryNpgSQL(strWSQL, 1)

            ' The wait cursor is set after the query returns and is reset on both the normal and
            ' the error paths.
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If Not NpgsqlDataRdr Is Nothing Then
                If NpgsqlDataRdr.HasRows = True Then
                    ' Starting at -1 makes intPoint the index of the row just added, which relies
                    ' on the grid being empty after the clear.
                    intPoint = -1
                    With dgvData
                        .Visible = False
                        Do While NpgsqlDataRdr.Read()

                            intPoint = intPoint + 1
                            .Rows.Add()
                            strBTU = NpgsqlDataRdr("btunum").ToString.Trim()
                            ' Cell 0 shows the code, a hyphen, and the name ORCA_Get_ByotoName
                            ' returns for that code.
                            .Rows(intPoint).Cells(0).Value = strBTU & "-" & ORCA_Get_ByotoName(strBTU)

                            strWork = NpgsqlDataRdr("shokaikbn").ToString.Trim()
                            ' Only "1" shows 初回; any other value, including empty, shows 継続.
                            If strWork = "1" Then
                                .Rows(intPoint).Cells(1).Value = "初回"
                            Else
                                .Rows(intPoint).Cells(1).Value = "継続"
                            End If

                            strWork = NpgsqlDataRdr("shonum").ToString.Trim
                            .Rows(intPoint).Cells(2).Value = strWork

                            strWork = NpgsqlDataRdr("nyuinka").ToString.Trim()
                            ' Code and department name are joined with no separator, unlike cell
                            ' 0.
                            .Rows(intPoint).Cells(3).Value = strWork & ORCA_Get_KaName(strWork).Trim()

                            strNyuubi = Convert_ORCADate(NpgsqlDataRdr("nyuinymd").ToString.Trim)
                            .Rows(intPoint).Cells(4).Value = strNyuubi
                            strTaiinYMD = Convert_ORCADate(NpgsqlDataRdr("taiinymd").ToString.Trim)
                            .Rows(intPoint).Cells(5).Value = strTaiinYMD
                            ' An empty converted discharge date leaves the day cell blank. An
                            ' unparsable admission date throws into the Catch, which stops loading
                            ' the remaining rows.
                            If strTaiinYMD.Length > 0 Then
                                intDay = Calc_Days(Date.Parse(strNyuubi), Date.Parse(strTaiinYMD))
                                strWork = intDay.ToString
                                .Rows(intPoint).Cells(6).Value = strWork
                            End If

                            ' DoEvents lets the window respond between rows while the hidden grid
                            ' fills.
                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    NpgsqlDataRdr.Close()
                End If
            End If
            intRet = 0
        Catch ex As Exception
            ' The grid may have been hidden mid-loop, so the error path makes it visible again.
            dgvData.Visible = True
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Windows.Forms.Cursor.Current = Cursors.Default

        Return intRet
    End Function

    ''' <summary>
    ''' Same load pattern as Set_Data for dgvData2, one row per disease record: department name,
    ''' main flag, name, start date, outcome and outcome date.
    ''' </summary>
    Private Function Set_Data2(ByVal strWSQL As String) As Integer
        Dim intRet, i As Integer
        Dim intPoint As Integer
        Dim strWork As String

        strWork = ""
        Try
            With dgvData2
                .Visible = False

                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            intRet = Execute_QueryNpgSQL(strWSQL, 1)

            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If Not NpgsqlDataRdr Is Nothing Then
                If NpgsqlDataRdr.HasRows = True Then

                    intPoint = -1
                    With dgvData2
                        .Visible = False
                        Do While NpgsqlDataRdr.Read()

                            intPoint = intPoint + 1
                            .Rows.Add()

                            strWork = NpgsqlDataRdr("sryka").ToString.Trim
                            .Rows(intPoint).Cells(0).Value = ORCA_Get_KaName(strWork)

                            strWork = NpgsqlDataRdr("syubyoflg").ToString.Trim()
                            ' Only "1" marks the row as 主; other values leave the cell empty.
                            If strWork = "1" Then
                                .Rows(intPoint).Cells(1).Value = "主"
                            End If

                            strWork = NpgsqlDataRdr("byomei").ToString.Trim()
                            .Rows(intPoint).Cells(2).Value = strWork

                            strWork = NpgsqlDataRdr("sryymd").ToString.Trim()
                            ' Empty ORCA dates are left blank rather than passed to the converter.
                            If strWork.Length > 0 Then
                                .Rows(intPoint).Cells(3).Value = Convert_ORCADate_Wareki2(strWork)
                            End If

                            strWork = NpgsqlDataRdr("tenkikbn").ToString.Trim()
                            If strWork.Length > 0 Then
                                .Rows(intPoint).Cells(4).Value = Convert_Tenki(strWork)
                            End If

                            strWork = NpgsqlDataRdr("tenkiymd").ToString.Trim()
                            If strWork.Length > 0 Then
                                .Rows(intPoint).Cells(5).Value = Convert_ORCADate_Wareki2(strWork)
                            End If

                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    NpgsqlDataRdr.Close()
                End If
            End If
            intRet = 0
        Catch ex As Exception
            dgvData2.Visible = True
            Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Windows.Forms.Cursor.Current = Cursors.Default

        Return intRet
    End Function

    ''' <summary>
    ''' 患者番号で患者情報を表示し、strNowPatientID にORCAの患者IDを入れる。1:患者未登録
    ''' </summary>
    Private Function Print_Patient_Data(ByVal strCode As String) As Integer
        ' strCode is bound to @p0, and the join pairs the number table with the patient
        ' information table on ptid.
        Execute_QueryNpgSQL("SELECT tbl_ptnum.ptid, ptnum, name, kananame, birthday, sex, home_adrs, home_tel1 FROM tbl_ptnum INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid WHERE ptnum = @p0", 1, strCode)
        ' Only the first matching row is read. Returning 1 leaves all labels and strNowPatientID
        ' holding whatever they held before.
        If NpgsqlDataRdr Is Nothing OrElse Not NpgsqlDataRdr.Read() Then
            Return 1
        End If

        strNowPatientID = NpgsqlDataRdr("ptid").ToString.Trim
        lbCode.Text = NpgsqlDataRdr("ptnum").ToString.Trim
        lbName.Text = NpgsqlDataRdr("name").ToString.Trim
        lbKana.Text = NpgsqlDataRdr("kananame").ToString.Trim
        ' The birthday is converted to the era text that Print_Sheet later slices by character
        ' position.
        lbBirth.Text = Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim)
        ' Sex "1" maps to 男; every other value, including empty, maps to 女.
        lbSex.Text = If(NpgsqlDataRdr("sex").ToString.Trim = "1", "男", "女")
        lbAddress.Text = NpgsqlDataRdr("home_adrs").ToString.Trim
        lbTel.Text = NpgsqlDataRdr("home_tel1").ToString.Trim
        NpgsqlDataRdr.Close()

        Return 0
    End Function

#End Region
End Class
