''' <summary>
''' ローカルデータベース（SQL Server Compact、プログラムのフォルダーの ORCATaiinDoc.sdf）の退院証明データ
''' </summary>
Module basACTDB

    ''' <summary>
    ''' The database file lives in the program folder, and whether it exists when DB_Open_Compact
    ''' runs decides if a new database and its tables are created.
    ''' </summary>
    Private Const DB_FILE As String = "ORCATaiinDoc.sdf"
    ''' <summary>
    ''' The schema script is read from the program folder and sent as a single command, only right
    ''' after a new database file has been created.
    ''' </summary>
    Private Const SCHEMA_FILE As String = "退院証明データ.sql"

    ''' <summary>
    ''' DB_Open_Compact opens this shared connection; both execute functions and DB_Close_Compact
    ''' use it, so it must be opened first.
    ''' </summary>
    Public SqlCeConn As SqlCeConnection
    ''' <summary>
    ''' Each Execute_Query_Compact2 call replaces this with the result of the latest search, and
    ''' DB_Close_Compact closes it.
    ''' </summary>
    Public SqlCeResultSet As System.Data.SqlServerCe.SqlCeResultSet

    ''' <summary>接続（ファイルがなければ作成してテーブルを作る）。0:正常 -1:エラー</summary>
    Public Function DB_Open_Compact() As Integer
        Dim strFile As String = IO.Path.Combine(Get_AppPath2(), DB_FILE)
        ' The existence check must come before CreateDatabase, because the file exists once it has
        ' been created.
        Dim blnNew As Boolean = Not IO.File.Exists(strFile)

        Try
            If blnNew Then
                ' CreateDatabase makes an empty file; the tables are created later, once the
                ' connection is open.
                Call New SqlCeEngine("Data Source=" & strFile).CreateDatabase()
            End If
            SqlCeConn = New SqlCeConnection("Data Source=" & strFile)
            SqlCeConn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "データベース接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try

        If blnNew Then
            ' The script's result, 0 or -1, becomes the open result. The file already exists by
            ' now, so later opens never run the script again.
            Return Execute_Query_Compact(IO.File.ReadAllText(IO.Path.Combine(Get_AppPath2(), SCHEMA_FILE)), 0)
        End If
        Return 0
    End Function

    ''' <summary>更新系SQLの実行。0:正常 -1:エラー</summary>
    Public Function Execute_Query_Compact(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Try
            Call New SqlCeCommand(strSQL, SqlCeConn).ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "データベースエラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

    ''' <summary>検索SQLの実行（結果は SqlCeResultSet）。0:正常 -1:エラー</summary>
    Public Function Execute_Query_Compact2(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        ' Cleared first so that a failed search leaves Nothing rather than the previous result.
        SqlCeResultSet = Nothing
        Try
            SqlCeResultSet = New SqlCeCommand(strSQL, SqlCeConn).ExecuteResultSet(ResultSetOptions.Scrollable)
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "データベースエラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

    ''' <summary>切断</summary>
    Public Function DB_Close_Compact() As Integer
        ' The result set is closed before its connection.
        If SqlCeResultSet IsNot Nothing Then SqlCeResultSet.Close()
        SqlCeConn.Close()
        Return 0
    End Function

End Module
