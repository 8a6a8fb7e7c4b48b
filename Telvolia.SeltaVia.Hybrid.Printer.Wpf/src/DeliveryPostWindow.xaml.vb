' Code-behind for a grid window that lists delivery-post entries and holds the bindable state its
' XAML uses: the entry collection, the selected rows, the progress and busy flags with a busy
' message, and the configuration settings. DataGrid_SelectionChanged keeps SelectedItems in step
' with the grid. The Cancel and Approve CanExecute handlers read that list, so those two commands
' are enabled only while at least one row is selected. New and Refresh are always enabled. On load
' the window sets its icon, raises UserShown and fills the grid with entries.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Collections.ObjectModel

Public Class DeliveryPostWindow
    Implements INotifyPropertyChanged

    Public Event UserShown()
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Dim _telvoliaService As TelvoliaService

    ''' <summary>
    ''' Initialised at its declaration so that Loaded can add to it straight away. The setter raises
    ''' no change notification, so bound controls follow the collection's own add and remove events
    ''' rather than a swap of the instance.
    ''' </summary>
    Private _deliverypost_entries As ObservableCollection(Of DeliveryPostEntry) = New ObservableCollection(Of DeliveryPostEntry)
    ''' <summary>
    ''' Eigenschaft für die Bindung an den DataContext in XAML.
    ''' </summary>
    Public Property DeliveryPostEntries() As ObservableCollection(Of DeliveryPostEntry)
        Get
            Return _deliverypost_entries
        End Get
        Set(value As ObservableCollection(Of DeliveryPostEntry))
            _deliverypost_entries = value
        End Set
    End Property

    ''' <summary>
    ''' Mirrors the grid's selection and is kept up to date one change at a time by
    ''' DataGrid_SelectionChanged. Because items are added and removed in place, the setter never
    ''' runs in that path, so the handler raises PropertyChanged itself.
    ''' </summary>
    Private _selected_items As List(Of DeliveryPostEntry) = New List(Of DeliveryPostEntry)
    ''' <summary>
    ''' Eigenschaft für die Bindung an den DataContext in XAML.
    ''' </summary>
    Public Property SelectedItems() As List(Of DeliveryPostEntry)
        Get
            Return _selected_items
        End Get
        Set(value As List(Of DeliveryPostEntry))
            _selected_items = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("SelectedItems"))
        End Set
    End Property

    Private _in_progress As Boolean
    ''' <summary>
    ''' Eigenschaft für die Bindung an den DataContext in XAML.
    ''' </summary>
    Public Property InProgress() As Boolean
        Get
            Return _in_progress
        End Get
        Set(value As Boolean)
            _in_progress = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("InProgress"))
        End Set
    End Property

    Private _isWorking As Boolean = False
    ''' <summary>
    ''' Eigenschaft zum anzeigen der Busy-Box
    ''' Liegt bei diesem Objekt true (busy) vor dann wird die Meldung unter BusyContent angezeigt
    ''' </summary>
    Private _isBusyContent As String = "Bitte warten..."
    ''' <summary>
    ''' Eigenschaft zum anzeigen eines Hinweises, z.B. "Daten werden geladen ..."
    ''' </summary>
    Public Property IsBusy() As Boolean
        Get
            Return _isWorking
        End Get
        Set(value As Boolean)
            ' Notifies only on a real change, so setting the same value again causes no rebinding.
            If (value <> _isWorking) Then
                _isWorking = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusy"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Eigenschaft zum hinterlegen der Meldung, welche unter IsBusy bei true angezeigt wird
    ''' </summary>
    Public Property IsBusyContent() As String
        Get
            Return _isBusyContent
        End Get
        Set(value As String)
            ' Uses the same change-only rule as IsBusy.
            If (value <> _isBusyContent) Then
                _isBusyContent = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusyContent"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Eigenschaft zum Übergeben von Konfigurations Settings
    ''' </summary>
    Public Property Settings() As Settings
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
        Get
            Return _settings
        End Get
    End Property

    Dim _settings As Settings

    ' Methode zum Festlegen von Einstellungen
    Public Sub SetSettings(settings As Settings)
        ' Goes through the property rather than the field, so the Settings change notification
        ' fires.
        Me.Settings = settings
    End Sub

    Private Sub NewCommandBinding_CanExecute(ByVal sender As System.Object, ByVal e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CancelCommandBinding_CanExecute(ByVal sender As System.Object, ByVal e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Cancel is enabled only when the selection mirror is non-empty, so clearing every
        ' selected row disables it.
        e.CanExecute = (Me.SelectedItems.Count > 0)
        e.Handled = True
    End Sub

    Private Sub ApproveCommandBinding_CanExecute(ByVal sender As System.Object, ByVal e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Approve uses the same non-empty selection rule as Cancel.
        e.CanExecute = (Me.SelectedItems.Count > 0)
        e.Handled = True
    End Sub

    Private Sub RefreshCommandBinding_CanExecute(ByVal sender As System.Object, ByVal e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed(ByVal sender As Object, ByVal e As System.Windows.Input.ExecutedRoutedEventArgs)
        ' Marks the routed command as handled so that it stops travelling up the element tree.
        e.Handled = True
    End Sub

    Private Sub RefreshCommandBinding_Executed(ByVal sender As System.Object, ByVal e As System.Windows.Input.ExecutedRoutedEventArgs)
        ' Simulate a 2000 millisecond long action.
        System.Threading.Thread.Sleep(2000)
        e.Handled = True
    End Sub

    Private Sub DeliveryPostWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/" & "Telvolia.Printer.Wpf" & ";component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                stream.Dispose()
            End Using
        Catch ex As Exception

        End Try
        RaiseEvent UserShown()

        ' The three entries are added after UserShown is raised: one with default values, one with
        ' FeedbackEnvelope set to True and one with CheckList set to True.
        Me.DeliveryPostEntries.Add(New DeliveryPostEntry)
        Me.DeliveryPostEntries.Add(New DeliveryPostEntry() With {.FeedbackEnvelope = True})
        Me.DeliveryPostEntries.Add(New DeliveryPostEntry() With {.CheckList = True})
    End Sub

    Private Sub DataGrid_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        ' AddedItems and RemovedItems carry only the change made by this event. For example, with
        ' row A selected, Ctrl-clicking row B gives AddedItems = {B}, so SelectedItems becomes {A,
        ' B}. Each item is cast to DeliveryPostEntry in the loop.
        If e.AddedItems.Count > 0 Then
            For Each l As DeliveryPostEntry In e.AddedItems
                Me.SelectedItems.Add(l)
            Next
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("SelectedItems"))
        End If

        If e.RemovedItems.Count > 0 Then
            For Each l As DeliveryPostEntry In e.RemovedItems
                ' List.Remove drops the first equal entry and does nothing for an item that is not
                ' in the list.
                Me.SelectedItems.Remove(l)
            Next
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("SelectedItems"))
        End If

        ' Handling the event stops SelectionChanged from bubbling on to selectors further up the
        ' tree.
        e.Handled = True
    End Sub
End Class
