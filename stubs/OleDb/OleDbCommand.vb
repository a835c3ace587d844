' Stand-in for System.Data.OleDb.OleDbCommand with the Jet 4 provider. Each execution hands the
' command to SQLite (Mono.Data.Sqlite) on the connection's open SQLite database, after JetSql has
' carried Jet's SQL over to SQLite and the parameters have been bound by position, as OleDb does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        Private m_Connection As OleDbConnection
        Private ReadOnly m_Parameters As New OleDbParameterCollection()
        Private m_Reading As SqliteCommand

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            m_Connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return m_Connection
            End Get
            Set(value As DbConnection)
                m_Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = ToSqlite()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using c As SqliteCommand = ToSqlite()
                Return c.ExecuteScalar()
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            If m_Reading IsNot Nothing Then m_Reading.Dispose()
            m_Reading = ToSqlite()
            Return m_Reading.ExecuteReader(behavior)
        End Function

        ' The SQLite command: Jet's SQL carried over, its markers named @p0, @p1, ... in order of use,
        ' and the n-th marker given the value of the n-th parameter.
        Private Function ToSqlite() As SqliteCommand
            Dim markers As Integer
            Dim c As New SqliteCommand(JetSql.ToSqlite(CommandText, markers), m_Connection.Sqlite)
            For i As Integer = 0 To markers - 1
                Dim v As Object = If(i < m_Parameters.Count, m_Parameters(i).Value, Nothing)
                If v Is Nothing Then v = DBNull.Value
                ' Jet compares dates and singles as such; SQLite compares dates as the stored text and
                ' keeps every real as a double, so a date is always written in one form and a single
                ' as the double of its decimal digits.
                If TypeOf v Is Date Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                If TypeOf v Is Single Then v = CDbl(CDec(v))
                c.Parameters.Add(New SqliteParameter("@p" & i, v))
            Next
            Return c
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso m_Reading IsNot Nothing Then m_Reading.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
