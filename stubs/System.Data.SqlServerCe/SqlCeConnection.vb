' Stand-in for System.Data.SqlServerCe (SQL Server Compact): SqlCeConnection and SqlCeEngine over a SQLite file, through Mono.Data.Sqlite.
Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly _path As String

        ''' <summary>Only Data Source counts; it names the SQLite file.</summary>
        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
            _path = DataSource(connectionString)
            Inner = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = _path}.ConnectionString)
        End Sub

        Public ReadOnly Property ConnectionString As String

        Friend Shared Function DataSource(connectionString As String) As String
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Return CStr(builder("Data Source"))
        End Function

        ''' <summary>Like SQL Server Compact, fails when the file does not exist (SqlCeEngine.CreateDatabase makes it).</summary>
        Public Sub Open()
            If Not File.Exists(_path) Then
                Throw New SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " & _path & " ]")
            End If
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

    Public Class SqlCeEngine
        Implements IDisposable

        Private ReadOnly _path As String

        Public Sub New(connectionString As String)
            _path = SqlCeConnection.DataSource(connectionString)
        End Sub

        ''' <summary>Creates an empty database file; fails when it exists already.</summary>
        Public Sub CreateDatabase()
            If File.Exists(_path) Then
                Throw New SqlCeException("The database file already exists. [ Data Source = " & _path & " ]")
            End If
            Using conn As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = _path}.ConnectionString)
                conn.Open()
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class SqlCeException
        Inherits Data.Common.DbException

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

    End Class

End Namespace
