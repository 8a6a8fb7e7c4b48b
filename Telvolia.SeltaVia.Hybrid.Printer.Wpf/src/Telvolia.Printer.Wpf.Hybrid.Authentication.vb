' Provides a WPF control for entering sign-service credentials, checking them against the shared
' SignService and querying the remaining signature count. Init hands in the Settings object, and
' the username and password fields push their values into it when the control loads. Each service
' command runs its call on a BackgroundWorker between SetBusy and DisableBusy. These toggle a
' local flag that the CanExecute handlers read and raise IsBusy so the host can lock its UI. A
' successful credential check raises SaveSettings for the host to persist, while validation errors
' counted from Validation.ErrorEvent keep the service commands disabled.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.Windows.Controls

''' <summary>
''' Interaktionslogik für HttpSignCredential.xaml
''' </summary>
Partial Public Class HttpSignCredentialControl
    Inherits UserControl
    Implements INotifyPropertyChanged

#Region "Props"
    ''' <summary>
    ''' Starts as a fresh Settings so bindings and CanExecute handlers have an object to read before
    ''' Init replaces it.
    ''' </summary>
    Private _settings As New Settings
    Public Property Settings() As Settings
        Get
            Return _settings
        End Get
        Set(ByVal value As Settings)
            _settings = value
            ' Raising PropertyChanged lets bindings that go through Settings re-read their values
            ' after Init swaps the object.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' Taken from SignService.Instance in the constructor; both background calls go through this
    ''' one reference.
    ''' </summary>
    Private ReadOnly _signService As SignService
#End Region

#Region "Events"
    ''' <summary>
    ''' Dieses Event signalisiert der Aufrufenden Klasse, das dieses State-flag
    ''' gesetzt wurde oder entfernt wurde. Das bedeutet, diese Klasse ist mit ihren
    ''' Aktionen beschäftigt und die Oberfläche ist deaktiviert.
    ''' </summary>
    ''' <param name="busy"></param>
    Public Event IsBusy(ByVal busy As Boolean, ByVal message As String)
    ''' <summary>
    ''' Dieses Event informiert den Aufrufenden Code darüber, dass die Properties der 
    ''' Settings verändert wurden, und dass eine Speicherung sinnvoll wäre.
    ''' </summary>
    Public Event SaveSettings()
#End Region

    ''' <summary>
    ''' Ctor
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _signService = SignService.Instance
        ' Validation.ErrorEvent bubbles up from bound child elements, so this single handler sees
        ' errors from every field inside the control.
        Me.AddHandler(Validation.ErrorEvent, New RoutedEventHandler(AddressOf OnErrorEvent))
    End Sub

    ''' <summary>
    ''' Initialisierung
    ''' </summary>
    ''' <param name="settings"></param>
    Public Sub Init(ByRef settings As Settings)
        ' Only the reference is stored, so the caller's object is the one edited through the
        ' bindings and passed to the service calls.
        Me.Settings = settings
    End Sub

    ''' <summary>
    ''' Net count of active validation errors, for example two fields failing and then one being
    ''' corrected leaves 1, so IsInError stays True.
    ''' </summary>
    Private _errCount As Integer = 0
    Private Sub OnErrorEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim validationEvent = DirectCast(e, ValidationErrorEventArgs)
        If validationEvent IsNot Nothing Then
            Select Case validationEvent.Action
                Case ValidationErrorEventAction.Added
                    _errCount += 1
                    Exit Select
                Case ValidationErrorEventAction.Removed
                    _errCount -= 1
                    Exit Select
            End Select
        End If
    End Sub
    ReadOnly Property IsInError() As Boolean
        Get
            Return _errCount > 0
        End Get
    End Property


    ''' <summary>
    ''' Local flag for busy
    ''' </summary>
    Private _isBusy As Boolean = False

#Region "CommandAuthenticateSign"
    ''' <summary>
    ''' Authenticate needs no validation error, no running job, and a non-blank username and
    ''' password; a value of only spaces counts as blank.
    ''' </summary>
    Private Sub CommandAuthenticateSign_CanExecute(ByVal sender As Object, ByVal e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not IsInError AndAlso Not _isBusy AndAlso
                      Not String.IsNullOrWhiteSpace(Settings.SignTransport.Username) AndAlso
                      Not String.IsNullOrWhiteSpace(Settings.SignTransport.Password)
        e.Handled = True
    End Sub

    Private Sub CommandAuthenticateSign_Executed(ByVal sender As Object, ByVal e As ExecutedRoutedEventArgs)
        ' Busy is set before the worker starts, so CanExecute turns False at once and a second
        ' click cannot start a parallel check.
        SetBusy("Zugangsdaten werden geprüft.")
        Dim backgroundWorker = New BackgroundWorker()
        AddHandler backgroundWorker.DoWork, AddressOf AuthenticateSign
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf AuthenticateSignCompleted
        backgroundWorker.RunWorkerAsync()
        e.Handled = True
    End Sub

    Private Sub AuthenticateSign(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        ' Runs on a worker thread; the return value or thrown exception reaches
        ' AuthenticateSignCompleted as e.Result or e.Error.
        e.Result = _signService.Authenticate(_settings)
    End Sub

    ''' <summary>
    ''' A BackgroundWorker started from the UI thread raises RunWorkerCompleted there, so the
    ''' message boxes, focus and events here run on the dispatcher.
    ''' </summary>
    Private Sub AuthenticateSignCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            ' prüfen, eine Application-Exception liefert einen "login failed" text
            If TypeOf (e.Error) Is ApplicationException Then
                MsgBox("Bitte prüfen Sie Ihre Zugangsdaten.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BriefManager - Onlinebrief Zugangsdaten")
            Else
                MsgBox(e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BriefManager - Onlinebrief Zugangsdaten")
            End If
            ' Focus returns to the username field after either kind of failure so the entry can be
            ' corrected.
            txtUsername.Focus()
        Else
            MsgBox("Zugangsdaten korrekt." & vbCrLf & "Die Zugangsdaten wurden gespeichert.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "BriefManager - Zugangsdaten")
            ' SaveSettings is raised only after a successful check, and the control itself stores
            ' nothing.
            RaiseEvent SaveSettings()
        End If
        ' Reached on both branches, so the busy state is cleared whether the call failed or
        ' succeeded.
        DisableBusy()
    End Sub

#End Region

#Region "CommandContingentSign"
    ''' <summary>
    ''' Same guard as the authenticate command, because the query is also given the settings that
    ''' hold these credentials.
    ''' </summary>
    Private Sub CommandContingentSign_CanExecute(ByVal sender As Object, ByVal e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not IsInError AndAlso Not _isBusy AndAlso
                      Not String.IsNullOrWhiteSpace(Settings.SignTransport.Username) AndAlso
                      Not String.IsNullOrWhiteSpace(Settings.SignTransport.Password)
        e.Handled = True
    End Sub

    Private Sub CommandContingentSign_Executed(ByVal sender As Object, ByVal e As ExecutedRoutedEventArgs)
        SetBusy("Signaturen werden abgefragt.")
        Dim backgroundWorker = New BackgroundWorker()
        AddHandler backgroundWorker.DoWork, AddressOf ContingentSign
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf ContingentSignCompleted
        backgroundWorker.RunWorkerAsync()
        e.Handled = True
    End Sub

    Private Sub ContingentSign(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        ' e.Result carries the count to ContingentSignCompleted, where it is rounded for display.
        e.Result = _signService.GetContingent(_settings)
    End Sub

    Private Sub ContingentSignCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            ' prüfen, eine Application-Exception liefert einen "login failed" text
            If TypeOf (e.Error) Is ApplicationException Then
                MsgBox("Bitte prüfen Sie Ihre Zugangsdaten.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BriefManager - Onlinebrief Zugangsdaten")
            Else
                MsgBox(e.Error.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BriefManager - Onlinebrief Zugangsdaten")
            End If
            txtUsername.Focus()
        Else
            ' Rounds to two decimals with midpoints away from zero, for example 2.125 shows as
            ' 2.13 and 7 stays 7.
            MsgBox("Sie haben " & Math.Round(e.Result, 2, MidpointRounding.AwayFromZero) & " Signaturen.",
                   MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "BriefManager - Signaturen")
        End If
        DisableBusy()
    End Sub
#End Region

#Region "CommandCreditSign"
    Private Sub CommandCreditSign_CanExecute(ByVal sender As Object, ByVal e As CanExecuteRoutedEventArgs)
        ' Ordering signatures only opens a page and uses no credentials, so only a running job
        ' disables it.
        e.CanExecute = Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandCreditSign_Executed(ByVal sender As Object, ByVal e As ExecutedRoutedEventArgs)
        ' The address is handed to explorer.exe, which opens it in the default browser.
        Process.Start("explorer.exe", "https://www.letterservice.example/Account/OrderSignatures")
        e.Handled = True
    End Sub
#End Region

#Region "Binding update"
    ' The form will only calculate if the source has been updated
    Private Delegate Sub dlgCheckUsername()
    ''' <summary>
    ''' Pushes the current text into the bound source, and when called off the UI thread it
    ''' re-invokes itself synchronously on the dispatcher.
    ''' </summary>
    Private Sub CheckUsername()
        If txtUsername.Dispatcher.CheckAccess() Then
            txtUsername.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtUsername.Dispatcher.Invoke(New dlgCheckUsername(AddressOf CheckUsername))
        End If
    End Sub
    Private Delegate Sub dlgCheckPassword()
    Private Sub CheckPassword()
        If txtPassword.Dispatcher.CheckAccess() Then
            ' Uses the same pattern for the password box through its own PasswordProperty binding.
            txtPassword.GetBindingExpression(BindablePasswordBox.PasswordProperty).UpdateSource()
        Else
            txtPassword.Dispatcher.Invoke(New dlgCheckPassword(AddressOf CheckPassword))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Values already shown in the fields reach Settings even if the user never edits them, so the
    ''' CanExecute checks can see them.
    ''' </summary>
    Private Sub HttpSignCredential_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        ' set the source manually
        CheckUsername()
        CheckPassword()
    End Sub

    Private Sub SetBusy(ByVal message As String)
        _isBusy = True
        RaiseEvent IsBusy(True, message)
    End Sub

    Private Sub DisableBusy()
        _isBusy = False
        RaiseEvent IsBusy(False, String.Empty)
        ' Forces WPF to re-query CanExecute, because _isBusy changed outside user input and the
        ' buttons would otherwise stay disabled until the next input event.
        CommandManager.InvalidateRequerySuggested()
    End Sub

    Private Sub Hyperlink_Click_1(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ' With both values blank, the authenticate and contingent commands stay unavailable until
        ' new credentials are entered.
        Settings.SignTransport.Username = ""
        Settings.SignTransport.Password = ""
    End Sub

    Private Sub txtPassword_GotFocus_1(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ' The sender wraps a PasswordBox as its Child, and selecting all lets new typing replace
        ' the stored password.
        CType(CType(sender, BindablePasswordBox).Child, PasswordBox).SelectAll()
    End Sub

#Region "INotifyPropertyChanged Members"

    ''' <summary>
    ''' Raised by the Settings setter.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#End Region
End Class
