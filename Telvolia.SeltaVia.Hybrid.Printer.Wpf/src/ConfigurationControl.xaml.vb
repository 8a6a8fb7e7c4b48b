' Hosts a tabbed configuration dialog whose child controls share one Settings object, and passes
' their events on to the owner. Init or the Loaded event runs InitControls. InitControls times the
' pass with a stopwatch and calls each child's Init through HandleInitControl, between the
' Initializing and InitializingComplete events. Child events such as IsBusy, SaveSettings and
' ReloadSettings are re-raised unchanged, and some also re-initialise the preset control.
' _settings must be set through Init or SetSettings before the children can be filled.
Imports System.Reflection
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Windows
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class ConfigurationControl
    Public Event Initializing()
    Public Event InitializingComplete(elapsed As TimeSpan)
    Public Event Close()
    Public Event IsBusy(busy As Boolean, message As String)
    Public Event SaveSettings()
    Public Event MySettingsChanged()
    Public Event PresetEntriesChanged()
    Public Event ReloadSettings(settings As Settings)


    Dim _settings As Settings = Nothing
    ''' <summary>
    ''' Count of child initialisations still pending; HandleInitControl lowers it and reports
    ''' completion when it reaches zero.
    ''' </summary>
    Dim _threadsRunning As Integer = 0
    ''' <summary>
    ''' Shared between InitControls and HandleInitControl, so whichever reports completion reads the
    ''' same elapsed time.
    ''' </summary>
    Dim _initWatch As Stopwatch

    ''' <summary>
    ''' Init controls with settings object
    ''' </summary>
    ''' <param name="setting"></param>
    Public Sub Init(ByRef setting As Settings)
        _settings = setting
        InitControls()
    End Sub

    Public Sub ShowCredentials()

        Me.tabConfigurationDialog.SelectedItem = Me.tabCredentials
    End Sub

    ''' <summary>
    ''' Only replaces the stored reference; the children keep their current values until
    ''' InitControls runs again.
    ''' </summary>
    Sub SetSettings(ByRef settings As Settings)
        _settings = settings
    End Sub

    Private Sub ConfigurationControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyClass.Loaded
        ' If Init ran before the control loaded, this runs InitControls a second time with the
        ' same settings.
        If Not _settings Is Nothing Then
            InitControls()
        End If
    End Sub

    Private Sub InitControls()
        _initWatch = New Stopwatch()
        _initWatch.Start()

        RaiseEvent Initializing()
        ' The children are initialised synchronously below, so each HandleInitControl call lowers
        ' the counter from 0 to -1, -2 and so on. Its completion branch therefore never fires
        ' here, and the event at the end of this method is raised once.
        _threadsRunning = 0
        HandleInitControl(myFunctionVisibilityControl1)
        HandleInitControl(TestmodeConfiguration1)
        HandleInitControl(SettingsConfiguration1)
        HandleInitControl(FeedbackConfiguration1)
        HandleInitControl(UpdateConfiguration1)
        HandleInitControl(OptionConfiguration1)
        HandleInitControl(HybridCredential1)
        HandleInitControl(PresetConfigurationControl1)
        HandleInitControl(AccessControl1)

        _initWatch.Stop()
        RaiseEvent InitializingComplete(_initWatch.Elapsed)
    End Sub

    Private Sub AddHandleInitControl(userControl As Object)
        ' Incremented before queueing so the counter cannot reach zero while a queued child is
        ' still waiting.
        _threadsRunning += 1
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf HandleInitControl, userControl)
    End Sub

    Private Sub ChildIsBusy(sender As Object, e As EventArgs)

    End Sub

    Private Sub HandleInitControl(ByVal userControl As Object)
        Try
            ' Looks up a public method named Init by reflection, then calls it late-bound with the
            ' shared settings. A child without one is skipped, and any exception from the lookup
            ' or the call is swallowed so the remaining children are still initialised.
            Dim init As MethodInfo = userControl.GetType().GetMethod("Init")
            If (Not init Is Nothing) Then
                userControl.Init(_settings)
            End If
        Catch ex As Exception
        Finally
            ' Runs even on failure, so a child that throws still counts as finished.
            _threadsRunning -= 1
            If (_threadsRunning = 0) Then
                _initWatch.Stop()
                RaiseEvent InitializingComplete(_initWatch.Elapsed)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the ones below forward child events unchanged, so the owner needs to listen
    ''' only to this control.
    ''' </summary>
    Private Sub HybridCredential1_IsBusy(busy As Boolean, message As String) Handles HybridCredential1.IsBusy
        RaiseEvent IsBusy(busy, message)
    End Sub

    Private Sub HybridCredential1_MySettingsChanged() Handles HybridCredential1.MySettingsChanged
        RaiseEvent MySettingsChanged()
        ' Re-initialises the presets so they reflect the changed credential settings.
        PresetConfigurationControl1.Init(_settings)
    End Sub

    Private Sub HybridCredential1_SaveSettings() Handles HybridCredential1.SaveSettings
        RaiseEvent SaveSettings()
    End Sub

    Private Sub Hyperlink_RegisterHybrid(sender As Object, e As Navigation.RequestNavigateEventArgs)
        Try
            ' Opens the page through explorer.exe; launch failures are ignored.
            Dim psi = New ProcessStartInfo("explorer.exe", "https://www.registration-portal.example/Account/Register")
            Process.Start(psi)
        Catch ex As Exception

        End Try
        ' Marks the navigation handled so the hyperlink does not try to navigate by itself.
        e.Handled = True
    End Sub

    Private Sub Hyperlink_RegisterSign(sender As Object, e As Navigation.RequestNavigateEventArgs)
        Try
            Dim psi = New ProcessStartInfo("explorer.exe", "https://registration-portal.example/Static/Contact")
            Process.Start(psi)
        Catch ex As Exception

        End Try
        e.Handled = True
    End Sub

    Private Sub PresetConfigurationControl1_IsBusy(busy As Boolean, message As String) Handles PresetConfigurationControl1.IsBusy
        RaiseEvent IsBusy(busy, message)
    End Sub

    Private Sub PresetConfigurationControl1_PresetEntriesChanged() Handles PresetConfigurationControl1.PresetEntriesChanged
        RaiseEvent PresetEntriesChanged()
    End Sub

    Private Sub PresetConfigurationControl1_ReloadSettings(settings As Settings) Handles PresetConfigurationControl1.ReloadSettings
        RaiseEvent ReloadSettings(settings)
    End Sub

    Private Sub PresetConfigurationControl1_SaveSettings() Handles PresetConfigurationControl1.SaveSettings
        RaiseEvent SaveSettings()
    End Sub

    Private Sub PresetConfigurationControl1_ShowSignatureAuthentication() Handles PresetConfigurationControl1.ShowSignatureAuthentication
        ' Switches to the tab at index 2, so this depends on the tab order in the markup.
        Me.tabConfigurationDialog.SelectedIndex = 2
    End Sub

    Private Sub UpdateConfiguration1_Close() Handles UpdateConfiguration1.Close
        RaiseEvent Close()
    End Sub

    Private Sub UpdateConfiguration1_IsBusy(busy As Boolean, message As String) Handles UpdateConfiguration1.IsBusy
        RaiseEvent IsBusy(busy, message)
    End Sub

    Private Sub InfoControl1_Reload() Handles InfoControl1.Reload
        ' Loads settings afresh and hands them to listeners. The preset control is then rebuilt
        ' from the stored _settings, and its presets are reloaded.
        RaiseEvent ReloadSettings(SettingsService.Load(String.Empty))
        PresetConfigurationControl1.Init(_settings)
        PresetConfigurationControl1.LoadPresets()
    End Sub
End Class
