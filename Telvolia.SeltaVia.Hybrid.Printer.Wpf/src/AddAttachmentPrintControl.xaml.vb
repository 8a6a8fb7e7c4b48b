' A WPF control that manages the extra PDF attachments kept in Settings.TempAttachments. Files
' arrive from a multi-select file dialog, from drag-and-drop, or from a PostManager selection
' dialog, and all three routes merge into the same list. When an entry is already present, its
' Copies count goes up instead of a second row being added. Changes are reported to the host
' through AttachmentsCollectionChanged and AttachmentsCopiesChanged, and to bindings through
' PropertyChanged. Init must run with the settings first, because it hooks the collection handler
' and caches the PostManager availability that the PostManager command depends on.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class AttachmentsView
    Implements INotifyPropertyChanged
    Private _showTackAttachments As Boolean = True

    Public Delegate Sub AttachmentsCollectionChangedEventHandler()

    Public Event AttachmentsCollectionChanged As AttachmentsCollectionChangedEventHandler

    Public Delegate Sub AttachmentsCopiesChangedEventHandler()

    Public Event AttachmentsCopiesChanged As AttachmentsCopiesChangedEventHandler
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Because the field is WithEvents, the Handles clause on _settings_Changed follows whichever
    ''' Settings object is assigned here, including through the Settings setter.
    ''' </summary>
    Private WithEvents _settings As New Settings
    Private _telvoliaService As TelvoliaService
    Public Sub New()
        InitializeComponent()
        _telvoliaService = TelvoliaService.Instance
    End Sub

    ''' <summary>
    ''' Stays False until Init queries the service, so the PostManager command is disabled before
    ''' Init runs.
    ''' </summary>
    Private _hasPostManager As Boolean = False
    Public ReadOnly Property CanTackAttachments As Boolean
        Get
            ' True only when the list holds at least one attachment and duplicate mode is off; for
            ' example, two attachments with Duplicate.Active set to True give False.
            Return If(Me.Settings.TempAttachments.Count > 0 AndAlso Me.Settings.Duplicate.Active = False, True, False)
        End Get
    End Property

    Public Property ShowTackAttachments As Boolean
        Get
            Return _showTackAttachments
        End Get
        Set(value As Boolean)
            _showTackAttachments = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ShowTackAttachments)))
        End Set
    End Property

    Private _show_postmanager As Boolean = True

    Public Property ShowPostManager As Boolean
        Get
            Return _show_postmanager
        End Get
        Set(value As Boolean)
            ' Notifies only on a real change, and also notifies PostManagerButtonVisibility
            ' because that value is derived from this flag.
            If Not _show_postmanager = value Then
                _show_postmanager = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ShowPostManager)))
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(PostManagerButtonVisibility)))
            End If
        End Set
    End Property

    Public ReadOnly Property PostManagerButtonVisibility As Visibility
        Get
            Return If(ShowPostManager, Visibility.Visible, Visibility.Collapsed)
        End Get
    End Property

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Settings)))
        End Set
    End Property

    ''' <summary>
    ''' Settings is assigned before the handler is added, so the handler attaches to the new
    ''' settings' collection.
    ''' </summary>
    Public Sub Init(ByRef newSettings As Settings)
        Me.Settings = newSettings

        'Zusätzliche Anlagen
        AddHandler Me.Settings.TempAttachments.CollectionChanged, AddressOf AttachmentsChanged
        ' Queried once per Init call and not refreshed afterwards.
        _hasPostManager = _telvoliaService.HasPostManager()
    End Sub

    Private Sub AttachmentsChanged()
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(CanTackAttachments)))
    End Sub

    Private Sub CommandAddAttachment_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Adding attachments is blocked while the payment form option is active.
        e.CanExecute = Not _settings.Printing.PaymentForm
        e.Handled = True
    End Sub

    Private Sub CommandAddAttachment_Executed(sender As Object, e As ExecutedRoutedEventArgs)

        ' Using disposes the WinForms dialog; each chosen path goes through AddFile, which does
        ' the filtering and duplicate handling.
        Using dialog As New System.Windows.Forms.OpenFileDialog
            dialog.Multiselect = True
            dialog.Filter = "PDF-Datei (*.pdf)|*.pdf"
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                For Each file In dialog.FileNames
                    AddFile(file)
                Next
            End If
        End Using
        e.Handled = True
    End Sub

    Private Sub CommandAddPostManagerAttachment_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' All four conditions must hold: the service reports PostManager, the control is not in
        ' the designer, a PostManager group is set, and the payment form is off.
        e.CanExecute = (_hasPostManager AndAlso Helper.IsInDesignMode() = False AndAlso Not String.IsNullOrWhiteSpace(_settings.PostManager.Group) AndAlso Not _settings.Printing.PaymentForm)
        e.Handled = True
    End Sub

    Private Sub CommandAddPostManagerAttachment_Executed(sender As Object, e As ExecutedRoutedEventArgs)

        Dim selectPMAnlagen As New PostManagerAddAttachments
        selectPMAnlagen.Init(Me.Settings)
        selectPMAnlagen.Owner = Window.GetWindow(Me)
        If selectPMAnlagen.ShowDialog().GetValueOrDefault Then
            ' Items are matched by PostManagerId. A match gains one copy and raises both events;
            ' otherwise a new entry is added whose File text carries a prefix so the list can show
            ' it.
            For Each attachment In selectPMAnlagen.GridAttachments.SelectedItems
                Dim anlage = Me.Settings.TempAttachments.Where(Function(a) a.PostManagerId = attachment.Id).FirstOrDefault
                If Not anlage Is Nothing Then
                    anlage.Copies += 1
                    RaiseEvent AttachmentsCollectionChanged()
                    RaiseEvent AttachmentsCopiesChanged()
                Else
                    Me.Settings.TempAttachments.Add(New Attachment With {.PostManagerId = attachment.Id, .Pages = attachment.Pages, .File = "PostManager: " & attachment.Title})
                    RaiseEvent AttachmentsCollectionChanged()
                End If
            Next
        End If
        ' Close runs whether or not the dialog was confirmed.
        selectPMAnlagen.Close()
        e.Handled = True
    End Sub

    Private Sub btnRemoveAttachment_Click(sender As Object, e As RoutedEventArgs)
        ' The clicked button's DataContext is the row's attachment object.
        Dim attachment = CType(sender, FrameworkElement).DataContext
        If Not attachment Is Nothing Then
            Me.Settings.TempAttachments.Remove(attachment)
            RaiseEvent AttachmentsCollectionChanged()
        End If
    End Sub

    Private Sub CopiesChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))
        Dim item = CType(sender, FrameworkElement).DataContext
        ' Accessed late-bound; the inequality check avoids raising events when the spinner reports
        ' the value the item already has.
        If Not item Is Nothing AndAlso item.Copies <> e.NewValue Then
            item.Copies = e.NewValue
            RaiseEvent AttachmentsCollectionChanged()
            RaiseEvent AttachmentsCopiesChanged()
        End If
    End Sub

    ''' <summary>
    ''' A settings change may toggle Duplicate.Active, so CanTackAttachments is re-evaluated.
    ''' </summary>
    Private Sub _settings_Changed() Handles _settings.Changed
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(CanTackAttachments)))
    End Sub

    Private Sub Button_Click_Preview(sender As Object, e As RoutedEventArgs)
        Dim item = CType(sender, FrameworkElement).DataContext
        If Not item Is Nothing Then
            ' PostManagerId takes precedence over File when both are present.
            If Not String.IsNullOrWhiteSpace(item.PostManagerId) Then
                MsgBox(item.PostManagerId)
            ElseIf Not String.IsNullOrWhiteSpace(item.File) Then
                MsgBox(item.File)
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub gridAttachments_Drop(sender As Object, e As DragEventArgs)
        ' FileDrop data is an array of paths; paths without a .pdf extension are dropped silently
        ' by AddFile.
        If Not e.Data Is Nothing AndAlso e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop) Then
            Dim validFiles = CType(e.Data.GetData(System.Windows.Forms.DataFormats.FileDrop), String())
            For Each file In validFiles
                AddFile(file)
            Next
        End If
    End Sub

    Private Sub gridAttachments_DragOver(sender As Object, e As DragEventArgs)
        ' Shows the copy cursor only for file drops; anything else is refused.
        If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop) Then
            e.Effects = DragDropEffects.Copy
        Else
            e.Effects = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Returns False for a blank path, a name without a .pdf ending (compared in lower case), or a
    ''' file that PdfService rejects, which is the only case that shows a message. Returns True when
    ''' a row is added or a copy is counted.
    ''' </summary>
    Private Function AddFile(file As String) As Boolean
        If String.IsNullOrWhiteSpace(file) Then
            Return False
        ElseIf Not file.ToLower.EndsWith(".pdf") Then
            Return False
        ElseIf Not PdfService.IsPdf(file) Then
            MsgBox("Die gewählte Datei """ & file & """ kann nicht als Anhang verarbeitet werden. Bitte prüfen Sie eventuelle PDF-Einschränkungen.", MsgBoxStyle.Critical, "BriefManager - Anlagen")
            Return False
        End If

        ' Duplicates are found by exact string equality of the path, so "A.pdf" and "a.pdf" count
        ' as different files.
        Dim anlage = Me.Settings.TempAttachments.Where(Function(a) a.File = file).FirstOrDefault
        If Not anlage Is Nothing Then
            anlage.Copies += 1
            RaiseEvent AttachmentsCollectionChanged()
            RaiseEvent AttachmentsCopiesChanged()
        Else
            ' Falls back to one page when PageCount throws, so the attachment is still added.
            Dim pages = 1
            Try
                pages = PdfService.PageCount(file)
            Catch ex As Exception
            End Try

            Me.Settings.TempAttachments.Add(New Attachment With {.File = file, .Pages = pages})
            RaiseEvent AttachmentsCollectionChanged()
        End If
        Return True
    End Function
End Class
