' Provides the e-mail sending panel, whose fields bind to a shared Settings object. Init installs
' that object, may copy the SMTP sender into the recipient's sender, and then raises InitComplete.
' Validation errors that bubble up from child bindings are counted so that IsInError can report
' whether any are still active. On Loaded, and after an address-book pick, the text boxes push
' their text to the binding source so that the validation rules run.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Interaktionslogik für EmailPrintControl.xaml
''' </summary>
Partial Public Class EmailPrintPanel
    Inherits UserControl
    Implements INotifyPropertyChanged

    Public Event InitComplete()
    ''' <summary>
    ''' This is the default caption until HeaderText is set, and the setter notifies so that bound
    ''' captions refresh.
    ''' </summary>
    Private _header_text As String = "E-Mail-Versand"

#Region "Delegates"
    Private Delegate Sub dlgCheckRecipient()
    Private Delegate Sub dlgCheckSender()
#End Region

#Region "Properties"
    Public Property HeaderText As String
        Get
            Return _header_text
        End Get
        Set(value As String)
            _header_text = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("HeaderText"))
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new Settings so bindings have a source before Init replaces it.
    ''' </summary>
    Private _settings As New Core.Model.Settings
    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' The SMTP sender overrides EmailRecipient.Sender only when SMTP is active and the sender is
    ''' not blank; otherwise the existing sender stays. InitComplete is raised last.
    ''' </summary>
    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
        If Me.Settings.Smtp.Active AndAlso Not String.IsNullOrWhiteSpace(Me.Settings.Smtp.Sender) Then
            Me.Settings.EmailRecipient.Sender = Me.Settings.Smtp.Sender
        End If
        RaiseEvent InitComplete()
    End Sub

    ''' <summary>
    ''' Counts the validation errors currently active in child bindings, and OnErrorEvent keeps it
    ''' up to date.
    ''' </summary>
    Private _errCount As Integer = 0

#End Region

#Region "Funktionen"
    ''' <summary>
    ''' Pushes the sender text into its binding source, which runs that binding's validation. When
    ''' called off the UI thread, it calls itself again synchronously through the Dispatcher.
    ''' </summary>
    Private Sub CheckSender()
        If txtRecipient.Dispatcher.CheckAccess Then
            txtSender.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtSender.Dispatcher.Invoke(New dlgCheckSender(AddressOf CheckSender), New Object() {})
        End If
    End Sub

    Private Sub CheckRecipient()
        If txtRecipient.Dispatcher.CheckAccess Then
            txtRecipient.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtRecipient.Dispatcher.Invoke(New dlgCheckRecipient(AddressOf CheckRecipient), New Object() {})
        End If
    End Sub
#End Region

#Region "EventHandler"
    ''' <summary>
    ''' Each Added raises the count and each Removed lowers it. Two invalid fields give 2, and
    ''' fixing one leaves 1, so IsInError stays True until both are fixed.
    ''' </summary>
    Private Sub OnErrorEvent(sender As Object, e As RoutedEventArgs)
        If (e IsNot Nothing) Then
            Select Case CType(e, ValidationErrorEventArgs).Action
                Case ValidationErrorEventAction.Added
                    _errCount += 1
                Case ValidationErrorEventAction.Removed
                    _errCount -= 1
            End Select
        End If
    End Sub

    Public ReadOnly Property IsInError As Boolean
        Get
            Return _errCount > 0
        End Get
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Registering on the control itself catches Validation.ErrorEvent as it bubbles up from
        ' any child binding.
        Me.AddHandler(Validation.ErrorEvent, New RoutedEventHandler(AddressOf Me.OnErrorEvent))

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Validates the initial values so IsInError is correct before the user edits anything.
    ''' </summary>
    Private Sub EmailPrintControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        CheckRecipient()
        CheckSender()
    End Sub

    Private Sub CommandAdressBook_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The chosen entry is read before Close. Only a True dialog result with an entry writes the
    ''' address and runs the recipient validation again, and a Nothing result counts as False.
    ''' </summary>
    Private Sub CommandAdressBook_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim adrbook As New AddressBookWindow With {.Owner = Window.GetWindow(Me)}
        Dim dialog As Boolean? = adrbook.ShowDialog
        Dim entry As Core.Model.AddressbookEntry = adrbook.AdressBookEntry
        adrbook.Close()
        If dialog.GetValueOrDefault AndAlso entry IsNot Nothing Then
            Me.Settings.EmailRecipient.Recipient = entry.Email
            Me.CheckRecipient()
        End If
        e.Handled = True
    End Sub

#End Region

End Class
