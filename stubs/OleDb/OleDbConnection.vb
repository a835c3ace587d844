' Stand-in for System.Data.OleDb.OleDbConnection with the Jet 4 provider (an Access .mdb file).
' It keeps Jet's connection string and opens the file named by its Data Source as a SQLite
' database (Mono.Data.Sqlite); a missing file is created from the schema script AppointmentBook.sql
' that ships in the same folder.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Friend Sqlite As SqliteConnection

        Public Overrides Property ConnectionString As String = ""

        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part As String In ConnectionString.Split(";"c)
                    Dim kv() As String = part.Split(New Char() {"="c}, 2)
                    If kv.Length = 2 AndAlso kv(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then Return kv(1).Trim().Trim(""""c)
                Next
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            Dim file As String = DataSource.Replace("\"c, "/"c)
            Dim script As String = Nothing
            If Not IO.File.Exists(file) Then script = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(file), "AppointmentBook.sql"))
            Sqlite = New SqliteConnection("Data Source=" & file)
            Sqlite.Open()
            If script Is Nothing Then Return
            Using t As SqliteTransaction = Sqlite.BeginTransaction(), c As New SqliteCommand(script, Sqlite, t)
                c.ExecuteNonQuery()
                t.Commit()
            End Using
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ' Required by DbConnection; the program does not use them.
        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Sqlite.ServerVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

    End Class

End Namespace
