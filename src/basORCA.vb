''' <summary>
''' ORCAのマスター（診療科・病棟・ドクター）と日付・転帰の変換
''' </summary>
Module basORCA

    'ドクター一覧（1から intORCADoctorCount まで）
    Public strORCADoctorName() As String = {""}
    ''' <summary>
    ''' Index 0 is a blank placeholder, and doctor names fill indexes 1 to intORCADoctorCount.
    ''' </summary>
    Public intORCADoctorCount As Integer = 0

    Private ReadOnly dicKaName As New Dictionary(Of String, String)
    Private ReadOnly dicByotoName As New Dictionary(Of String, String)

    ''' <summary>
    ''' システム管理マスターの読込（1005:診療科 1010:ドクター 5000:病棟）。
    ''' 名称の検索は NpgsqlDataRdr を開いたまま行われるので、ここで一度だけ読んでおく。
    ''' </summary>
    Public Function ORCA_Get_Master() As Integer
        Dim strKanricd, strKbncd, strName As String

        ' Everything is reset first, so reading the master again does not append duplicates.
        dicKaName.Clear()
        dicByotoName.Clear()
        intORCADoctorCount = 0
        ReDim strORCADoctorName(0)

        ' Rows come sorted by kbncd within each code, so doctor names are numbered in kbncd order.
        If Execute_QueryNpgSQL("SELECT kanricd, kbncd, kanritbl FROM tbl_syskanri WHERE kanricd IN (@p0, @p1, @p2) ORDER BY kanricd, kbncd", 1, "1005", "1010", "5000") <> 0 Then
            Return -1
        End If

        Do While NpgsqlDataRdr.Read()
            strKanricd = NpgsqlDataRdr("kanricd").ToString.Trim
            strKbncd = NpgsqlDataRdr("kbncd").ToString.Trim
            strName = NpgsqlDataRdr("kanritbl").ToString.Trim
            Select Case strKanricd
                Case "1005"
                    ' If a kbncd appears twice, the later row's name replaces the earlier one.
                    dicKaName(strKbncd) = strName
                Case "5000"
                    dicByotoName(strKbncd) = strName
                ' The query returns only 1005, 1010 and 5000 rows, so this branch receives only
                ' doctor rows.
                Case Else
                    intORCADoctorCount = intORCADoctorCount + 1
                    ' ReDim Preserve grows the array by one slot for each doctor and keeps the
                    ' earlier names.
                    ReDim Preserve strORCADoctorName(intORCADoctorCount)
                    strORCADoctorName(intORCADoctorCount) = strName
            End Select
        Loop
        NpgsqlDataRdr.Close()

        Return 0
    End Function

    ''' <summary>診療科コード → 診療科名</summary>
    Public Function ORCA_Get_KaName(ByVal strCode As String) As String
        If dicKaName.ContainsKey(strCode) Then Return dicKaName(strCode)
        Return ""
    End Function

    ''' <summary>病棟番号 → 病棟名</summary>
    Public Function ORCA_Get_ByotoName(ByVal strCode As String) As String
        If dicByotoName.ContainsKey(strCode) Then Return dicByotoName(strCode)
        Return ""
    End Function

    ''' <summary>ORCAの日付 "20120628" → "2012/06/28"（空の日付は ""）</summary>
    Public Function Convert_ORCADate(ByVal strDate As String) As String
        ' Any string shorter than eight characters, including an empty one, is treated as having
        ' no date.
        If strDate.Length < 8 Then Return ""
        Return strDate.Substring(0, 4) & "/" & strDate.Substring(4, 2) & "/" & strDate.Substring(6, 2)
    End Function

    ''' <summary>ORCAの日付 "20120628" → 和暦 "H24.06.28"</summary>
    Public Function Convert_ORCADate_Wareki2(ByVal strDate As String) As String
        ' Needs at least eight digits: for a shorter value the empty string goes to Date.Parse,
        ' which throws.
        Return Convert_Date_Wareki(Date.Parse(Convert_ORCADate(strDate)), 3)
    End Function

    ''' <summary>転帰区分 → 名称</summary>
    Public Function Convert_Tenki(ByVal strCode As String) As String
        Select Case strCode
            Case "1"
                Return "治ゆ"
            Case "2"
                Return "死亡"
            Case "3"
                Return "中止"
            Case "4"
                Return "移行"
            Case Else
                ' Unknown codes are returned unchanged.
                Return strCode
        End Select
    End Function

End Module
