' Lets the user browse, filter, pick and edit address book entries and groups, and returns the
' chosen entry through AdressBookEntry when the dialog closes with true. All data comes from the
' shared AdressBookService, and after each insert, update or delete the window reloads from the
' service rather than patching its own lists. Filtering is a predicate on the entries' collection
' view that reads both the selected Group and the lower-cased search text, so a change to either
' must call HandleFilter again.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class AddressBookWindow : Inherits Window : Implements INotifyPropertyChanged

  Private ReadOnly _adressBookService As AdressBookService
  Private _adressbookEntry As AddressbookEntry
  Private _adressbookEntries As ListCollectionView
  Private _groups As New List(Of AddressbookGroupEntry)
  Private _group As AddressbookGroupEntry
  ''' <summary>
  ''' Kept lower-case by SearchTextChanged, so FilterPredicate compares it only against lower-cased
  ''' field text.
  ''' </summary>
  Private _searchText As String = String.Empty

  Public Property AdressBookEntry As AddressbookEntry
    Get
      Return _adressbookEntry
    End Get
    Set(value As AddressbookEntry)
      _adressbookEntry = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("AdressBookEntry"))
    End Set
  End Property

  Public Property AdressbookEntries As ListCollectionView
    Get
      Return _adressbookEntries
    End Get
    Set(value As ListCollectionView)
      _adressbookEntries = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("AdressbookEntries"))
    End Set
  End Property

  Public Property Groups As List(Of AddressbookGroupEntry)
    Get
      Return _groups
    End Get
    Set(value As List(Of AddressbookGroupEntry))
      _groups = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Groups"))
    End Set
  End Property

  Public Property [Group] As AddressbookGroupEntry
    Get
      Return _group
    End Get
    Set(ByVal value As AddressbookGroupEntry)
      _group = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Group"))
      ' Changing the group reruns the filter, so selecting a group narrows the list at once.
      HandleFilter()
    End Set
  End Property

  ''' <summary>
  ''' The filter must be attached again after LoadEntries, because that method replaces the view.
  ''' </summary>
  Private Sub HandleFilter()
    Dim view As ICollectionView = CollectionViewSource.GetDefaultView(Me.AdressbookEntries)
    view.Filter = AddressOf FilterPredicate
    view.Refresh()
  End Sub

  ''' <summary>
  ''' A selected group with a non-empty Id takes precedence: only entries with that GroupId pass,
  ''' and the search text is ignored. Otherwise a non-blank search passes an entry if the text
  ''' occurs in its lower-cased display name, email or DeMail, or in its fax or mobile text as
  ''' stored; for example "nord" passes "Apotheke Nord". With no group filter and no search text,
  ''' every entry passes.
  ''' </summary>
  Private Function FilterPredicate(item As AddressbookEntry) As Boolean

    If Me.Group IsNot Nothing AndAlso Me.Group.Id <> Guid.Empty Then
      Return item.GroupId = Me.Group.Id
    ElseIf Not String.IsNullOrWhiteSpace(_searchText) Then
      If item.FullDisplayName.ToLower.Contains(_searchText) Then
        Return True
      ElseIf item.Email.ToLower.Contains(_searchText) Then
        Return True
      ElseIf item.DeMail.ToLower.Contains(_searchText) Then
        Return True
      ElseIf item.FaxFull.Contains(_searchText) Then
        Return True
      ElseIf item.MobilFull.Contains(_searchText) Then
        Return True
      Else
        Return False
      End If
    Else
      Return True
    End If

  End Function

  ''' <summary>
  ''' The Use command is enabled only while an entry is selected, so the dialog never closes as
  ''' "used" with a null AdressBookEntry.
  ''' </summary>
  Private Sub CommandAdressBookUse_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
    e.CanExecute = Me.AdressBookEntry IsNot Nothing
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookUse_Executed(sender As Object, e As ExecutedRoutedEventArgs)
    Me.DialogResult = True
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookNew_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
    e.CanExecute = True
    e.Handled = True
  End Sub

  ''' <summary>
  ''' On confirmation the new entry is stored, the list is reloaded and the new entry is selected; a
  ''' cancelled dialog changes nothing.
  ''' </summary>
  Private Sub CommandAdressBookNew_Executed(sender As Object, e As ExecutedRoutedEventArgs)

    Dim editWindow As New AdressBookEntry
    editWindow.Owner = Me
    If editWindow.ShowDialog = True Then
      _adressBookService.InsertEntry(editWindow.Entry)
      LoadEntries()
      Me.AdressBookEntry = editWindow.Entry
    End If
    editWindow.Close()

    e.Handled = True
  End Sub

  ''' <summary>
  ''' GetEntries yields id strings. Blank ones are skipped, and each of the others is parsed as a
  ''' Guid and fetched in full with GetEntryById before a fresh view is built.
  ''' </summary>
  Private Sub LoadEntries()
    Dim l = _adressBookService.GetEntries()

    Dim entries = New List(Of AddressbookEntry)

    For Each e In l
      If Not String.IsNullOrWhiteSpace(e) Then
        entries.Add(_adressBookService.GetEntryById(New Guid(e)))
      End If
    Next

    Me.AdressbookEntries = New ListCollectionView(entries)
    HandleFilter()
  End Sub

  Private Sub SearchTextChanged(sender As Object, e As TextChangedEventArgs)
    _searchText = CType(sender, Xceed.Wpf.Toolkit.WatermarkTextBox).Text.ToLower
    HandleFilter()
    e.Handled = True
  End Sub

  Private Sub AdressBook_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
    Try
      Dim iconUri = New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")
      Using s = Application.GetResourceStream(iconUri).Stream
        Icon = System.Windows.Media.Imaging.BitmapFrame.Create(s,
                                                               System.Windows.Media.Imaging.
                                                               BitmapCreateOptions.
                                                               IgnoreColorProfile,
                                                               System.Windows.Media.Imaging.BitmapCacheOption.OnLoad)
        s.Dispose()
      End Using
    Catch ex As Exception
    End Try


    LoadEntries()
    LoadGroups()
  End Sub

  Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  Private Sub LoadGroups()
    Me.Groups = _adressBookService.GetGroupEntries()
  End Sub

  Public Sub New()

    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    _adressBookService = AdressBookService.Instance
  End Sub

  Private Sub EditEntry(sender As Object, e As RoutedEventArgs)
    Dim editWindow As New AdressBookEntry
    ' The dialog edits a clone, so cancelling leaves the listed entry untouched; only a confirmed
    ' edit is written through UpdateEntry.
    editWindow.Entry = CType(Me.AdressBookEntry.Clone, AddressbookEntry)
    editWindow.Owner = Me
    If editWindow.ShowDialog = True Then
      _adressBookService.UpdateEntry(editWindow.Entry)
      LoadEntries()
      Me.AdressBookEntry = editWindow.Entry
    End If
    editWindow.Close()
  End Sub

  ''' <summary>
  ''' After the deletion the list is reloaded, and if any group exists the first one is selected,
  ''' which reruns the filter through the Group setter.
  ''' </summary>
  Private Sub DeleteEntry(sender As Object, e As RoutedEventArgs)
    _adressBookService.DeleteEntry(Me.AdressBookEntry.Id)
    LoadEntries()
    If Me.Groups.Count > 0 Then
      Me.Group = Me.Groups.Item(0)
    End If
  End Sub


  ''' <summary>
  ''' A double-click acts like the Use command and closes the dialog only when an entry is selected.
  ''' </summary>
  Private Sub DataGrid_MouseDoubleClick_1(sender As Object, e As MouseButtonEventArgs)
    If Me.AdressBookEntry IsNot Nothing Then
      Me.DialogResult = True
    End If
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookGroupNew_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
    e.CanExecute = True
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookGroupNew_Executed(sender As Object, e As ExecutedRoutedEventArgs)
    Dim editWindow As New AdressBookGroup
    editWindow.Owner = Me
    If editWindow.ShowDialog = True Then
      _adressBookService.InsertGroup(editWindow.Group)
      LoadGroups()
    End If
    editWindow.Close()
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookGroupEdit_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
    ' Groups with an empty Id cannot be edited or deleted.
    e.CanExecute = Me.Group IsNot Nothing AndAlso Me.Group.Id <> Guid.Empty
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookGroupEdit_Executed(sender As Object, e As ExecutedRoutedEventArgs)
    Dim editWindow As New AdressBookGroup With {
      .Owner = Me
    }
    ' The dialog edits a clone. On confirmation only the name is copied back onto the existing
    ' Group object, so the instance held in Groups and in the selection stays the same.
    Dim gr = CType(Me.Group.Clone, AddressbookGroupEntry)

    editWindow.Group = gr
    If editWindow.ShowDialog = True Then
      Me.Group.Name = gr.Name
      _adressBookService.UpdateGroup(Me.Group)
    End If
    editWindow.Close()
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookGroupDelete_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
    e.CanExecute = Me.Group IsNot Nothing AndAlso Me.Group.Id <> Guid.Empty
    e.Handled = True
  End Sub

  Private Sub CommandAdressBookGroupDelete_Executed(sender As Object, e As ExecutedRoutedEventArgs)
    ' Both service calls use the current Group's Id before LoadGroups replaces the list that Group
    ' came from.
    _adressBookService.DeleteGroup(Me.Group.Id)
    _adressBookService.DeleteGroupFromEntries(Me.Group.Id)
    LoadGroups()
    e.Handled = True
  End Sub

End Class
