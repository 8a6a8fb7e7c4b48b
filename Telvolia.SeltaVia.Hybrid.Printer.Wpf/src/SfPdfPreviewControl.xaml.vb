' Hosts a Syncfusion PDF viewer that previews a file and lets the user insert a blank page, rotate
' the current page or remove it through routed commands. Each edit reads the current page on the
' UI thread, runs the matching PdfService call against the file path on a BackgroundWorker, then
' reloads the viewer from File, refreshes the size text and returns to a page derived from the
' page it read. Busy brackets each edit and FileChanged reports it to the host. Property-change
' notifications keep bindings on File, FileSizeString and PdfPages current.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Syncfusion.Windows.PdfViewer
Imports System.Windows.Input

Public Class SfPdfPreviewControl
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raised after any page rotation or removal the viewer reports itself, and after each
    ''' completed worker edit, so the host learns that the file on disk may have changed.
    ''' </summary>
    Public Event FileChanged()
    ''' <summary>
    ''' Raised with a status text when a worker edit starts and again when it ends, failures
    ''' included; the start call is made from the worker thread, so handlers run on that thread.
    ''' </summary>
    Public Event Busy(ByVal message As String)

    Private _file As String
    ''' <summary>
    ''' Setting the path only stores it and sends notifications; it neither loads nor measures the
    ''' file, so FileSizeString keeps its old text until DocumentLoaded or an edit calls
    ''' SetFileSize.
    ''' </summary>
    Public Property File As String
        Get
            Return _file
        End Get
        Set(ByVal value As String)
            _file = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("File"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("FileSizeString"))
        End Set
    End Property

    Private _file_size_string As String
    Public Property FileSizeString As String
        Get
            Return _file_size_string
        End Get
        Set(ByVal value As String)
            _file_size_string = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("FileSizeString"))
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        DisableToolbarItems()
    End Sub
    ''' <summary>
    ''' Turns off the viewer's built-in file, annotation, redaction, layer, bookmark, thumbnail,
    ''' page organizer and search features, leaving page edits to this control's command handlers.
    ''' </summary>
    Private Sub DisableToolbarItems()
        sfViewer.ToolbarSettings.ShowFileTools = False
        sfViewer.ToolbarSettings.ShowAnnotationTools = False
        sfViewer.FormSettings.IsIconVisible = False
        sfViewer.EnableRedactionTool = False
        sfViewer.EnableLayers = False
        sfViewer.IsBookmarkEnabled = False
        sfViewer.IsManipulationEnabled = False
        sfViewer.ThumbnailSettings.IsVisible = False
        sfViewer.PageOrganizerSettings.IsIconVisible = False
        sfViewer.IsTextSearchEnabled = False
    End Sub


    ''' <summary>
    ''' Only the path is stored; settings is accepted but not read here.
    ''' </summary>
    Public Sub SetFile(ByVal file As String, ByRef settings As Settings)
        Me.File = file
    End Sub

    Private Sub SetFileSize()
        ' FileInfo reads the length from disk when it is called, so this must run after a write
        ' for the text to show it; a missing file makes Length throw.
        Dim fileinfo As New IO.FileInfo(Me.File)
        Me.FileSizeString = Tools.ReadableSize(fileinfo.Length)
    End Sub
    ''' <summary>
    ''' Fires when the viewer finishes loading a document, including the reloads after each edit, so
    ''' the size text follows every load.
    ''' </summary>
    Private Sub sfViewer_DocumentLoaded(sender As Object, args As EventArgs) Handles sfViewer.DocumentLoaded
        SetFileSize()
        ' Announces PdfPages so that bindings on that name re-read after a load.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPages"))
    End Sub

    Private Sub sfViewer_ErrorOccurred(sender As Object, args As ErrorOccurredEventArgs) Handles sfViewer.ErrorOccurred

    End Sub

    Private Sub sfViewer_ManipulationCompleted(sender As Object, e As ManipulationCompletedEventArgs) Handles sfViewer.ManipulationCompleted

    End Sub

    Private Sub sfViewer_PageRotated(sender As Object, e As PageRotatedEventArgs) Handles sfViewer.PageRotated
        RaiseEvent FileChanged()
    End Sub

    Private Sub sfViewer_PageRemoved(sender As Object, e As PageRemovedEventArgs) Handles sfViewer.PageRemoved
        RaiseEvent FileChanged()
    End Sub

    ''' <summary>
    ''' Re-raises notifications for the current values so bound views read them again, although
    ''' nothing has changed.
    ''' </summary>
    Public Sub Update()
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("File"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("FileSizeString"))
    End Sub

    Private Sub CommandBinding_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Inserting a blank page is always allowed; setting Handled stops the routed query from
        ' bubbling on to outer bindings.
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        AddEmptyPage()
        e.Handled = True
    End Sub

    Private Sub CommandBinding_CanExecute_Remove(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Removal needs at least two pages, so a document can never be emptied this way; PageCount
        ' 1 gives False.
        e.CanExecute = (sfViewer IsNot Nothing AndAlso sfViewer.PageCount > 1)
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed_Remove(sender As Object, e As ExecutedRoutedEventArgs)
        RemoveCurrentPage()
        e.Handled = True
    End Sub
    Private Sub CommandBinding_CanExecute_Rotate(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Rotation needs a loaded page; with no document PageCount is 0 and the command is
        ' disabled.
        e.CanExecute = (sfViewer IsNot Nothing AndAlso sfViewer.PageCount > 0)
        e.Handled = True
    End Sub

    Private Sub CommandBinding_Executed_Rotate(sender As Object, e As ExecutedRoutedEventArgs)
        RotateCurrentPage()
        e.Handled = True
    End Sub


    Private Sub AddEmptyPage()
        ' The page is read here on the UI thread because the viewer is a WPF control, which cannot
        ' be touched from the worker thread.
        Dim page As Integer = sfViewer.CurrentPage
        Dim bw As New System.ComponentModel.BackgroundWorker
        AddHandler bw.DoWork, Sub(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs)
                                  RaiseEvent Busy("Füge leere Seite ein")
                                  ' The page number reaches the completion handler through Result,
                                  ' and that handler runs back on the UI thread.
                                  e.Result = page
                                  PdfService.AddEmptyPage(_file, page)
                              End Sub
        AddHandler bw.RunWorkerCompleted, Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                                              ' Error is checked before Result because reading
                                              ' Result after DoWork threw raises an exception; on
                                              ' failure the viewer keeps its old document.
                                              If e.Error IsNot Nothing Then
                                                  RaiseEvent Busy("")
                                                  Return
                                              End If
                                              ' Unloading and then loading the same path makes the
                                              ' viewer show the file as it stands on disk after
                                              ' the worker's edit.
                                              sfViewer.Unload()
                                              sfViewer.Load(File)
                                              SetFileSize()
                                              RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPages"))
                                              ' Moves one page past the page read earlier: from
                                              ' page 3 the viewer lands on page 4.
                                              sfViewer.GotoPage(e.Result + 1)
                                              RaiseEvent Busy("")
                                              RaiseEvent FileChanged()
                                          End Sub
        bw.RunWorkerAsync()
    End Sub
    Private Sub RotateCurrentPage()
        Dim page As Integer = sfViewer.CurrentPage
        Dim bw As New System.ComponentModel.BackgroundWorker
        AddHandler bw.DoWork, Sub(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs)
                                  RaiseEvent Busy("Drehe aktuelle Seite")
                                  e.Result = page
                                  PdfService.RotatePage(_file, page)
                              End Sub
        AddHandler bw.RunWorkerCompleted, Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                                              If e.Error IsNot Nothing Then
                                                  RaiseEvent Busy("")
                                                  Return
                                              End If
                                              sfViewer.Unload()
                                              sfViewer.Load(File)
                                              SetFileSize()
                                              RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPages"))
                                              ' Rotation keeps the page count, so the number read
                                              ' earlier still points at the rotated page.
                                              sfViewer.GotoPage(e.Result)
                                              RaiseEvent Busy("")
                                              RaiseEvent FileChanged()
                                          End Sub
        bw.RunWorkerAsync()
    End Sub

    Private Sub RemoveCurrentPage()
        Dim page As Integer = sfViewer.CurrentPage
        Dim bw As New System.ComponentModel.BackgroundWorker
        AddHandler bw.DoWork, Sub(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs)
                                  RaiseEvent Busy("Entferne aktuelle Seite")
                                  e.Result = page
                                  PdfService.RemovePage(_file, page)
                              End Sub
        AddHandler bw.RunWorkerCompleted, Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                                              If e.Error IsNot Nothing Then
                                                  RaiseEvent Busy("")
                                                  Return
                                              End If
                                              sfViewer.Unload()
                                              sfViewer.Load(File)
                                              RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("File"))

                                              SetFileSize()
                                              ' When the last page was removed, the old number
                                              ' lies past the end. Removing page 5 of 5 leaves 4
                                              ' pages, and 4 < 5, so the last page is shown.
                                              ' Removing page 2 of 5 leaves 4 pages, and 4 ≥ 2, so
                                              ' page 2 is shown.
                                              If sfViewer.PageCount < e.Result Then
                                                  sfViewer.GoToLastPage()
                                              Else
                                                  sfViewer.GotoPage(e.Result)
                                              End If
                                              RaiseEvent Busy("")
                                              RaiseEvent FileChanged()
                                          End Sub
        bw.RunWorkerAsync()
    End Sub


End Class
