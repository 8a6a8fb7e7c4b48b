' Provides the postal-management options panel. It loads user groups from TelvoliaService into
' Groups and keeps Settings.PostManager.Group pointing at a group that exists. It also exposes
' attachment and cost-object lists for the selected group. Those lists are fetched from the
' service on every read, and a group change raises notifications so bindings fetch them again.
' Letterhead previews are fetched on a BackgroundWorker and shown in a modal AddressPreview.
' During a fetch, the IsBusy event and the _isBusy flag disable both preview commands. Init must
' run before the list getters, because they read Settings.PostManager.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class PostManagerPanel
    Inherits UserControl
    Implements INotifyPropertyChanged

    Private _settings As New Settings()
    Private _telvoliaService As TelvoliaService

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _telvoliaService = TelvoliaService.Instance
    End Sub
    ''' <summary>
    ''' Carries the busy state plus a status message; the message is empty when busy is cleared.
    ''' </summary>
    Public Delegate Sub IsBusyEventHandler(busy As Boolean, message As String)
    Public Event IsBusy As IsBusyEventHandler

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(ByVal value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Private _isBusy As Boolean = False
    Private _groups As New ObservableCollection(Of PostManagerUserGroup)()
    Public Property Groups As ObservableCollection(Of PostManagerUserGroup)
        Get
            Return _groups
        End Get
        Set(ByVal value As ObservableCollection(Of PostManagerUserGroup))
            _groups = value
        End Set
    End Property

    ''' <summary>
    ''' No caching: each read makes a service call for the current group, which GroupChanged relies
    ''' on to refresh bindings.
    ''' </summary>
    Public ReadOnly Property EPaperFirst As List(Of PostManagerAttachment)
        Get
            If _telvoliaService Is Nothing Then
                Return New List(Of PostManagerAttachment)
            End If
            Return _telvoliaService.PostManagerGetAttachments(Settings.PostManager.Group, 1)
        End Get
    End Property

    Public ReadOnly Property EPaperOther As List(Of PostManagerAttachment)
        Get
            If _telvoliaService Is Nothing Then
                Return New List(Of PostManagerAttachment)
            End If
            Return _telvoliaService.PostManagerGetAttachments(Settings.PostManager.Group, 1)
        End Get
    End Property

    ''' <summary>
    ''' CostObject0 and CostObject1 differ only in the numeric argument passed to the service.
    ''' </summary>
    Public ReadOnly Property CostObject0 As List(Of PostManagerCostObject)
        Get
            If _telvoliaService Is Nothing Then
                Return New List(Of PostManagerCostObject)
            End If
            Return _telvoliaService.PostManagerGetCostObjects(Settings.PostManager.Group, 0)
        End Get
    End Property

    Public ReadOnly Property CostObject1 As List(Of PostManagerCostObject)
        Get
            If _telvoliaService Is Nothing Then
                Return New List(Of PostManagerCostObject)
            End If
            Return _telvoliaService.PostManagerGetCostObjects(Settings.PostManager.Group, 1)
        End Get
    End Property

    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
        LoadGroups()
    End Sub
    ''' <summary>
    ''' Dispatcher.Invoke runs the body synchronously on the UI thread, so the bound collection is
    ''' only changed there.
    ''' </summary>
    Private Sub LoadGroups()
        Me.Dispatcher.Invoke(Sub()
                                 ' Takes an XML snapshot of PostManager before Groups is cleared
                                 ' and refilled. It is restored as a deserialized copy afterwards,
                                 ' so any value written into PostManager meanwhile is discarded.
                                 Dim previousSettings As String = XmlService.XMLSerialize(Settings.PostManager)
                                 _groups.Clear()
                                 For Each rp As PostManagerUserGroup In _telvoliaService.PostManagerGetUserGroups()
                                     _groups.Add(rp)
                                 Next
                                 If Not String.IsNullOrWhiteSpace(previousSettings) Then
                                     Settings.PostManager = CType(XmlService.XMLDeSerialize(Of PostManager)(previousSettings), PostManager)
                                 End If
                                 ' Falls back to the first group when the stored group is empty or
                                 ' not among the loaded ids. For example, a stored "7" with loaded
                                 ' ids "3" and "5" becomes "3". With no groups at all, the stored
                                 ' value is left unchanged.
                                 If _groups.Count > 0 Then
                                     If Not String.IsNullOrWhiteSpace(Settings.PostManager.Group) Then
                                         If _groups.Where(Function(rp) rp.Id = Settings.PostManager.Group).FirstOrDefault() Is Nothing Then
                                             Settings.PostManager.Group = _groups(0).Id
                                         End If
                                     Else
                                         Settings.PostManager.Group = _groups(0).Id
                                     End If
                                 End If
                             End Sub)
    End Sub

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises all four list names, so that each bound list re-queries the service for the newly
    ''' selected group.
    ''' </summary>
    Private Sub GroupChanged(sender As Object, e As SelectionChangedEventArgs)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EPaperFirst"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EPaperOther"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CostObject0"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CostObject1"))
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs on the worker thread with the attachment id as e.Argument. An exception thrown here
    ''' reaches ShowEPaperCompleted through e.Error.
    ''' </summary>
    Private Sub ShowEPaper(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        e.Result = _telvoliaService.GetPostManagerAttachmentPreview(Settings, CType(e.Argument, String))
    End Sub

    ''' <summary>
    ''' Shows either the error text or the preview image in a dialog owned by the containing window.
    ''' DisableBusy runs in both cases, so the commands become available again.
    ''' </summary>
    Private Sub ShowEPaperCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If Not e.Error Is Nothing Then
            MsgBox("Fehler beim abrufen des eBriefpapiers:" & System.Environment.NewLine & e.Error.Message, MsgBoxStyle.Critical, "eBriefpapier anzeigen")
        Else
            Dim ap As New AddressPreview()
            ap.SetImage(CType(e.Result, Byte()))
            ap.Owner = Window.GetWindow(Me)
            ap.ShowDialog()
            ap.Close()
        End If
        DisableBusy()
    End Sub

    Private Sub CommandShowEPaperFirst_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Requires a selected first-page paper, and returns false while a fetch is running so that
        ' a second request cannot start.
        e.CanExecute = (Not String.IsNullOrWhiteSpace(Settings.PostManager.PaperFirstPage) AndAlso Not _isBusy)
        e.Handled = True
    End Sub

    Private Sub CommandShowEPaperFirst_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        SetBusy("eBriefpapier für die 1. Seite wird abgerufen.")
        ' A new worker is created for each request, with ShowEPaper and ShowEPaperCompleted
        ' attached before it starts.
        Dim w As New System.ComponentModel.BackgroundWorker()
        AddHandler w.DoWork, AddressOf ShowEPaper
        AddHandler w.RunWorkerCompleted, AddressOf ShowEPaperCompleted
        w.RunWorkerAsync(Settings.PostManager.PaperFirstPage)
        e.Handled = True
    End Sub

    Private Sub CommandShowEPaperOther_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Same rule as for the first page, but checking the paper for all following pages.
        e.CanExecute = (Not String.IsNullOrWhiteSpace(Settings.PostManager.PaperAllOtherPages) AndAlso Not _isBusy)
        e.Handled = True
    End Sub

    Private Sub CommandShowEPaperOther_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        SetBusy("eBriefpapier für alle Folgeseiten wird abgerufen.")
        Dim w As New System.ComponentModel.BackgroundWorker()
        AddHandler w.DoWork, AddressOf ShowEPaper
        AddHandler w.RunWorkerCompleted, AddressOf ShowEPaperCompleted
        w.RunWorkerAsync(Settings.PostManager.PaperAllOtherPages)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Sets the flag before raising the event, so command re-queries triggered by listeners already
    ''' see the busy state.
    ''' </summary>
    Private Sub SetBusy(ByVal message As String)
        _isBusy = True
        RaiseEvent IsBusy(True, message)
    End Sub

    Private Sub DisableBusy()
        _isBusy = False
        RaiseEvent IsBusy(False, String.Empty)
    End Sub

End Class
