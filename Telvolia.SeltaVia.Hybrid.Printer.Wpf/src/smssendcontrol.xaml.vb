' Lets the user enter an SMS recipient and message. The full number is kept as one string in
' Settings.SmsTransport.Recipient, while the UI shows it split into a country combobox, a code
' combobox and the local part in txtRecipient. The Recipient getter splits the stored string and
' selects the matching combobox entries, and the setter joins the combobox values with the typed
' part and stores it again. Pasting, the address book and country changes all write through that
' same string; the _readingRecipient and _isPasting flags stop these paths from storing it again.
' Validation errors from child bindings are counted for IsInError, and up to 10 full numbers can
' be collected in Recipients.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Partial Public Class SmsInputControl
    Inherits UserControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Starts as a fresh Settings, so the getters that read Settings.SmsTransport have an object to
    ''' use before Init supplies the real one.
    ''' </summary>
    Private _settings As Settings = New Settings
    Private _countries As ObservableCollection(Of String) = New ObservableCollection(Of String)
    Private _codes As ObservableCollection(Of String) = New ObservableCollection(Of String)
    ''' <summary>
    ''' Defaults to True, so the Add command is available unless a caller turns multiple recipients
    ''' off.
    ''' </summary>
    Private _enable_multi_recs As Boolean = True
    Private _selectedCountry As String = String.Empty
    Private _selectedCode As String = String.Empty
    Private _recipients As New ObservableCollection(Of String)

    Public Property EnableMultipleRecipients As Boolean
        Get
            Return _enable_multi_recs
        End Get
        Set(value As Boolean)
            _enable_multi_recs = value
        End Set
    End Property

    Public Property SelectedCountry As String
        Get
            Return _selectedCountry
        End Get
        Set(value As String)
            _selectedCountry = value
        End Set
    End Property

    Public Property SelectedCode As String
        Get
            Return _selectedCode
        End Get
        Set(value As String)
            _selectedCode = value
        End Set
    End Property

    ''' <summary>
    ''' Holds full stored numbers, including the country and code prefixes, not the local part shown
    ''' in txtRecipient.
    ''' </summary>
    Public Property Recipients As ObservableCollection(Of String)
        Get
            Return _recipients
        End Get
        Set(value As ObservableCollection(Of String))
            _recipients = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipients"))
        End Set
    End Property

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' The getter has side effects: besides returning the local part, it selects the country and
    ''' code in the comboboxes that match the stored prefix.
    ''' </summary>
    Public Property Recipient As String
        Get
            Dim number As String = Settings.SmsTransport.Recipient
            ' Spaces are removed first, so a stored "0049 171 ..." still matches the prefixes
            ' below.
            number = number.Replace(" ", "")
            If String.IsNullOrWhiteSpace(number) Then Return number

            ' Setting SmsCountry.SelectedValue below raises SelectionChanged, and that handler
            ' would write Recipient back; this flag tells it to skip that write while the getter
            ' is splitting.
            _readingRecipient = True
            ' Each country is tried in list order, and the first one that matches as a prefix
            ' wins.
            For Each destinationCountriesSearch As String In Countries
                If number.StartsWith(destinationCountriesSearch) Then
                    'found the normal 2 digits country code 
                    number = number.Substring(destinationCountriesSearch.Length)

                    'set the combobox values of country and code
                    SmsCountry.SelectedValue = destinationCountriesSearch

                    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Codes"))

                    Exit For
                End If
                ' Tries the "+" form of the country: the leading zeros are removed, so "0049" is
                ' matched as "+49".
                If number.StartsWith("+" & destinationCountriesSearch.TrimStart("0"c)) Then
                    'found the 3 digits country code replacing with zero
                    number = number.Substring(("+" & destinationCountriesSearch.TrimStart("0"c)).Length)

                    'set the combobox values of country and code
                    SmsCountry.SelectedValue = destinationCountriesSearch

                    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Codes"))

                    Exit For
                End If
            Next
            _readingRecipient = False

            ' Codes is read after the country was selected, so it lists the codes of that country.
            ' Example: if Countries holds "0049" and Codes holds "0171", then "00491711234567"
            ' loses "0049" to leave "1711234567", and "0171" matches without its zero, so 3
            ' characters are cut to give "1234567".
            For Each destinationCodesSearch As String In Codes
                If number.StartsWith(destinationCodesSearch) Then
                    'found the full 4 digits phone code 
                    number = number.Substring(destinationCodesSearch.Length)

                    'set the combobox values of country and code
                    SmsCode.SelectedValue = destinationCodesSearch
                    Exit For
                ElseIf destinationCodesSearch.StartsWith("0") AndAlso number.StartsWith(destinationCodesSearch.Substring(1)) Then
                    'found the phone code missing the leading zero
                    number = number.Substring(destinationCodesSearch.Length - 1)

                    'set the combobox values of country and code
                    SmsCode.SelectedValue = destinationCodesSearch
                    Exit For
                End If
            Next

            ' If no prefix matched, the number is returned unchanged and the comboboxes keep their
            ' previous selection.
            Return number
        End Get
        Set(value As String)
            ' After a paste the handler has already stored the full number, so the next write from
            ' the binding is skipped once and the flag is cleared.
            If _isPasting Then
                _isPasting = False
                Return
            End If

            If String.IsNullOrWhiteSpace(value) Then
                Settings.SmsTransport.Recipient = String.Empty
            Else
                ' The stored form is country + code + local part, the same layout the getter
                ' splits apart again.
                Settings.SmsTransport.Recipient = SmsCountry.SelectedValue & SmsCode.SelectedValue & value
            End If
            ' The notification makes the binding read the getter again, which re-splits the stored
            ' number and shows only the local part.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
        End Set
    End Property


    ''' <summary>
    ''' The list depends on Settings.SmsTransport.Type, so it is raised again when the type radio
    ''' buttons change.
    ''' </summary>
    Public ReadOnly Property Countries As List(Of String)
        Get
            Return TelvoliaService.GetSmsCountries(Settings.SmsTransport.Type)
        End Get
    End Property

    ''' <summary>
    ''' The list depends on the current country selection, so "Codes" is raised whenever that
    ''' selection changes.
    ''' </summary>
    Public ReadOnly Property Codes As List(Of String)
        Get
            Return TelvoliaService.GetSmsCodes(SmsCountry.SelectedValue)
        End Get
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raising "Recipient" after assigning the settings makes the bound textbox load and split the
    ''' stored number.
    ''' </summary>
    Public Sub Init(settings As Settings)
        Me.Settings = settings
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
    End Sub

    ''' <summary>
    ''' Example: 161 characters gives Math.Ceiling(161 / 160) = 2, so the text reads "161 Zeichen"
    ''' and "2 SMS Nachrichten".
    ''' </summary>
    Public ReadOnly Property CharCountLeft As String
        Get
            If Helper.IsInDesignMode OrElse txtMessage Is Nothing Then Return "0 Zeichen" & vbNewLine & "0 SMS Nachrichten"

            Dim smsCount As Integer = Math.Ceiling(txtMessage.Text.Length / 160)
            Dim st As String = "en"
            ' Only a count of exactly 1 uses the singular, so an empty message reads "0 SMS
            ' Nachrichten".
            If smsCount = 1 Then st = String.Empty

            Return $"{txtMessage.Text.Length} Zeichen{vbNewLine}{smsCount} SMS Nachricht{st}"
        End Get
    End Property

    Private Sub txtMessage_TextChanged_1(sender As Object, e As TextChangedEventArgs)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(CharCountLeft)))

        CheckMessage()
    End Sub

    Private Sub TextBox_PreviewTextInput_1(sender As Object, e As TextCompositionEventArgs)
        ' Input that Tools.NumbersOnly rejects is marked handled, so the textbox never receives
        ' it.
        e.Handled = Not Tools.NumbersOnly(e.Text)
    End Sub
    Private _isPasting As Boolean = False
    Private _readingRecipient As Boolean = False
    ''' <summary>
    ''' Normalises pasted text to a full international number and stores it directly, bypassing the
    ''' Recipient setter.
    ''' </summary>
    Private Sub TextBox_Pasting_1(sender As Object, e As DataObjectPastingEventArgs)
        If e.DataObject.GetDataPresent(GetType(String)) Then
            Dim text As String = CStr(e.DataObject.GetData(GetType(String)))
            Dim sb As String = String.Empty

            ' "++" is replaced before "+", so "++49" becomes "0049" rather than "000049".
            text = text.Replace("++", "00")
            text = text.Replace("+", "00")

            ' Text without a leading zero gets both country and code added; text with a single
            ' leading zero, such as "0171...", gets only the country, because its own code
            ' follows; text starting with "00" already carries a country.
            If Not text.StartsWith("00") AndAlso Not text.StartsWith("0") Then
                text = SmsCountry.SelectedValue & SmsCode.SelectedValue & text
            ElseIf Not text.StartsWith("00") Then
                text = SmsCountry.SelectedValue & text
            End If

            ' For mixed text, only the digits are kept, the paste itself is cancelled, and the
            ' textbox is refreshed from the stored value; _isPasting is set around the refresh so
            ' a write it causes is skipped.
            If Not Tools.NumbersOnly(text) Then
                For Each c As Char In text.ToCharArray
                    If Tools.NumbersOnly(c.ToString) Then sb += c.ToString
                Next
                _settings.SmsTransport.Recipient = sb
                _isPasting = True
                e.CancelCommand()
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
                _isPasting = False
            Else
                _settings.SmsTransport.Recipient = text
                ' The paste goes ahead here, so the flag stays set until the setter skips the
                ' write that follows the paste.
                _isPasting = True
            End If
        End If
    End Sub

    Private Sub rdbType1_Checked(sender As Object, e As RoutedEventArgs) Handles rdbType1.Checked
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Countries"))
        ' Picks the first country when the reloaded list has no selection, so Codes and the stored
        ' prefix have a country to work with.
        If SmsCountry IsNot Nothing AndAlso SmsCountry.SelectedValue Is Nothing AndAlso SmsCountry.Items.Count > 0 Then SmsCountry.SelectedIndex = 0
    End Sub

    Private Sub rdbType0_Checked(sender As Object, e As RoutedEventArgs) Handles rdbType0.Checked
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Countries"))
        If SmsCountry IsNot Nothing AndAlso SmsCountry.SelectedValue Is Nothing AndAlso SmsCountry.Items.Count > 0 Then SmsCountry.SelectedIndex = 0
    End Sub

    Private Sub SmsCountry_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles SmsCountry.SelectionChanged
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Codes"))
        ' Defaults to the first code when the new country's list has no selection.
        If SmsCode IsNot Nothing AndAlso SmsCode.SelectedValue Is Nothing AndAlso SmsCode.Items.Count > 0 Then SmsCode.SelectedIndex = 0
        ' Stores the number again so the saved value carries the new country prefix, unless the
        ' Recipient getter made the change.
        If txtRecipient IsNot Nothing AndAlso Not _readingRecipient Then Recipient = txtRecipient.Text
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Validation.ErrorEvent is routed, so errors raised by any bound element inside this
        ' control arrive here.
        Me.AddHandler(System.Windows.Controls.Validation.ErrorEvent, New RoutedEventHandler(AddressOf OnErrorEvent))
    End Sub

    Private _errCount As Integer = 0
    ''' <summary>
    ''' Keeps a running count of validation errors: each added error adds one and each removed error
    ''' subtracts one, so IsInError is True while any error remains.
    ''' </summary>
    Private Sub OnErrorEvent(sender As Object, e As RoutedEventArgs)
        If e Is Nothing = False Then
            Dim args As ValidationErrorEventArgs = DirectCast(e, ValidationErrorEventArgs)
            Select Case args.Action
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

    Private Delegate Sub dlgCheckMessage()
    ''' <summary>
    ''' UpdateSource pushes the textbox text to its source, so the binding's validation runs now.
    ''' Calls from another thread are sent to the UI thread through Dispatcher.Invoke.
    ''' </summary>
    Private Sub CheckMessage()
        If txtMessage.Dispatcher.CheckAccess() Then
            txtMessage.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtMessage.Dispatcher.Invoke(New dlgCheckMessage(AddressOf CheckMessage))
        End If
    End Sub

    Private Delegate Sub dlgCheckRecipient()
    Private Sub CheckRecipient()
        If txtRecipient.Dispatcher.CheckAccess() Then
            txtRecipient.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtRecipient.Dispatcher.Invoke(New dlgCheckRecipient(AddressOf CheckRecipient))
        End If
    End Sub

    Private Sub SmsSendControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Pushing both fields once on load makes their validation run before the user has typed
        ' anything.
        CheckRecipient()
        CheckMessage()
    End Sub

    Private Sub txtRecipient_TextChanged_1(sender As Object, e As TextChangedEventArgs)
        CheckRecipient()
    End Sub

    ''' <summary>
    ''' The address book command is always available.
    ''' </summary>
    Private Sub CommandAdressBook_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens the address book as a modal dialog and, if it returns True with an entry, loads that
    ''' entry's country, code and number into the fields.
    ''' </summary>
    Private Sub CommandAdressBook_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim win As New AddressBookWindow With {.Owner = Window.GetWindow(Me)}
        Dim b = win.ShowDialog()
        Dim entry As AddressbookEntry = win.AdressBookEntry
        win.Close()

        If b AndAlso entry IsNot Nothing Then
            If Not String.IsNullOrWhiteSpace(entry.MobilCountry) Then
                ' Zeros are added until the value starts with "00", and then any "+" is removed.
                ' Example: "49" becomes "0049", and "+49" becomes "00+49" and then "0049".
                While Not entry.MobilCountry.StartsWith("00")
                    entry.MobilCountry = "0" & entry.MobilCountry
                End While
                entry.MobilCountry = entry.MobilCountry.Replace("+", "")
                SmsCountry.SelectedValue = entry.MobilCountry
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Codes"))
            Else
                SmsCountry.SelectedValue = Nothing
            End If

            If Not String.IsNullOrWhiteSpace(entry.MobilCode) Then
                ' Codes are stored with a leading zero, so "171" is turned into "0171" to match
                ' the combobox entries.
                If Not entry.MobilCode.StartsWith("0") Then entry.MobilCode = "0" & entry.MobilCode
                SmsCode.SelectedValue = entry.MobilCode
            Else
                SmsCode.SelectedValue = Nothing
            End If

            ' The combobox selections are set first, so the setter prefixes entry.Mobil with the
            ' chosen country and code.
            Recipient = entry.Mobil
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Recipient"))
        End If
        e.Handled = True
    End Sub

    Private Sub CommandBinding_CanExecute_Add(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Calling the Recipient getter here also re-selects the comboboxes from the stored number;
        ' adding stops at 10 recipients.
        e.CanExecute = Not String.IsNullOrWhiteSpace(Recipient) AndAlso Recipients.Count < 10 AndAlso EnableMultipleRecipients
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed_Add(sender As Object, e As ExecutedRoutedEventArgs)
        ' Adds the full stored number, then clears the entry so the next recipient can be typed.
        Recipients.Add(Settings.SmsTransport.Recipient)
        Recipient = String.Empty
        e.Handled = True
    End Sub

    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        ' Removes the list item whose DataContext the clicked button carries, i.e. the recipient
        ' shown in that row.
        Recipients.Remove(sender.DataContext)
    End Sub
End Class
