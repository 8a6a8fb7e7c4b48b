' A dialog that files a document into a named collection for the current user, either by appending
' it to an existing collection picked from a list or by creating a new one under a typed name.
' Callers construct it, then call Init with the settings and file path before showing it. Init
' fills Collections from the service using the settings' Username. Two routed commands gate and
' run the append and create actions. Each closes the window with DialogResult True, while cancel
' closes it with False. Every property raises PropertyChanged so the XAML bindings stay current.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class PrintDialogCollectingWindow
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Taken from CollectingService.Instance in the constructor, so each window uses the service
    ''' object that the Instance property returns.
    ''' </summary>
    Private _collection_service As CollectingService
    Private _settings As Settings
    Private _file As String

    Public Sub New()
        InitializeComponent()
        _collection_service = CollectingService.Instance
    End Sub

    ''' <summary>
    ''' Must run before any command: Append and Create pass _settings and _file on to the service,
    ''' and until this is called the list stays empty.
    ''' </summary>
    Public Sub Init(ByRef settings As Core.Model.Settings, file As String)
        _settings = settings
        _file = file
        LoadCollections()
    End Sub

    ''' <summary>
    ''' Clears and refills the existing collection instead of replacing it, so bound views update
    ''' through collection notifications; with no settings the list is left untouched.
    ''' </summary>
    Private Sub LoadCollections()
        If _settings IsNot Nothing Then
            Me.Collections.Clear()
            For Each cos In _collection_service.GetCollections(_settings.Username)
                Me.Collections.Add(cos)
            Next
        End If
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Created at declaration so Collections is never Nothing, even before Init runs.
    ''' </summary>
    Private _collections As New ObservableCollection(Of Collector)
    Private _collection_name As String
    Public Property Collections As ObservableCollection(Of Collector)
        Get
            Return _collections
        End Get
        Set(value As ObservableCollection(Of Collector))
            _collections = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Collections"))
        End Set
    End Property

    Public Property CollectionName As String
        Get
            Return _collection_name
        End Get
        Set(value As String)
            _collection_name = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CollectionName"))
        End Set
    End Property

    Private _collection As Collector
    Public Property Collection As Collector
        Get
            Return _collection
        End Get
        Set(value As Collector)
            _collection = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Collection"))
        End Set
    End Property

    Private Sub CommandBinding_CanExecute_Append(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Append is enabled only while a collection is selected; WPF re-queries this and disables
        ' the bound control otherwise.
        e.CanExecute = Me.Collection IsNot Nothing
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed_Append(sender As Object, e As ExecutedRoutedEventArgs)
        _collection_service.Append(Me.Collection, _settings, Me._file)
        e.Handled = True
        ' True tells the caller of ShowDialog that the file was collected.
        Me.DialogResult = True
        Me.Close()
    End Sub

    Private Sub CommandBinding_CanExecute_Create(sender As Object, e As CanExecuteRoutedEventArgs)
        ' A name made only of blanks, such as "   ", counts as empty and keeps Create disabled.
        e.CanExecute = Not String.IsNullOrWhiteSpace(CollectionName)
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed_Create(sender As Object, e As ExecutedRoutedEventArgs)
        e.Handled = True
        _collection_service.Create(Me.CollectionName, _settings, Me._file)
        Me.DialogResult = True
        Me.Close()
    End Sub

    Private Sub Button_Click_Cancel(sender As Object, e As RoutedEventArgs)
        Me.DialogResult = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the selected collection, then reloads the list from the service so the view matches
    ''' what the service now holds.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        If Me.Collection IsNot Nothing Then
            _collection_service.Remove(Me.Collection)
            LoadCollections()
        End If
    End Sub
End Class
