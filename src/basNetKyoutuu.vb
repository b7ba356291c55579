''' <summary>
''' 共通処理（日付・年齢・フォルダー・ファイル選択・CSV出力）
''' </summary>
Module basNetKyoutuu

    ''' <summary>和暦の元号（開始日, 漢字, 略字）。新しい元号が先。</summary>
    Private ReadOnly dtEraStart() As Date = {#5/1/2019#, #1/8/1989#, #12/25/1926#, #7/30/1912#, #9/8/1868#}
    ''' <summary>
    ''' The names and keys share their index with dtEraStart, so all three arrays must keep the same
    ''' order.
    ''' </summary>
    Private ReadOnly strEraName() As String = {"令和", "平成", "昭和", "大正", "明治"}
    Private ReadOnly strEraKey() As String = {"R", "H", "S", "T", "M"}

    ''' <summary>
    ''' 期間の日数（初日と末日の両方を数える）
    ''' </summary>
    Public Function Calc_Days(ByVal dtStart As Date, ByVal dtEnd As Date) As Integer
        ' Both ends count as days: 6/1 to 6/10 gives 9 + 1 = 10, and a start and end on the same
        ' day gives 1.
        Return (dtEnd.Date - dtStart.Date).Days + 1
    End Function

    ''' <summary>
    ''' プログラムのフォルダー
    ''' </summary>
    Public Function Get_AppPath2() As String
        Return My.Application.Info.DirectoryPath
    End Function

    ''' <summary>
    ''' フォルダー作成（途中のフォルダーも作る）。0:正常 -1:エラー
    ''' </summary>
    Public Function Create_Forder(ByVal strPath As String) As Integer
        Try
            ' CreateDirectory also succeeds when the folder already exists.
            IO.Directory.CreateDirectory(strPath)
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "フォルダー作成エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' 満年齢
    ''' </summary>
    Public Function Age(ByVal dtBirth As Date, ByVal dtToday As Date) As Integer
        Dim intAge As Integer = dtToday.Year - dtBirth.Year
        ' Month and day are packed as month*100+day. Born 3/15 (315) and checked on 3/14 (314)
        ' gives one year less. Someone born on 2/29 gains the year on 3/1 in non-leap years.
        If dtToday.Month * 100 + dtToday.Day < dtBirth.Month * 100 + dtBirth.Day Then
            intAge = intAge - 1
        End If
        Return intAge
    End Function

    ''' <summary>
    ''' 和暦変換　1:令和8年12月16日　3:R08.12.16（元号略字M/T/S/H/R）
    ''' </summary>
    Public Function Convert_Date_Wareki(ByVal dtDate As Date, ByVal intKind As Integer) As String
        Dim i, intYear As Integer

        ' The loop stops one short of the last index, so any date before the last start date still
        ' falls into the oldest era. Example: 2019/4/30 is before 2019/5/1 but on or after
        ' 1989/1/8, so i is 1.
        For i = 0 To dtEraStart.Length - 2
            If dtDate.Date >= dtEraStart(i) Then Exit For
        Next
        ' The start year of an era counts as year 1: 2019 - 1989 + 1 = 31.
        intYear = dtDate.Year - dtEraStart(i).Year + 1

        ' Every intKind other than 1 gives the short form.
        If intKind = 1 Then
            Return strEraName(i) & intYear & "年" & dtDate.Month & "月" & dtDate.Day & "日"
        End If
        ' Example: 2012/6/28 gives "H" & "24" & ".06.28", that is "H24.06.28".
        Return strEraKey(i) & intYear.ToString("00") & dtDate.ToString(".MM.dd")
    End Function

    ''' <summary>
    ''' 保存ファイル名の選択。キャンセル時は ""
    ''' </summary>
    Public Function Get_FileName(ByVal strDefaultName As String, ByVal strForder As String, ByVal strFilter As String, ByVal strTitle As String) As String
        ' Using disposes of the dialog even when the function returns from inside the block.
        Using dlg As New SaveFileDialog
            dlg.FileName = strDefaultName
            dlg.InitialDirectory = strForder
            dlg.Filter = strFilter
            dlg.Title = strTitle
            If dlg.ShowDialog() = DialogResult.OK Then
                Return dlg.FileName
            End If
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' フォルダーの選択。キャンセル時は ""
    ''' </summary>
    Public Function Get_Forder(ByVal strDescription As String, ByVal strForder As String) As String
        Using dlg As New FolderBrowserDialog
            dlg.Description = strDescription
            dlg.SelectedPath = strForder
            If dlg.ShowDialog() = DialogResult.OK Then
                Return dlg.SelectedPath
            End If
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' グリッドの内容を見出し行付きでCSVに書き出す。0:正常 -1:エラー
    ''' </summary>
    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFileName As String) As Integer
        ' One list is reused for every line and is cleared before each row.
        Dim strLine As New List(Of String)

        Try
            ' False overwrites any existing file.
            Using sw As New IO.StreamWriter(strFileName, False, Text.Encoding.UTF8)
                For Each col As DataGridViewColumn In dgv.Columns
                    strLine.Add(CSV_Field(col.HeaderText))
                Next
                sw.WriteLine(String.Join(",", strLine))

                For Each row As DataGridViewRow In dgv.Rows
                    strLine.Clear()
                    For Each cell As DataGridViewCell In row.Cells
                        ' Convert.ToString turns Nothing or DBNull into an empty string, so empty
                        ' cells become empty fields.
                        strLine.Add(CSV_Field(Convert.ToString(cell.Value)))
                    Next
                    sw.WriteLine(String.Join(",", strLine))
                Next
            End Using
            Return 0
        Catch ex As Exception
            ' Unlike the other helpers, this one shows no message, so the caller must report the
            ' failure.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' CSVの1項目（カンマ・引用符・改行を含む時は "" で囲む）
    ''' </summary>
    Private Function CSV_Field(ByVal strValue As String) As String
        ' Example: a,b becomes "a,b", and He said "x" becomes "He said ""x""".
        If strValue.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & strValue.Replace("""", """""") & """"
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' ファイル・URLを関連付けられたプログラムで開く。Mono の Process.Start は Linux で開くプログラムに
    ''' 渡せないので、そこでは xdg-open に（\ を / にして）渡す。
    ''' </summary>
    Public Sub Open_Shell(ByVal strFile As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is wrapped in quotes so that a path with spaces reaches xdg-open as one
            ' argument.
            Process.Start("xdg-open", """" & strFile.Replace("\", "/") & """")
        Else
            Process.Start(strFile)
        End If
    End Sub

End Module
