' Stand-in for System.Data.SqlServerCe (SQL Server Compact, Windows-only): the members that basACTDB
' calls, handing on to SQLite through Mono.Data.Sqlite. As SQL Server Compact does with datetime
' columns, date strings in the SQL ('2026/12/16 0:00:00', '2026/12/16') are stored and compared as
' dates, and datetime columns read back as Date values.

Namespace System.Data.SqlServerCe
    Public Enum ResultSetOptions
        Scrollable = 2
    End Enum

    Public Class SqlCeEngine
        Private ReadOnly strConnect As String

        Public Sub New(ByVal connectionString As String)
            strConnect = connectionString
        End Sub

        Public Sub CreateDatabase()
            SqliteConnection.CreateFile(New SqliteConnectionStringBuilder(strConnect).DataSource)
        End Sub
    End Class

    Public Class SqlCeConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Sqlite = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Private Shared ReadOnly rxLiteral As New Regex("'((?:[^']|'')*)'")
        Private Shared ReadOnly strDateFormats() As String = {"yyyy/M/d", "yyyy/M/d H:mm:ss", "yyyy/M/d H:mm"}
        Private ReadOnly cmd As SqliteCommand

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            cmd = New SqliteCommand(rxLiteral.Replace(commandText, AddressOf DateLiteral), connection.Sqlite)
        End Sub

        ''' <summary>A date string literal becomes ISO form, which SQLite orders and reads back as a date.</summary>
        Private Shared Function DateLiteral(ByVal m As Match) As String
            Dim dt As Date
            If Date.TryParseExact(m.Groups(1).Value, strDateFormats, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dt) Then
                Return "'" & dt.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
            End If
            Return m.Value
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return cmd.ExecuteNonQuery()
        End Function

        Public Function ExecuteResultSet(ByVal options As ResultSetOptions) As SqlCeResultSet
            Return New SqlCeResultSet(cmd.ExecuteReader())
        End Function
    End Class

    Public Class SqlCeResultSet
        Private ReadOnly rdr As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            rdr = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rdr.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rdr(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return rdr.Read()
        End Function

        Public Sub Close()
            rdr.Close()
        End Sub
    End Class
End Namespace
