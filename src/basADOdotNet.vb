''' <summary>
''' サーバーデータベース（PostgreSQL）の退院証明データ
''' </summary>
Module basADOdotNet

    ''' <summary>
    ''' DB_Open_SQL builds this connection from the strSQL settings that Get_Sys or frmDB fill in.
    ''' </summary>
    Public sqlConn As NpgsqlConnection
    ''' <summary>
    ''' Holds the reader from the last Execute_Query call with intMode 1, or Nothing.
    ''' </summary>
    Public sqlDataRdr As NpgsqlDataReader

    ''' <summary>接続。0:正常 -1:エラー</summary>
    Public Function DB_Open_SQL() As Integer
        Try
            ' Val gives 0 when the port text does not begin with digits.
            sqlConn = New NpgsqlConnection(New NpgsqlConnectionStringBuilder With {
                .Host = strSQLHost, .Port = Val(strSQLPort), .Database = strSQLDBName,
                .Username = strSQLUser, .Password = strSQLPassword}.ConnectionString)
            sqlConn.Open()
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "データベース接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

    ''' <summary>SQL実行。intMode 1:結果を sqlDataRdr に残す　0:更新系。0:正常 -1:エラー</summary>
    Public Function Execute_Query(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        ' Cleared first, so an update call or a failed call leaves Nothing here.
        sqlDataRdr = Nothing
        Try
            Dim cmd As New NpgsqlCommand(strSQL, sqlConn)
            If intMode = 1 Then
                ' The reader stays open on the shared connection until the caller or DB_Close_SQL
                ' closes it.
                sqlDataRdr = cmd.ExecuteReader()
            Else
                ' Any intMode other than 1 runs the SQL as an update and keeps no result.
                cmd.ExecuteNonQuery()
            End If
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "データベースエラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

    ''' <summary>切断</summary>
    Public Function DB_Close_SQL() As Integer
        ' The open reader is closed before the connection.
        If sqlDataRdr IsNot Nothing Then sqlDataRdr.Close()
        sqlConn.Close()
        Return 0
    End Function

End Module
