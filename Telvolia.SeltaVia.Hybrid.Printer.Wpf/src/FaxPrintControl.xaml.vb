' Provides the fax sending panel, which shows the recipient number from Settings as a country
' prefix chosen in FaxCountry plus a local number. The Recipient getter splits the stored number
' and selects the matching country, and the setter joins the selected prefix and the typed number
' again. _readingRecipient stops the selection handler from writing back during that split. Typed
' and pasted input is filtered through NumbersOnly, validation errors are counted for IsInError,
' and the address book fills in country and number.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

''' <summary>
''' Interaktionslogik für FaxPrintControl.xaml
''' </summary>
Partial Public Class FaxPrintPanel
    Inherits UserControl
    Implements INotifyPropertyChanged

#Region "Delegates"
    Private Delegate Sub dlgCheckRecipient()
    Private Delegate Sub dlgCheckSender()
#End Region

#Region "Properites"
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

    Private _countries As New ObjectModel.ObservableCollection(Of String)
    Private _selectedCountry As String = String.Empty
    ''' <summary>
    ''' Is True only while the Recipient getter selects a country, so FaxCountry_SelectionChanged_1
    ''' does not store the number while it is still being read.
    ''' </summary>
    Private _readingRecipient As Boolean = False

    Public Property SelectedCountry As String
        Get
            Return _selectedCountry
        End Get
        Set(value As String)
            _selectedCountry = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("SelectedCountry"))
        End Set
    End Property

    ''' <summary>
    ''' Reading this property also moves the FaxCountry selection to the prefix it strips.
    ''' </summary>
    Public Property Recipient As String
        Get
            Dim number As String = Settings.FaxTransport.Recipient
            If String.IsNullOrWhiteSpace(number) Then
                Return String.Empty
            Else
                ' Every "+" is removed and "00" is put in front, so "+4930" becomes "004930" and
                ' can match prefixes written with 00.
                If number.StartsWith("+") Then
                    number = number.Replace("+", "")
                    number = "00" & number
                End If
                ' The first prefix in list order that matches wins. With "0049" in Countries,
                ' "00493012" returns "3012" and selects "0049". If nothing matches, the whole
                ' number is returned and the selection is left unchanged.
                For Each item In Countries
                    If number.StartsWith(item) Then
                        number = number.Substring(item.Length)
                        _readingRecipient = True
                        Try
                            Me.FaxCountry.SelectedValue = item
                        Finally
                            _readingRecipient = False
                        End Try
                        Exit For
                    End If
                Next
                Return number
            End If
        End Get
        Set(value As String)
            If String.IsNullOrWhiteSpace(value) Then
                Settings.FaxTransport.Recipient = String.Empty
            Else
                ' With no country selected, SelectedValue is Nothing, which & treats as an empty
                ' string, so the number is stored without a prefix.
                Settings.FaxTransport.Recipient = FaxCountry.SelectedValue & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fetched from the service on every read, and the Recipient getter walks this list each time
    ''' it is read.
    ''' </summary>
    Public ReadOnly Property Countries As List(Of String)
        Get
            Return Core.Services.TelvoliaService.GetFaxCountries
        End Get
    End Property

    ''' <summary>
    ''' Added raises the count and Removed lowers it, so IsInError is True while any error is
    ''' active.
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

    Private _errCount As Integer = 0

    Public ReadOnly Property IsInError As Boolean
        Get
            Return _errCount > 0
        End Get
    End Property

#End Region

#Region "Constructor"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Me.AddHandler(Validation.ErrorEvent, New RoutedEventHandler(AddressOf Me.OnErrorEvent))

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
#End Region

#Region "Methods"

    ''' <summary>
    ''' Raising Recipient after the swap makes bindings read the getter again, which splits the new
    ''' number and selects its country.
    ''' </summary>
    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
    End Sub

    Private Sub txtMessage_TextChanged_1(sender As Object, e As TextChangedEventArgs)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CharCountLeft"))
    End Sub

    Private Sub TextBox_PreviewTextInput_1(sender As Object, e As TextCompositionEventArgs)
        ' Setting Handled to True drops the typed text, so only input that NumbersOnly accepts
        ' reaches the box.
        e.Handled = Not Core.Services.Tools.NumbersOnly(e.Text)
    End Sub

    ''' <summary>
    ''' Text that passes NumbersOnly pastes normally. Otherwise only the characters it accepts one
    ''' by one are kept, and the result replaces the whole number instead of being inserted at the
    ''' caret. The paste is then cancelled and the binding refreshed.
    ''' </summary>
    Private Sub TextBox_Pasting_1(sender As Object, e As DataObjectPastingEventArgs)
        If e.DataObject.GetDataPresent(GetType(String)) Then
            Dim pastetext As String = CStr(e.DataObject.GetData(GetType(String)))
            If Not Core.Services.Tools.NumbersOnly(pastetext) Then
                Dim result As [String] = [String].Empty
                For Each c As [Char] In pastetext.ToCharArray()
                    If Core.Services.Tools.NumbersOnly(c.ToString) Then
                        result += c.ToString
                    End If
                Next
                Recipient = result
                e.CancelCommand()
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pushes the text into its source to run validation; off the UI thread, it calls itself again
    ''' synchronously through the Dispatcher.
    ''' </summary>
    Private Sub CheckSender()
        If txtSender.Dispatcher.CheckAccess Then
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

    ''' <summary>
    ''' Pushes each change into the binding source at once, so validation runs while the user types.
    ''' </summary>
    Private Sub txtRecipient_TextChanged_1(sender As Object, e As TextChangedEventArgs)
        CheckRecipient()
    End Sub
    Private Sub CommandAdressBook_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandAdressBook_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim adrbook As New AddressBookWindow With {.Owner = Window.GetWindow(Me)}
        Dim dialog As Boolean? = adrbook.ShowDialog
        Dim entry As Core.Model.AddressbookEntry = adrbook.AdressBookEntry
        adrbook.Close()
        If dialog.GetValueOrDefault AndAlso entry IsNot Nothing Then
            If Not String.IsNullOrWhiteSpace(entry.FaxCountry) Then
                ' Pads the prefix with "0" until it starts with "00", then removes "+". So "49"
                ' becomes "0049", and "+49" goes to "0+49", then "00+49", then "0049".
                Do Until entry.FaxCountry.StartsWith("00")
                    entry.FaxCountry = "0" & entry.FaxCountry
                Loop
                entry.FaxCountry = entry.FaxCountry.Replace("+", "")
                ' Changing the selection fires FaxCountry_SelectionChanged_1, which stores the
                ' current text under the new prefix before Recipient is overwritten below.
                FaxCountry.SelectedValue = entry.FaxCountry
            Else
                Me.FaxCountry.SelectedValue = Nothing
            End If
            ' FaxCode and Fax are joined and the setter puts the selected prefix in front; the
            ' notification then lets bindings read the split number again.
            Recipient = entry.FaxCode & entry.Fax
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
        End If

        e.Handled = True
    End Sub

#End Region

#Region "EventHandler"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub FaxPrintControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Validates the initial values so IsInError is correct before any edit.
        CheckSender()
        CheckRecipient()
    End Sub

    Private Sub FaxCountry_SelectionChanged_1(sender As Object, e As SelectionChangedEventArgs)
        ' SelectionChanged can fire while InitializeComponent runs, because FaxCountry is
        ' connected before txtRecipient. After that, a country change not made by the Recipient
        ' getter stores the current number again with the new prefix.
        If txtRecipient IsNot Nothing AndAlso Not _readingRecipient Then
            Recipient = txtRecipient.Text
        End If
    End Sub

#End Region

End Class
