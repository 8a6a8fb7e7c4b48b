' Stand-in for System.Data.SqlServerCe (SQL Server Compact): SqlCeCommand, SqlCeParameter and SqlCeDataReader, rewriting the few SQL Server forms SQLite lacks.
Namespace System.Data.SqlServerCe

    Public Class SqlCeCommand
        Implements IDisposable

        Private ReadOnly _sql As String
        Private ReadOnly _conn As SqlCeConnection
        Private _inner As SqliteCommand

        Public Sub New(commandText As String, connection As SqlCeConnection)
            _sql = commandText
            _conn = connection
        End Sub

        Public ReadOnly Property Parameters As New List(Of SqlCeParameter)

        Public Function ExecuteNonQuery() As Integer
            Return Prepare().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Prepare().ExecuteScalar()
        End Function

        Public Function ExecuteReader(behavior As CommandBehavior) As SqlCeDataReader
            Return New SqlCeDataReader(Prepare().ExecuteReader(behavior))
        End Function

        Private Function Prepare() As SqliteCommand
            If _inner IsNot Nothing Then _inner.Dispose()
            _inner = New SqliteCommand(ToSqlite(_sql), _conn.Inner)
            For Each p In Parameters
                _inner.Parameters.Add(New SqliteParameter(p.ParameterName, p.Value))
            Next
            Return _inner
        End Function

        ''' <summary>The SQL Server forms the given statements use and SQLite lacks: TOP n, GetDate(),
        ''' ROWGUIDCOL, a primary key added by ALTER TABLE (made a unique index), and text columns that
        ''' compare without case, as SQL Server Compact's do.</summary>
        Friend Shared Function ToSqlite(sql As String) As String
            ' SQL Server Compact runs TOP itself, but here only a TOP at the very start of the
            ' statement becomes LIMIT. For example, "SELECT TOP (5) * FROM t;" turns into "SELECT
            ' * FROM t LIMIT 5", while a TOP inside a subquery passes on unchanged.
            Dim top = Regex.Match(sql, "^\s*SELECT\s+TOP\s*\(?\s*(\d+)\s*\)?\s+", RegexOptions.IgnoreCase)
            If top.Success Then
                sql = "SELECT " & sql.Substring(top.Length).TrimEnd().TrimEnd(";"c) & " LIMIT " & top.Groups(1).Value
            End If
            ' The unique index stands in for the key. Unlike a SQL Server primary key, it still
            ' accepts NULL in its columns.
            sql = Regex.Replace(sql, "^\s*ALTER\s+TABLE\s+(\S+)\s+ADD\s+CONSTRAINT\s+(\S+)\s+PRIMARY\s+KEY\s*(\([^)]*\))", "CREATE UNIQUE INDEX $2 ON $1 $3", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\s+ROWGUIDCOL\b", "", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\b(NVARCHAR\s*\(\s*\d+\s*\)|NTEXT)", "$1 COLLATE NOCASE", RegexOptions.IgnoreCase)
            ' Local time in the text form Mono.Data.Sqlite stores DateTime values in, so the two compare.
            Return Regex.Replace(sql, "\bGETDATE\s*\(\s*\)", "strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')", RegexOptions.IgnoreCase)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _inner IsNot Nothing Then _inner.Dispose()
        End Sub

    End Class

    Public Class SqlCeParameter

        Public Sub New(parameterName As String, value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub

        Public Property ParameterName As String
        Public Property Value As Object

    End Class

    Public Class SqlCeDataReader
        Implements IDisposable

        Private ReadOnly _inner As SqliteDataReader

        Friend Sub New(inner As SqliteDataReader)
            _inner = inner
        End Sub

        Public Function Read() As Boolean
            Return _inner.Read()
        End Function

        Public Function IsDBNull(ordinal As Integer) As Boolean
            Return _inner.IsDBNull(ordinal)
        End Function

        Public Function GetBoolean(ordinal As Integer) As Boolean
            Return _inner.GetBoolean(ordinal)
        End Function

        Public Function GetDateTime(ordinal As Integer) As DateTime
            Return _inner.GetDateTime(ordinal)
        End Function

        Public Function GetGuid(ordinal As Integer) As Guid
            Return _inner.GetGuid(ordinal)
        End Function

        Public Function GetInt32(ordinal As Integer) As Integer
            Return _inner.GetInt32(ordinal)
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return _inner.GetString(ordinal)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _inner.Dispose()
        End Sub

    End Class

End Namespace
