Imports System.Collections.ObjectModel
Imports System.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

''' <summary>
''' Singleton behind the batch sending. It keeps the watched folders as one XML list in the
''' user's registry key, next to the settings. A started watcher checks its folder every Interval
''' milliseconds between WorkStart and WorkEnd and sends each PDF found there with the settings of
''' its preset; the file is deleted once the job is sent. Every outcome is reported through
''' Message.
''' </summary>
Public Class WatcherService

    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(WatcherService))

    Private Shared _instance As New Lazy(Of WatcherService)(Function() New WatcherService())

    Public Shared ReadOnly Property Instance As WatcherService
        Get
            Return _instance.Value
        End Get
    End Property

    Public Event Message(id As Guid, folder As String, message As String, show As Boolean)

    Private _entries As ObservableCollection(Of Watcher)

    Private _timers As New Dictionary(Of Guid, Timers.Timer)

    ''' <summary>
    ''' Files handled but still in the folder (refused, or sent but not deleted), with their write
    ''' time then. Such a file is sent again only once it has been written anew.
    ''' </summary>
    Private _handled As New Dictionary(Of String, Date)

    Private ReadOnly Property KeyName As String
        Get
            Return SettingsService.RegistryName + "Watcher"
        End Get
    End Property

    Sub New()
        _entries = New ObservableCollection(Of Watcher)(Load())
    End Sub

    ''' <summary>
    ''' The live collection that Add, Update, Remove and ClearEntries change.
    ''' </summary>
    Public Function GetEntries() As ObservableCollection(Of Watcher)
        Return _entries
    End Function

    Public Sub Add(watcher As Watcher)
        _entries.Add(watcher)
        Save()
    End Sub

    Public Sub Update(watcher As Watcher)
        Dim existing = _entries.Where(Function(w) w.Id = watcher.Id).FirstOrDefault
        If existing IsNot Nothing AndAlso existing IsNot watcher Then
            _entries(_entries.IndexOf(existing)) = watcher
        End If
        Save()
    End Sub

    Public Sub Remove(watcher As Watcher)
        _entries.Remove(_entries.Where(Function(w) w.Id = watcher.Id).FirstOrDefault)
        Save()
    End Sub

    Public Sub ClearEntries()
        For Each w In _entries.ToList()
            [Stop](w)
        Next
        _entries.Clear()
        Save()
    End Sub

    Public Sub Start(watcher As Watcher)
        SyncLock _timers
            If _timers.ContainsKey(watcher.Id) Then Return
            Dim timer As New Timers.Timer(watcher.Interval) With {.AutoReset = False}
            AddHandler timer.Elapsed, Sub() Check(watcher, timer)
            _timers.Add(watcher.Id, timer)
            watcher.IsPaused = False
            watcher.IsRunning = True
            timer.Start()
        End SyncLock
        RaiseEvent Message(watcher.Id, watcher.Folder, "Überwachung gestartet", False)
    End Sub

    Public Sub [Stop](watcher As Watcher)
        SyncLock _timers
            Dim timer As Timers.Timer = Nothing
            If Not _timers.TryGetValue(watcher.Id, timer) Then Return
            _timers.Remove(watcher.Id)
            timer.Dispose()
            watcher.IsRunning = False
            watcher.IsPaused = False
        End SyncLock
        RaiseEvent Message(watcher.Id, watcher.Folder, "Überwachung beendet", False)
    End Sub

    ''' <summary>
    ''' A paused watcher keeps its timer but sends nothing until it is toggled back.
    ''' </summary>
    Public Sub TogglePause(watcher As Watcher)
        watcher.IsPaused = Not watcher.IsPaused
        RaiseEvent Message(watcher.Id, watcher.Folder, If(watcher.IsPaused, "Überwachung angehalten", "Überwachung fortgesetzt"), False)
    End Sub

    ''' <summary>
    ''' Runs on a timer thread. The timer is restarted at the end, so two checks of one folder
    ''' never overlap, unless the watcher was stopped in between.
    ''' </summary>
    Private Sub Check(watcher As Watcher, timer As Timers.Timer)
        Try
            Dim time = DateTime.Now.TimeOfDay
            If Not watcher.IsPaused AndAlso time >= watcher.WorkStart.TimeOfDay AndAlso time <= watcher.WorkEnd.TimeOfDay Then
                watcher.CheckCount += 1
                Dim files = Directory.GetFiles(watcher.Folder, "*.pdf").Where(Function(f) Not IsHandled(f)).ToList()
                watcher.OpenCount = files.Count
                For Each file In files
                    If watcher.IsPaused OrElse Not watcher.IsRunning Then Exit For
                    If Not SendFile(watcher, file) Then Exit For
                    watcher.OpenCount -= 1
                Next
            End If
        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
            RaiseEvent Message(watcher.Id, watcher.Folder, ex.Message, True)
        End Try

        SyncLock _timers
            If _timers.ContainsKey(watcher.Id) AndAlso _timers(watcher.Id) Is timer Then timer.Start()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns False when this round should end: the preset is missing or the service cannot be
    ''' reached, so the next files would fail the same way.
    ''' </summary>
    Private Function SendFile(watcher As Watcher, file As String) As Boolean
        Dim name = Path.GetFileName(file)

        ' A file still being written cannot be opened exclusively; it waits for the next round.
        Try
            Using stream As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.None)
            End Using
        Catch ex As IOException
            Return True
        End Try

        Dim preset = PresetService.Instance.GetPresetByName(watcher.Preset)
        If preset Is Nothing Then
            RaiseEvent Message(watcher.Id, watcher.Folder, "Voreinstellung nicht gefunden: " & watcher.Preset, True)
            Return False
        End If

        Dim settings = SettingsService.Load(String.Empty)
        SettingsService.SetSettings(settings, preset.Settings)
        settings.PresetName = preset.Name
        settings.Username = Tools.GetWindowsUsername()
        settings.DeleteSource = True

        Dim result As SendJobResult
        Try
            result = TelvoliaService.Instance.SendJobSoap(settings, file, PrintModeEnum.None, True)
        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
            result = New SendJobResult With {.Error = True, .ErrorDescription = ex.Message}
        End Try

        If result.Success OrElse result.Warning Then
            watcher.SuccessCount += 1
            RaiseEvent Message(watcher.Id, watcher.Folder, String.Format("{0} gesendet, Auftrag {1}", name, result.JobId), True)
            If result.Warning Then RaiseEvent Message(watcher.Id, watcher.Folder, result.WarningDescription, True)
        ElseIf result.Retry Then
            watcher.RetryCount += 1
            RaiseEvent Message(watcher.Id, watcher.Folder, name & ": " & result.RetryDescription, True)
            Return False
        Else
            watcher.FailureCount += 1
            RaiseEvent Message(watcher.Id, watcher.Folder, name & ": " & result.ErrorDescription, True)
        End If
        SyncLock _handled
            If IO.File.Exists(file) Then _handled(file) = IO.File.GetLastWriteTime(file)
        End SyncLock
        Return True
    End Function

    Private Function IsHandled(file As String) As Boolean
        SyncLock _handled
            Return _handled.ContainsKey(file) AndAlso _handled(file) = IO.File.GetLastWriteTime(file)
        End SyncLock
    End Function

    ''' <summary>
    ''' No timer runs after loading, so the stored running and paused flags are cleared.
    ''' </summary>
    Private Function Load() As List(Of Watcher)
        Dim list = LoadRegistryList(Of Watcher)(KeyName, "Entries")
        For Each w In list
            w.IsRunning = False
            w.IsPaused = False
        Next
        Return list
    End Function

    Private Sub Save()
        SaveRegistryList(KeyName, "Entries", _entries.ToList())
    End Sub

End Class
