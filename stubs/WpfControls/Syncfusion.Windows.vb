' Stand-in for Syncfusion's WPF controls (Syncfusion.PdfViewer.WPF, Syncfusion.Tools.WPF): PdfViewerControl and RibbonCommands with the members Printer.Wpf uses; the viewer shows nothing.
Namespace Syncfusion.Windows.PdfViewer

    Public Class ErrorOccurredEventArgs
        Inherits EventArgs
    End Class

    Public Class PageRotatedEventArgs
        Inherits EventArgs
    End Class

    Public Class PageRemovedEventArgs
        Inherits EventArgs
    End Class

    Public Class PdfViewerToolbarSettings
        Public Property ShowFileTools As Boolean = True
        Public Property ShowAnnotationTools As Boolean = True
    End Class

    Public Class FormSettings
        Public Property IsIconVisible As Boolean = True
    End Class

    Public Class ThumbnailSettings
        Public Property IsVisible As Boolean = True
    End Class

    Public Class PageOrganizerSettings
        Public Property IsIconVisible As Boolean = True
    End Class

    Public Class PdfViewerControl
        Inherits Control

        Public Shared ReadOnly DocumentSourceProperty As DependencyProperty = DependencyProperty.Register("DocumentSource", GetType(Object), GetType(PdfViewerControl))

        Public Property DocumentSource As Object
            Get
                Return GetValue(DocumentSourceProperty)
            End Get
            Set(value As Object)
                SetValue(DocumentSourceProperty, value)
            End Set
        End Property

        Public ReadOnly Property ToolbarSettings As New PdfViewerToolbarSettings
        Public ReadOnly Property FormSettings As New FormSettings
        Public ReadOnly Property ThumbnailSettings As New ThumbnailSettings
        Public ReadOnly Property PageOrganizerSettings As New PageOrganizerSettings
        Public Property EnableRedactionTool As Boolean = True
        Public Property EnableLayers As Boolean = True
        Public Property IsBookmarkEnabled As Boolean = True
        Public Property IsTextSearchEnabled As Boolean = True
        Public ReadOnly Property PageCount As Integer
        Public ReadOnly Property CurrentPage As Integer

        Public Event DocumentLoaded As EventHandler
        Public Event ErrorOccurred As EventHandler(Of ErrorOccurredEventArgs)
        Public Event PageRotated As EventHandler(Of PageRotatedEventArgs)
        Public Event PageRemoved As EventHandler(Of PageRemovedEventArgs)

        ''' <summary>
        ''' Empty here, unlike Syncfusion's viewer, which loads the file and then raises
        ''' DocumentLoaded. Here setting DocumentSource only stores the value, none of this class's
        ''' events is ever raised, and PageCount and CurrentPage have no setter, so they stay 0.
        ''' </summary>
        Public Sub Load(file As String)
        End Sub

        Public Sub Unload()
        End Sub

        Public Sub GotoPage(pageNumber As Integer)
        End Sub

        Public Sub GoToLastPage()
        End Sub
    End Class

End Namespace

Namespace Syncfusion.Windows.Tools.Controls

    Public NotInheritable Class RibbonCommands
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Save As New RoutedUICommand("Save", "Save", GetType(RibbonCommands))
        Public Shared ReadOnly Property SaveAndClose As New RoutedUICommand("SaveAndClose", "SaveAndClose", GetType(RibbonCommands))
    End Class

End Namespace
