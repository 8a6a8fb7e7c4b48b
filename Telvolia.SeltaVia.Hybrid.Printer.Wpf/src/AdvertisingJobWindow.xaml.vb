' Runs a multi-page wizard that collects a mailing job (letter PDF, address CSV, two optional PDF
' attachments and note paper), checks it, asks the service for a price and then sends it. The xxx
' control holds the pages Page1 to Page5. Next handlers on Page1, Page2 and Page4 start a
' BackgroundWorker, and its completion handler moves to the next page only if the work did not
' fail. All steps share _advertisingJob, _settings and the service singleton. SetSettings must be
' called before the window loads, because Loaded reads _settings at once. A Help handler also
' prints a screen capture of the window.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports System.Drawing
Imports System.Windows.Markup
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.ComponentModel
Imports System.Windows.Input
Imports System.Globalization
Imports System.Threading
Imports System.Windows.Interop
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Threading
Imports System.Windows.Data
Imports Xceed.Wpf.Toolkit


Partial Public Class AdvertisingJobForm
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Raised from Loaded after the icon is set and before the credential check, so listeners run
    ''' even if that check then closes the window.
    ''' </summary>
    Public Event UserShown()

    ''' <summary>
    ''' Not checked for Nothing anywhere. Loaded, HandlePostManager, CalculatePrice and SendJob all
    ''' read it, so it has to be set through SetSettings first.
    ''' </summary>
    Private _settings As Settings
    Public Sub SetSettings(settings As Settings)
        _settings = settings
    End Sub

    ''' <summary>
    ''' WithEvents lets _advertisingJob_PropertyChanged receive the job's PropertyChanged. Assigning
    ''' a new job through the property moves that subscription to the new object.
    ''' </summary>
    Private WithEvents _advertisingJob As AdvertisingJob

    ''' <summary>
    ''' Raising PropertyChanged makes bindings whose paths start at AdvertisingJob, including the
    ''' ones built in _advertisingJob_PropertyChanged, re-read from the new job.
    ''' </summary>
    Public Property AdvertisingJob As AdvertisingJob
        Get
            Return _advertisingJob
        End Get
        Set(value As AdvertisingJob)
            _advertisingJob = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(AdvertisingJob)))
        End Set
    End Property

    ''' <summary>
    ''' Shared singleton used for the post manager lookup, the price calculation and sending, from
    ''' both the UI thread and the worker threads.
    ''' </summary>
    Dim _telvoliaService As TelvoliaService

    ''' <summary>
    ''' The job exists before InitializeComponent, so XAML bindings find a non-null job when they
    ''' are first evaluated. The field is set directly because nothing listens to PropertyChanged
    ''' yet.
    ''' </summary>
    Public Sub New()
        _advertisingJob = New AdvertisingJob()

        InitializeComponent()
        ' Validation.Error bubbles up to the window only from bindings with
        ' NotifyOnValidationError set. Each one feeds _errCount through OnErrorEvent.
        Me.AddHandler(Controls.Validation.ErrorEvent, New RoutedEventHandler(AddressOf OnErrorEvent))

        _telvoliaService = TelvoliaService.Instance
    End Sub

    ''' <summary>
    ''' Delegate types used only to re-invoke CheckFile and CheckCSV on the text boxes' dispatcher.
    ''' </summary>
    Private Delegate Sub dlgCheckFile()
    Private Delegate Sub dlgCheckCSV()

    ''' <summary>
    ''' Pushing the current text into the binding source runs that binding's validation, so a field
    ''' that starts empty is flagged and counted at once. When called off the UI thread, the method
    ''' calls itself again through the dispatcher and returns after that call.
    ''' </summary>
    Private Sub CheckFile()
        If txtFile.Dispatcher.CheckAccess Then
            txtFile.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtFile.Dispatcher.Invoke(New dlgCheckFile(AddressOf CheckFile))
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as CheckFile, applied to the address-file text box.
    ''' </summary>
    Private Sub CheckCSV()
        If txtCsv.Dispatcher.CheckAccess Then
            txtCsv.GetBindingExpression(TextBox.TextProperty).UpdateSource()
        Else
            txtCsv.Dispatcher.Invoke(New dlgCheckCSV(AddressOf CheckCSV))
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the icon is set, UserShown is raised, credentials are checked, the two
    ''' path fields are validated, Page1 is shown, button captions are refreshed, and the post
    ''' manager list is filled last.
    ''' </summary>
    Private Sub AdvertisingJobWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        ' Centres the window on the primary screen's work area. For example, a work area 1920 wide
        ' and a window 800 wide give Left = 960 - 400 = 560.
        Left = SystemParameters.MaximizedPrimaryScreenWidth / 2.0 - Width / 2
        Top = SystemParameters.MaximizedPrimaryScreenHeight / 2.0 - Height / 2

        Try
            ' Loads the icon from an embedded resource through a pack URI. Any failure lands in
            ' the empty Catch, and the window keeps its default icon.
            Using resourceStream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(resourceStream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)

                resourceStream.Dispose()
            End Using
        Catch ex As Exception

        End Try

        RaiseEvent UserShown()

        ' CheckFile and CheckCSV still run after a failed credential check, because Close does not
        ' end this handler.
        CheckCredentials()
        CheckFile()
        CheckCSV()

        ' NextButtonText and BackButtonText depend on CurrentPage, so both are announced right
        ' after the first page is set.
        xxx.CurrentPage = Page1

        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(BackButtonText)))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(NextButtonText)))

        ' /* Check for PostManager */
        HandlePostManager()
    End Sub

    ''' <summary>
    ''' A Nothing, empty or whitespace-only username or password counts as missing. The user gets a
    ''' critical message box and the window closes.
    ''' </summary>
    Private Sub CheckCredentials()
        If String.IsNullOrWhiteSpace(_settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(_settings.Authentication.Password) Then
            MsgBox("Sie haben noch keine Zugangsdaten eingegeben." & Environment.NewLine & "Bitte starten Sie zuerst die Konfiguration!", MsgBoxStyle.Critical, "BriefManager - Zugangsdaten")
            Close()
        End If
    End Sub

    ''' <summary>
    ''' BeginInvoke queues the work on the dispatcher, so it runs after Loaded has returned instead
    ''' of inside it.
    ''' </summary>
    Private Sub HandlePostManager()
        Me.Dispatcher.BeginInvoke(
                 Sub()
                     If _telvoliaService.HasPostManager Then


                         ' Fetches the attachments for the configured post manager group. The
                         ' combo box is then filled with exactly what the service returns.
                         Dim listPostManagerAttachement = _telvoliaService.PostManagerGetAttachments(_settings.PostManager.Group, 1)

                         ' Existing items are cleared only when the service returned something, so
                         ' an empty result keeps whatever the combo box already held.
                         If listPostManagerAttachement.Count > 0 Then
                             cboNotePaperFirstPage.Items.Clear()
                         End If

                         For Each AttachMent In listPostManagerAttachement
                             cboNotePaperFirstPage.Items.Add(AttachMent)
                         Next

                         ' Preselects the attachment whose Id equals the saved PaperFirstPage
                         ' setting. A missing match leaves the selection unchanged, and the
                         ' fallback below handles it.
                         If Not String.IsNullOrWhiteSpace(_settings.PostManager.PaperFirstPage) Then
                             If cboNotePaperFirstPage.Items.Count > 0 Then

                                 Dim selectedNotePaperFirstPage = cboNotePaperFirstPage.Items.Cast(Of Object) _
                    .Select(Of PostManagerAttachment)(Function(i) DirectCast(i, PostManagerAttachment)) _
                    .Where(Function(i) i.Id = _settings.PostManager.PaperFirstPage) _
                    .FirstOrDefault()

                                 If Not selectedNotePaperFirstPage Is Nothing Then
                                     cboNotePaperFirstPage.SelectedItem = selectedNotePaperFirstPage
                                 End If

                             End If
                         End If

                         ' If nothing is selected, the first item becomes the default. An empty
                         ' list stays at index -1.
                         If cboNotePaperFirstPage.SelectedIndex < 0 Then
                             If cboNotePaperFirstPage.Items.Count > 0 Then
                                 cboNotePaperFirstPage.SelectedIndex = 0
                             End If
                         End If

                     End If

                     ' Without a post manager, or with exactly one item, a left click on the combo
                     ' box opens the file picker in the handler below instead of the drop-down.
                     If Not _telvoliaService.HasPostManager OrElse cboNotePaperFirstPage.Items.Count = 1 Then


                         AddHandler cboNotePaperFirstPage.PreviewMouseLeftButtonDown, AddressOf cboNotePaperFirstPage_PreviewMouseLeftButtonDown
                     End If

                 End Sub
        )

    End Sub

    ''' <summary>
    ''' Setting Handled stops the combo box from opening its drop-down. The dialog is deferred with
    ''' BeginInvoke so the mouse event finishes before a modal dialog appears.
    ''' </summary>
    Private Sub cboNotePaperFirstPage_PreviewMouseLeftButtonDown(sender As Object, e As MouseButtonEventArgs)
        e.Handled = True

        Me.Dispatcher.BeginInvoke(
            Sub()
                Using ofd = New System.Windows.Forms.OpenFileDialog()
                    ofd.Filter = "PDF-Datei (*.pdf)|*.pdf"

                    If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                        ' The comparison uses ToLower, so ".PDF" is accepted. Any other name the
                        ' user types clears the selection instead of adding an item.
                        If Not ofd.FileName.ToLower.EndsWith(".pdf") Then
                            cboNotePaperFirstPage.SelectedIndex = -1
                            Exit Sub
                        End If

                        ' A local file becomes an attachment whose Title and Id are both its full
                        ' path, and it is added next to the service entries.
                        Dim newAttachement As New PostManagerAttachment() With {
                                     .Title = ofd.FileName,
                                     .Id = ofd.FileName
                                     }

                        ' /* add attachement */
                        cboNotePaperFirstPage.Items.Add(newAttachement)

                        ' /* select attachement */
                        cboNotePaperFirstPage.SelectedItem = newAttachement

                    Else
                        ' Cancelling the dialog clears the selection rather than keeping the
                        ' earlier item.
                        cboNotePaperFirstPage.SelectedIndex = -1
                    End If
                End Using

            End Sub
        )
    End Sub
#Region "Property Changed"

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#End Region

#Region "Printing"
    ''' <summary>
    ''' One PrintDocument is reused for every print. WithEvents connects its PrintPage event to
    ''' _pd_PrintPage.
    ''' </summary>
    Private WithEvents _pd As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument()

    ''' <summary>
    ''' Holds the last window capture between xxx_Help and _pd_PrintPage. It is disposed and
    ''' replaced on each capture.
    ''' </summary>
    Private _screenImage As Bitmap = Nothing
    ''' <summary>
    ''' Captures the window's screen area, then offers the capture to a printer through the Windows
    ''' Forms print dialog.
    ''' </summary>
    Private Sub xxx_Help(sender As Object, e As RoutedEventArgs) Handles xxx.Help

        ' ; NowLocal will be used to set print date
        Dim NowLocal As Date = DateTime.Now
        ' The document name carries the local time formatted as day_month_year_hour_minute_second,
        ' so repeated prints get distinct names.
        Dim strPrintDocumentName As String = String.Format("Kalkulation - {0}", NowLocal.ToString("dd_MM_yyyy_HH_mm_ss"))

        ' Capture the window from the screen.

        ' ; Create a new bitmap image.
        ' ; Create a copy of the screen contents in a bitmap form

        Dim toDevice = PresentationSource.FromVisual(Me).CompositionTarget.TransformToDevice
        ' Window sizes are in device-independent units. The composition target's scale turns them
        ' into pixels; for example, a width of 800 at 150 % scaling gives M11 = 1.5 and 1200
        ' pixels.
        Dim pxWidth As Integer = CInt(Width * toDevice.M11)
        Dim pxHeight As Integer = CInt(Height * toDevice.M22)

        Using bmp As New Bitmap(pxWidth, pxHeight)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)

                ' CopyFromScreen copies whatever is visible in that screen rectangle, including
                ' windows lying on top. Left and Top are scaled the same way as the size.
                g.CopyFromScreen(CInt(Left * toDevice.M11), CInt(Top * toDevice.M22), 0, 0, New System.Drawing.Size(pxWidth, pxHeight))
            End Using
            If _screenImage IsNot Nothing Then
                _screenImage.Dispose()
            End If
            ' Copies the bitmap so the capture outlives the disposal of bmp at the end of the
            ' Using block.
            _screenImage = New Bitmap(bmp)
        End Using


        ' Print the captured image.

        ' ; initialize printing dialogs
        ' ; We will print in landscape mode
        ' ; Setting the printing document gives us temporary access
        ' to the selected printer.

        ' ; Print the document 
        Using PrintDialog As New Windows.Forms.PrintDialog()
            _pd.DocumentName = strPrintDocumentName
            ' Landscape is set on the document before the dialog opens, so the dialog starts from
            ' that page setting.
            _pd.DefaultPageSettings.Landscape = True

            PrintDialog.Document = _pd

            ' Print runs only after OK. It then raises PrintPage on _pd, which draws _screenImage.
            If PrintDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                _pd.Print()
            End If
        End Using
    End Sub

    Private Sub _pd_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles _pd.PrintPage
        ' Draws the capture at the top-left corner of the page margins without giving a target
        ' size. HasMorePages is never set, so one page is printed.
        e.Graphics.DrawImage(_screenImage, e.MarginBounds.Left, e.MarginBounds.Top)
    End Sub
    ''' <summary>
    ''' Picks the step by the current page's name. Page1, Page2 and Page4 start background work and
    ''' leave through Exit Try without advancing, and their completion handlers advance only on
    ''' success. Page5 closes the window. Any other page, such as Page3, advances directly.
    ''' </summary>
    Private Sub xxx_Next(sender As Object, e As RoutedEventArgs) Handles xxx.Next
        Try

            If xxx.CurrentPage.Name = "Page1" Then

                ' /* Dokumente überprüfen */
                SetBusy("Dokumente werden geprüft.")

                ' /* Create a BackgroundWorker so that the UI stays responsive
                '       while the work runs on a secondary thread. */
                Dim backgroundWorker = New BackgroundWorker()

                ' /* Execute the CheckDocuments method from the DoWork event. */
                AddHandler backgroundWorker.DoWork, AddressOf CheckDocuments

                ' /* Execute some code when the CheckDocuments method has completed its work. */
                AddHandler backgroundWorker.RunWorkerCompleted, AddressOf CheckDocumentsCompleted

                ' /* Finally, start the asynchronous execution of the BackgroundWorker. */
                backgroundWorker.RunWorkerAsync()

                ' Leaving here skips the direct page advance below. CheckDocumentsCompleted moves
                ' on once the file checks pass.
                Exit Try
            End If


            If xxx.CurrentPage.Name = "Page2" Then

                ' /* Kosten abfragen */
                SetBusy("Kosten werden abgefragt.")

                ' /* Create a BackgroundWorker so that the UI stays responsive
                '       while the work runs on a secondary thread. */
                Dim backgroundWorker = New BackgroundWorker()

                ' /* Execute the CalculatePrice method from the DoWork event. */
                AddHandler backgroundWorker.DoWork, AddressOf CalculatePrice

                ' /* Execute some code when the CalculatePrice method has completed its work. */
                AddHandler backgroundWorker.RunWorkerCompleted, AddressOf CalculatePriceCompleted

                ' /* Finally, start the asynchronous execution of the BackgroundWorker. */
                backgroundWorker.RunWorkerAsync()

                ' CalculatePriceCompleted advances to the next page once a price has been
                ' obtained.
                Exit Try
            End If

            If xxx.CurrentPage.Name = "Page4" Then

                ' /* Auftrag senden... */
                SetBusy("Auftrag wird gesendet.")

                ' /* Create a BackgroundWorker so that the UI stays responsive
                '       while the work runs on a secondary thread. */
                Dim backgroundWorker = New BackgroundWorker()

                ' /* Execute the SendJob method from the DoWork event. */
                AddHandler backgroundWorker.DoWork, AddressOf SendJob

                ' /* Execute some code when the SendJob method has completed its work. */
                AddHandler backgroundWorker.RunWorkerCompleted, AddressOf SendJobCompleted

                ' /* Finally, start the asynchronous execution of the BackgroundWorker. */
                backgroundWorker.RunWorkerAsync()

                ' SendJobCompleted advances to the next page after the job has been sent without
                ' error.
                Exit Try
            End If


            If xxx.CurrentPage.Name = "Page5" Then

                ' /* Close wizard */
                Close()
            End If


            ' Reached only by pages without background work, and also after Close on Page5.
            xxx.CurrentPage = xxx.CurrentPage.NextPage

        Catch ex As Exception

        End Try
        ' Marks the routed Next event handled so it goes no further up the element tree.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Button captions are computed from CurrentPage, so every page change has to announce both
    ''' properties again.
    ''' </summary>
    Private Sub xxx_PageChanged(sender As Object, e As RoutedEventArgs) Handles xxx.PageChanged
        Try

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(BackButtonText)))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(NextButtonText)))

        Catch ex As Exception

        End Try

        e.Handled = True
    End Sub

#Region "Check Documents"
    ''' <summary>
    ''' Runs on a worker thread. Each missing file throws an exception with a German message, and
    ''' the BackgroundWorker passes it to CheckDocumentsCompleted as e.Error. The letter and the CSV
    ''' are required, while an attachment is checked only when its path is not blank.
    ''' </summary>
    Private Sub CheckDocuments(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        If Not File.Exists(AdvertisingJob.File) Then
            ' /* Message */
            Throw New Exception("Das angegebene Anschreiben existiert nicht.")
        End If

        If Not File.Exists(AdvertisingJob.CSV) Then
            ' /* Message */
            Throw New Exception("Die angegebene Adress-Datei existiert nicht.")
        End If

        If Not String.IsNullOrWhiteSpace(AdvertisingJob.Attachment1) Then
            If Not File.Exists(AdvertisingJob.Attachment1) Then
                ' /* Message */
                Throw New Exception("Die angegebene Anlage 1 existiert nicht.")
            End If
        End If

        If Not String.IsNullOrWhiteSpace(AdvertisingJob.Attachment2) Then
            If Not File.Exists(AdvertisingJob.Attachment2) Then
                ' /* Message */
                Throw New Exception("Die angegebene Anlage 2 existiert nicht.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, because the worker was started from it. An error shows its message
    ''' and stays on the page; success advances. The busy state is cleared in both cases.
    ''' </summary>
    Private Sub CheckDocumentsCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' /* Finished? */

        If e.Error IsNot Nothing Then
            ' /* Information */
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Briefdienst - Werbepost")
        Else
            xxx.CurrentPage = xxx.CurrentPage.NextPage
        End If
        RemoveBusy()
    End Sub
#End Region

#Region "Calculate Price"
    ''' <summary>
    ''' NotePaper 1 requires a first-page note paper and NotePaper 2 requires a name for the user's
    ''' own paper; a missing value throws before the service is called. Every other value goes
    ''' straight to the price calculation.
    ''' </summary>
    Private Sub CalculatePrice(ByVal sender As Object, ByVal e As DoWorkEventArgs)

        Select Case AdvertisingJob.NotePaper

            Case 1
                If String.IsNullOrWhiteSpace(AdvertisingJob.NotePaperFirstPage) Then
                    ' /* Message */
                    Throw New Exception("Sie haben kein eBriefpapier für die 1. Seite angegeben.")
                Else

                    _telvoliaService.CalculateAdvertisingPrice(_settings, _advertisingJob)
                End If
            Case 2
                If String.IsNullOrWhiteSpace(AdvertisingJob.OwnPaper) Then
                    ' /* Message */
                    Throw New Exception("Sie haben kein Name für das eigene Briefpapier angegeben.")
                Else

                    _telvoliaService.CalculateAdvertisingPrice(_settings, _advertisingJob)
                End If
                    ' /* No eBriefpapier, OwnPaper or NotePaperFirstPage */
            Case Else

                _telvoliaService.CalculateAdvertisingPrice(_settings, _advertisingJob)
        End Select

    End Sub

    ''' <summary>
    ''' Same outcome handling as CheckDocumentsCompleted. Any exception thrown by the price
    ''' calculation also arrives here as e.Error.
    ''' </summary>
    Private Sub CalculatePriceCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' /* Finished? */

        If e.Error IsNot Nothing Then
            ' /* Information */
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Briefdienst - Werbepost")
        Else
            xxx.CurrentPage = xxx.CurrentPage.NextPage
        End If
        RemoveBusy()
    End Sub
#End Region

#Region "Send Job"
    ''' <summary>
    ''' Charge is read before the send. If SendAdvertisingJob throws, the exception reaches
    ''' SendJobCompleted and the charge page is never opened.
    ''' </summary>
    Private Sub SendJob(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim bDoCharge As Boolean = _advertisingJob.Price.Charge

        _telvoliaService.SendAdvertisingJob(_settings, _advertisingJob)

        If bDoCharge Then
            Try

                ' A failure to launch the charge page is swallowed, so a job that was already sent
                ' is not reported as failed.
                Process.Start("https://portal.briefdienst.example/Banking/Charge")

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' On success the wizard moves to the page after Page4; on error it stays so the user can
    ''' retry.
    ''' </summary>
    Private Sub SendJobCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' /* Finished? */
        If e.Error IsNot Nothing Then
            ' /* Information */
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Briefdienst - Werbepost")
        Else
            xxx.CurrentPage = xxx.CurrentPage.NextPage
        End If
        RemoveBusy()
    End Sub
#End Region

    ''' <summary>
    ''' Page4 shows the send caption and Page5 shows the close caption. Before any page is set, and
    ''' on other pages, the default forward caption is used.
    ''' </summary>
    Public ReadOnly Property NextButtonText As String
        Get
            If xxx.CurrentPage Is Nothing Then
                Return "Weiter >"
            ElseIf xxx.CurrentPage.Name = "Page4" Then
                Return "Auftrag senden"
            ElseIf xxx.CurrentPage.Name = "Page5" Then
                Return "Schließen"
            Else
                Return "Weiter >"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Page1 and Page5 get their own captions. All other pages, and the state before any page is
    ''' set, use the default back caption.
    ''' </summary>
    Public ReadOnly Property BackButtonText As String
        Get
            If xxx.CurrentPage Is Nothing Then
                Return "< Zurück"
            ElseIf xxx.CurrentPage.Name = "Page1" Then
                Return "Informationen"
            ElseIf xxx.CurrentPage.Name = "Page5" Then
                Return "Neuer Auftrag"
            Else
                Return "< Zurück"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Pre-fills the dialog with the current path. A chosen name not ending in .pdf, compared
    ''' case-insensitively, clears the path, and cancelling leaves it unchanged.
    ''' </summary>
    Private Sub ButtonSelectFile(sender As Object, e As RoutedEventArgs)

        Using ofd = New System.Windows.Forms.OpenFileDialog()

            ofd.FileName = AdvertisingJob.File

            ofd.Filter = "PDF-Datei (*.pdf)|*.pdf"

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If Not ofd.FileName.ToLower.EndsWith(".pdf") Then
                    AdvertisingJob.File = String.Empty
                    Exit Sub
                End If

                AdvertisingJob.File = ofd.FileName
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Same as ButtonSelectFile, except that the check is for a .csv extension and the address file
    ''' path is set.
    ''' </summary>
    Private Sub ButtonSelectCSV(sender As Object, e As RoutedEventArgs)

        Using ofd = New System.Windows.Forms.OpenFileDialog()

            ofd.FileName = AdvertisingJob.CSV

            ofd.Filter = "CSV-Datei (*.csv)|*.csv"

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If Not ofd.FileName.ToLower.EndsWith(".csv") Then
                    AdvertisingJob.CSV = String.Empty
                    Exit Sub
                End If

                AdvertisingJob.CSV = ofd.FileName
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Same pattern as ButtonSelectFile, applied to the first optional attachment.
    ''' </summary>
    Private Sub ButtonSelectAttachment1(sender As Object, e As RoutedEventArgs)

        Using ofd = New System.Windows.Forms.OpenFileDialog()

            ofd.FileName = AdvertisingJob.Attachment1

            ofd.Filter = "PDF-Datei (*.pdf)|*.pdf"

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If Not ofd.FileName.ToLower.EndsWith(".pdf") Then
                    AdvertisingJob.Attachment1 = String.Empty
                    Exit Sub
                End If

                AdvertisingJob.Attachment1 = ofd.FileName
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Same pattern as ButtonSelectFile, applied to the second optional attachment.
    ''' </summary>
    Private Sub ButtonSelectAttachment2(sender As Object, e As RoutedEventArgs)

        Using ofd = New System.Windows.Forms.OpenFileDialog()

            ofd.FileName = AdvertisingJob.Attachment2

            ofd.Filter = "PDF-Datei (*.pdf)|*.pdf"

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If Not ofd.FileName.ToLower.EndsWith(".pdf") Then
                    AdvertisingJob.Attachment2 = String.Empty
                    Exit Sub
                End If

                AdvertisingJob.Attachment2 = ofd.FileName
            End If
        End Using

    End Sub

    ''' <summary>
    ''' When ShowUSt changes, the six price text blocks are re-bound either to the VAT-inclusive
    ''' properties or to the plain ones. The values are formatted as de-DE currency, so 12.5 shows
    ''' as "12,50 €" whatever the system culture is.
    ''' </summary>
    Private Sub _advertisingJob_PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles _advertisingJob.PropertyChanged
        If e.PropertyName = NameOf(AdvertisingJob.ShowUSt) Then
            If AdvertisingJob.ShowUSt Then

                ' Building the path from NameOf pieces gives
                ' "AdvertisingJob.Price.ChargePortoNationalVAT", so renaming a property breaks the
                ' build instead of silently breaking the binding.
                Dim chargePortoNationalBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargePortoNationalVAT)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextPortoNational.SetBinding(TextBlock.TextProperty, chargePortoNationalBinding)

                Dim chargePortoInternationalBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargePortoInternationalVAT)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextPortoInternational.SetBinding(TextBlock.TextProperty, chargePortoInternationalBinding)

                Dim chargeProductionBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeProductionVAT)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextProduction.SetBinding(TextBlock.TextProperty, chargeProductionBinding)

                Dim chargeTailoringBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeTailoringVAT)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextTailoring.SetBinding(TextBlock.TextProperty, chargeTailoringBinding)

                Dim chargeProcessingFeeBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeProcessingFeeVAT)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextProcessingFee.SetBinding(TextBlock.TextProperty, chargeProcessingFeeBinding)

                Dim chargeFullBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeFullVAT)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextFull.SetBinding(TextBlock.TextProperty, chargeFullBinding)

            Else
                ' The branch without VAT uses the same formatting, bound to the plain charge
                ' properties.
                Dim chargePortoNationalBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargePortoNational)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextPortoNational.SetBinding(TextBlock.TextProperty, chargePortoNationalBinding)

                Dim chargePortoInternationalBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargePortoInternational)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextPortoInternational.SetBinding(TextBlock.TextProperty, chargePortoInternationalBinding)

                Dim chargeProductionBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeProduction)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextProduction.SetBinding(TextBlock.TextProperty, chargeProductionBinding)

                Dim chargeTailoringBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeTailoring)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextTailoring.SetBinding(TextBlock.TextProperty, chargeTailoringBinding)

                Dim chargeProcessingFeeBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeProcessingFee)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextProcessingFee.SetBinding(TextBlock.TextProperty, chargeProcessingFeeBinding)

                Dim chargeFullBinding As New Binding(NameOf(AdvertisingJob) & "." & NameOf(AdvertisingJob.Price) & "." & NameOf(AdvertisingJob.Price.ChargeFull)) With {.StringFormat = "{0:C}", .Mode = BindingMode.OneWay, .ConverterCulture = CultureInfo.GetCultureInfo("de-DE")}
                TextFull.SetBinding(TextBlock.TextProperty, chargeFullBinding)

            End If

        End If
    End Sub

#Region "Validation Errors"

    ''' <summary>
    ''' Counts the validation errors currently active under this window.
    ''' </summary>
    Private _errCount As Integer = 0 'counter for tracking errors
    Private Sub OnErrorEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If e IsNot Nothing Then
            ' Added increments and Removed decrements the count. For example, two invalid fields
            ' give 2, and fixing one leaves 1, so IsInError stays true.
            Select Case CType(e, ValidationErrorEventArgs).Action
                Case ValidationErrorEventAction.Added

                    _errCount += 1
                Case ValidationErrorEventAction.Removed

                    _errCount -= 1
            End Select
            ' Raised for every error change, so anything bound to IsInError re-evaluates.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(IsInError)))
        End If
    End Sub

    Public ReadOnly Property IsInError() As Boolean
        Get
            Return _errCount > 0
        End Get
    End Property

#End Region

    Private _isBusy As Boolean = False
    ''' <summary>
    ''' Set to true by SetBusy and to false by RemoveBusy around each background step.
    ''' PropertyChanged is raised with a literal name.
    ''' </summary>
    Public Property IsBusy() As Boolean
        Get
            Return _isBusy
        End Get
        Set(ByVal value As Boolean)
            _isBusy = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusy"))
        End Set
    End Property

    Private _isBusyContent As String = "Bitte warten ..."
    Public Property IsBusyContent() As String
        Get
            Return _isBusyContent
        End Get
        Set(ByVal value As String)
            _isBusyContent = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusyContent"))
        End Set
    End Property

    ''' <summary>
    ''' Puts a fixed German prefix line above the step's text, for example the prefix followed by
    ''' "Dokumente werden geprüft." on a new line.
    ''' </summary>
    Private Sub SetBusy(text As String)
        IsBusyContent = "Bitte haben Sie einen Augenblick Geduld." & Environment.NewLine & text
        IsBusy = True
    End Sub
    Private Sub RemoveBusy()
        IsBusy = False
    End Sub

    ''' <summary>
    ''' Opens the website through explorer.exe. Launch errors are swallowed.
    ''' </summary>
    Private Sub Hyperlink_Click_1(sender As Object, e As RoutedEventArgs)

        Try
            Process.Start("explorer.exe", "www.briefdienst.example")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the default mail client through a mailto argument passed to explorer.exe.
    ''' </summary>
    Private Sub Hyperlink_Click_2(sender As Object, e As RoutedEventArgs)
        Process.Start("explorer.exe", "mailto:info@briefdienst.example")
    End Sub
#End Region
End Class
