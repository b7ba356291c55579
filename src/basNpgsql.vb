''' <summary>
''' ORCAデータベース（PostgreSQL）への問合せ
''' </summary>
Module basNpgsql

    ''' <summary>
    ''' Holds the reader from the last call with intMode 1; that reader owns its connection.
    ''' </summary>
    Public NpgsqlDataRdr As NpgsqlDataReader

    ''' <summary>
    ''' ORCAへのSQL実行。intMode 1:結果を NpgsqlDataRdr に残す　0:更新系
    ''' 値は @p0, @p1 … の順に objValues で渡す。0:正常 -1:エラー
    ''' </summary>
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer, ByVal ParamArray objValues() As Object) As Integer
        Dim cn As NpgsqlConnection
        Dim cmd As NpgsqlCommand
        Dim i As Integer

        ' 接続ごとに開けるリーダーは1つなので、前のリーダーは閉じる
        If NpgsqlDataRdr IsNot Nothing Then NpgsqlDataRdr.Close()
        NpgsqlDataRdr = Nothing

        Try
            ' Each call opens its own connection from the strORCA settings.
            cn = New NpgsqlConnection(New NpgsqlConnectionStringBuilder With {
                .Host = strORCAHost, .Port = Val(strORCAPort), .Database = strORCADBName,
                .Username = strORCAUser, .Password = strORCAPassword}.ConnectionString)
            cn.Open()
            cmd = New NpgsqlCommand(strSQL, cn)
            For i = 0 To objValues.Length - 1
                ' Parameters are named p0, p1 and so on by position; ORCA_Get_Master passes three
                ' values, which fill @p0 to @p2.
                cmd.Parameters.AddWithValue("p" & i, objValues(i))
            Next
            If intMode = 1 Then
                ' With CloseConnection, closing this reader also closes cn; the next call closes
                ' the reader at the start.
                NpgsqlDataRdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            Else
                cmd.ExecuteNonQuery()
                ' An update call closes its connection at once.
                cn.Close()
            End If
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        End Try
    End Function

End Module
