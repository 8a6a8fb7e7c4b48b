' Hosts the folder-watcher window: it lists the watcher entries that the shared WatcherService
' returns, and its command handlers start, stop, pause, add, edit and remove those entries through
' that service. Properties raise PropertyChanged so XAML bindings refresh, and the service's
' Message event feeds the status line and each entry's LastMessage. On load the window centres
' itself, reads the autostart state, asks for credentials if none are stored, and may start every
' entry and minimise. Settings must be supplied through SetSettings before the window loads,
' because the credential check reads Settings.Authentication.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports System.Windows.Media.Imaging
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Hardcodet.Wpf.TaskbarNotification
Imports Microsoft.Win32

Public Class WatcherWindow
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Name of the startup entry, used both to read and to write the autostart state.
    ''' </summary>
    Const APPNAME As String = "TELVOLIAwatcher"

    Dim _settings As Settings

    WithEvents _watcherService As WatcherService
    Dim _statusMessage As String = String.Empty
    Dim _watcherEntry As Watcher
    Dim _watcherEntries As ObservableCollection(Of Watcher)
    Dim _setAutoStart As Boolean
    ''' <summary>
    ''' When True, closing the window first asks the user. The tray exit menu item clears it so the
    ''' app closes without a prompt.
    ''' </summary>
    Dim _question As Boolean = True
    ''' <summary>
    ''' Cached autostart state. It is read once on load and then flipped locally by the autostart
    ''' button, not re-read.
    ''' </summary>
    Dim _isAutoStart As Boolean = False

    Public Event UserShown()
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub SetSettings(ByRef settings As Settings)
        Me.Settings = settings
    End Sub

    Public Property Settings As Settings
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
        Get
            Return _settings
        End Get
    End Property

    Public Property StatusMessage As String
        Set(value As String)
            _statusMessage = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("StatusMessage"))
        End Set
        Get
            Return _statusMessage
        End Get
    End Property

    Public Property WatcherEntry As Watcher
        Set(value As Watcher)
            _watcherEntry = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("WatcherEntry"))
        End Set
        Get
            Return _watcherEntry
        End Get
    End Property

    Public Property WatcherEntries As ObservableCollection(Of Watcher)
        Set(value As ObservableCollection(Of Watcher))
            _watcherEntries = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("WatcherEntries"))
        End Set
        Get
            Return _watcherEntries
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Define service
        _watcherService = WatcherService.Instance
        ' The window keeps the collection returned by the service, so entries the service adds or
        ' removes show up in the bound list and in WatcherEntries.
        WatcherEntries = _watcherService.GetEntries()

    End Sub

    Private Sub WatcherWindow_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If _question = True Then
            ' The style flags add up to 3 plus the question icon, which MsgBox shows as
            ' Yes/No/Cancel. Yes lets the close go ahead, No cancels it and minimises the window,
            ' and Cancel only cancels it.
            Dim dres As MsgBoxResult = MsgBox("Klicken Sie auf ""Ja"" um die Überwachung aller Ordner zu deaktivieren und das Programm zu beenden." & vbCrLf & "Klicken Sie auf ""Nein"" um die Überwachung fortzusetzen und das Fenster zu minimieren.", vbAbortRetryIgnore + vbOKCancel + vbQuestion, "BriefManager - Stapelversand")
            If dres = MsgBoxResult.No Then
                e.Cancel = True
                Me.WindowState = WindowState.Minimized
            ElseIf dres = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set by the caller before the window loads and read only in WatcherWindow_Loaded, so it
    ''' raises no change notification.
    ''' </summary>
    Public Property SetAutoStart As Boolean
        Set(value As Boolean)
            _setAutoStart = value
        End Set
        Get
            Return _setAutoStart
        End Get
    End Property

    Private Sub WatcherWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        ' Centres the window on the primary work area. For example, with a 1920-wide work area and
        ' an 800-wide window, Left = 960 - 400 = 560.
        Me.Left = System.Windows.SystemParameters.MaximizedPrimaryScreenWidth / 2 - Me.Width / 2
        Me.Top = System.Windows.SystemParameters.MaximizedPrimaryScreenHeight / 2 - Me.Height / 2

        'Set Icon
        Try
            ' An icon that fails to load is ignored, and the window keeps its default icon.
            Using iconStream As Stream = Application.GetResourceStream(New System.Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(iconStream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                iconStream.Dispose()
            End Using
        Catch ex As Exception
        End Try

        ' The autostart lookup has its own Try, so a failed icon load does not skip it.
        Try
            _isAutoStart = Tools.IsStartUp(APPNAME)
            ' IsAutoStart and AutoStartIcon are computed properties with no setter, so both names
            ' must be raised by hand after the field changes.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsAutoStart"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("AutoStartIcon"))
        Catch ex As Exception
        End Try

        RaiseEvent UserShown()
        Call CheckCredentials()
        ' In autostart mode every entry is started and the window is minimised, which also removes
        ' it from the taskbar through WatcherWindow_StateChanged.
        If Me.SetAutoStart = True Then
            For Each w In Me.WatcherEntries
                _watcherService.Start(w)
            Next
            Me.WindowState = WindowState.Minimized
        End If
    End Sub

    Private Sub CheckCredentials()
        ' Runs after UserShown is raised. An empty or whitespace username or password offers the
        ' same settings dialog as the menu, including pausing and resuming the watchers.
        If String.IsNullOrWhiteSpace(Me.Settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(Me.Settings.Authentication.Password) Then
            Dim dres As MsgBoxResult = MsgBox("Sie haben noch keine Zugangsdaten eingegeben." & Environment.NewLine & "Möchten Sie jetzt die Zugangsdaten eingeben?", vbYesNo + vbQuestion, "BriefManager - Zugangsdaten")
            If dres = MsgBoxResult.Yes Then
                Call MenuItem_Click_3(Me, Nothing)
            End If
        End If
    End Sub

    Private Sub WatcherWindow_StateChanged(sender As Object, e As EventArgs) Handles Me.StateChanged
        Select Case Me.WindowState
            Case WindowState.Minimized
                ' A minimised window is taken off the taskbar, and any other state puts it back.
                Me.ShowInTaskbar = False
            Case Else
                Me.ShowInTaskbar = True
        End Select
    End Sub

    Private Sub MenuItem_Click_1(sender As Object, e As RoutedEventArgs)
        Me.WindowState = WindowState.Normal
    End Sub

    Private Sub MenuItem_Click_2(sender As Object, e As RoutedEventArgs)
        ' Clears the prompt flag so WatcherWindow_Closing lets this close through without asking.
        _question = False
        Me.Close()
    End Sub

    'Watcher commands
    Private Sub CommandAddFolder_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandAddFolder_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim fe As New WatcherDirectoryWindow
        fe.Owner = Me
        If fe.ShowDialog() = True Then
            _watcherService.Add(fe.WatcherEntry)
            ' Selects the new entry by looking up its Id in the bound collection. This expects Add
            ' to place the entry into the collection that WatcherEntries holds.
            Me.WatcherEntry = Me.WatcherEntries.Where(Function(w) w.Id = fe.WatcherEntry.Id).FirstOrDefault
            SetStatusMessage("Eintrag hinzugefügt: " & WatcherEntry.Id.ToString)
        End If
        fe.Close()
        e.Handled = True
    End Sub

    Private Sub CommandEditFolder_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Edit, remove and start all require a selected entry that is not running. Stop and pause
        ' require a running one.
        e.CanExecute = WatcherEntry IsNot Nothing AndAlso WatcherEntry.IsRunning = False
        e.Handled = True
    End Sub

    Private Sub CommandEditFolder_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim fe As New WatcherDirectoryWindow
        fe.Owner = Me
        ' The dialog receives the selected Watcher object itself, and Update is called on that
        ' same object when the dialog returns True.
        fe.SetWatcher(WatcherEntry)
        If fe.ShowDialog() = True Then
            _watcherService.Update(WatcherEntry)
            SetStatusMessage("Eintrag aktualisiert: " & WatcherEntry.Id.ToString)
        End If
        e.Handled = True
    End Sub

    Private Sub CommandRemoveFolder_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = WatcherEntry IsNot Nothing AndAlso WatcherEntry.IsRunning = False
        e.Handled = True
    End Sub

    Private Sub CommandRemoveFolder_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim dres As MsgBoxResult = MsgBox("Möchten Sie diese Ordnerüberwachung wirklich löschen?", vbYesNo + vbQuestion, "BriefManager - Ordner löschen")
        If dres = MsgBoxResult.Yes Then
            ' The watcher is stopped before it is removed. Its Id is read first so the status
            ' message can still show it after removal.
            _watcherService.Stop(WatcherEntry)
            Dim id As System.Guid = WatcherEntry.Id
            _watcherService.Remove(WatcherEntry)
            SetStatusMessage("Eintrag entfernt: " & id.ToString)
            ' Moves the selection to the first remaining entry, or to Nothing when the list is now
            ' empty, which disables the per-entry commands.
            WatcherEntry = WatcherEntries.FirstOrDefault
        End If
        e.Handled = True
    End Sub

    Private Sub CommandStart_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = WatcherEntry IsNot Nothing AndAlso WatcherEntry.IsRunning = False
        e.Handled = True
    End Sub

    Private Sub CommandStart_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        _watcherService.Start(WatcherEntry)
        e.Handled = True
    End Sub

    Private Sub CommandStop_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = WatcherEntry IsNot Nothing AndAlso WatcherEntry.IsRunning = True
        e.Handled = True
    End Sub

    Private Sub CommandStop_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        _watcherService.Stop(WatcherEntry)
        e.Handled = True
    End Sub

    Private Sub CommandPause_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = WatcherEntry IsNot Nothing AndAlso WatcherEntry.IsRunning = True
        e.Handled = True
    End Sub

    Private Sub CommandPause_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        _watcherService.TogglePause(WatcherEntry)
        e.Handled = True
    End Sub

    Private Sub SetStatusMessage(ByVal message As String)
        ' The timestamp uses the current culture's default format, unlike LastMessage, which uses
        ' a fixed format.
        StatusMessage = DateTime.Now.ToString() & " - " & message
    End Sub

    Private Sub CommandStartAll_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Start all and stop all need at least one entry and call the service for every entry,
        ' whatever its current state.
        e.CanExecute = WatcherEntries IsNot Nothing AndAlso WatcherEntries.Count > 0
        e.Handled = True
    End Sub

    Private Sub CommandStartAll_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        For Each w In WatcherEntries
            _watcherService.Start(w)
        Next
        e.Handled = True
    End Sub

    Private Sub CommandStopAll_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = WatcherEntries IsNot Nothing AndAlso WatcherEntries.Count > 0
        e.Handled = True
    End Sub

    Private Sub CommandStopAll_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        For Each w In WatcherEntries
            _watcherService.Stop(w)
        Next
        e.Handled = True
    End Sub

    Private Sub _watcherService_Message(id As Guid, folder As String, message As String, show As Boolean) Handles _watcherService.Message
        ' Every message updates the status line. Only messages flagged show, for an Id found in
        ' the list, also update that entry's LastMessage.
        SetStatusMessage(folder & " - " & message)
        If show = True Then
            Dim we As Watcher = _watcherEntries.Where(Function(f) f.Id = id).FirstOrDefault
            If we IsNot Nothing Then
                ' For example, a message at 5 past 2 in the afternoon is stored as "dd.MM.yyyy
                ' 14:05:00 - " followed by the text.
                we.LastMessage = DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") & " - " & message
            End If
        End If
    End Sub

    Private Sub MenuItem_Click_3(sender As Object, e As RoutedEventArgs)
        'Pause all running watchers
        Dim pausedList As New List(Of Guid)
        For Each w In WatcherEntries
            ' Only watchers that are running and not already paused are paused and recorded, so
            ' watchers the user paused stay paused afterwards.
            If w.IsRunning = True AndAlso w.IsPaused = False Then
                pausedList.Add(w.Id)
                _watcherService.TogglePause(w)
            End If
        Next

        'Show config window
        Dim setWnd As New ConfigurationDialog
        setWnd.SetSettings(Me.Settings)
        setWnd.Owner = Me
        ' The dialog works on the same Settings object this window holds, and the watchers stay
        ' paused while it is open.
        setWnd.ShowDialog()
        setWnd.Close()

        'Re-Activate all paused watchers
        For Each wid In pausedList
            ' Each recorded Id is looked up again and toggled a second time, which undoes the
            ' pause applied above.
            Dim w As Watcher = WatcherEntries.Where(Function(v) v.Id = wid).FirstOrDefault
            _watcherService.TogglePause(w)
        Next
    End Sub

#Region "Auto Start Button"

    Public ReadOnly Property IsAutoStart As Boolean
        Get
            Return _isAutoStart
        End Get
    End Property

    ''' <summary>
    ''' Builds a new Image on every read, so each change notification hands the binding a fresh
    ''' element. The accept image means autostart is on, and the stop image means it is off.
    ''' </summary>
    Public ReadOnly Property AutoStartIcon As Image
        Get
            If IsAutoStart = True Then
                Return New Image With {.Source = New BitmapImage(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/accept.png"))}
            Else
                Return New Image With {.Source = New BitmapImage(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/stop.png"))}
            End If
        End Get
    End Property

    Private Sub btnAutostart_Click_1(sender As Object, e As RoutedEventArgs)

        ' Registers or unregisters the entry assembly's path with the /WATCHER /AUTO arguments,
        ' passing the opposite of the current state. The cached flag is then flipped to match,
        ' without reading the state back.
        Tools.SetStartUp(APPNAME, Reflection.Assembly.GetEntryAssembly.Location & " /WATCHER /AUTO", Not IsAutoStart)
        _isAutoStart = Not _isAutoStart
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsAutoStart"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("AutoStartIcon"))
        e.Handled = True
    End Sub
#End Region

    'Config watcher service interval
    Private Sub CommandConfigTime_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandConfigTime_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim cfw As New WatcherConfigWindow
        cfw.Owner = Me
        ' Opens the interval settings modally, centred on this window. The result is not read
        ' here.
        cfw.WindowStartupLocation = WindowStartupLocation.CenterOwner
        cfw.ShowDialog()
        cfw.Close()
        e.Handled = True
    End Sub

    Private Sub MenuItem_Click_OpenFolder(sender As Object, e As RoutedEventArgs)
        If WatcherEntry IsNot Nothing Then
            ' Process.Start with a folder path hands it to the shell, which opens the folder in
            ' its default viewer. Nothing happens when no entry is selected.
            System.Diagnostics.Process.Start(WatcherEntry.Folder)
        End If
    End Sub


End Class
