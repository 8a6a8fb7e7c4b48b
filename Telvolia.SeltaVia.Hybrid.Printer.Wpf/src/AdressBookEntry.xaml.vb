' Dialog for editing one address book entry, with the edited object exposed as Entry and the
' selectable groups as Groups, both raising PropertyChanged for the window's bindings. The caller
' supplies Entry before showing the window. On Loaded the groups come from the shared
' AdressBookService instance and the combo box is preselected from Entry.GroupId. Later selections
' write the chosen Id back into Entry.GroupId. The OK command closes the dialog with a True result
' only while the entry has a company or a name, and one text box is limited to input that
' Tools.NumbersOnly accepts.
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Controls
Imports System.ComponentModel

Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.Windows.Input

Public Class AdressBookEntry
    Inherits Window
    Implements INotifyPropertyChanged

#Region "Variables"

    Private _adressBookService As AdressBookService
    Private _entry As New AddressbookEntry
    Private _groups As New List(Of AddressbookGroupEntry)

#End Region

#Region "Properties"

    ''' <summary>
    ''' Het te wijzigen adres
    ''' </summary>
    ''' <returns>AddressbookEntry</returns>
    Public Property Entry() As AddressbookEntry
        Get
            Return _entry
        End Get
        Set(ByVal value As AddressbookEntry)
            _entry = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Entry"))
        End Set
    End Property

    ''' <summary>
    ''' Lijst met beschikbare groepen
    ''' </summary>
    ''' <returns>Lijst van Adres groepen</returns>
    Public Property Groups() As List(Of AddressbookGroupEntry)
        Get
            Return _groups
        End Get
        Set(ByVal value As List(Of AddressbookGroupEntry))
            _groups = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Groups"))
        End Set
    End Property

#End Region

#Region "Command handlers"

    Private Sub CommandAdressBookEntryOk_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Either field suffices: Company "" with Name "Jansen" enables OK, while Nothing, empty or
        ' whitespace in both disables it, as does a Nothing Entry.
        e.CanExecute = Entry IsNot Nothing AndAlso (Not String.IsNullOrWhiteSpace(Entry.Company) OrElse Not String.IsNullOrWhiteSpace(Entry.Name))
        e.Handled = True
    End Sub

    Private Sub CommandAdressBookEntryOk_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        ' Setting DialogResult on a window opened with ShowDialog closes it and makes ShowDialog
        ' return True.
        DialogResult = True
        e.Handled = True
    End Sub

#End Region

#Region " Events "

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    Private Sub Button_Click_1(sender As Object, e As System.Windows.RoutedEventArgs)
        ' Cancel path; the caller sees False and should not keep the changes made to Entry.
        DialogResult = False
        Close()
    End Sub

    Private Sub AdressBookEntry_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Dim ex As Exception
        Try
            ' OnLoad caching reads the whole icon while the stream is still open, so disposing the
            ' stream does not affect the icon; any failure only leaves the default icon.
            Using program_logo_cc_sizes = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Icon = Imaging.BitmapFrame.Create(program_logo_cc_sizes, Imaging.BitmapCreateOptions.IgnoreColorProfile, Imaging.BitmapCacheOption.OnLoad)
                program_logo_cc_sizes.Dispose()
            End Using
        Catch ex
            ' 1811: Nothing to do, icon is not essential
        End Try

        _adressBookService = AdressBookService.Instance
        ' Assigning through the property raises PropertyChanged("Groups"), so the group list is
        ' refreshed before the selection loop runs.
        Groups = _adressBookService.GetGroupEntries()

        Try
            For Each item In ComboboxGroup.Items
                ' Item.Id is late bound, so an item without a Guid-convertible Id throws and the
                ' catch below leaves the combo box unselected.
                If CType(item.Id, Guid) = _entry.GroupId Then
                    ' Setting SelectedItem raises SelectionChanged, which writes the same Id back
                    ' to Entry.GroupId.
                    ComboboxGroup.SelectedItem = item
                    Exit For
                End If
            Next
        Catch ex2 As Exception
            'do nothing
        End Try

        ' Re-announces Entry so bindings reread it after loading, including values the caller set
        ' before Show.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Entry"))
    End Sub

    Private Sub ComboBox_SelectionChanged_1(sender As Object, e As SelectionChangedEventArgs)
        ' Keeps Entry.GroupId in step with the combo box, including the preselection made during
        ' Loaded.
        Entry.GroupId = CType(ComboboxGroup.SelectedItem.Id, Guid)
    End Sub

    Private Sub TextBox_PreviewTextInput_1(sender As Object, e As TextCompositionEventArgs)
        ' Marking the event handled discards the typed text, so text that Tools.NumbersOnly
        ' rejects never reaches the box.
        e.Handled = Not Tools.NumbersOnly(e.Text)
    End Sub
    Private Sub TextBox_Pasting_1(sender As Object, e As DataObjectPastingEventArgs)
        If (e.DataObject.GetDataPresent(GetType(String))) Then
            Dim text As String = e.DataObject.GetData(GetType(String))
            ' Accepted pastes pass through unchanged; rejected ones replace the box's whole
            ' content, not just the selection, with the pasted characters that pass one by one,
            ' after which the paste itself is cancelled.
            If Not Tools.NumbersOnly(text) Then
                DirectCast(sender, TextBox).Text = String.Empty
                For Each item As Char In text.ToCharArray()
                    If Tools.NumbersOnly(item.ToString) Then
                        DirectCast(sender, TextBox).Text += item.ToString
                    End If
                Next
                e.CancelCommand()
            End If
        End If
    End Sub

#End Region

End Class
