' Lets the user enter credentials held in a Settings object, check them or query the account
' balance against the shared TelvoliaService, and open a top-up page. Both service calls run on a
' BackgroundWorker. SetBusy is called before each worker starts, and DisableBusy is called in its
' completion handler. The busy flag, a running count of validation errors and non-blank
' credentials together decide whether the commands are enabled. On load, the control pushes the
' current username and password to their binding sources and forwards the service's
' settings-changed event as its own.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.windows.Controls.Primitives
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class HybridCredentialControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Raised only after authentication succeeds, so listeners can persist the verified
    ''' credentials.
    ''' </summary>
    Public Delegate Sub SaveSettingsEventHandler()
    Public Event SaveSettings As SaveSettingsEventHandler

    ''' <summary>
    ''' Raised with True and a status message when work starts, and with False and an empty message
    ''' when it ends.
    ''' </summary>
    Public Event IsBusy(busy As Boolean, message As String)

    Public Delegate Sub MySettingsChangedEventHandler()
    Public Event MySettingsChanged As MySettingsChangedEventHandler

    ''' <summary>
    ''' The background workers read this field, so replacing Settings changes which credentials the
    ''' next call sends.
    ''' </summary>
    Private _settings As New Settings
    Private _telvoliaService As TelvoliaService
    Private _isBusy As Boolean = False

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Property Settings() As Settings
        Get
            Return _settings
        End Get
        Set(ByVal value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' Assigning through the property rather than the field makes PropertyChanged fire, so bindings
    ''' pick up the new object.
    ''' </summary>
    Public Sub Init(ByRef settings As Settings)
        Me.Settings = settings
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        _telvoliaService = TelvoliaService.Instance

        ' Collects Validation.Error events bubbling up from child bindings. WPF raises these only
        ' for bindings with NotifyOnValidationError set.
        Me.AddHandler(System.Windows.Controls.Validation.ErrorEvent, New RoutedEventHandler(AddressOf OnErrorEvent))
    End Sub

    Private Sub MySettings_Changed()
        RaiseEvent MySettingsChanged()
    End Sub

    ''' <summary>
    ''' Net count of validation errors currently present. For example, two fields in error and one
    ''' then corrected leaves 1, so IsInError stays True.
    ''' </summary>
    Dim _errCount As Integer = 0

    Private Sub OnErrorEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If e IsNot Nothing Then
            Select Case CType(e, ValidationErrorEventArgs).Action
                Case ValidationErrorEventAction.Added : _errCount += 1
                Case ValidationErrorEventAction.Removed : _errCount -= 1
            End Select
        End If
    End Sub

    Public ReadOnly Property IsInError As Boolean
        Get
            Return _errCount > 0
        End Get
    End Property

    Private Sub CommandAuthenticateHybrid_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Whitespace does not count as a value. For example, username "a" with password "   "
        ' disables the command even with no errors and no work running.
        e.CanExecute = Not Me.IsInError AndAlso Not _isBusy AndAlso Not String.IsNullOrWhiteSpace(Settings.Authentication.Username) AndAlso Not String.IsNullOrWhiteSpace(Settings.Authentication.Password)
        e.Handled = True
    End Sub

    Private Sub CommandAuthenticateHybrid_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        ' Going busy before the worker starts makes CanExecute return False, so a second click
        ' cannot start a parallel check.
        SetBusy("Zugangsdaten werden geprüft.")

        Dim authenticateWorker As New BackgroundWorker
        AddHandler authenticateWorker.DoWork, AddressOf AuthenticateHybrid
        AddHandler authenticateWorker.RunWorkerCompleted, AddressOf AuthenticateHybridCompleted
        authenticateWorker.RunWorkerAsync()

        e.Handled = True
    End Sub

    Private Sub AuthenticateHybrid(sender As Object, e As DoWorkEventArgs)

        ' Runs off the UI thread. An exception thrown here arrives as e.Error in
        ' AuthenticateHybridCompleted.
        e.Result = _telvoliaService.Authenticate(_settings)
    End Sub

    Private Sub AuthenticateHybridCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            ' An ApplicationException is treated as rejected credentials; any other error shows
            ' its own message.
            If TypeOf e.Error Is System.ApplicationException Then
                MsgBox("Bitte prüfen Sie Ihre Zugangsdaten.", MsgBoxStyle.Critical, "BriefManager - Zugangsdaten")
            Else
                MsgBox(e.Error.Message, MsgBoxStyle.Critical, "BriefManager - Zugangsdaten")
            End If

            Me.txtUsername.Focus()
        Else
            ' With the load button shown, the message also says the credentials were saved.
            ' SaveSettings is raised in both cases.
            If Not Me.ShowLoadButton Then
                MsgBox("Zugangsdaten korrekt.", vbOKOnly + vbInformation, "BriefManager - Zugangsdaten")
            Else
                MsgBox("Zugangsdaten korrekt." + vbNewLine + "Die Zugangsdaten wurden gespeichert.", vbOKOnly + vbInformation, "BriefManager - Zugangsdaten")
            End If
            RaiseEvent SaveSettings()

        End If
        ' Reached on both success and failure, so the commands always become usable again.
        DisableBusy()


    End Sub

    Private Sub ContingentHybrid(sender As Object, e As DoWorkEventArgs)
        e.Result = _telvoliaService.GetContingent(_settings)
    End Sub

    Private Sub ContingentHybridCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            If TypeOf e.Error Is System.ApplicationException Then
                MsgBox("Bitte prüfen Sie Ihre Zugangsdaten.", MsgBoxStyle.Critical, "BriefManager - Zugangsdaten")
            Else
                MsgBox(e.Error.Message, MsgBoxStyle.Critical, "BriefManager - Zugangsdaten")
            End If
            Me.txtUsername.Focus()
        Else

            ' Formats the balance as currency using the current culture's symbol and separators.
            Dim balance As String = Microsoft.VisualBasic.Format(DirectCast(e.Result, HybridContingent).Contingent, "c")
            MsgBox("Ihr Guthaben beträgt aktuell " + balance, MsgBoxStyle.Information, "BriefManager - Guthaben")

        End If
        DisableBusy()
    End Sub

    Private Sub CommandContingentHybrid_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Not Me.IsInError AndAlso Not _isBusy AndAlso Not String.IsNullOrWhiteSpace(Settings.Authentication.Username) AndAlso Not String.IsNullOrWhiteSpace(Settings.Authentication.Password)
        e.Handled = True
    End Sub

    Private Sub CommandContingentHybrid_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        SetBusy("Guthaben wird abgefragt.")
        Dim contingentWorker As New BackgroundWorker
        AddHandler contingentWorker.DoWork, AddressOf ContingentHybrid
        AddHandler contingentWorker.RunWorkerCompleted, AddressOf ContingentHybridCompleted
        contingentWorker.RunWorkerAsync()

        e.Handled = True
    End Sub

    Private _show_load As Boolean
    Property ShowLoadButton() As Boolean
        Get
            Return _show_load
        End Get
        Set(ByVal value As Boolean)
            _show_load = value
            ' Collapsed removes the button from layout entirely instead of leaving empty space.
            If _show_load = False Then
                ButtonLoad.Visibility = Visibility.Collapsed
            Else
                ButtonLoad.Visibility = Visibility.Visible
            End If
        End Set
    End Property

    Private Sub CommandCreditHybrid_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Opening the top-up page needs no credentials, only that no service call is running.
        e.CanExecute = Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandCreditHybrid_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Process.Start("explorer.exe", "https://lettershop.example/Banking/Charge")
        e.Handled = True
    End Sub

    Private Delegate Sub dlgCheckUsername()
    ''' <summary>
    ''' Writes the text box value back to its source, which also re-runs that binding's validation.
    ''' When called from another thread, it re-invokes itself on the control's dispatcher.
    ''' </summary>
    Private Sub CheckUsername()
        If txtUsername.Dispatcher.CheckAccess() Then
            Dim be As System.Windows.Data.BindingExpression = txtUsername.GetBindingExpression(TextBox.TextProperty)
            be.UpdateSource()
        Else
            txtUsername.Dispatcher.Invoke(New dlgCheckUsername(AddressOf CheckUsername), New Object() {})
        End If
    End Sub

    Private Delegate Sub dlgCheckPassword()
    Private Sub CheckPassword()
        If txtPassword.Dispatcher.CheckAccess() Then
            ' Same pattern as CheckUsername, using the custom password box's bindable Password
            ' property.
            Dim bex As Windows.Data.BindingExpression = txtPassword.GetBindingExpression(BindablePasswordBox.PasswordProperty)
            bex.UpdateSource()
        Else
            txtPassword.Dispatcher.Invoke(New dlgCheckPassword(AddressOf CheckPassword), New Object() {})
        End If
    End Sub

    Private Sub HybridCredential_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Removing before adding keeps a single subscription when Loaded fires more than once.
        ' Removing a handler that was never attached does nothing.
        RemoveHandler _telvoliaService.MySettingsChanged, AddressOf MySettings_Changed
        AddHandler _telvoliaService.MySettingsChanged, AddressOf MySettings_Changed
        CheckUsername()
        CheckPassword()
    End Sub

    Private Sub HybridCredential_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' Detaches from the shared service instance so it stops calling into this control once the
        ' control leaves the tree.
        RemoveHandler _telvoliaService.MySettingsChanged, AddressOf MySettings_Changed
    End Sub

    Private Sub SetBusy(message As String)
        _isBusy = True
        RaiseEvent IsBusy(True, message)
    End Sub

    Private Sub DisableBusy()
        _isBusy = False
        RaiseEvent IsBusy(False, String.Empty)
        ' WPF does not watch _isBusy, so command states are re-queried explicitly here to
        ' re-enable the buttons.
        System.Windows.Input.CommandManager.InvalidateRequerySuggested()
    End Sub

    Private Sub Hyperlink_Click_1(sender As Object, e As RoutedEventArgs)
        ' Blank credentials make both service commands report CanExecute False.
        Settings.Authentication.Username = String.Empty
        Settings.Authentication.Password = String.Empty
    End Sub

    Private Sub txtPassword_GotFocus_1(sender As Object, e As RoutedEventArgs)

        Dim pb As BindablePasswordBox = sender

        ' The custom box wraps a standard PasswordBox as its Child. Selecting all on focus means
        ' typing replaces the stored password.
        Dim ppb As PasswordBox = pb.Child

        ppb.SelectAll()

    End Sub
End Class
