' Keeps the print queue as one list of PrintJob objects, mirrored to an encrypted XML file in a
' shared application-data folder and reached through one lazily created instance. Each public call
' first takes a polling flag lock. LoadInternal then rereads the file if a save happened since the
' last read, and changes are written back through the private SaveToFile. That save also drops
' finished and failed jobs older than the configured hours, and a timer set through AutoSave
' triggers it periodically.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

Public Class PersistentService

    ''' <summary>
    ''' Log
    ''' </summary>
    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(PersistentService))

    ''' <summary>
    ''' Singleton
    ''' </summary>
    Private Shared _instance As New Lazy(Of PersistentService)(Function() New PersistentService())

    ''' <summary>
    ''' _locked is the cross-call lock flag that Lock sets and UnLock clears; _gate guards only the
    ''' test-and-set, while SyncLock _list separately guards the list contents.
    ''' </summary>
    Private _locked As Boolean = False

    Private ReadOnly _gate As New Object

    Private _list As List(Of PrintJob)

    Private _timer As System.Timers.Timer

    Private _folder As String

    Private Const FILENAME As String = "queue.list"

    Private _lastSaveDate As Date = Date.Now

    Private _lastLoadDate As Date = Date.Now

    Private _autosave As Integer = 0

    ''' <summary>
    ''' Hours a complete job is kept after its LastChangedAt before a save removes it, and the next
    ''' field sets the same limit for failed jobs; a value of 0 or less turns that removal off.
    ''' </summary>
    Private _cleanComplete As Integer = 24

    Private _cleanFailure As Integer = 48

    Private ReadOnly Property FullFilename As String
        Get
            Return Path.Combine(_folder, FILENAME)
        End Get
    End Property

    Public Property AutoSave As Integer
        Get
            Return _autosave
        End Get
        Set(value As Integer)
            _autosave = value
            HandleTimer()
        End Set
    End Property

    Public Property CleanComplete As Integer
        Get
            Return _cleanComplete
        End Get
        Set(value As Integer)
            _cleanComplete = value
        End Set
    End Property

    Public Property CleanFailure As Integer
        Get
            Return _cleanFailure
        End Get
        Set(value As Integer)
            _cleanFailure = value
        End Set
    End Property


    ''' <summary>
    ''' Mache aus persistent Service ein Singleton
    ''' </summary>
    Public Shared ReadOnly Property Instance As PersistentService
        Get
            Return _instance.Value
        End Get
    End Property

    ''' <summary>
    ''' The queue file lives under CommonApplicationData\TELVOLIACENTER\BMSERVER. CreateDirectory
    ''' also creates any missing parent folders.
    ''' </summary>
    Sub New()

        _folder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

        _folder = Path.Combine(_folder, "TELVOLIACENTER")
        _folder = Path.Combine(_folder, "BMSERVER")

        If Not (Directory.Exists(_folder)) Then
            Directory.CreateDirectory(_folder)
        End If

    End Sub

    Public Function Load(ByVal override As Boolean) As IList(Of PrintJob)
        Try

            ' Lock is not reentrant, so code that already holds it must not call Load, Add, Update
            ' or the public SaveToFile, or it waits forever.
            Lock()

            LoadInternal(override)

            ' Returns the shared live list, not a copy, so the caller sees later reloads and
            ' edits; the empty list below is returned only when an exception escaped.
            Return _list

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        Finally
            UnLock()
        End Try

        Return New List(Of PrintJob)
    End Function

    Public Sub Add(job As PrintJob)

        Try
            Lock()

            ' Refreshes from the file first, so the job is appended to the current saved state.
            LoadInternal(False)

            SyncLock _list
                _list.Add(job)
            End SyncLock
            ' Passing Nothing marks the save as not manual, so it writes only if cleanup removed
            ' jobs or the last save is older than AutoSave minutes; with AutoSave 0 that threshold
            ' is now, so it nearly always writes.
            SaveToFile(Nothing, Nothing)

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
        Finally
            UnLock()
        End Try
    End Sub

    Public Sub Update(job As PrintJob)

        Try

            Lock()

            LoadInternal(False)

            SyncLock _list
                Dim l = _list.Where(Function(f) f.Id = job.Id).FirstOrDefault
                If l Is Nothing Then
                    ' Exit Sub still runs the Finally block, so the lock is released when the id
                    ' is not found, and nothing is saved.
                    Exit Sub
                End If

                l.Complete = job.Complete
                l.Failed = job.Failed
                l.Running = job.Running
                l.Threaded = job.Threaded
            End SyncLock

            SaveToFile(Nothing, Nothing)
            
        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
        Finally
            UnLock()
        End Try

    End Sub

    ''' <summary>
    ''' The interval is AutoSave minutes in milliseconds, so 5 gives 5*60*1000 = 300000 ms; the old
    ''' timer is disposed first, so only one timer raises Elapsed.
    ''' </summary>
    Private Sub HandleTimer()
        If AutoSave > 0 Then
            If _timer IsNot Nothing Then _timer.Dispose()
            _timer = New Timers.Timer(AutoSave * 60 * 1000)
            AddHandler _timer.Elapsed, AddressOf SaveToFileTimer
            _timer.Start()
        Else
            If Not _timer Is Nothing Then
                _timer.Dispose()
                _timer = Nothing
            End If
        End If
    End Sub

    Private Sub Lock()
        ' Polls every 100 ms until the current holder calls UnLock, then takes the flag.
        Do
            SyncLock _gate
                If Not _locked Then
                    _locked = True
                    Return
                End If
            End SyncLock
            Threading.Thread.Sleep(100)
            If _logger.IsDebugEnabled Then _logger.Debug("Waiting for unlock")
        Loop
    End Sub

    Private Sub LoadInternal(ByVal override As Boolean)

        If Not (File.Exists(FullFilename)) Then
            File.WriteAllText(FullFilename, "")
        End If

        Try
            ' A read happens if a save came at or after the last load, if override is set, or on
            ' first use, and otherwise the list in memory is used. Example: loaded at 10:00 and
            ' saved at 10:05, the next call rereads, but a later call with no save in between does
            ' not.
            If _lastSaveDate >= _lastLoadDate OrElse override OrElse _list Is Nothing Then
                _lastLoadDate = Date.Now

                Dim s = File.ReadAllText(FullFilename)

                s = EncryptionService.Decrypt(s, "")

                If Not String.IsNullOrWhiteSpace(s) Then
                    If (_list IsNot Nothing) Then
                        'Replacing
                        SyncLock _list
                            ' Deserializing before Clear means a file that fails to parse leaves
                            ' the current contents untouched for the catch below.
                            Dim loaded = XmlService.XMLDeSerialize(Of List(Of PrintJob))(s)
                            _list.Clear()
                            _list.AddRange(loaded)
                        End SyncLock
                    Else
                        _list = XmlService.XMLDeSerialize(Of List(Of PrintJob))(s)
                    End If
                Else
                    If (_list IsNot Nothing) Then
                        'Replacing
                        SyncLock _list
                            _list.Clear()
                        End SyncLock
                    Else
                        _list = New List(Of PrintJob)
                    End If
                End If
            End If

        Catch ex As Exception
            ' If reading, decrypting or deserializing fails, the file is moved aside under a name
            ' with the time, so its jobs are kept, and _list keeps its previous contents or starts empty.
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
            File.Move(FullFilename, FullFilename & "." & Date.Now.Ticks)
            If _list Is Nothing Then _list = New List(Of PrintJob)
        End Try

    End Sub

    Private Sub SaveToFileTimer(sender As Object, e As Timers.ElapsedEventArgs)
        Try
            Lock()
            SaveToFile(sender, e)
        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
            ' The private SaveToFile stops the timer when called from it and restarts it only at
            ' its end, so after an exception the timer is restarted here.
            If _timer IsNot Nothing Then _timer.Start()
        Finally
            UnLock()
        End Try
    End Sub

    Public Sub SaveToFile()
        Try
            Lock()
            ' A Boolean sender marks the save as manual, which forces a write even with no cleanup
            ' and a recent last save.
            SaveToFile(True, Nothing)
        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
        Finally
            UnLock()
        End Try
    End Sub

    Private Sub SaveToFile(ByVal sender As Object, ByVal e As Timers.ElapsedEventArgs)

        Dim manual = False
        If sender IsNot Nothing AndAlso TypeOf (sender) Is Timers.Timer Then
            manual = True
            'Bug in .Net! Timer restart unreliable on Exception
            _timer.Stop()
        End If

        If sender IsNot Nothing AndAlso TypeOf (sender) Is Boolean Then
            manual = True
        End If

        Dim data = String.Empty

        'Save Cleanup
        Dim cleanup As New List(Of PrintJob)

        SyncLock _list
            Try
                ' Example with CleanComplete 24 at 12:00: a complete job last changed 25 hours ago
                ' is collected, and one changed 23 hours ago is kept.
                If CleanComplete > 0 Then

                    'Alle PrintJobs holen die fertig gedruckt wurden
                    'und älter als CleanComplete Stunden sind
                    Dim s = _list.Where(Function(l) l.LastChangedAt < Date.Now.AddHours(-CleanComplete) AndAlso l.Complete)
                    If (s.Count > 0) Then
                        For Each ac In s
                            If Not cleanup.Contains(ac) Then
                                cleanup.Add(ac)
                            End If
                        Next
                    End If
                    
                End If

                If CleanFailure > 0 Then

                    'Alle PrintJobs holen die fehlgeschlagen sind
                    'und älter als CleanFailure stunden sind
                    Dim s = _list.Where(Function(l) l.LastChangedAt < Date.Now.AddHours(-CleanFailure) AndAlso l.Failed)
                    If (s.Count > 0) Then
                        For Each ac In s
                            If Not cleanup.Contains(ac) Then
                                cleanup.Add(ac)
                            End If
                        Next
                    End If

                End If

                ' Removal waits until both queries have been enumerated, because changing _list
                ' while its Where is being read would throw.
                For Each cl In cleanup
                    _list.Remove(cl)
                Next

            Catch ex As Exception
                    ' A cleanup error is only logged, and the save below still goes ahead with
                    ' whatever was already removed.
                    If _logger.IsErrorEnabled Then _logger.Error("Exception while cleaning up database", ex)
            End Try


            If (cleanup.Count > 0) OrElse (_lastSaveDate < Date.Now.AddMinutes(-AutoSave)) OrElse manual Then
                data = XmlService.XMLSerialize(_list)
                _lastSaveDate = Date.Now
            End If

        End SyncLock

        If Not (String.IsNullOrWhiteSpace(data)) Then
            data = EncryptionService.Encrypt(data, "")

            File.WriteAllText(FullFilename, data)

            If _logger.IsInfoEnabled Then _logger.Info("Queue saved to hdd")
        End If

        If (_timer IsNot Nothing) Then
            ' The timer is restarted only for manual saves, and saves from Add or Update leave it
            ' as it was.
            If manual Then
                _timer.Start()
            End If
        End If


    End Sub

    Private Sub UnLock()
        ' Cleared without taking _gate; a waiting Lock sees the change on its next 100 ms poll.
        _locked = False
    End Sub

End Class
