' Runs a tray controller for the "BMServer" Windows service and its print queue, and enforces one
' running instance through a named mutex. Main checks admin rights once, then either shows the
' spooler or settings dialog and exits, or builds the menu, icon and timers and enters the
' WinForms message loop. A one-second timer polls the service on a pool thread and marshals menu
' and icon updates onto the UI thread. Notifications fetched by that poll go into a locked queue,
' which a second timer drains one balloon at a time. Queue, print job and pause/resume actions go
' through a short-lived BMServiceClient, created and closed per call.
Imports System.ServiceProcess
Imports log4net
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Wpf
Imports System.Collections.Generic

Module Module1
    ''' <summary>
    ''' One logger shared by every method here, including those running on timer threads.
    ''' </summary>
    Private ReadOnly _logger As ILog = LogManager.GetLogger(GetType(Module1))
    ''' <summary>
    ''' Stays Nothing for non-admin users, so every status branch in GetServiceStatus is skipped for
    ''' them and the icon keeps its startup look.
    ''' </summary>
    Private _serviceController As ServiceController = Nothing
    Private WithEvents _notifyIcon As NotifyIcon
    Private WithEvents _contextMenuStrip As ContextMenuStrip
    Private WithEvents _timer As System.Timers.Timer
    Private WithEvents _notifyTimer As System.Timers.Timer
    Private WithEvents _notifyHideTimer As System.Timers.Timer
    ''' <summary>
    ''' Written by GetNotifyEntries on the poll timer's thread and read by _notifyTimer_Elapsed on
    ''' another pool thread, so each access is wrapped in SyncLock on the queue itself.
    ''' </summary>
    Private ReadOnly _notifyQueue As New Queue(Of NotifyElement)
    ''' <summary>
    ''' Set once by CheckAdmin before any menu, icon or controller is built, because those steps
    ''' branch on it.
    ''' </summary>
    Private _isAdmin As Boolean = False
    ''' <summary>
    ''' Held for the process lifetime. Administrator releases it early so the elevated copy can
    ''' acquire it.
    ''' </summary>
    Private mtx As Threading.Mutex

    Public Sub Main()
        ' Logging is configured first so the "already running" warning below is written too.
        log4net.Config.XmlConfigurator.Configure()
        Try
            Dim createdNew As Boolean
            ' The mutex is named after the assembly, so only one controller per session gets
            ' createdNew = True. Keeping it in a module field holds the reference, so it stays
            ' owned until the process exits or hands over to an elevated copy.
            mtx = New Threading.Mutex(True, My.Application.Info.AssemblyName, createdNew)
            If Not createdNew Then
                _logger.Warn("Controller already running, exiting.")
                Return
            End If

            _logger.InfoFormat("starting controller with version => {0}", My.Application.Info.Version.ToString())

            ' A WPF Application object is created so the WPF SpoolerWindow can be shown.
            ' OnExplicitShutdown keeps WPF from ending the application when that window closes.
            Dim app = New System.Windows.Application()
            app.ShutdownMode = System.Windows.ShutdownMode.OnExplicitShutdown

            CheckAdmin()

            ' The /SPOOLER and /CONFIG switches show a single modal dialog and let Main return, so
            ' no tray icon, timers or message loop exist in those modes.
            If My.Application.CommandLineArgs.Contains("/SPOOLER") Then
                ShowEntries(Nothing, Nothing)
            ElseIf My.Application.CommandLineArgs.Contains("/CONFIG") Then
                Settings(Nothing, Nothing)
            Else
                ' Order matters: the controller and the menu must exist before CreateIcon attaches
                ' the menu, and the timers start last because their handlers use all three.
                CreateController()
                CreateMenuEntries()
                CreateIcon()
                _notifyIcon.Visible = True
                CreateTimer()
                ' Message loop without a main form; it ends only through Application.Exit in
                ' ExitController or Administrator.
                Application.Run()
            End If
        Catch ex As Exception
            ' Only startup failures reach this handler. Errors inside menu handlers and timers are
            ' caught where they happen.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Function GetPendingIcon() As Icon
        Return My.Resources.Resource1.program_logo_cc_sizes_orange
    End Function

    Private Function GetStoppedIcon() As Icon
        Return My.Resources.Resource1.program_logo_cc_sizes_rot
    End Function

    Private Function GetRunningIcon() As Icon
        Return My.Resources.Resource1.program_logo_cc_sizes
    End Function

    ''' <summary>
    ''' Admins start with the pending icon until the first poll reports the real state. Non-admins
    ''' get the running icon, which never changes because they have no service controller.
    ''' </summary>
    Private Sub CreateIcon()
        _notifyIcon = New NotifyIcon()
        _notifyIcon.Visible = False
        If _isAdmin Then
            _notifyIcon.Icon = GetPendingIcon()
        Else
            _notifyIcon.Icon = GetRunningIcon()
        End If
        SetText()
        _notifyIcon.ContextMenuStrip = _contextMenuStrip
    End Sub

    ''' <summary>
    ''' NotifyIcon.Text must stay short. The longest form here, "BriefManager - Serversteuerung
    ''' (Initialisierung)", is 48 characters.
    ''' </summary>
    Private Sub SetText(Optional ByVal message As String = "")
        If Not String.IsNullOrWhiteSpace(message) Then
            _notifyIcon.Text = "BriefManager - Serversteuerung (" & message & ")"
        Else
            _notifyIcon.Text = "BriefManager - Serversteuerung"
        End If
    End Sub

    ''' <summary>
    ''' Only admins get a controller. StopServer and StartServer dereference it unchecked, which
    ''' works because their menu entries stay disabled for non-admins.
    ''' </summary>
    Private Sub CreateController()
        If _isAdmin Then
            _serviceController = New ServiceController("BMServer")
        End If
    End Sub

    ''' <summary>
    ''' Both timers raise Elapsed on pool threads because no SynchronizingObject is set. Each
    ''' handler stops and restarts its own timer.
    ''' </summary>
    Private Sub CreateTimer()
        _timer = New System.Timers.Timer(1000.0)
        _timer.Start()
        _notifyTimer = New System.Timers.Timer(2000.0)
        _notifyTimer.Start()
    End Sub

    ''' <summary>
    ''' Other methods address entries by index, so the order here is a contract: 0 Stop, 1 Start, 3
    ''' Pause, 4 Fortsetzen, 6 Spooler anzeigen, 7 Konfiguration. Separators sit at 2, 5 and 8. The
    ''' elevation entry is inserted only for non-admins, so only entries after index 8 shift.
    ''' </summary>
    Private Sub CreateMenuEntries()
        _logger.Debug("creating controller menu entries")

        _contextMenuStrip = New ContextMenuStrip()
        _contextMenuStrip.Items.Add("Stop", My.Resources.Resource1.stopimage, AddressOf StopServer)
        _contextMenuStrip.Items.Add("Start", My.Resources.Resource1.play, AddressOf StartServer)
        _contextMenuStrip.Items.Add(New ToolStripSeparator())
        _contextMenuStrip.Items.Add("Pause", My.Resources.Resource1.pause, AddressOf PauseSending)
        _contextMenuStrip.Items.Add("Fortsetzen", My.Resources.Resource1.fast, AddressOf ResumeSending)
        _contextMenuStrip.Items.Add(New ToolStripSeparator())
        _contextMenuStrip.Items.Add("Spooler anzeigen", My.Resources.Resource1.printer, AddressOf ShowEntries)
        _contextMenuStrip.Items.Add("Konfiguration", My.Resources.Resource1.gear, AddressOf Settings)
        _contextMenuStrip.Items.Add(New ToolStripSeparator())

        If Not _isAdmin Then
            _contextMenuStrip.Items.Add("Als Administrator ausführen", My.Resources.Resource1.security1,
                Sub()
                    Administrator()
                End Sub)
            _contextMenuStrip.Items.Add(New ToolStripSeparator())
        End If

        _contextMenuStrip.Items.Add("Info", My.Resources.Resource1.help, AddressOf About)
        _contextMenuStrip.Items.Add("Beenden", My.Resources.Resource1.cross,
            Sub()
                ExitController()
            End Sub)
        ' Stop, Start, Pause and Fortsetzen start disabled until the first poll decides which of
        ' them apply.
        _contextMenuStrip.Items(0).Enabled = False
        _contextMenuStrip.Items(0).Enabled = False
        _contextMenuStrip.Items(1).Enabled = False
        _contextMenuStrip.Items(3).Enabled = False
        _contextMenuStrip.Items(4).Enabled = False
        ' The handle is created here on the UI thread, so InvokeRequired can detect pool threads.
        Dim menuHandle = _contextMenuStrip.Handle
    End Sub

    ''' <summary>
    ''' Relaunches this executable through the shell with the "runas" verb, which requests
    ''' elevation, from the application directory.
    ''' </summary>
    Private Sub Administrator()
        Dim processInfo As New ProcessStartInfo With {
            .WorkingDirectory = My.Application.Info.DirectoryPath,
            .UseShellExecute = True,
            .Verb = "runas",
            .FileName = Application.ExecutablePath
        }
        ' The mutex is released and closed before the new process starts. Otherwise the elevated
        ' copy would see createdNew = False and exit immediately.
        mtx.ReleaseMutex()
        mtx.Close()
        Process.Start(processInfo)
        ' Ends this unelevated instance's message loop, so Main returns and the process exits.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Called only from the Running branch of GetServiceStatus, so it already runs on the UI
    ''' thread. Pause is offered while the service is sending and Fortsetzen while it is not.
    ''' </summary>
    Private Sub HandleSendingStatus()
        Try
            _logger.Debug("try checking sending status")
            Using client = New PrintServer.BMServiceClient()
                If client.IsSending Then
                    _logger.Debug("service is in send mode")
                    _contextMenuStrip.Items(3).Enabled = True
                    _contextMenuStrip.Items(4).Enabled = False
                Else
                    _logger.Debug("service is not in send mode")
                    _contextMenuStrip.Items(3).Enabled = False
                    _contextMenuStrip.Items(4).Enabled = True
                End If
                client.Close()
            End Using
        Catch ex As Exception
            If _logger.IsWarnEnabled Then
                _logger.Warn("Exception", ex)
            End If
            _contextMenuStrip.Items(3).Enabled = False
            _contextMenuStrip.Items(4).Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' The menu is switched right after a successful call. The next poll confirms it through
    ''' HandleSendingStatus.
    ''' </summary>
    Private Sub PauseSending(sender As Object, e As EventArgs)
        Try
            Using client = New PrintServer.BMServiceClient()
                client.PauseSending()
                client.Close()
            End Using
            ' Reached only when PauseSending and Close both succeeded. A failure skips these lines
            ' and shows the message box instead.
            _contextMenuStrip.Items(3).Enabled = False
            _contextMenuStrip.Items(4).Enabled = True
        Catch ex As Exception
            If _logger.IsWarnEnabled Then
                _logger.Warn("Exception", ex)
            End If
            MsgBox("Fehler beim Anhalten des Sendevorganges.", MsgBoxStyle.Critical, "BriefManager - Controller")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of PauseSending: after a successful resume, Pause is offered and Fortsetzen is
    ''' disabled.
    ''' </summary>
    Private Sub ResumeSending(sender As Object, e As EventArgs)
        Try
            Using client = New PrintServer.BMServiceClient()
                client.ResumeSending()
                client.Close()
            End Using
            _contextMenuStrip.Items(3).Enabled = True
            _contextMenuStrip.Items(4).Enabled = False
        Catch ex As Exception
            If _logger.IsWarnEnabled Then
                _logger.Warn("Exception", ex)
            End If
            MsgBox("Fehler beim Fortsetzen des Sendevorganges.", MsgBoxStyle.Critical, "BriefManager - Controller")
        End Try
    End Sub

    ''' <summary>
    ''' Shown from the tray menu or from the /SPOOLER switch. The window only raises events, and the
    ''' Spooler_* handlers below carry out each request against the service.
    ''' </summary>
    Private Sub ShowEntries(sender As Object, e As EventArgs)
        Try
            _logger.Debug("creating spooler window")

            Dim spooler = New SpoolerWindow()

            AddHandler spooler.GetEntries, AddressOf Spooler_GetEntries
            AddHandler spooler.EnableEntry, AddressOf Spooler_EnableEntry
            AddHandler spooler.DisableEntry, AddressOf Spooler_DisableEntry
            AddHandler spooler.DeleteEntry, AddressOf Spooler_DeleteEntry
            AddHandler spooler.ResetEntry, AddressOf Spooler_ResetEntry

            ' The admin flag is passed on so the window can decide which entries and actions to
            ' offer.
            spooler.Init(New ServerSettings(), _isAdmin)

            _logger.Debug("showing window to user")
            ' Modal. Handlers are detached only after the user closes the dialog.
            spooler.ShowDialog()

            RemoveHandler spooler.GetEntries, AddressOf Spooler_GetEntries
            RemoveHandler spooler.EnableEntry, AddressOf Spooler_EnableEntry
            RemoveHandler spooler.DisableEntry, AddressOf Spooler_DisableEntry
            RemoveHandler spooler.DeleteEntry, AddressOf Spooler_DeleteEntry
            RemoveHandler spooler.ResetEntry, AddressOf Spooler_ResetEntry

            _logger.Debug("closing window")
            spooler.Close()
        Catch ex As Exception
            If _logger.IsWarnEnabled Then
                _logger.Warn("Exception", ex)
            End If
            MsgBox("Fehler beim Anzeigen der Auftragsliste.", MsgBoxStyle.Critical, "BriefManager - Controller")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the caller's list through ByRef. If the service returns no jobs or the call throws,
    ''' the list keeps whatever the caller passed in.
    ''' </summary>
    Private Sub Spooler_GetEntries(ByRef entries As List(Of PrintJob), all As Boolean)
        Try
            _logger.Debug("try reading entries from spooler")

            Using client = New PrintServer.BMServiceClient()
                Dim results As PrintServer.PrintJob()
                ' The full queue is returned only when the window asks for all jobs and the user
                ' is an admin. A non-admin asking for all still gets only jobs for the current
                ' Windows username.
                If all AndAlso _isAdmin Then
                    results = client.GetPrintQueueEntries()
                Else
                    results = client.GetPrintQueueEntriesByUsername(Tools.GetWindowsUsername())
                End If

                client.Close()

                ' Count and Any come from LINQ over the returned array.
                _logger.DebugFormat("got {0} spooler entries", results.Count())

                If Not results.Any() Then
                    Return
                End If

                entries = TranslateQueueEntries(results)
            End Using
        Catch ex As Exception
            _logger.[Error]("Exception", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies each service job into the Core model one to one and keeps the order. From the nested
    ''' settings only Username and PresetName are carried over.
    ''' </summary>
    Private Function TranslateQueueEntries(entries As PrintServer.PrintJob()) As List(Of PrintJob)
        _logger.Debug("translating spooler entries")

        Dim results = New List(Of PrintJob)()

        For Each printJob As PrintServer.PrintJob In entries
            results.Add(New PrintJob() With {
                .Channel = printJob.Channel,
                .Complete = printJob.Complete,
                .CompletedAt = printJob.CompletedAt,
                .CreatedAt = printJob.CreatedAt,
                .Disabled = printJob.Disabled,
                .DisabledAt = printJob.DisabledAt,
                .ErrCode = printJob.ErrCode,
                .ErrMessage = printJob.ErrMessage,
                .Failed = printJob.Failed,
                .FailedAt = printJob.FailedAt,
                .Filesize = printJob.Filesize,
                .Id = printJob.Id,
                .JobId = printJob.JobId,
                .LastChangedAt = printJob.LastChangedAt,
                .Priority = printJob.Priority,
                .RetryAt = printJob.RetryAt,
                .RetryCount = printJob.RetryCount,
                .RetryMessage = printJob.RetryMessage,
                .Running = printJob.Running,
                .RunningAt = printJob.RunningAt,
                .SourceFile = printJob.SourceFile,
                .Threaded = printJob.Threaded,
                .Settings = New Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Settings() With {
                    .Username = printJob.Settings.Username,
                    .PresetName = printJob.Settings.PresetName
                }
                })
        Next

        Return results
    End Function

    ''' <summary>
    ''' The service returns False for a job it could not delete. That result, like any exception, is
    ''' only logged, and the spooler window gets no reply.
    ''' </summary>
    Private Sub Spooler_DeleteEntry(id As String)
        Try
            Using client = New PrintServer.BMServiceClient()
                If Not client.DeletePrintJob(id) Then
                    _logger.WarnFormat("Failed => {0}", id)
                End If
                client.Close()
            End Using
        Catch ex As Exception
            _logger.[Error]("Exception", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as Spooler_DeleteEntry, applied to resetting a job.
    ''' </summary>
    Private Sub Spooler_ResetEntry(id As String)
        Try
            Using client = New PrintServer.BMServiceClient()
                If Not client.ResetPrintJob(id) Then
                    _logger.WarnFormat("Failed => {0}", id)
                End If
                client.Close()
            End Using
        Catch ex As Exception
            _logger.[Error]("Exception", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for disabling a job.
    ''' </summary>
    Private Sub Spooler_DisableEntry(id As String)
        Try
            Using client = New PrintServer.BMServiceClient()
                If Not client.DisablePrintJob(id) Then
                    _logger.WarnFormat("Failed => {0}", id)
                End If
                client.Close()
            End Using
        Catch ex As Exception
            _logger.[Error]("Exception", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for re-enabling a job.
    ''' </summary>
    Private Sub Spooler_EnableEntry(id As String)
        Try
            Using client = New PrintServer.BMServiceClient()
                If Not client.EnablePrintJob(id) Then
                    _logger.WarnFormat("Failed => {0}", id)
                End If
                client.Close()
            End Using
        Catch ex As Exception
            _logger.[Error]("Exception", ex)
        End Try
    End Sub

    Private Sub RestartServer(sender As Object, e As EventArgs)
        StopServer(sender, e)
        StartServer(sender, e)
    End Sub

    ''' <summary>
    ''' Does nothing unless the cached status says Running and the service accepts stop requests.
    ''' Stop only sends the request, and the next poll shows the pending state.
    ''' </summary>
    Private Sub StopServer(sender As Object, e As EventArgs)
        If _serviceController.Status = ServiceControllerStatus.Running AndAlso _serviceController.CanStop Then
            _serviceController.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Only a fully stopped service is started. A pending state makes this call do nothing.
    ''' </summary>
    Private Sub StartServer(sender As Object, e As EventArgs)
        If _serviceController.Status = ServiceControllerStatus.Stopped Then
            _serviceController.Start()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the poll timer's thread. It only fills the queue, and _notifyTimer_Elapsed turns
    ''' queued elements into balloons later.
    ''' </summary>
    Private Sub GetNotifyEntries()
        Try
            _logger.Debug("try reading notify entries")
            Using client = New PrintServer.BMServiceClient()
                Dim results As PrintServer.NotifyElement() = client.GetNotifyEntriesByUsername(Tools.GetWindowsUsername())
                ' Returning inside the Using block still disposes the client.
                If Not results.Any() Then
                    Return
                End If

                _logger.DebugFormat("got {0} notify entries", results.Count())

                For Each result In results
                    ' The lock is taken per element, so the notify timer can dequeue between two
                    ' additions.
                    SyncLock _notifyQueue
                        _logger.Debug("adding notify entrie to queue")
                        ' The service's icon value is cast to ToolTipIcon by its numeric value.
                        _notifyQueue.Enqueue(New NotifyElement() With {
                            .Icon = CType(result.Icon, ToolTipIcon),
                            .Message = result.Message,
                            .Time = result.Time,
                            .Title = result.Title,
                            .Username = result.Username
                            })
                    End SyncLock
                Next
                client.Close()
            End Using
        Catch ex As Exception
            _logger.[Error]("Exception while reading notify entries", ex)
        End Try
    End Sub

    ''' <summary>
    ''' When called from the timer thread, it re-enters itself on the UI thread through Invoke, and
    ''' the pool-thread call returns right away.
    ''' </summary>
    Private Sub GetServiceStatus()
        If _contextMenuStrip.InvokeRequired Then
            _contextMenuStrip.Invoke(New MethodInvoker(AddressOf GetServiceStatus))
            Return
        End If
        If _serviceController IsNot Nothing Then
            ' Refresh is needed because ServiceController caches Status. Without it, StopServer
            ' and StartServer would see stale values too.
            _serviceController.Refresh()
            ' Each state group sets the tray text, the icon and the entries. In the Stopped state
            ' only Start stays usable, and the spooler entry is disabled. States outside these
            ' groups leave the menu as it is.
            Select Case _serviceController.Status
                Case ServiceControllerStatus.Stopped
                    SetText("Angehalten")
                    _notifyIcon.Icon = GetStoppedIcon()
                    _contextMenuStrip.Items(0).Enabled = False
                    _contextMenuStrip.Items(1).Enabled = True
                    _contextMenuStrip.Items(3).Enabled = False
                    _contextMenuStrip.Items(4).Enabled = False
                    _contextMenuStrip.Items(6).Enabled = False
                Case ServiceControllerStatus.Running
                    SetText("Läuft")
                    _notifyIcon.Icon = GetRunningIcon()
                    _contextMenuStrip.Items(0).Enabled = True
                    _contextMenuStrip.Items(1).Enabled = False
                    _contextMenuStrip.Items(2).Enabled = True
                    HandleSendingStatus()
                    _contextMenuStrip.Items(6).Enabled = True
                Case ServiceControllerStatus.StartPending, ServiceControllerStatus.StopPending, ServiceControllerStatus.ContinuePending, ServiceControllerStatus.PausePending
                    SetText("Initialisierung")
                    _notifyIcon.Icon = GetPendingIcon()
                    _contextMenuStrip.Items(0).Enabled = False
                    _contextMenuStrip.Items(1).Enabled = False
                    _contextMenuStrip.Items(3).Enabled = False
                    _contextMenuStrip.Items(4).Enabled = False
                    _contextMenuStrip.Items(6).Enabled = False
            End Select
        End If
        ' Runs after every poll, even when no controller exists, so admin-only entries stay
        ' disabled for non-admins whatever the branches above set.
        HandleAdmin()
    End Sub

    ''' <summary>
    ''' Decided once at startup from the current Windows identity. If the user isn't authenticated,
    ''' _isAdmin keeps its default of False.
    ''' </summary>
    Private Sub CheckAdmin()
        My.User.InitializeWithWindowsUser()
        If My.User.IsAuthenticated Then
            _isAdmin = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
        End If
    End Sub

    ''' <summary>
    ''' Disables Stop, Start, Pause, Fortsetzen and Konfiguration (indices 0, 1, 3, 4, 7) for
    ''' non-admins.
    ''' </summary>
    Private Sub HandleAdmin()
        If Not _isAdmin Then
            _contextMenuStrip.Items(0).Enabled = False
            _contextMenuStrip.Items(1).Enabled = False
            _contextMenuStrip.Items(3).Enabled = False
            _contextMenuStrip.Items(4).Enabled = False
            _contextMenuStrip.Items(7).Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opened modally from the tray or by the /CONFIG switch, and disposed right after it closes.
    ''' </summary>
    Private Sub Settings(sender As Object, e As EventArgs)
        Dim form = New FSettings()
        form.ShowDialog()
        form.Dispose()
    End Sub

    Private Sub About(sender As Object, e As EventArgs)
        Dim fa As New FAboutBoxvb
        fa.ShowDialog()
        fa.Dispose()
    End Sub

    ''' <summary>
    ''' Timers are stopped before the icon is disposed, so a later tick can't touch a disposed icon.
    ''' Hiding the icon first removes it from the tray at once.
    ''' </summary>
    Private Sub ExitController()
        _timer.[Stop]()
        _timer.Dispose()
        _notifyTimer.[Stop]()
        _notifyTimer.Dispose()
        _notifyIcon.Visible = False
        _notifyIcon.Dispose()
        If _serviceController IsNot Nothing Then
            _serviceController.Dispose()
        End If
        Application.[Exit]()
    End Sub

    ''' <summary>
    ''' Stopping at entry and restarting in Finally keeps ticks from overlapping when a service call
    ''' takes longer than a second. The effective period is one second plus the work time.
    ''' </summary>
    Private Sub _timer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles _timer.Elapsed
        Try
            _timer.Stop()
            GetNotifyEntries()
            GetServiceStatus()
        Catch ex As Exception
            ' Exceptions that reach this point, such as those from GetServiceStatus, disable Stop
            ' and Start until a later successful poll enables them again.
            DisableMenuStripEntries()
        Finally
            _timer.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Invoke runs it on the UI thread when needed, because the timer thread may call it.
    ''' </summary>
    Private Sub DisableMenuStripEntries()
        If _contextMenuStrip.InvokeRequired Then
            _contextMenuStrip.Invoke(New MethodInvoker(AddressOf DisableMenuStripEntries))
        Else
            _contextMenuStrip.Items(0).Enabled = False
            _contextMenuStrip.Items(1).Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows at most one balloon per tick, so a burst of notifications is spread out at least two
    ''' seconds apart. The early Returns still pass through Finally and restart the timer.
    ''' </summary>
    Private Sub _notifyTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles _notifyTimer.Elapsed
        Try
            _notifyTimer.Stop()
            If _notifyIcon Is Nothing Then
                Return
            End If

            Dim notify As NotifyElement = Nothing
            SyncLock _notifyQueue
                If _notifyQueue.Count > 0 Then
                    notify = _notifyQueue.Dequeue()
                End If
            End SyncLock
            If notify Is Nothing Then
                Return
            End If

            ' notify.Time is passed as the balloon timeout in milliseconds.
            _notifyIcon.ShowBalloonTip(notify.Time, notify.Title, notify.Message, notify.Icon)
        Catch ex As Exception
            _logger.[Error]("Exception in processing notify queue", ex)
        Finally
            _notifyTimer.Start()
        End Try
    End Sub

    Private Declare Function IsUserAnAdmin Lib "shell32" () As Long

    ''' <summary>
    ''' A left click opens the same context menu as a right click, by calling NotifyIcon's
    ''' non-public ShowContextMenu method through reflection. If GetMethod finds no such method, it
    ''' returns Nothing and the Invoke call fails.
    ''' </summary>
    Private Sub _notifyIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _notifyIcon.MouseClick
        If e.Button() = MouseButtons.Left Then
            Dim mi As Reflection.MethodInfo
            mi = GetType(NotifyIcon).GetMethod("ShowContextMenu",
                 Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            mi.Invoke(_notifyIcon, Nothing)
        End If
    End Sub
End Module
