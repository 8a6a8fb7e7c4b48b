' Shows a PDF in an embedded viewer inside WPF and lets the user page through it, zoom, and insert
' a blank page or remove the current page from a right-click menu. SetFile stores the path and
' settings, and the Loaded handler opens the file only when those settings ask for a preview and
' the file exists. Page edits call PdfService on a BackgroundWorker. The completed handler then
' reloads the file, refreshes the size text and the current page, and raises UnBusy and
' FileChanged. Bound properties report through PropertyChanged so the XAML follows page count,
' current page, zoom and file size.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Pairs the text shown in a zoom list with a numeric value; instances fill ZoomLevels.
''' </summary>
Public Class PdfPreviewZoomLevel
    Public Property Text As String = String.Empty
    Public Property Value As Integer = 0
End Class

Partial Public Class PdfPreviewPanel
    Implements INotifyPropertyChanged

#Region "Declarations"
    Private _file As String = String.Empty
    Private _processing As Boolean = False

    ''' <summary>
    ''' Starts with ShowPreview off, so Loaded shows nothing unless SetFile has supplied other
    ''' settings first; as a WithEvents field, reassigning it moves the Changed handler to the new
    ''' object.
    ''' </summary>
    Private WithEvents _settings As New Settings With {.ShowPreview = False}

    ''' <summary>
    ''' Busy is raised inside DoWork, which runs on a worker thread, so handlers that touch UI must
    ''' marshal back to the dispatcher.
    ''' </summary>
    Public Event Busy(ByVal message As String)
    Public Event UnBusy()
    Public Event FileChanged()

#End Region

#Region "Public Properties and Methods"
    ''' <summary>
    ''' Must run before Loaded for the preview to appear; SetFileSize runs at once, so a path that
    ''' does not exist makes FileInfo.Length throw here.
    ''' </summary>
    Public Overloads Sub SetFile(ByVal file As String, ByRef settings As Settings)
        _file = file
        _settings = settings
        SetFileSize()
    End Sub

    Public Property ZoomLevels As List(Of PdfPreviewZoomLevel)

    ''' <summary>
    ''' Returns 0 pages while the viewer control does not exist yet, so early bindings still get a
    ''' value.
    ''' </summary>
    Public ReadOnly Property PdfPages As Integer
        Get
            If gdViewer Is Nothing Then Return 0

            Return gdViewer.PageCount
        End Get
    End Property

    ''' <summary>
    ''' Returns page 1 when there is no viewer; the setter shows the page and notifies bindings
    ''' itself because the viewer holds the real value.
    ''' </summary>
    Public Property PdfPage As Integer
        Get
            If gdViewer Is Nothing Then Return 1

            Return gdViewer.CurrentPage
        End Get
        Set(value As Integer)
            gdViewer.DisplayPage(value)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPage"))
        End Set
    End Property


    Private _file_size_string As String
    Public Property FileSizeString As String
        Get
            Return _file_size_string
        End Get
        Set(value As String)
            _file_size_string = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("FileSizeString"))
        End Set
    End Property

    Public Sub Update()
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Handle Control Loaded event
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event</param>
    Private Sub PdfPreviewControl_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If _settings.ShowPreview AndAlso IO.File.Exists(_file) Then
            gdViewer.SetLicenseNumberUpgrade("YOUR-GDPICTURE-LICENSE-KEY", "YOUR-GDPICTURE-UPGRADE-KEY")
            gdViewer.DisplayFromFile(_file)
            wfh.Visibility = Windows.Visibility.Visible
            SetFileSize()

            ' PdfPages has no setter to notify from, so the change is raised by hand once the
            ' document is in the viewer.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPages"))
        End If
    End Sub

    ''' <summary>
    ''' Assigns through FileSizeString rather than the field so bound size text refreshes after
    ''' every load or edit.
    ''' </summary>
    Private Sub SetFileSize()
        Dim fi As IO.FileInfo = New IO.FileInfo(_file)
        FileSizeString = Tools.ReadableSize(fi.Length)
    End Sub

    Private Sub gdViewer_AfterDocumentChange() Handles gdViewer.AfterDocumentChange
        ' A page wider than tall is turned 90 degrees before fitting, so the fit uses the rotated
        ' dimensions.
        If gdViewer.PageWidth > gdViewer.PageHeight Then gdViewer.Rotate(Drawing.RotateFlipType.Rotate90FlipNone)
        gdViewer.SetZoomFitViewer()
        ' The menu is rebuilt on each document change, then its remove entry is enabled or
        ' disabled for the current page.
        HandleContextMenu(True)
        LoadThumbnails()
    End Sub

    ''' <summary>
    ''' Behavior on right mouse click
    ''' </summary>
    ''' <param name="create">Set contextmenu or only change menuitem functionality</param>
    Private Sub HandleContextMenu(ByVal create As Boolean)
        If create Then
            Dim context_menu As New ContextMenu()
            context_menu.MenuItems.Add(New MenuItem("Leere Seite anfügen", AddressOf AddEmptyPage))
            context_menu.MenuItems.Add("-")
            context_menu.MenuItems.Add(New MenuItem("Aktuelle Seite entfernen", AddressOf RemoveCurrentPage))

            gdViewer.ContextMenu = context_menu
        End If

        If gdViewer IsNot Nothing AndAlso gdViewer.ContextMenu IsNot Nothing Then
            ' Index 2 is the remove entry because index 1 is the separator; for example with 3
            ' pages it is disabled on page 1 and enabled on page 2.
            gdViewer.ContextMenu.MenuItems.Item(2).Enabled = PdfPages > 1 And PdfPage > 1
        End If
    End Sub

    Private Sub AddEmptyPage()
        ' The current page is saved in e.Result before the edit, so the completed handler can move
        ' to the page after it, e.g. from page 3 to page 4.
        Dim worker As BackgroundWorker = New BackgroundWorker()
        AddHandler worker.DoWork, Sub(sender As Object, e As DoWorkEventArgs)
                                      RaiseEvent Busy("Füge leere Seite ein")

                                      e.Result = PdfPage
                                      Call PdfService.AddEmptyPage(_file, PdfPage)
                                  End Sub

        AddHandler worker.RunWorkerCompleted, Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                                                  ' RunWorkerCompleted runs on the thread that started
                                                  ' the worker, so the viewer is reloaded here;
                                                  ' reload, size, UnBusy and FileChanged happen even
                                                  ' when the edit failed, only the page move is
                                                  ' skipped.
                                                  gdViewer.DisplayFromFile(_file)
                                                  SetFileSize()

                                                  RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPages"))
                                                  If e.Error Is Nothing Then PdfPage = e.Result + 1
                                                  LoadThumbnails()

                                                  RaiseEvent UnBusy()
                                                  RaiseEvent FileChanged()
                                              End Sub

        worker.RunWorkerAsync()
    End Sub

    Private Sub RemoveCurrentPage()
        Dim worker As BackgroundWorker = New BackgroundWorker()
        AddHandler worker.DoWork, Sub(sender As Object, e As DoWorkEventArgs)
                                      RaiseEvent Busy("Entferne aktuelle Seite")

                                      e.Result = PdfPage
                                      Call PdfService.RemovePage(_file, PdfPage)
                                  End Sub

        AddHandler worker.RunWorkerCompleted, Sub(sender As Object, e As RunWorkerCompletedEventArgs)
                                                  gdViewer.DisplayFromFile(_file)
                                                  SetFileSize()

                                                  RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPages"))
                                                  If e.Error Is Nothing Then
                                                      ' Keeps the page in range after removal: on page 5
                                                      ' of 5 the file drops to 4 pages and 4 < 5 selects
                                                      ' page 4; on page 2 of 5 it stays on 2, now showing
                                                      ' the page that followed.
                                                      If PdfPages < e.Result Then
                                                          PdfPage = PdfPages
                                                      Else
                                                          PdfPage = e.Result
                                                      End If
                                                  End If

                                                  LoadThumbnails()

                                                  RaiseEvent UnBusy()
                                                  RaiseEvent FileChanged()
                                              End Sub

        worker.RunWorkerAsync()
    End Sub

#Region "ZoomLevel"
    ''' <summary>
    ''' Holds a number as text or the word "Alles"; the getter appends "%" only to numeric text, so
    ''' "125" reads back as "125%".
    ''' </summary>
    Private _zoomLevel As String = 0
    Public Property ZoomLevel As String
        Get
            If IsNumeric(_zoomLevel) Then
                Return _zoomLevel & "%"
            Else
                Return _zoomLevel
            End If
        End Get
        Set(value As String)
            ' Comparing first stops the loop between this setter and AfterZoomChange: a viewer
            ' zoom of 1.5 sets "150", which sets Zoom to 1.5 again, and the next "150" matches and
            ' ends it.
            If Not _zoomLevel.Equals(value) Then
                _zoomLevel = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ZoomLevel"))

                If gdViewer IsNot Nothing Then
                    ' "Alles" fits the page to the viewer instead of setting a percentage.
                    If value = "Alles" Then
                        gdViewer.SetZoomFitViewer()
                        Return
                    End If

                    ' "125%" becomes "125", then 125, and the viewer gets a factor of 1.25.
                    value = CInt(value.Replace("%", ""))
                    gdViewer.Zoom = value / 100
                End If
            End If
        End Set
    End Property

#End Region

#Region "Thumbnails"
    Private Sub LoadThumbnails()
    End Sub
#End Region

#End Region

#Region "Events"
    Private Sub gdViewer_AfterZoomChange() Handles gdViewer.AfterZoomChange
        If Not _processing Then
            ' Converts the viewer's factor back to whole percent text, e.g. 0.876 gives 87, so the
            ' shown zoom follows changes made in the viewer.
            ZoomLevel = Math.Floor(gdViewer.Zoom * 100)
        End If
    End Sub

    Private Sub CommandPdfPreviewPageUp_CanExecute(ByVal sender As System.Object, ByVal e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Page up is allowed on every page but the first.
        e.CanExecute = PdfPage > 1
        e.Handled = True
    End Sub

    Private Sub CommandPdfPreviewPageUp_Executed(ByVal sender As System.Object, ByVal e As System.Windows.Input.ExecutedRoutedEventArgs)
        gdViewer.DisplayPreviousPage()

        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPage"))
        e.Handled = True
    End Sub

    Private Sub CommandPdfPreviewPageDown_CanExecute(ByVal sender As Object, ByVal e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Page down is allowed until the last page.
        e.CanExecute = PdfPage < PdfPages
        e.Handled = True
    End Sub

    Private Sub CommandPdfPreviewPageDown_Executed(ByVal sender As System.Object, ByVal e As System.Windows.Input.ExecutedRoutedEventArgs)
        gdViewer.DisplayNextPage()

        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPage"))
        e.Handled = True
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Keeps bindings on the current page and re-evaluates only the remove entry, without
    ''' rebuilding the menu.
    ''' </summary>
    Private Sub gdViewer_PageChanged() Handles gdViewer.PageChanged
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfPage"))
        HandleContextMenu(False)
    End Sub


    Private Sub gdViewer_PageDisplayed() Handles gdViewer.PageDisplayed
        ' Each displayed page wider than tall is turned 270 degrees.
        If gdViewer.PageWidth > gdViewer.PageHeight Then gdViewer.Rotate(Drawing.RotateFlipType.Rotate270FlipNone)
    End Sub

    ''' <summary>
    ''' Only replacing the whole list raises a change; adding to or removing from it does not notify
    ''' bindings.
    ''' </summary>
    Private _thumbnails As New List(Of KeyValuePair(Of Integer, Drawing.Bitmap))
    Public Property Thumbnails As List(Of KeyValuePair(Of Integer, Drawing.Bitmap))
        Get
            Return _thumbnails
        End Get
        Set(value As List(Of KeyValuePair(Of Integer, Drawing.Bitmap)))
            _thumbnails = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Thumbnails"))
        End Set
    End Property

    Private Sub Image_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        ' The clicked element's Tag carries the target page and is converted late-bound when
        ' assigned to PdfPage.
        Dim _page As Object = sender.Tag
        PdfPage = _page
    End Sub

    Private Sub _settings_Changed() Handles _settings.Changed
    End Sub

#End Region

End Class
