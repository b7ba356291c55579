''' <summary>
''' 退院証明書の共通変数と設定ファイル（プログラムのフォルダーの ORCATaiinDoc.ini、キー=値）
''' </summary>
Module basORCA_TaiinDoc

    ''' <summary>
    ''' Get_Sys reads this key=value file from the program folder, and Put_Sys rewrites it in full.
    ''' </summary>
    Private Const SYS_FILE As String = "ORCATaiinDoc.ini"

    '医療機関
    Public strUserName As String = ""
    Public strUserAdd As String = ""
    Public strUserTel As String = ""
    'データ保存フォルダー・プリンタ
    Public strSaveForderName As String = ""
    Public strPrinterName As String = ""
    Public strViewCaption As String = "退院証明書"
    'データベース種別　1:サーバー（PostgreSQL）　それ以外:ローカル（SQL Server Compact）
    Public intDBType As Integer = 0
    'ORCA接続
    Public strORCAHost As String = ""
    Public strORCAPort As String = ""
    Public strORCADBName As String = ""
    Public strORCAUser As String = ""
    Public strORCAPassword As String = ""
    'サーバーデータベース接続
    Public strSQLHost As String = ""
    Public strSQLPort As String = ""
    Public strSQLDBName As String = ""
    Public strSQLUser As String = ""
    Public strSQLPassword As String = ""
    'オンラインマニュアル
    Public strManualURL As String = ""

    '表示中の患者（ORCA内部の患者ID）と患者検索で選択された患者番号
    Public strNowPatientID As String = ""
    ''' <summary>
    ''' Set when a patient is selected in the patient search.
    ''' </summary>
    Public strNowKanjyaCode As String = ""

    Public Sub Main()
        ' Runs the default frmMain instance as the main form; the application ends when it closes.
        Application.Run(frmMain)
    End Sub

    ''' <summary>
    ''' 設定の読込。0:正常 -1:エラー
    ''' </summary>
    Public Function Get_Sys() As Integer
        Dim dicSys As New Dictionary(Of String, String)
        Dim intPos As Integer

        Try
            For Each strLine As String In IO.File.ReadAllLines(IO.Path.Combine(Get_AppPath2(), SYS_FILE))
                ' Only the first "=" splits a line, so "Printer = A=B" gives key Printer and value
                ' A=B.
                intPos = strLine.IndexOf("="c)
                ' Lines with no "=", or that begin with it (position 0), are skipped; for a
                ' repeated key the last line wins.
                If intPos > 0 Then
                    dicSys(strLine.Substring(0, intPos).Trim) = strLine.Substring(intPos + 1).Trim
                End If
            Next
        Catch ex As Exception
            ' Returns before any setting is assigned, so the globals keep their earlier values.
            MessageBox.Show(ex.Message, "設定読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try

        ' Keys missing from the file give "".
        strUserName = Sys_Value(dicSys, "UserName")
        strUserAdd = Sys_Value(dicSys, "UserAdd")
        strUserTel = Sys_Value(dicSys, "UserTel")
        strSaveForderName = Sys_Value(dicSys, "SaveForder")
        strPrinterName = Sys_Value(dicSys, "Printer")
        ' A missing or non-numeric DBType gives 0, which selects the local database.
        intDBType = Val(Sys_Value(dicSys, "DBType"))
        strORCAHost = Sys_Value(dicSys, "ORCAHost")
        strORCAPort = Sys_Value(dicSys, "ORCAPort")
        strORCADBName = Sys_Value(dicSys, "ORCADBName")
        strORCAUser = Sys_Value(dicSys, "ORCAUser")
        strORCAPassword = Sys_Value(dicSys, "ORCAPassword")
        strSQLHost = Sys_Value(dicSys, "SQLHost")
        strSQLPort = Sys_Value(dicSys, "SQLPort")
        strSQLDBName = Sys_Value(dicSys, "SQLDBName")
        strSQLUser = Sys_Value(dicSys, "SQLUser")
        strSQLPassword = Sys_Value(dicSys, "SQLPassword")
        strManualURL = Sys_Value(dicSys, "ManualURL")

        Return 0
    End Function

    Private Function Sys_Value(ByVal dicSys As Dictionary(Of String, String), ByVal strKey As String) As String
        ' Looks up a key and returns "" when it is missing, so Get_Sys never fails on an absent
        ' setting.
        If dicSys.ContainsKey(strKey) Then Return dicSys(strKey)
        Return ""
    End Function

    ''' <summary>
    ''' 設定の保存。0:正常 -1:エラー
    ''' </summary>
    Public Function Put_Sys() As Integer
        ' The whole file is rebuilt from the globals in this fixed order, so any other lines in it
        ' are lost.
        Dim strLines() As String = {
            "UserName=" & strUserName,
            "UserAdd=" & strUserAdd,
            "UserTel=" & strUserTel,
            "SaveForder=" & strSaveForderName,
            "Printer=" & strPrinterName,
            "DBType=" & intDBType,
            "ORCAHost=" & strORCAHost,
            "ORCAPort=" & strORCAPort,
            "ORCADBName=" & strORCADBName,
            "ORCAUser=" & strORCAUser,
            "ORCAPassword=" & strORCAPassword,
            "SQLHost=" & strSQLHost,
            "SQLPort=" & strSQLPort,
            "SQLDBName=" & strSQLDBName,
            "SQLUser=" & strSQLUser,
            "SQLPassword=" & strSQLPassword,
            "ManualURL=" & strManualURL}

        Try
            IO.File.WriteAllLines(IO.Path.Combine(Get_AppPath2(), SYS_FILE), strLines)
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設定保存エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

End Module
