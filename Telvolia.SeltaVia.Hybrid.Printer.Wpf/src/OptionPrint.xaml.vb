' Provides the print options panel: delivery method, payment form and duplicate check
' availability, a delivery date picker, and a combo box for the first-page note paper. Init
' installs the settings, fills the delivery methods, and queues the combo box and date picker
' setup on the dispatcher, so these run after Init returns. The payment form and duplicate check
' availabilities gate each other through the settings, and each Changed event from the current
' settings object republishes both. Depending on whether the service has a post manager, the note
' paper combo box either lists its attachments or acts as a picker for a local PDF file.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Telvolia.SeltaVia.Hybrid.Printer.Core
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Syncfusion.Pdf
Imports Xceed.Wpf.Toolkit

Public Class OptionPrint
    Inherits UserControl
    Implements INotifyPropertyChanged

    Public Event IsBusy(ByVal busy As Boolean, ByVal message As String)

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _telvoliaService As TelvoliaService
    ''' <summary>
    ''' Declared WithEvents so _settings_Changed follows whichever settings object is assigned;
    ''' replacing it through the Settings property detaches the old object's Changed event and
    ''' attaches the new one's.
    ''' </summary>
    Private WithEvents _settings As Model.Settings = New Model.Settings
    Private _deliverMethods As ListCollectionView

    Public Property Settings As Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Property DeliverMethods As ListCollectionView
        Get
            Return _deliverMethods
        End Get
        Set(value As ListCollectionView)
            _deliverMethods = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DeliverMethods"))
        End Set
    End Property

    ''' <summary>
    ''' The two Can properties gate each other: an active duplicate check makes this False, and an
    ''' active payment form makes CanDuplicateCheck False. Temporary attachments and TackAttachments
    ''' block them in the same way.
    ''' </summary>
    Public ReadOnly Property CanPaymentForm As Boolean
        Get
            If (Settings.TempAttachments.Count > 0) OrElse Settings.Duplicate.Active Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property CanDuplicateCheck As Boolean
        Get
            If Settings.Printing.PaymentForm OrElse Settings.Printing.TackAttachments Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property CanOptimize As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The Can properties are computed from the settings and have no setters, so this handler is
    ''' what tells bindings to read them again after any settings change.
    ''' </summary>
    Private Sub _settings_Changed() Handles _settings.Changed
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CanPaymentForm"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CanDuplicateCheck"))
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        _telvoliaService = TelvoliaService.Instance
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Assigning Settings only announces Settings, so the two Can properties are raised here
    ''' explicitly. With display_only True the date picker gets no range, preselection or blackout
    ''' dates.
    ''' </summary>
    Public Sub Init(ByRef settings As Model.Settings, Optional display_only As Boolean = False)
        DeliverMethods = New ListCollectionView(New List(Of ListItemInteger) From {
                   New ListItemInteger() With {.Title = "kein Einschreiben", .Value = Definitions.RegisteredLetter.None},
                   New ListItemInteger() With {.Title = "Einschreiben (Einwurf)", .Value = Definitions.RegisteredLetter.Throw}
               })
        Me.Settings = settings
        HandlePostManager()
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CanPaymentForm"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CanDuplicateCheck"))
        If Not display_only Then
            SetupDatePicker()
        End If
    End Sub

    Private Sub SetupDatePicker()
        ' Runs later on the UI thread through BeginInvoke, not inside Init. The selectable range
        ' is today through today plus 56 days, with today preselected; because 56 days is exactly
        ' eight weeks, a call on a Monday allows dates up to the Monday eight weeks later.
        Me.Dispatcher.BeginInvoke(New VoidHandler(Sub()
                                                      Dim today As DateTime = DateTime.Today
                                                      dtTimeToDeliver.SelectedDateFormat = DatePickerFormat.Long
                                                      dtTimeToDeliver.SelectedDate = today
                                                      dtTimeToDeliver.DisplayDateStart = today
                                                      dtTimeToDeliver.DisplayDateEnd = today.AddDays(56)
                                                      FillBlackOutDates(dtTimeToDeliver.DisplayDateStart.Value)
                                                  End Sub))
    End Sub
    Private Sub HandlePostManager()
        Me.Dispatcher.BeginInvoke(New VoidHandler(Sub()

                                                      ' With a post manager, the combo box lists the
                                                      ' attachments fetched for the settings' group.
                                                      ' Existing items are cleared only when the fetch
                                                      ' returned something, so an empty result leaves the
                                                      ' earlier items in place.
                                                      If _telvoliaService.HasPostManager Then
                                                          Dim postManagerAttachments As List(Of PostManagerAttachment)
                                                          postManagerAttachments = _telvoliaService.PostManagerGetAttachments(Settings.PostManager.Group, 1)
                                                          Dim curSelectedAttachmentId As String
                                                          curSelectedAttachmentId = Settings.PostManager.PaperFirstPage
                                                          If postManagerAttachments.Count > 0 Then
                                                              cboNotePaperFirstPage.Items.Clear()
                                                          End If

                                                          For Each postManagerAttachment In postManagerAttachments
                                                              cboNotePaperFirstPage.Items.Add(postManagerAttachment)
                                                          Next
                                                          If Not String.IsNullOrWhiteSpace(curSelectedAttachmentId) Then
                                                              Settings.PostManager.PaperFirstPage = curSelectedAttachmentId
                                                          End If
                                                          ' The selection is restored by matching attachment
                                                          ' Id against the stored PaperFirstPage. If nothing
                                                          ' was stored or nothing matches, the first item is
                                                          ' selected, so a non-empty list always ends with a
                                                          ' selection.
                                                          If (Not String.IsNullOrWhiteSpace(Settings.PostManager.PaperFirstPage) AndAlso cboNotePaperFirstPage.Items.Count > 0) Then
                                                              Dim curSelectedAttachment As PostManagerAttachment
                                                              curSelectedAttachment = (From i As PostManagerAttachment In cboNotePaperFirstPage.Items.Cast(Of Object)()
                                                                                       Where i.Id = Settings.PostManager.PaperFirstPage).FirstOrDefault
                                                              If curSelectedAttachment IsNot Nothing Then
                                                                  cboNotePaperFirstPage.SelectedItem = curSelectedAttachment
                                                              End If
                                                          End If
                                                          If cboNotePaperFirstPage.SelectedIndex < 0 AndAlso cboNotePaperFirstPage.Items.Count > 0 Then
                                                              cboNotePaperFirstPage.SelectedIndex = 0
                                                          End If
                                                      Else
                                                          ' Without a post manager, the only entry is the
                                                          ' stored PaperFirstPage itself. It is shown when it
                                                          ' ends in .pdf, in any letter case, with the path as
                                                          ' both Id and Title; otherwise the list is emptied.
                                                          If Not String.IsNullOrWhiteSpace(_settings.PostManager.PaperFirstPage) AndAlso _settings.PostManager.PaperFirstPage.ToLower.EndsWith(".pdf") Then
                                                              cboNotePaperFirstPage.Items.Clear()
                                                              cboNotePaperFirstPage.Items.Add(New PostManagerAttachment() With {.Id = _settings.PostManager.PaperFirstPage, .Title = _settings.PostManager.PaperFirstPage})
                                                              cboNotePaperFirstPage.SelectedIndex = 0
                                                          Else
                                                              cboNotePaperFirstPage.Items.Clear()
                                                          End If
                                                      End If
                                                      ' With no post manager, or with exactly one item, a
                                                      ' left click opens the file dialog instead of the
                                                      ' drop-down. With several post manager items the
                                                      ' handler is removed and the normal drop-down works.
                                                      If Not _telvoliaService.HasPostManager OrElse cboNotePaperFirstPage.Items.Count = 1 Then
                                                          AddHandler cboNotePaperFirstPage.PreviewMouseLeftButtonDown, AddressOf cboNotePaperFirstPage_PreviewMouseLeftButtonDown
                                                      Else
                                                          RemoveHandler cboNotePaperFirstPage.PreviewMouseLeftButtonDown, AddressOf cboNotePaperFirstPage_PreviewMouseLeftButtonDown
                                                      End If
                                                  End Sub))
    End Sub

    Private Sub OptionPrint_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
    End Sub

    ''' <summary>
    ''' Blocks Saturdays and Sundays from the day after startDate to 56 days after it, matching the
    ''' picker's range end; startDate itself is never blacked out. For any start day this blocks
    ''' exactly 16 dates; starting on a Friday, the first blocked date is the next day.
    ''' </summary>
    Private Sub FillBlackOutDates(startDate As DateTime)
        Dim loop1 As Integer
        For loop1 = 1 To 56
            Dim tmpDate As DateTime = startDate.AddDays(loop1)
            If tmpDate.DayOfWeek = DayOfWeek.Saturday OrElse tmpDate.DayOfWeek = DayOfWeek.Sunday Then
                dtTimeToDeliver.BlackoutDates.Add(New CalendarDateRange(tmpDate))
            End If
        Next

    End Sub

    Private Sub cboNotePaperFirstPage_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        ' Handling the preview event keeps the drop-down from opening. The dialog itself is queued
        ' through the dispatcher rather than shown inside the mouse handler.
        e.Handled = True
        Me.Dispatcher.BeginInvoke(New VoidHandler(Sub()
                                                      Using d = New Forms.OpenFileDialog()

                                                          d.Filter = "PDF-Datei (*.pdf)|*.pdf"
                                                          If d.ShowDialog() = Forms.DialogResult.OK Then
                                                              ' Any file name not ending in .pdf clears the
                                                              ' selection instead of adding an item.
                                                              If Not d.FileName.ToLower.EndsWith(".pdf") Then
                                                                  cboNotePaperFirstPage.SelectedIndex = -1
                                                                  Return
                                                              End If
                                                              Dim ni As PostManagerAttachment
                                                              ' The chosen path becomes both Id and Title, the
                                                              ' same form HandlePostManager uses for a stored PDF.
                                                              ' The click-handler decision is made again only on
                                                              ' the next HandlePostManager run.
                                                              ni = New PostManagerAttachment With {.Title = d.FileName, .Id = d.FileName}
                                                              cboNotePaperFirstPage.Items.Add(ni)
                                                              cboNotePaperFirstPage.SelectedItem = ni
                                                          Else

                                                              ' Cancelling the dialog also leaves nothing
                                                              ' selected.
                                                              cboNotePaperFirstPage.SelectedIndex = -1
                                                          End If
                                                      End Using
                                                  End Sub))
    End Sub
End Class
