' Keeps a print-job queue and named file collections in a local SQL Server Compact database under
' the common application-data folder. The shared instance builds the file and tables on first use.
' Every other method opens its own short-lived connection, runs one statement and logs any
' exception instead of throwing it. Jobs go in through Add and are picked one at a time by
' GetEntry. SetThreaded then marks the picked row so the next GetEntry skips it, and Update writes
' back its flags, retry fields and the whole job as XML. Collections use one parent row with child
' rows linked through SubId.
Imports System.Data.SqlServerCe
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports log4net

Public Class StorageService

    Private Shared _logger As ILog = LogManager.GetLogger(GetType(StorageService))

    ''' <summary>
    ''' Lazy(Of T) builds one StorageService, and so runs UpgradeStructure once, on the first read
    ''' of Instance. Its default mode makes that first build happen once across threads. The public
    ''' constructor still lets other code build extra instances, and each of those reruns the schema
    ''' step.
    ''' </summary>
    Private Shared _instance As New Lazy(Of StorageService)(Function() New StorageService)

    Public Shared ReadOnly Property Instance() As StorageService
        Get
            Return _instance.Value
        End Get
    End Property

    ''' <summary>
    ''' This default is always replaced in the constructor, so every connection uses the full path
    ''' built there.
    ''' </summary>
    Private _database As String = "Storage.sdf"

    Public Sub New()

        ' CommonApplicationData is shared by all users on the machine, so every process and
        ' account reads and writes the same queue file.
        _database = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "TELVOLIACENTER\BMSERVER\Storage.sdf")
        _logger.InfoFormat("Using storage => {0}", _database)
        ' The schema step must finish before any query; its failures are swallowed, so a broken
        ' database shows up only later, as logged errors from the other methods.
        UpgradeStructure()
    End Sub

    ''' <summary>
    ''' Creates the database file when it is missing, then [Queue] and [Collecting]. Any failure,
    ''' including failing to open the file, is swallowed, so construction never throws from here.
    ''' </summary>
    Private Sub UpgradeStructure()
        Try
            Using conn As SqlCeConnection = GetConnection()
                ' The check runs before conn.Open because opening a missing .sdf file fails;
                ' GetConnection only builds the connection object and does not open it.
                If Not System.IO.File.Exists(_database) Then
                    ' CreateDirectory does nothing when the folder already exists, and
                    ' CreateDatabase needs the folder to be there.
                    System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(_database))
                    Using engine As New SqlCeEngine(conn.ConnectionString)
                        engine.CreateDatabase()
                    End Using
                End If
                ' Opening comes after the create step so that a newly made file is what gets
                ' opened.
                conn.Open()

                ' CREATE TABLE throws when [Queue] already exists, and this catch swallows it.
                Try
                    Using command As New SqlCeCommand("CREATE TABLE [Queue] ([Id] UNIQUEIDENTIFIER NOT NULL PRIMARY KEY, [CreatedAt] DATETIME, [Threaded] BIT, [Failed] BIT, [Complete] BIT, [Disabled] BIT, [RetryCount] INT, [RetryAt] DATETIME, [JobId] NVARCHAR(255), [Username] NVARCHAR(255), [JobData] NTEXT);", conn)
                        command.ExecuteNonQuery()
                    End Using
                Catch ex As Exception
                End Try

                ' All three statements share one Try, so when CREATE TABLE fails because the table
                ' exists, the key and index statements are skipped too. If the ALTER fails, the
                ' index is not created.
                Try
                    Using command As New SqlCeCommand("CREATE TABLE [Collecting] ([Id] UNIQUEIDENTIFIER NOT NULL ROWGUIDCOL, [SubId] UNIQUEIDENTIFIER, [Name] NVARCHAR(255), [Settings] NTEXT, [File] NVARCHAR(255), [Pages] INT, [Size] INT, [CreatedAt] DATETIME, [Username] NVARCHAR(255));", conn)
                        command.ExecuteNonQuery()
                    End Using
                    Using command As New SqlCeCommand("ALTER TABLE [Collecting] ADD CONSTRAINT [PK__Collecting__0000000000000040] PRIMARY KEY ([Id]);", conn)
                        command.ExecuteNonQuery()
                    End Using

                    Using command As New SqlCeCommand("CREATE UNIQUE INDEX [UQ__Collecting__0000000000000038] ON [Collecting] ([Id] ASC);", conn)
                        command.ExecuteNonQuery()
                    End Using
                Catch ex As Exception
                End Try

                ' The Using block would dispose the connection anyway; the explicit Close and
                ' Dispose just end it before the block exits.
                conn.Close()
                conn.Dispose()
            End Using
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns an unopened connection, and the caller owns opening and disposing it. Max Database
    ''' Size is in megabytes, so the file may grow to 2048 MB. The path sits inside single quotes in
    ''' the connection string.
    ''' </summary>
    Private Function GetConnection() As SqlCeConnection
        _logger.Debug("Creating new connection")
        Return New SqlCeConnection("Max Database Size=2048;Persist Security Info = True; Data Source = '" & _database & "';")
    End Function

    ''' <summary>
    ''' Both arguments are ages in hours. For example, complete = 24 and failure = 72 delete
    ''' completed rows created 24 or more hours ago and failed rows created 72 or more hours ago.
    ''' Zero removes every matching row up to now. Each delete has its own connection and Try, so a
    ''' failure in the first still lets the second run.
    ''' </summary>
    Public Sub Clean(complete As Integer, failure As Integer)
        _logger.DebugFormat("Clean up => complete {0} / failure {1}", complete, failure)
        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                ' Add never writes Complete or Failed, so they stay NULL until Update sets them. A
                ' NULL never equals the parameter, so rows that were never updated are not removed
                ' here.
                Using command As New SqlCeCommand("DELETE FROM Queue WHERE Complete = @Complete AND CreatedAt <= @CreatedAt", conn)
                    command.Parameters.Add(New SqlCeParameter("Complete", True))
                    ' The cutoff is local time now minus the given hours and is compared with
                    ' CreatedAt, not with a completion time.
                    command.Parameters.Add(New SqlCeParameter("CreatedAt", DateTime.Now.AddHours(-complete)))
                    Dim count = command.ExecuteNonQuery()
                    _logger.DebugFormat("deleted {0} complete jobs from database", count)
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while cleaning complete jobs", exc)
        End Try

        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("DELETE FROM Queue WHERE Failed = @Failed AND CreatedAt <= @CreatedAt", conn)
                    command.Parameters.Add(New SqlCeParameter("Failed", True))
                    command.Parameters.Add(New SqlCeParameter("CreatedAt", DateTime.Now.AddHours(-failure)))
                    Dim count = command.ExecuteNonQuery()
                    _logger.DebugFormat("deleted {0} failed jobs from database", count)
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while cleaning complete jobs", exc)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the job with the given Id, or Nothing for an empty Guid, a missing row or any error.
    ''' The XML body gives all fields, and then Id and Threaded are overwritten from the row and its
    ''' columns.
    ''' </summary>
    Public Function GetEntryById(ByVal id As Guid) As PrintJob
        Try
            _logger.DebugFormat("Reading entry for id: " & id.ToString())
            ' The empty Guid returns before any connection is opened.
            If id = Guid.Empty Then Return Nothing
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("SELECT TOP 1 Threaded, JobData FROM Queue WHERE Id = @Id", conn)
                    command.Parameters.Add(New SqlCeParameter("Id", id))

                    ' CloseConnection closes the connection when the reader is disposed, and the
                    ' Return inside the loop leaves through that disposal. Only the first row is
                    ' used.
                    Using reader As SqlCeDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                        While reader.Read()
                            Dim e As New PrintJob()

                            ' A NULL JobData leaves a default PrintJob that carries only the Id
                            ' and Threaded set below.
                            If (reader.IsDBNull(1) = False) Then
                                e = XmlService.XMLDeSerialize(Of PrintJob)(reader.GetString(1))
                            End If

                            e.Id = id.ToString()
                            ' GetBoolean on a NULL Threaded throws, which the catch logs, and the
                            ' method then returns Nothing. Add always writes False, so this
                            ' happens only for rows written by other code.
                            e.Threaded = reader.GetBoolean(0)

                            Return e
                        End While
                    End Using
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while reading job from database", exc)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the oldest eligible job, or Nothing when none qualifies or on error. It does not
    ''' mark the row, so the caller must call SetThreaded before the next GetEntry, or the same job
    ''' is returned again.
    ''' </summary>
    Public Function GetEntry() As PrintJob
        Try
            _logger.DebugFormat("try reading entry from spooler")
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                ' Rows qualify when not Threaded, not Disabled, and either never retried or past
                ' RetryAt. For example, RetryCount 2 with RetryAt 10:05 is skipped at 10:04 and
                ' picked at 10:06. NULL flags or a NULL RetryCount never match, so only rows
                ' inserted by Add (False, False, 0) or updated later qualify. GetDate() is
                ' evaluated by the embedded engine in this process, so it uses the same local
                ' clock that set RetryAt.
                Using command As New SqlCeCommand("SELECT TOP 1 Id, Threaded, JobData FROM Queue WHERE Threaded = @Threaded AND Disabled = @Disabled AND (RetryCount = '0' OR (RetryCount > '0' AND GetDate() > RetryAt)) ORDER BY CreatedAt", conn)
                    command.Parameters.Add(New SqlCeParameter("Threaded", False))
                    command.Parameters.Add(New SqlCeParameter("Disabled", False))

                    Using reader As SqlCeDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                        While reader.Read()
                            _logger.Debug("found entry to process")

                            Dim entry As New PrintJob()

                            ' The column values override the deserialized Id and Threaded, so the
                            ' stored columns win over whatever the XML body holds.
                            If (reader.IsDBNull(2) = False) Then
                                entry = XmlService.XMLDeSerialize(Of PrintJob)(reader.GetString(2))
                            End If

                            entry.Id = reader.GetGuid(0).ToString()
                            entry.Threaded = reader.GetBoolean(1)

                            Return entry
                        End While
                        command.Dispose()
                    End Using
                End Using
                conn.Close()
                conn.Dispose()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while reading job from database", exc)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns all jobs ordered by CreatedAt, or only one user's jobs when a non-blank username is
    ''' given. On an error the catch keeps the jobs read so far, so the list may be partial but is
    ''' never Nothing.
    ''' </summary>
    Public Function GetEntries(username As String) As List(Of PrintJob)
        Dim entries As List(Of PrintJob) = New List(Of PrintJob)
        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Dim sql = "SELECT Id, Threaded, Failed, CreatedAt, JobId, JobData, Complete, Disabled FROM Queue ORDER BY CreatedAt"
                ' A null, empty or whitespace username selects the unfiltered query. The parameter
                ' below is added under the same test, so the query text and its parameters always
                ' match.
                If String.IsNullOrWhiteSpace(username) = False Then
                    sql = "SELECT Id, Threaded, Failed, CreatedAt, JobId, JobData, Complete, Disabled FROM Queue WHERE Username = @Username ORDER BY CreatedAt"
                End If

                Using command As New SqlCeCommand(sql, conn)
                    If String.IsNullOrWhiteSpace(username) = False Then
                        command.Parameters.Add(New SqlCeParameter("Username", username))
                    End If

                    Using reader As SqlCeDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)
                        While reader.Read()
                            Dim entry As New PrintJob()

                            ' The XML body supplies the fields that have no column, such as the
                            ' timestamps checked below. Each non-NULL column then replaces the
                            ' matching property.
                            If (reader.IsDBNull(5) = False) Then
                                entry = XmlService.XMLDeSerialize(Of PrintJob)(reader.GetString(5))
                            End If

                            entry.Id = reader.GetGuid(0).ToString()
                            If (reader.IsDBNull(1) = False) Then
                                entry.Threaded = reader.GetBoolean(1)
                            End If
                            If (reader.IsDBNull(2) = False) Then
                                entry.Failed = reader.GetBoolean(2)
                            End If
                            If (reader.IsDBNull(3) = False) Then
                                entry.CreatedAt = reader.GetDateTime(3)
                            End If
                            If (reader.IsDBNull(4) = False) Then
                                entry.JobId = reader.GetString(4)
                            End If
                            If (reader.IsDBNull(6) = False) Then
                                entry.Complete = reader.GetBoolean(6)
                            End If
                            If (reader.IsDBNull(7) = False) Then
                                entry.Disabled = reader.GetBoolean(7)
                            End If

                            ' DateTime.MinValue in any of these six timestamps is turned into
                            ' Nothing, so a zeroed value read from the XML shows as unset to
                            ' callers.
                            If entry.FailedAt.HasValue Then
                                If entry.FailedAt.Value = DateTime.MinValue Then
                                    entry.FailedAt = Nothing
                                End If
                            End If

                            If entry.CompletedAt.HasValue Then
                                If entry.CompletedAt.Value = DateTime.MinValue Then
                                    entry.CompletedAt = Nothing
                                End If
                            End If

                            If entry.DisabledAt.HasValue Then
                                If entry.DisabledAt.Value = DateTime.MinValue Then
                                    entry.DisabledAt = Nothing
                                End If
                            End If

                            If entry.LastChangedAt.HasValue Then
                                If entry.LastChangedAt.Value = DateTime.MinValue Then
                                    entry.LastChangedAt = Nothing
                                End If
                            End If

                            If entry.RunningAt.HasValue Then
                                If entry.RunningAt.Value = DateTime.MinValue Then
                                    entry.RunningAt = Nothing
                                End If
                            End If

                            If entry.RetryAt.HasValue Then
                                If entry.RetryAt.Value = DateTime.MinValue Then
                                    entry.RetryAt = Nothing
                                End If
                            End If

                            entries.Add(entry)
                        End While
                    End Using
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while reading entries from database", exc)
        End Try

        ' This writes to standard output, not to the log.
        Console.WriteLine("returning entries => " & entries.Count)
        Return entries
    End Function

    ''' <summary>
    ''' Sets Threaded on the passed object first and then on its row. If the update fails, the
    ''' object stays True while the row stays False, and GetEntry can return the job again. New Guid
    ''' throws on an Id that is not a GUID string, and the catch logs that.
    ''' </summary>
    Public Sub SetThreaded(ByRef entry As PrintJob)

        entry.Threaded = True
        Try
            _logger.Debug("try updating entry for threading")
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("UPDATE Queue SET Threaded = @Threaded WHERE Id = @Id", conn)
                    command.Parameters.Add(New SqlCeParameter("Threaded", entry.Threaded))
                    command.Parameters.Add(New SqlCeParameter("Id", New Guid(entry.Id)))
                    command.ExecuteNonQuery()
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while threading job in database", exc)
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the object in memory; nothing is written to the database, so the values last
    ''' only until a later Update serializes them into JobData.
    ''' </summary>
    Public Sub SetRunning(ByRef entry As PrintJob)
        entry.Running = True
        entry.RunningAt = DateTime.Now

    End Sub

    ''' <summary>
    ''' Deletes by Id only. A row that is already missing changes nothing and raises no error.
    ''' </summary>
    Public Sub DeleteEntry(entry As PrintJob)

        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("DELETE FROM Queue WHERE Id = @Id", conn)
                    command.Parameters.Add(New SqlCeParameter("Id", New Guid(entry.Id)))
                    command.ExecuteNonQuery()
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while deleting job from database", exc)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the flag columns GetEntry and Clean filter on, plus the whole job as XML, so the
    ''' columns and the body match after each call. CreatedAt and Username are not touched.
    ''' </summary>
    Public Sub Update(entry As PrintJob)

        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("UPDATE Queue SET Threaded = @Threaded, Failed = @Failed, JobData = @JobData, Complete = @Complete, RetryCount = @RetryCount, RetryAt = @RetryAt, Disabled = @Disabled WHERE Id = @Id", conn)
                    ' The serialized body includes in-memory-only state such as Running and
                    ' RunningAt, and this is the only place such state reaches storage.
                    Dim data = XmlService.XMLSerialize(entry)
                    command.Parameters.Add(New SqlCeParameter("Threaded", entry.Threaded))
                    command.Parameters.Add(New SqlCeParameter("Failed", entry.Failed))
                    command.Parameters.Add(New SqlCeParameter("Complete", entry.Complete))
                    command.Parameters.Add(New SqlCeParameter("Disabled", entry.Disabled))
                    command.Parameters.Add(New SqlCeParameter("Id", New Guid(entry.Id)))
                    command.Parameters.Add(New SqlCeParameter("JobData", data))
                    command.Parameters.Add(New SqlCeParameter("RetryCount", entry.RetryCount))
                    ' A Nullable(Of DateTime) with no value boxes to Nothing, so an unset RetryAt
                    ' is stored as DBNull instead of failing parameter conversion.
                    Dim value As Object = entry.RetryAt
                    If IsNothing(value) Then
                        value = DBNull.Value
                    End If
                    command.Parameters.Add(New SqlCeParameter("RetryAt", value))
                    command.ExecuteNonQuery()
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception while updating job in database", exc)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a new queued job and returns True, or False after logging any error. ByRef lets the
    ''' caller see the Id and CreatedAt set here, and they stay set even when the insert fails.
    ''' </summary>
    Public Function Add(ByRef job As PrintJob) As Boolean
        Try
            ' Id and CreatedAt are set before serializing, so the stored XML body already holds
            ' them.
            job.Id = Guid.NewGuid().ToString()
            job.CreatedAt = DateTime.Now
            _logger.DebugFormat("Adding new job to database => {0}", job.Id)

            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("INSERT INTO Queue (Id,CreatedAt,Threaded,JobData,RetryCount,Username,Disabled) VALUES (@Id,@CreatedAt,@Threaded,@JobData,@RetryCount,@Username,@Disabled)", conn)
                    command.Parameters.Add(New SqlCeParameter("Id", New Guid(job.Id)))
                    command.Parameters.Add(New SqlCeParameter("CreatedAt", job.CreatedAt))
                    ' Threaded = False, RetryCount = 0 and Disabled = False are the exact values
                    ' GetEntry filters on, so a new job is eligible at once.
                    command.Parameters.Add(New SqlCeParameter("Threaded", False))
                    command.Parameters.Add(New SqlCeParameter("RetryCount", 0))
                    command.Parameters.Add(New SqlCeParameter("JobData", XmlService.XMLSerialize(job)))
                    ' A Nothing Settings throws here, and the method returns False.
                    command.Parameters.Add(New SqlCeParameter("Username", job.Settings.Username))
                    command.Parameters.Add(New SqlCeParameter("Disabled", False))
                    command.ExecuteScalar()
                End Using
                conn.Close()
            End Using

            Return True
        Catch exc As Exception
            _logger.Fatal("Exception while adding job to database", exc)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Deletes the parent row and all its child rows, because children hold the parent Id in SubId.
    ''' The Username test limits the delete to rows stored under CreatedBy.
    ''' </summary>
    Public Sub RemoveCollection(collection As Collector)

        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("DELETE FROM [Collecting] WHERE (Id = @Id OR SubId = @Id) AND Username = @Username", conn)
                    command.Parameters.Add(New SqlCeParameter("Id", collection.Id))
                    command.Parameters.Add(New SqlCeParameter("Username", collection.CreatedBy))
                    command.ExecuteScalar()
                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception", exc)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one child row to an existing collection: a new Id, SubId pointing at the parent, and no
    ''' Name. GetCollections filters on SubId IS NULL, so it never lists these rows.
    ''' </summary>
    Public Sub AppendCollection(collection As Collector, settings As Settings, file As String)

        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("INSERT INTO [Collecting] ([Id],[CreatedAt],[SubId],[Settings],[File],[Pages],[Size],[Username]) VALUES (@Id,@CreatedAt,@SubId,@Settings,@File,@Pages,@Size,@Username)", conn)
                    command.Parameters.Add(New SqlCeParameter("Id", Guid.NewGuid()))
                    command.Parameters.Add(New SqlCeParameter("CreatedAt", DateTime.Now))
                    command.Parameters.Add(New SqlCeParameter("SubId", collection.Id))
                    command.Parameters.Add(New SqlCeParameter("Settings", XmlService.XMLSerialize(settings)))
                    command.Parameters.Add(New SqlCeParameter("File", file))
                    ' Pages and Size are always stored as 0 here.
                    command.Parameters.Add(New SqlCeParameter("Pages", 0))
                    command.Parameters.Add(New SqlCeParameter("Size", 0))
                    command.Parameters.Add(New SqlCeParameter("Username", settings.Username))
                    command.ExecuteScalar()

                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception", exc)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts a top-level collection row. SubId is left NULL, which is what makes GetCollections
    ''' list it. The owner is settings.Username as given, with no trimming or case change.
    ''' </summary>
    Public Sub CreateCollection(name As String, settings As Settings, file As String)

        Try
            Using conn As SqlCeConnection = GetConnection()
                conn.Open()
                Using command As New SqlCeCommand("INSERT INTO [Collecting] ([Id],[CreatedAt],[Name],[Settings],[File],[Pages],[Size],[Username]) VALUES (@Id,@CreatedAt,@Name,@Settings,@File,@Pages,@Size,@Username)", conn)
                    command.Parameters.Add(New SqlCeParameter("Id", Guid.NewGuid()))
                    command.Parameters.Add(New SqlCeParameter("CreatedAt", DateTime.Now))
                    command.Parameters.Add(New SqlCeParameter("Name", name))
                    command.Parameters.Add(New SqlCeParameter("Settings", XmlService.XMLSerialize(settings)))
                    command.Parameters.Add(New SqlCeParameter("File", file))
                    command.Parameters.Add(New SqlCeParameter("Pages", 0))
                    command.Parameters.Add(New SqlCeParameter("Size", 0))
                    command.Parameters.Add(New SqlCeParameter("Username", settings.Username))
                    command.ExecuteScalar()

                End Using
                conn.Close()
            End Using
        Catch exc As Exception
            _logger.Fatal("Exception", exc)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the top-level collections of one user in creation order, or an empty list when the
    ''' user is blank or on any error.
    ''' </summary>
    Public Function GetCollections(user As String) As List(Of Collector)

        Dim collections As List(Of Collector) = New List(Of Collector)

        Try

            ' The thrown exception is caught by the method's own handler, so a blank user gives a
            ' logged error and an empty list, not an exception to the caller.
            If String.IsNullOrWhiteSpace(user) Then
                Throw New NullReferenceException("username is empty")
            End If

            Using conn As SqlCeConnection = GetConnection()
                conn.Open()

                Dim sql = "SELECT [Id], [Name], [Settings], [File], [Pages], [Size], [CreatedAt] FROM [Collecting] WHERE Username = @username AND SubId IS NULL ORDER BY CreatedAt"

                Using command As New SqlCeCommand(sql, conn)

                    ' The lookup value is trimmed and lowercased. CreateCollection stores the
                    ' username unchanged, so the match depends on the stored text and on how the
                    ' database compares strings.
                    command.Parameters.Add(New SqlCeParameter("username", user.Trim().ToLower()))

                    Using reader As SqlCeDataReader = command.ExecuteReader(CommandBehavior.CloseConnection)

                        While reader.Read()

                            Dim entry As New Collector()
                            entry.Id = reader.GetGuid(0)
                            If (reader.IsDBNull(1) = False) Then
                                entry.Name = reader.GetString(1)
                            End If

                            If (reader.IsDBNull(2) = False) Then
                                Dim obj As Settings = XmlService.XMLDeSerialize(Of Settings)(reader.GetString(2))
                            End If

                            If (reader.IsDBNull(3) = False) Then
                                entry.File = reader.GetString(3)
                            End If

                            If (reader.IsDBNull(4) = False) Then
                                entry.Pages = reader.GetInt32(4)
                            End If

                            If (reader.IsDBNull(5) = False) Then
                                entry.Size = reader.GetInt32(5)
                            End If

                            If (reader.IsDBNull(6) = False) Then
                                entry.CreatedAt = reader.GetDateTime(6)
                            End If

                            ' CreatedBy gets the user argument as passed, untrimmed, and
                            ' RemoveCollection later uses it as its Username filter.
                            entry.CreatedBy = user

                            collections.Add(entry)
                        End While

                    End Using
                    command.Dispose()
                End Using

                conn.Close()
                conn.Dispose()

            End Using
        Catch e As Exception
            _logger.Fatal("Exception", e)
        End Try

        Return collections
    End Function

    ''' <summary>
    ''' Returns Nothing for any argument without touching the database, so callers get no list and
    ''' must handle the null.
    ''' </summary>
    Public Function GetCollectionEntries(collection_id As String) As List(Of Collector)

        Return Nothing

    End Function

End Class
