Imports log4net
Imports System.ComponentModel
Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.Timers
Imports System.Windows.Forms

''' <summary>
''' Hosts a WCF service that accepts print jobs, keeps them in StorageService and sends them through
''' TelvoliaService from a timer. Because InstanceContextMode is Single, one instance serves every
''' call, so the pause flag, thread counters, notification list and settings are shared by client
''' calls, both timers and the background workers. Each print-timer tick drains stored entries into
''' BackgroundWorkers running HandlePrintJob, capped by a counter that PrintJobHandled lowers.
''' Workers write results back to storage and queue notifications that clients take with the
''' GetNotifyEntries methods, while a second timer cleans storage.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class BMService
    Implements IBMService

#Region "Private Fields"

    ''' <summary>
    ''' Shared across the class, so workers, timers and client calls all log through the same
    ''' logger.
    ''' </summary>
    Private Shared _logger As ILog = LogManager.GetLogger(GetType(BMService))

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' With the single instance mode this runs once per host. LoadSettings comes last because it
    ''' starts the print timer, whose handler needs _storageService, _telvoliaService and _settings
    ''' already set.
    ''' </summary>
    Public Sub New()

        _logger.InfoFormat("Initializing service with version => {0}", My.Application.Info.Version.ToString)

        _telvoliaService = TelvoliaService.Instance
        ' For Mono, whose WCF reads the client configuration without a lock: the first client is made here, before two workers can send at once.
        Call New HybridService.BriefManagerSoapClient().Close()

        'init the db
        _storageService = StorageService.Instance

        'let's roll
        LoadSettings(False)

        _logger.DebugFormat("Service successfully initialized")


    End Sub

    ''' <summary>
    ''' The file check and size calculation sit outside the Try, so their exceptions reach the
    ''' client as faults, while only a failing storage Add is logged and turned into False.
    ''' </summary>
    Public Function AddPrintJob(job As PrintJob) As Boolean Implements IBMService.AddPrintJob

        If _logger.IsDebugEnabled Then _logger.DebugFormat("Add job called")

        'ensure file exists
        If String.IsNullOrEmpty(job.SourceFile) OrElse Not File.Exists(job.SourceFile) Then
            Throw New NullReferenceException("no or not existing sourcefile")
        End If

        'ensure clean status
        job.JobId = String.Empty
        ' Every status flag, timestamp and the retry count are reset, so the stored job starts as
        ' unprocessed whatever state the caller sent.
        job.Failed = False
        job.FailedAt = DateTime.MinValue
        job.Complete = False
        job.CompletedAt = DateTime.MinValue
        job.Running = False
        job.RunningAt = DateTime.MinValue
        job.RetryCount = 0
        job.Threaded = False
        job.Disabled = False
        job.DisabledAt = DateTime.MinValue


        'calc filesize
        job.Filesize = CInt(New FileInfo(job.SourceFile).Length)

        Console.WriteLine("Printing: " & job.Settings.Printing.Active)

        'let's go
        Try
            Return _storageService.Add(job)

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        End Try

        Return False

    End Function

    Public Function GetPrintQueueEntries() As List(Of PrintJob) Implements IBMService.GetPrintQueueEntries

        Return _storageService.GetEntries(String.Empty)

    End Function

    ''' <summary>
    ''' The timer is stopped for the whole tick so a long drain cannot overlap the next tick. Every
    ''' Return passes through Finally: outside the work span the timer restarts, but while paused it
    ''' stays stopped until ResumeSending starts it.
    ''' </summary>
    Private Sub _printTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles _printTimer.Elapsed

        Try

            'stop the print timer
            _printTimer.Stop()

            'check the pause
            If _pausePrinting Then

                Return

            End If

            'Check the workstart / workend
            Dim _checkHour As Integer = CInt(DateTime.Now.ToString("HHmm"))
            ' Times are compared as HHmm integers, e.g. WorkStart 07:30 gives 730 and WorkEnd
            ' 18:00 gives 1800, so 17:59 (1759) is inside and 18:00 is not. If WorkEnd is not
            ' later than WorkStart in the day, no time satisfies the test.
            Dim _beginHour As Integer = CInt(_settings.WorkStart.ToString("HHmm"))
            Dim _endHour As Integer = CInt(_settings.WorkEnd.ToString("HHmm"))

            If _checkHour >= _beginHour AndAlso _checkHour < _endHour Then

                _logger.DebugFormat("in workspan => {0} / {1} / {2}", _checkHour, _beginHour, _endHour)

            Else

                _logger.DebugFormat("not in workspan => {0} / {1} / {2}", _checkHour, _beginHour, _endHour)

                Return


            End If

            Dim _job As PrintJob

            ' Takes entries until GetEntry returns Nothing. Each is marked threaded in storage
            ' before the slot wait, and the timer thread then blocks, polling every 200 ms, until
            ' fewer than _maxThreads workers run.
            Do

                _job = _storageService.GetEntry
                If _job Is Nothing Then Exit Do

                'set the thread status
                _storageService.SetThreaded(_job)

                Do Until _runningThreads < _maxThreads
                    Threading.Thread.Sleep(200)
                    If _logger.IsDebugEnabled Then _logger.DebugFormat("Waiting for free threads ...")
                Loop

                ' The slot is taken before the worker starts and released in PrintJobHandled, so
                ' the counter covers the worker's whole run.
                Threading.Interlocked.Increment(_runningThreads)

                'create new threaded worker
                _logger.Debug("adding entry for threaded processing")
                ' DoWork runs HandlePrintJob off the timer thread with the job as argument;
                ' RunWorkerCompleted calls PrintJobHandled once the work ends, including when
                ' HandlePrintJob throws.
                Dim _printWorker As New BackgroundWorker
                AddHandler _printWorker.DoWork, AddressOf HandlePrintJob
                AddHandler _printWorker.RunWorkerCompleted, AddressOf PrintJobHandled
                _printWorker.RunWorkerAsync(_job)

            Loop

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        Finally

            If Not _pausePrinting Then _printTimer.Start()

        End Try

    End Sub

    ''' <summary>
    ''' The only place a worker slot is released; without it the wait loop in the print tick would
    ''' never end once _maxThreads workers had run.
    ''' </summary>
    Private Sub PrintJobHandled(sender As Object, e As RunWorkerCompletedEventArgs)

        If _logger.IsDebugEnabled Then _logger.DebugFormat("Thread completed")

        Threading.Interlocked.Decrement(_runningThreads)

    End Sub

    ''' <summary>
    ''' Notifications carry the username so GetNotifyEntriesByUsername can route them, and take
    ''' their display time from the current settings.
    ''' </summary>
    Private Sub AddNotify(message As String, title As String, icon As ToolTipIcon, username As String)

        'get the element
        Dim _notify As New NotifyElement With {.Message = message,
                                               .Title = title,
                                               .Icon = icon,
                                               .Time = _settings.ToolTipTime,
                                               .Username = username}

        'add the notify
        SyncLock _notifyList

            ' Workers add and client calls read and remove concurrently, so every access to
            ' _notifyList goes through this lock.
            _notifyList.Add(_notify)

        End SyncLock

    End Sub

    ''' <summary>
    ''' Marks the job running, sends it, and sets its state by the first true flag of the result in
    ''' the order Success, Retry, Warning, Error, CCError. If no flag is set, no branch runs and the
    ''' job is written back as it stands.
    ''' </summary>
    Private Sub HandlePrintJob(sender As Object, e As DoWorkEventArgs)

        If _logger.IsDebugEnabled Then _logger.DebugFormat("Running thread")

        ' Passes the job on to the completion event.
        e.Result = e.Argument

        Dim _job As PrintJob = CType(e.Argument, PrintJob)

        'mark the job as running
        If _logger.IsDebugEnabled Then _logger.DebugFormat("Marking job as running")
        ' SetRunning lies outside the Try, so an exception here ends the worker before any
        ' notification or Update.
        _storageService.SetRunning(_job)

        Dim _threadedparam As New ThreadedParam

        Try

            If _logger.IsInfoEnabled Then _logger.InfoFormat("Sending job to PeldeVia => {0}", _job.Id)

            _threadedparam = _job

            ' A blank preset name is shown in the messages as the placeholder "<keine>".
            If String.IsNullOrWhiteSpace(_threadedparam.Settings.PresetName) Then _threadedparam.Settings.PresetName = "<keine>"

            Dim _result As SendJobResult = _telvoliaService.SendJobSoap(_job.Settings, _job.SourceFile, _job.Channel, True, "")

            'NO dicking with a file if it is fax or printing with customfilename

            Dim _filename As String = _threadedparam.Filename
            ' For fax jobs and print jobs with a custom filename, the messages show a placeholder
            ' instead of the file name.
            If CInt(_threadedparam.Channel) And Channel.Fax OrElse CInt(_threadedparam.Channel) And Channel.Print_With_CustomFilename Then _filename = "<keine Datei>"


            If _result.Success Then

                If _logger.IsInfoEnabled Then _logger.InfoFormat("Success")

                _job.Complete = True
                _job.CompletedAt = DateTime.Now
                _job.JobId = _result.JobId

                Dim _message = String.Format("Datum: {0} Uhr" & vbNewLine &
                                             "Auftrags-ID: {1}" & vbNewLine &
                                             "Kosten: {2:#,##0.00} € (Netto: {3:#,##0.00} €) & {4} Signaturen" & vbNewLine &
                                             "Datei: {5}" & vbNewLine &
                                             "Voreinstellung: {6}", DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
                                                                    _result.JobId,
                                                                    _result.PriceVat,
                                                                    _result.Price,
                                                                    _result.Signatures,
                                                                    _filename,
                                                                    _threadedparam.Settings.PresetName)

                AddNotify(_message, "Auftrag angenommen", ToolTipIcon.Info, _threadedparam.Settings.Username)


            ElseIf _result.Retry Then

                If _logger.IsInfoEnabled Then _logger.InfoFormat("Retry")

                ' Clearing Running and Threaded makes the job a candidate for GetEntry again;
                ' RetryAt is one minute on, e.g. a retry reported at 10:00 gets 10:01, and
                ' RetryCount goes up by one per retry.
                _job.Running = False
                _job.Threaded = False
                _job.RetryCount += 1
                _job.RetryAt = DateTime.Now.AddMinutes(1)
                _job.RetryMessage = _result.RetryDescription

                Dim _message = String.Format("Datum: {0} Uhr" & "Datei: {1}" & Environment.NewLine &
                                              "Voreinstellung: {2}", DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
                                                                     _filename,
                                                                     _threadedparam.Settings.PresetName)

                AddNotify(_message & Environment.NewLine & _result.RetryDescription & Environment.NewLine &
                          "Wiederholung " & _job.RetryCount, "Auftrag wird erneut gesendet",
                          ToolTipIcon.Info, _threadedparam.Settings.Username)

            ElseIf _result.Warning Then

                If _logger.IsInfoEnabled Then _logger.InfoFormat("Warning")

                ' A warning still counts as delivered: the job is completed with its JobId, and
                ' only the notification title and icon differ from success.
                _job.Complete = True
                _job.CompletedAt = DateTime.Now
                _job.JobId = _result.JobId

                Dim _message = String.Format("Datum: {0} Uhr" & vbNewLine &
                                             "Auftrags-ID: {1}" & vbNewLine &
                                             "Kosten: {2:#,##0.00} € (Netto: {3:#,##0.00} €) & {4} Signaturen" & vbNewLine &
                                             "Datei: {5}" & vbNewLine &
                                             "Voreinstellung: {6}", DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
                                                                    _result.JobId,
                                                                    _result.PriceVat,
                                                                    _result.Price,
                                                                    _result.Signatures,
                                                                    _filename,
                                                                    _threadedparam.Settings.PresetName)

                AddNotify(_message, "Fehler nach dem Übertragen des Auftrages", ToolTipIcon.Warning, _threadedparam.Settings.Username)

            ElseIf _result.Error Then

                If _logger.IsInfoEnabled Then _logger.InfoFormat("Error")

                ' A plain Exception is caught by the general handler below and reported under
                ' "Fehler beim Senden des Auftrages".
                Throw New Exception(String.Format("Datum: {0}" & vbNewLine &
                                                  "Datei: {1}" & vbNewLine &
                                                  "Meldung: {2}", Date.Now,
                                                                  _filename,
                                                                  _result.ErrorDescription))

            ElseIf _result.CCError Then

                If _logger.IsInfoEnabled Then _logger.InfoFormat("CC Error")

                ' ApplicationException is caught by the first handler and reported under "Fehler
                ' beim Verarbeiten des Auftrages".
                Throw New ApplicationException(String.Format("Datum: {0}" & vbNewLine &
                                                             "Datei: {1}" & vbNewLine &
                                                             "Meldung: {2}", Date.Now,
                                                                             _filename,
                                                                             _result.CCErrorDescription))

            End If

        Catch ex As ApplicationException
            ' This handler must come before the general one, because ApplicationException derives
            ' from Exception and would otherwise never reach it.
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

            AddNotify(ex.Message, "Fehler beim Verarbeiten des Auftrages", ToolTipIcon.Error, _threadedparam.Settings.Username)

            _job.Failed = True
            _job.FailedAt = DateTime.Now
            _job.ErrMessage = ex.Message


        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

            AddNotify(ex.Message, "Fehler beim Senden des Auftrages", ToolTipIcon.Error, _threadedparam.Settings.Username)

            ' Both handlers only mark the job failed and then fall through to the single Update
            ' below, which stores whatever state the branches set.
            _job.Failed = True
            _job.FailedAt = DateTime.Now
            _job.ErrMessage = ex.Message

        End Try

        'write to db
        _storageService.Update(_job)

        Console.WriteLine("Processed: " & _job.SourceFile)

        If _logger.IsInfoEnabled Then _logger.InfoFormat("Job completed => {0}", _job.SourceFile)

    End Sub

    ''' <summary>
    ''' Only sets the flag: running workers finish, and the next tick returns early and leaves the
    ''' timer stopped.
    ''' </summary>
    Public Sub PauseSending() Implements IBMService.PauseSending

        _pausePrinting = True

    End Sub

    ''' <summary>
    ''' Starting the timer is required because a paused tick left it stopped.
    ''' </summary>
    Public Sub ResumeSending() Implements IBMService.ResumeSending

        Try

            _pausePrinting = False
            _printTimer.Start()

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
        End Try

    End Sub

    Public Function IsSending() As Boolean Implements IBMService.IsSending

        Return Not _pausePrinting

    End Function

    ''' <summary>
    ''' Returns False for any failure (blank or non-GUID id, unknown entry, entry already threaded
    ''' or disabled), so the caller learns only success or not. New Guid throws FormatException for
    ''' a malformed id, which is caught here.
    ''' </summary>
    Public Function DisablePrintJob(jobId As String) As Boolean Implements IBMService.DisablePrintJob

        Try

            If String.IsNullOrWhiteSpace(jobId) Then Throw New NullReferenceException("id is empty")
            _logger.DebugFormat("{0}", jobId)

            'get the entry
            Dim _j As PrintJob = _storageService.GetEntryById(New Guid(jobId))

            If _j Is Nothing Then Throw New Exception("entry not found in storage")

            'check availability
            If _j.Threaded Then Throw New Exception("entry already threaded")
            If _j.Disabled Then Throw New Exception("entry already disabled")

            'disable
            _j.Disabled = True
            _j.DisabledAt = DateTime.Now

            'update it
            _storageService.Update(_j)

            'mark as ok
            Return True

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Mirror of DisablePrintJob; assigning Nothing to DisabledAt stores DateTime.MinValue,
    ''' matching the reset values in AddPrintJob.
    ''' </summary>
    Public Function EnablePrintJob(jobId As String) As Boolean Implements IBMService.EnablePrintJob

        Try

            If String.IsNullOrWhiteSpace(jobId) Then Throw New NullReferenceException("id is empty")
            _logger.DebugFormat("{0}", jobId)

            'get the entry
            Dim _j As PrintJob = _storageService.GetEntryById(New Guid(jobId))

            If _j Is Nothing Then Throw New Exception("entry not found in storage")

            'check availability
            If _j.Threaded Then Throw New Exception("entry already threaded")
            If Not _j.Disabled Then Throw New Exception("entry is not disabled")

            'enable
            _j.Disabled = False
            _j.DisabledAt = Nothing

            'update it
            _storageService.Update(_j)

            'mark as ok
            Return True

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Only disabled, complete or failed entries may be deleted, so a queued or running job is
    ''' refused. Once the entry is gone the call returns True, even if deleting the source file
    ''' fails and is only logged.
    ''' </summary>
    Public Function DeletePrintJob(jobId As String) As Boolean Implements IBMService.DeletePrintJob

        Try

            If String.IsNullOrWhiteSpace(jobId) Then Throw New NullReferenceException("id is empty")
            _logger.DebugFormat("{0}", jobId)

            'get the entry
            Dim _j As PrintJob = _storageService.GetEntryById(New Guid(jobId))

            If _j Is Nothing Then Throw New Exception("entry not found in storage")

            'check availability
            If _j.Disabled OrElse _j.Complete OrElse _j.Failed Then

                'delete it
                _storageService.DeleteEntry(_j)

                'delete the sourcefile, if the job's settings ask for it (a /SENDTO file is kept)
                Try
                    If _j.Settings.DeleteSource Then File.Delete(_j.SourceFile)

                Catch ex As Exception
                    _logger.Error("Exception while deleting sourcefile => " & _j.SourceFile, ex)
                End Try

            Else

                Throw New Exception("entry not disabled")

            End If

            'mark as ok
            Return True

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Only failed entries qualify; clearing the failure, run and thread state together with
    ''' RetryCount lets GetEntry return the job again. Complete and Disabled are left as they are.
    ''' </summary>
    Public Function ResetPrintJob(jobId As String) As Boolean Implements IBMService.ResetPrintJob

        Try

            If String.IsNullOrWhiteSpace(jobId) Then Throw New NullReferenceException("id is empty")
            _logger.DebugFormat("{0}", jobId)

            'get the entry
            Dim _j As PrintJob = _storageService.GetEntryById(New Guid(jobId))

            If _j Is Nothing Then Throw New Exception("entry not found in storage")
            If Not _j.Failed Then Throw New Exception("entry is not failed")

            _j.RetryCount = 0
            _j.Failed = False
            _j.FailedAt = Nothing
            _j.Running = False
            _j.RunningAt = Nothing
            _j.Threaded = False
            _j.ErrMessage = String.Empty
            _j.ErrCode = String.Empty

            'update it
            _storageService.Update(_j)

            'mark as ok
            Return True

        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)

        End Try

        Return False

    End Function

    Public Function SaveQueue() As Boolean Implements IBMService.SaveQueue

        Try


            Return True

        Catch ex As Exception

            If _logger.IsFatalEnabled Then _logger.Fatal("Exception", ex)

            Return False

        End Try

    End Function

    Public Function PriorityDecrease(jobId As String) As Boolean Implements IBMService.PriorityDecrease

        If String.IsNullOrWhiteSpace(jobId) Then

        End If

        Return False

    End Function

    Public Function PriorityIncrease(jobId As String) As Boolean Implements IBMService.PriorityIncrease

        If String.IsNullOrWhiteSpace(jobId) Then

        End If

        Return False

    End Function

    ''' <summary>
    ''' Drains the whole list under the lock, so each notification goes to one caller only. The
    ''' early Return inside SyncLock still releases the lock.
    ''' </summary>
    Public Function GetNotifyEntries() As List(Of NotifyElement) Implements IBMService.GetNotifyEntries

        Dim _entries As New List(Of NotifyElement)

        SyncLock _notifyList

            If _notifyList.Count = 0 Then Return _entries

            For Each _entry In _notifyList

                _entries.Add(_entry)

            Next

            _notifyList.Clear()

        End SyncLock

        Return _entries

    End Function

    Public Function GetPrintQueueEntriesByUsername(username As String) As List(Of PrintJob) Implements IBMService.GetPrintQueueEntriesByUsername

        Return _storageService.GetEntries(username)

    End Function

    ''' <summary>
    ''' Copy and RemoveAll share one lock and the same predicate, so exactly the returned entries
    ''' are removed and other users' entries stay queued.
    ''' </summary>
    Public Function GetNotifyEntriesByUsername(username As String) As List(Of NotifyElement) Implements IBMService.GetNotifyEntriesByUsername

        Dim _entries As New List(Of NotifyElement)

        SyncLock _notifyList

            If _notifyList.Count = 0 Then Return _entries

            For Each _entry As NotifyElement In From _element As NotifyElement In _notifyList
                                                Where _element.Username = username

                _entries.Add(_entry)

            Next

            _notifyList.RemoveAll(Function(_element) _element.Username = username)

        End SyncLock

        Return _entries

    End Function

    ''' <summary>
    ''' Stopped while cleaning so a slow clean cannot overlap the next tick; Finally restarts it
    ''' even if Clean throws.
    ''' </summary>
    Private Sub _cleanTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles _cleanTimer.Elapsed

        Try

            'stop processing
            _cleanTimer.Stop()

            _storageService.Clean(_settings.CleanComplete, _settings.CleanFailure)

        Catch ex As Exception
            _logger.Error("Exception while clean up database")
        Finally

            _cleanTimer.Start()

        End Try

    End Sub

    ''' <summary>
    ''' Errors from reloading are only logged, so a failing reload leaves the previous settings in
    ''' use.
    ''' </summary>
    Public Sub ReloadSettings() Implements IBMService.ReloadSettings

        Try

            LoadSettings(True)

        Catch ex As Exception
            _logger.Error("Exception", ex)
        End Try

    End Sub

    ''' <summary>
    ''' The reload flag decides whether the print timer is created and started or only gets a new
    ''' interval (milliseconds, as Timers.Timer uses). The new _maxThreads applies at the next slot
    ''' check in the print tick.
    ''' </summary>
    Private Sub LoadSettings(reload As Boolean)

        _settings = SettingsService.LoadServer

        'write the settings
        _logger.InfoFormat("Server with settings => {0} / {1} / {2} / {3} / {4} / {5} / {6}", _settings.PrintInterval,
                                                                                            _settings.ShowBallonTips,
                                                                                            _settings.MaxThreads,
                                                                                            _settings.MaxRetries,
                                                                                            _settings.ToolTipTime,
                                                                                            _settings.WorkStart.ToString,
                                                                                            _settings.WorkEnd.ToString)

        'set the maxthreads
        _maxThreads = _settings.MaxThreads

        If Not reload Then

            'init the timer
            _printTimer = New Timers.Timer(_settings.PrintInterval)
            _printTimer.Start()


        Else

            'set the timer
            _printTimer.Interval = _settings.PrintInterval


        End If

        'start clean timer every minute
        _cleanTimer = New Timers.Timer(60000)
        _cleanTimer.Start()

    End Sub

    ''' <summary>
    ''' Returns the instance the service itself uses.
    ''' </summary>
    Public Function GetSettings() As ServerSettings Implements IBMService.GetSettings

        Return _settings

    End Function

    ''' <summary>
    ''' Reloading right after saving makes the running service use the persisted values; a failing
    ''' SaveServer throws to the caller instead of returning False.
    ''' </summary>
    Public Function SaveSettings(settings As ServerSettings) As Boolean Implements IBMService.SaveSettings

        SettingsService.SaveServer(settings)

        'implictly reload the settings with merge
        LoadSettings(True)

        Return True

    End Function

#End Region

#Region "Private Properties"

    ''' <summary>
    ''' Serves both as the notification queue and as the lock object that guards it.
    ''' </summary>
    Private _notifyList As New List(Of NotifyElement)

    Private _telvoliaService As TelvoliaService
    Private _storageService As StorageService

    Private WithEvents _printTimer As Timers.Timer
    Private WithEvents _cleanTimer As Timers.Timer
    Private _settings As ServerSettings

    Private _pausePrinting As Boolean = False

    ''' <summary>
    ''' Applies only until LoadSettings, run by the constructor, replaces it with MaxThreads from
    ''' the settings.
    ''' </summary>
    Private _maxThreads As Integer = 2
    ''' <summary>
    ''' Changed only through Interlocked, since the print tick and completing workers update it on
    ''' different threads.
    ''' </summary>
    Private _runningThreads As Integer = 0

#End Region
End Class
