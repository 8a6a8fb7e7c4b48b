' Shows the De-Mail sending settings and tracks whether any bound input is currently invalid.
' Validation.Error events that bubble up from child bindings raise or lower a counter, and
' IsInError reports a nonzero count. CheckRecipient pushes the recipient text box's text into its
' binding source so that its validation runs. This happens when the view loads and after a
' recipient is picked in the address book dialog, which writes the chosen entry's DeMail address
' into Settings.DeMail.Recipient.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.ComponentModel

Partial Public Class DeMailSendView
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _settings As New Settings
    ''' <summary>
    ''' Number of currently active validation errors; an Added action raises it and a Removed action
    ''' lowers it.
    ''' </summary>
    Private _errCount As Integer = 0

    Public Sub Init(ByRef settings As Settings)
        Me.Settings = settings
    End Sub
    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(ByVal value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public ReadOnly Property IsInError() As Boolean
        Get
            Return _errCount > 0
        End Get
    End Property

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Registered on the view itself, so errors from any child binding that raises
        ' Validation.Error reach the counter.
        Me.AddHandler(Validation.ErrorEvent, New RoutedEventHandler(AddressOf OnErrorEvent))
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub OnErrorEvent(sender As Object, e As RoutedEventArgs)
        If Not e Is Nothing Then
            Dim ve As ValidationErrorEventArgs = CType(e, ValidationErrorEventArgs)
            Select Case ve.Action
                Case ValidationErrorEventAction.Added
                    _errCount += 1
                Case ValidationErrorEventAction.Removed
                    _errCount -= 1
            End Select
        End If
    End Sub

    Private Delegate Sub dlgCheckRecipient()
    Private Sub CheckRecipient()
        ' Off the UI thread, the method reruns itself through a blocking Invoke, so the binding is
        ' only touched on its owning thread.
        If txtRecipient.Dispatcher.CheckAccess Then
            Dim be As System.Windows.Data.BindingExpression = txtRecipient.GetBindingExpression(TextBox.TextProperty)
            be.UpdateSource()
        Else
            txtRecipient.Dispatcher.Invoke(New dlgCheckRecipient(AddressOf CheckRecipient))

        End If
    End Sub

    Private Sub DeMailSendControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        CheckRecipient()
    End Sub


    Private Sub CommandAdressBook_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandAdressBook_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim wndAddressBook As New AddressBookWindow With {.Owner = Window.GetWindow(Me)}
        ' ShowDialog blocks until the dialog closes and returns Nothing, False or True; only True
        ' together with a chosen entry changes the recipient.
        Dim dr As Boolean? = wndAddressBook.ShowDialog()
        Dim entry As AddressbookEntry = wndAddressBook.AdressBookEntry
        wndAddressBook.Close()
        If dr = True AndAlso Not entry Is Nothing Then
            Settings.DeMail.Recipient = entry.DeMail
            ' Runs the text box's binding validation again for the newly set address.
            CheckRecipient()
        End If
        e.Handled = True
    End Sub

End Class
