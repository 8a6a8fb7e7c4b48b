' Shows one PDF file for printing or sending, with a settings control on the left and an optional
' preview column, and runs sending, price calculation, address preview, collecting and PDF
' optimisation for it. The caller passes in the shared Settings object with SetSettings and the
' file with SetFile; the window, PrintDialogControl1 and the preview control all read and change
' that same Settings object. Long service calls run on BackgroundWorker instances: DoWork calls
' the service, and RunWorkerCompleted clears the busy state, shows the outcome and may close the
' window. IsBusy drives a bound overlay, and most command CanExecute handlers return false while
' it is set. _file is the file that gets sent and may be an optimised copy, while _original_file
' keeps the path given to SetFile.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Windows
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Common.Wcr
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Size = System.Drawing.Size

''' <summary>
''' Implements INotifyPropertyChanged so that XAML bindings to CancelButtonVisibility, IsBusy and
''' IsBusyContent update when those properties change.
''' </summary>
Public Class PrintDialog
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Win32 MoveWindow, exposed as a shared method; it takes a window handle, a position, a size
    ''' and a repaint flag.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="MoveWindow")>
    Public Shared Function MoveWindow(hWnd As IntPtr, x As Integer, y As Integer, nWidth As Integer, nHeight As Integer, bRepaint As Boolean) As Boolean
    End Function

    ''' <summary>
    ''' A single logger shared by all instances; the optimisation and title-update threads also
    ''' write to it.
    ''' </summary>
    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(PrintDialog))
    Public Event PropertyChanged(ByVal obj As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raised from Loaded after the window has been sized and centred, and before the credential
    ''' check runs.
    ''' </summary>
    Public Event UserShown()

    ''' <summary>
    ''' Declared WithEvents so that _settings_PropertyChanged follows whichever Settings object is
    ''' assigned; each assignment in SetSettings moves the handler to the new object.
    ''' </summary>
    Private WithEvents _settings As Settings = Nothing
    Private _telvoliaService As TelvoliaService
    ''' <summary>
    ''' Starts as True, so the window opens busy with commands disabled until PrintDialogControl1
    ''' raises InitializingComplete or IsBusy(False).
    ''' </summary>
    Private _isWorking As Boolean = True
    Private _isBusyContent As String = "Bitte warten..."

    Private _file As String = String.Empty
    Private _original_file As String = String.Empty
    ''' <summary>
    ''' Collapsed except while an optimisation worker is running; the DoWork and RunWorkerCompleted
    ''' handlers in OptimizeFile toggle it.
    ''' </summary>
    Private _CancelButtonVisibility As Windows.Visibility = Visibility.Collapsed
    Private _optimizeWorker As BackgroundWorker = Nothing
    ''' <summary>
    ''' Set by the cancel button and read by HandleMergeProgress and the optimisation DoWork;
    ''' OptimizeFile resets it at the start of each run.
    ''' </summary>
    Private _cancelOptimize As Boolean = False

    ' VisibilityProperty
    Public Property CancelButtonVisibility As Windows.Visibility
        Get
            Return _CancelButtonVisibility
        End Get
        Set(value As Windows.Visibility)
            ' The event is raised only on an actual change, so setting the same value again does
            ' not cause a binding refresh.
            If _CancelButtonVisibility <> value Then
                _CancelButtonVisibility = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CancelButtonVisibility"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The CanExecute handlers for cancel, send, price and preview read this value, so setting it
    ''' to True disables those commands.
    ''' </summary>
    Public Property IsBusy As Boolean
        Get
            Return _isWorking
        End Get
        Set(value As Boolean)
            If value <> _isWorking Then
                _isWorking = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusy"))
            End If
        End Set
    End Property

    Public Property IsBusyContent As String
        Get
            Return _isBusyContent
        End Get
        Set(value As String)
            If value <> _isBusyContent Then
                _isBusyContent = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusyContent"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every dialog works through the single shared service instance rather than creating its own.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _telvoliaService = TelvoliaService.Instance
    End Sub

    ''' <summary>
    ''' Logs the exception as fatal and shows its message. Setting Handled stops the dispatcher from
    ''' rethrowing it, and the window then closes.
    ''' </summary>
    Private Sub HandleUnhandledException(sender As Object, e As System.Windows.Threading.DispatcherUnhandledExceptionEventArgs)
        _logger.Fatal("Exception in PrintDialog", e.Exception)
        MsgBox("Die Anwendung wird beendet, da ein Fehler aufgetreten ist:" & vbNewLine & e.Exception.Message)
        e.Handled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets both _file and _original_file, so any optimised path held from an earlier run is
    ''' discarded. The preview receives Me._settings, so SetSettings has to run first or the preview
    ''' gets Nothing.
    ''' </summary>
    Public Sub SetFile(file As String)
        Me._file = file
        Me._original_file = file
        PrintDialogControl1.SetFile(file)
        Me.SfPdfPreviewControl1.SetFile(file, Me._settings)
    End Sub

    ''' <summary>
    ''' The window and PrintDialogControl1 hold the same object, so changes made in the control are
    ''' seen here, for example in SendJob.
    ''' </summary>
    Public Sub SetSettings(ByRef settings As Settings)
        Me._settings = settings
        PrintDialogControl1.SetSettings(settings)
    End Sub

#Region "Event Handlers"

    ''' <summary>
    ''' Sizes and centres the window, then raises UserShown, checks credentials and subscribes to
    ''' attachment changes. This reads _settings.ShowPreview, so SetSettings must have been called
    ''' before the window loads.
    ''' </summary>
    Private Sub PrintDialog_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' A failure to load the icon is swallowed and the window keeps its default icon.
        Try
            Using iconStream As System.IO.Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = System.Windows.Media.Imaging.BitmapFrame.Create(iconStream, Windows.Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, Windows.Media.Imaging.BitmapCacheOption.OnLoad)
                iconStream.Dispose()
            End Using
        Catch ex As Exception

        End Try

        ' The XAML width is converted to Integer before the preview column is added to it.
        Dim width As Integer = Me.Width
        Me.ResizeMode = Windows.ResizeMode.CanMinimize

        ' Top is computed from ActualHeight on the primary screen's work area.
        Me.Height = 600
        Me.Top = System.Windows.SystemParameters.MaximizedPrimaryScreenHeight / 2 - Me.ActualHeight / 2
        Me.MinHeight = Me.Height
        ' The preview column is a fixed 400 units wide. For a base width of 700 the target is
        ' 1100; if MaxWindowTrackSize.Width is only 1024, the preview is turned off and the width
        ' goes back to 700.
        Dim previewWidth As Double = 400
        If Me._settings.ShowPreview Then
            Dim maxSize = System.Windows.Forms.SystemInformation.MaxWindowTrackSize
            width = width + previewWidth
            If maxSize.Width >= width Then
                Me.gridDialog.ColumnDefinitions(1).Width = New GridLength(previewWidth)
            Else
                ' This writes to the shared Settings object, so other code reading ShowPreview
                ' afterwards also sees the preview as off.
                Me._settings.ShowPreview = False
                width = width - previewWidth
            End If
        End If
        Me.Width = width
        ' Together with ResizeMode CanMinimize, a MinWidth equal to Width fixes the window's size.
        Me.MinWidth = Me.Width
        Me.Left = System.Windows.SystemParameters.MaximizedPrimaryScreenWidth / 2 - Me.ActualWidth / 2
        RaiseEvent UserShown()
        CheckCredentials()
        ' The attachment control changes the document, so the preview is rebuilt whenever the
        ' attachments collection changes.
        AddHandler PrintDialogControl1.AddAttachmentPrintControl1.AttachmentsCollectionChanged, AddressOf Me.AttachmentsChanged
    End Sub

    Private Sub AttachmentsChanged()
        Me.SfPdfPreviewControl1.Update()
    End Sub

    ''' <summary>
    ''' Cancelling is blocked while the window is busy, so a send or price calculation cannot be
    ''' interrupted from this command.
    ''' </summary>
    Private Sub CommandCancel_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Me.IsBusy = False
        e.Handled = True
    End Sub

    Private Sub CommandCancel_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim result = MsgBox("Möchten Sie den Vorgang wirklich abbrechen?", vbQuestion Or vbYesNo, "BriefManager - Druck-Dialog")
        ' Any answer other than No counts as confirmation.
        If result <> MsgBoxResult.No Then
            Try
                ' With DeleteSource set, the file passed to SetFile is deleted, not an optimised
                ' copy. A failed delete is only logged and the window still closes.
                If Me._settings.DeleteSource Then
                    IO.File.Delete(Me._original_file)
                End If
            Catch ex As Exception
                _logger.Error("Exception while deleting source file on cancel", ex)
            End Try

            Me.Close()
        End If
    End Sub

    Private Sub CommandWcr_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Enabled only when settings exist and already hold a WCR result to show.
        e.CanExecute = Me._settings IsNot Nothing AndAlso Me._settings.WcrResult IsNot Nothing
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens a modal window for the WCR result, owned by and centred on this dialog.
    ''' </summary>
    Private Sub CommandWcr_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim win As New ShowWcr
        win.Init(Me._settings)
        win.Owner = Me
        win.WindowStartupLocation = WindowStartupLocation.CenterOwner
        win.ShowDialog()
        win.Close()
        e.Handled = True
    End Sub

    Private Sub CommandSend_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = PrintDialogControl1.IsSendTab AndAlso Me.IsBusy = False
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs a fixed sequence of checks on the UI thread (signature, then fax and e-mail for the
    ''' trunk channel, then e-mail and fax for e-brief or signed transport), each of which may
    ''' prompt the user. Any abort clears busy and returns before a worker is started; otherwise the
    ''' send runs in the background.
    ''' </summary>
    Private Sub CommandSend_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        SetBusy("Auftrag wird erstellt.")

        'Check for Signature
        If Me._settings.Signature.Active AndAlso String.IsNullOrWhiteSpace(Me._settings.Signature.SignatureImage) Then
            ' The signature window is only shown when signatures are active and no signature image
            ' is stored yet.
            SetBusy("Unterschrift wird abgefragt.")

            Dim win As New GetSignatureWindow()
            win.Owner = Me
            win.WindowStartupLocation = WindowStartupLocation.CenterOwner
            win.Init(Me._settings, Me._file)
            Dim result = win.ShowDialog()

            If result = Not (True) Then
                MsgBox("Für den Versand dieses Dokumentes ist eine Unterschrift notwendig.", vbInformation, "BriefManager - Senden")
                DisableBusy()
                Return
            End If
        End If

        'Check Fax/Email
        If PrintDialogControl1.Channel() = PrintModeEnum.TRUNK_CHANNEL Then
            ' The address book opens only when fax transport is active and no recipient is set; a
            ' recipient that is already filled in is used as it is.
            If Me._settings.FaxTransport.Active AndAlso String.IsNullOrWhiteSpace(Me._settings.FaxTransport.Recipient) Then
                SetBusy("Fax-Nummer wird abgefragt.")
                Dim addressBook = New AddressBookWindow()
                addressBook.Owner = Me
                Dim result = addressBook.ShowDialog()
                ' A dialog result of False or Nothing both count as the user cancelling.
                If Not result = True Then
                    MsgBox("Keine Fax-Nummer angegeben!", MsgBoxStyle.Critical, "BriefManager - Vorab per Fax")
                    DisableBusy()
                    addressBook.Close()
                    Return
                ElseIf String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.FaxCountry) OrElse String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.FaxCode) OrElse String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.Fax) Then
                    MsgBox("Keine gültige Fax-Nummer angegeben!", MsgBoxStyle.Critical, "BriefManager - Vorab per Fax")
                    DisableBusy()
                    addressBook.Close()
                    Return
                End If

                ' Country, area code and number are joined with no separators and passed to
                ' FixFaxNumber. The result is stored on the shared settings, so a later send in
                ' the same session does not prompt again.
                Me._settings.FaxTransport.Recipient = Tools.FixFaxNumber(addressBook.AdressBookEntry.FaxCountry & addressBook.AdressBookEntry.FaxCode & addressBook.AdressBookEntry.Fax)
                addressBook.Close()
            End If

            If Me._settings.EmailRecipient.Active AndAlso String.IsNullOrWhiteSpace(Me._settings.EmailRecipient.Recipient) Then
                SetBusy("E-Mail-Adresse wird abgefragt.")
                Dim addressBook = New AddressBookWindow()
                addressBook.Owner = Me
                Dim result = addressBook.ShowDialog()
                If Not result = True Then
                    MsgBox("Keine E-Mail-Adresse angegeben!", MsgBoxStyle.Critical, "BriefManager - Vorab per E-Mail")
                    DisableBusy()
                    addressBook.Close()
                    Return
                ElseIf String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.Email) Then
                    MsgBox("Keine gültige E-Mail-Adresse angegeben!", MsgBoxStyle.Critical, "BriefManager - Vorab per E-Mail")
                    DisableBusy()
                    addressBook.Close()
                    Return
                End If
                Me._settings.EmailRecipient.Recipient = addressBook.AdressBookEntry.Email
                addressBook.Close()
            End If
        End If

        ' EBrief / Signed Transport
        If (PrintDialogControl1.Channel() And (PrintModeEnum.SIGNED_TRANSPORT + PrintModeEnum.EBRIEF)) <> 0 Then
            ' An e-mail recipient is required for these channels even when EmailRecipient.Active
            ' is false.
            If String.IsNullOrWhiteSpace(Me._settings.EmailRecipient.Recipient) Then
                SetBusy("Onlinebrief E-Mail-Adresse wird abgefragt.")
                Dim addressBook = New AddressBookWindow()
                addressBook.Owner = Me
                Dim result = addressBook.ShowDialog()
                If Not result = True Then
                    MsgBox("Keine E-Mail-Adresse angegeben!", MsgBoxStyle.Critical, "BriefManager - Onlinebrief E-Mail-Empfänger")
                    DisableBusy()
                    addressBook.Close()
                    Return
                ElseIf String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.Email) Then
                    MsgBox("Keine gültige E-Mail-Adresse angegeben!", MsgBoxStyle.Critical, "BriefManager - Onlinebrief  E-Mail-Empfänger")
                    DisableBusy()
                    addressBook.Close()
                    Return
                End If
                Me._settings.EmailRecipient.Recipient = addressBook.AdressBookEntry.Email
                addressBook.Close()
            End If
            ' A fax number is needed only when the signed-transport mode has the FToAny bit set.
            If (Me._settings.SignTransport.Transport And SignedTransportModeEnum.FToAny) <> 0 Then
                If String.IsNullOrWhiteSpace(Me._settings.FaxTransport.Recipient) Then
                    SetBusy("Onlinebrief Fax-Nummer wird abgefragt.")
                    Dim addressBook = New AddressBookWindow()
                    addressBook.Owner = Me
                    Dim result = addressBook.ShowDialog()
                    If Not result = True Then
                        MsgBox("Keine Fax-Nummer angegeben!", MsgBoxStyle.Critical, "BriefManager - Onlinebrief Fax")
                        DisableBusy()
                        addressBook.Close()
                        Return
                    ElseIf String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.FaxCountry) OrElse String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.FaxCode) OrElse String.IsNullOrWhiteSpace(addressBook.AdressBookEntry.Fax) Then
                        MsgBox("Keine gültige Fax-Nummer angegeben!", MsgBoxStyle.Critical, "BriefManager - Onlinebrief Fax")
                        DisableBusy()
                        addressBook.Close()
                        Return
                    End If

                    Me._settings.FaxTransport.Recipient = Tools.FixFaxNumber(addressBook.AdressBookEntry.FaxCountry & addressBook.AdressBookEntry.FaxCode & addressBook.AdressBookEntry.Fax)
                    addressBook.Close()
                End If
            End If
        End If

        ' All prompts have finished at this point; SendJob runs the actual send on a worker
        ' thread, and SendJobCompleted handles the result.
        SetBusy("Auftrag wird gesendet.")
        Dim bw = New BackgroundWorker()
        AddHandler bw.DoWork, AddressOf SendJob
        AddHandler bw.RunWorkerCompleted, AddressOf SendJobCompleted
        bw.RunWorkerAsync()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Saves the settings, reads the channel and passes the service result on through e.Result. For
    ''' the copy-printer channel it marks CopyPrinter as active before sending.
    ''' </summary>
    Private Sub SendJob(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        SettingsService.SavePartial(Me._settings)
        Dim modus As PrintModeEnum = PrintDialogControl1.Channel
        If modus = PrintModeEnum.COPY_PRINTER Then
            Me._settings.CopyPrinter.Active = True
        End If
        ' This sends _file, which is the optimised copy when optimisation finished successfully,
        ' and otherwise the original.
        e.Result = Me._telvoliaService.SendJob(Me._settings, Me._file, modus)
    End Sub

    ''' <summary>
    ''' Outcomes are checked in order: a worker exception, then a Nothing result, then a failed
    ''' result (showing RetryDescription if present, otherwise ErrorDescription). The window closes
    ''' only on success.
    ''' </summary>
    Private Sub SendJobCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        DisableBusy()
        If e.Error IsNot Nothing Then
            Dim title = "BriefManager - Auftrag senden"
            MsgBox(e.Error.Message, vbCritical, title)
            Return
        End If
        Dim result = DirectCast(e.Result, Telvolia.SeltaVia.Hybrid.Printer.Core.Model.SendJobResult)
        If result Is Nothing Then
            Dim title = "BriefManager - Auftrag senden"
            MsgBox("Der Auftrag konnte nicht verarbeitet werden. Bitte prüfen Sie die Log-Datei für weitere Informationen", vbCritical, title)
            Return
        End If
        If Not result.Success Then
            Dim title = "BriefManager - Auftrag senden"
            If Not String.IsNullOrWhiteSpace(result.RetryDescription) Then
                MsgBox(result.RetryDescription, vbCritical, title)
            Else
                MsgBox(result.ErrorDescription, vbCritical, title)
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub CommandCalculatePrice_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = PrintDialogControl1.IsCalculatePriceTab AndAlso Me.IsBusy = False
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs the price calculation in the background; CalculatePriceCompletedThreaded shows the
    ''' result.
    ''' </summary>
    Private Sub CommandCalculatePrice_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim bw = New BackgroundWorker()
        AddHandler bw.DoWork, AddressOf CalculatePriceThreaded
        AddHandler bw.RunWorkerCompleted, AddressOf CalculatePriceCompletedThreaded
        bw.RunWorkerAsync()
    End Sub

    Private Sub CalculatePriceThreaded(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        SetBusy("Die Auftrags-Kosten werden berechnet.")
        e.Result = Me._telvoliaService.CalculatePrice(Me._settings, Me._file, PrintDialogControl1.Channel)
    End Sub

    ''' <summary>
    ''' The two branches differ only in the heading text. The pattern "#,##0.00" gives two decimals
    ''' with the current culture's separators, so a PriceVAT of 1234.5 shows as 1,234.50 under an
    ''' English culture or 1.234,50 under a German one.
    ''' </summary>
    Private Sub CalculatePriceCompletedThreaded(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        DisableBusy()
        If e.Error IsNot Nothing Then
            MsgBox("Es ist ein Fehler beim Berechnen der Kosten aufgetreten:" & Environment.NewLine & e.Error.Message, vbCritical, "BriefManager - Kosten berechnen")
        Else
            If Me._settings.Testmode Then
                Dim text = String.Format("Die Kosten für diesen Auftrag im Testmodus betragen:" & vbNewLine & "{0:#,##0.00} € (Netto: {1:#,##0.00} €).", e.Result.PriceVAT, e.Result.Price)
                ' The AND result equals Print only when every bit of Print is set in the channel
                ' value; in that case a postage note is added.
                If (PrintDialogControl1.Channel() And PrintModeEnum.Print) = PrintModeEnum.Print Then
                    text = text & vbNewLine & "Preis inkl. Porto."
                End If
                MsgBox(text, vbInformation, "BriefManager - Kosten berechnen")
            Else
                Dim text = String.Format("Die Kosten für diesen Auftrag betragen:" & vbNewLine & "{0:#,##0.00} € (Netto: {1:#,##0.00} €).", e.Result.PriceVAT, e.Result.Price)
                If (PrintDialogControl1.Channel() And PrintModeEnum.Print) = PrintModeEnum.Print Then
                    text = text & vbNewLine & "Preis inkl. Porto."
                End If
                MsgBox(text, vbInformation, "BriefManager - Kosten berechnen")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Asks the service for an address preview of the current file; the result goes to
    ''' ShowPreviewCompletedThreaded through e.Result.
    ''' </summary>
    Private Sub ShowPreviewThreaded(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        SetBusy("Die Adress-Vorschau wird erstellt.")
        e.Result = Me._telvoliaService.GetAddressPreview(Me._settings, Me._file)
    End Sub

    ''' <summary>
    ''' On success the preview image is shown in a modal window owned by this dialog; on error only
    ''' the message is shown.
    ''' </summary>
    Private Sub ShowPreviewCompletedThreaded(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, vbCritical, "BriefManager - Adress-Vorschau")
            DisableBusy()
        Else
            DisableBusy()
            Dim win As New AddressPreview
            win.SetImage(e.Result)
            win.Owner = Me
            win.ShowDialog()
            win.Close()
        End If
    End Sub

    Private Sub CommandPreview_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = PrintDialogControl1.IsPreviewTab AndAlso Me.IsBusy = False
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Uses the same BackgroundWorker pattern as the price calculation, wired to the
    ''' address-preview handlers.
    ''' </summary>
    Private Sub CommandPreview_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim bw = New BackgroundWorker()
        AddHandler bw.DoWork, AddressOf ShowPreviewThreaded
        AddHandler bw.RunWorkerCompleted, AddressOf ShowPreviewCompletedThreaded
        bw.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' With a blank username or password, the user is asked whether to open the credential entry
    ''' and the title is left unchanged. Otherwise the title is updated with the user and, if
    ''' enabled, the balance.
    ''' </summary>
    Private Sub CheckCredentials()
        If String.IsNullOrWhiteSpace(Me._settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(Me._settings.Authentication.Password) Then
            Dim result = MsgBox("Sie haben noch keine Zugangsdaten eingegeben." & vbNewLine & "Möchten Sie jetzt die Zugangsdaten eingeben?", vbQuestion + vbYesNo, "BriefManager - Zugangsdaten")
            If result = MsgBoxResult.Yes Then
                PrintDialogControl1.ShowCredentials()
            End If
        Else
            UpdateTitleForUser()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Every busy message is shown below the same standard first line.
    ''' </summary>
    Private Sub SetBusy(message As String)
        Me.IsBusyContent = "Bitte haben Sie einen Augenblick Geduld." & vbNewLine & message
        Me.IsBusy = True
    End Sub

    Private Sub DisableBusy()
        Me.IsBusy = False
    End Sub

    ''' <summary>
    ''' The control can ask the whole window to close, for example after it has finished its own
    ''' work.
    ''' </summary>
    Private Sub PrintDialogControl1_Close() Handles PrintDialogControl1.Close
        Me.Close()
    End Sub

    Private Sub PrintDialogControl1_Initializing() Handles PrintDialogControl1.Initializing
        SetBusy("Einstellungen werden visualisiert.")
    End Sub

    ''' <summary>
    ''' Once the control has loaded the settings, the busy state is cleared and, if optimisation is
    ''' on, it starts at once and refreshes the preview.
    ''' </summary>
    Private Sub PrintDialogControl1_InitializingComplete(elapsed As TimeSpan) Handles PrintDialogControl1.InitializingComplete
        DisableBusy()

        If Me._settings.IsOptimizeEnabled Then
            OptimizeFile(True)
        End If
    End Sub

    Private Sub PrintDialogControl1_IsBusy(busy As Boolean, message As String) Handles PrintDialogControl1.IsBusy
        If busy Then
            SetBusy(message)
        Else
            DisableBusy()
        End If
    End Sub

    ''' <summary>
    ''' A new preview file can change the page count and the price, and the command states depend on
    ''' it, so CommandManager is asked to re-evaluate every CanExecute.
    ''' </summary>
    Private Sub PdfPreviewControl1_FileChanged() Handles SfPdfPreviewControl1.FileChanged
        PrintDialogControl1.ShowPriceControl1.UpdatePrice()
        Me.PrintDialogControl1.HandlerFilePages()
        CommandManager.InvalidateRequerySuggested()
    End Sub

    ''' <summary>
    ''' Runs on a new thread because GetContingent may call the service. Title changes are sent back
    ''' through Dispatcher.BeginInvoke, since Title belongs to the UI thread. The "c" format shows
    ''' the balance in the current culture's currency format, and any exception replaces the title
    ''' with a request to check the credentials.
    ''' </summary>
    Private Sub UpdateTitleForUser()
        Dim thread = New System.Threading.Thread(Sub()
                                              Try
                                                  If Me._settings.FunctionVisibility.ContingentPrice = False Then
                                                      Me.Dispatcher.BeginInvoke(Sub()
                                                                                    Me.Title = "BriefManager - Druck-Dialog | " & Me._settings.Authentication.Username
                                                                                End Sub)
                                                  Else
                                                      Dim contingent As HybridContingent = Me._telvoliaService.GetContingent(Me._settings)
                                                      Me.Dispatcher.BeginInvoke(Sub()
                                                                                    Me.Title = "BriefManager - Druck-Dialog | " & Me._settings.Authentication.Username & " | Guthaben: " & Format(contingent.Contingent, "c")
                                                                                End Sub)
                                                  End If
                                              Catch ex As Exception
                                                  PrintDialog._logger.Error("Exception", ex)
                                                  Me.Dispatcher.BeginInvoke(Sub()
                                                                                Me.Title = "BriefManager - Druck-Dialog | " & "Bitte prüfen Sie Ihre Zugangsdaten"
                                                                            End Sub)
                                              End Try
                                          End Sub)
        ' A thread created this way is a foreground thread and can keep the process running until
        ' it finishes.
        thread.Start()
    End Sub

    ''' <summary>
    ''' Changed settings may mean new credentials, so the title and balance are fetched again.
    ''' </summary>
    Private Sub PrintDialogControl1_SettingsChanged() Handles PrintDialogControl1.SettingsChanged
        UpdateTitleForUser()
    End Sub

    Private Sub PrintDialogControl1_EmailInitComplete() Handles PrintDialogControl1.EmailInitComplete
    End Sub

    ''' <summary>
    ''' Whether collecting is possible is decided entirely by PrintDialogControl1, with no check of
    ''' IsBusy.
    ''' </summary>
    Private Sub CommandCollect_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Me.PrintDialogControl1.CanCollect()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' If the collecting window returns True, this dialog closes as well; the collecting window is
    ''' closed in both cases.
    ''' </summary>
    Private Sub CommandCollect_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim win As New PrintDialogCollectingWindow
        win.Init(Me._settings, Me._file)
        win.Owner = Me
        win.WindowStartupLocation = WindowStartupLocation.CenterOwner
        Dim result = win.ShowDialog()
        If result Then
            Me.Close()
        End If
        win.Close()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Turning optimisation on starts a new run that also refreshes the preview. Turning it off
    ''' restores _file to the original and reloads the preview. The change is ignored while no file
    ''' is set.
    ''' </summary>
    Private Sub _settings_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _settings.PropertyChanged
        If e.PropertyName = "IsOptimizeEnabled" AndAlso String.IsNullOrWhiteSpace(_file) = False Then
            If Me._settings.IsOptimizeEnabled Then
                OptimizeFile(True)
            Else
                Me._file = Me._original_file
                Me.SfPdfPreviewControl1.SetFile(Me._file, Me._settings)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles PdfService's per-page progress event; it does nothing when no optimisation worker
    ''' exists. For page 3 of 10 the overlay shows "Seite 3 / 10". Setting the ByRef cancel tells
    ''' PdfService to stop, and CancelAsync marks the worker so DoWork reports a cancellation.
    ''' </summary>
    Private Sub HandleMergeProgress(pages As Integer, page As Integer, ByRef cancel As Boolean)
        If Me._optimizeWorker Is Nothing Then
            Return
        End If
        SetBusy($"Optimiere PDF-Dokument.{Environment.NewLine}Seite {page} / {pages}.")
        cancel = Me._cancelOptimize
        If cancel Then
            Me._optimizeWorker.CancelAsync()
        End If
    End Sub


    ''' <summary>
    ''' Always optimises _original_file, so repeated runs never work on an already optimised
    ''' file. Each call replaces _optimizeWorker with a new worker.
    ''' </summary>
    Private Sub OptimizeFile(Optional update_preview As Boolean = False)
        ' Resetting the flag stops an earlier cancel click from aborting this new run.
        Me._cancelOptimize = False
        Me._optimizeWorker = New BackgroundWorker()
        ' CancelAsync, which HandleMergeProgress calls, throws InvalidOperationException on a
        ' worker without cancellation support.
        Me._optimizeWorker.WorkerSupportsCancellation = True
        AddHandler Me._optimizeWorker.DoWork, Sub(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
                                             SetBusy("Optimiere PDF-Dokument")
                                             Dim bw As BackgroundWorker = DirectCast(sender, BackgroundWorker)
                                             ' MergeProgress is a shared event. It is removed on
                                             ' every path, including exceptions,
                                             ' so handlers do not pile up across runs.
                                             AddHandler PdfService.MergeProgress, AddressOf HandleMergeProgress
                                             Try
                                                 ' The cancel button is visible only while
                                                 ' OptimizePdf is running.
                                                 Me.CancelButtonVisibility = Visibility.Visible
                                                 Dim result = PdfService.OptimizePdf(Me._original_file)
                                                 e.Result = result
                                                 ' A user cancel takes priority over checking the
                                                 ' result. Without a cancel, an empty result becomes
                                                 ' an exception, which RunWorkerCompleted receives
                                                 ' through e.Error.
                                                 If Me._cancelOptimize Then
                                                     e.Cancel = True
                                                     Me._cancelOptimize = False
                                                 ElseIf String.IsNullOrWhiteSpace(result) Then
                                                     Throw New Exception("no result from merge smart")
                                                 End If
                                                 ' A second check catches a CancelAsync issued by
                                                 ' HandleMergeProgress even when _cancelOptimize has
                                                 ' already been cleared above.
                                                 If bw.CancellationPending Then
                                                     e.Cancel = True
                                                     Me._cancelOptimize = False
                                                 End If
                                             Finally
                                                 RemoveHandler PdfService.MergeProgress, AddressOf HandleMergeProgress
                                             End Try
                                         End Sub
        ' Runs on the UI thread, because the worker was started from it. The cancel button is
        ' hidden and CanExecute is re-evaluated on every outcome.
        AddHandler Me._optimizeWorker.RunWorkerCompleted, Sub(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
                                                         Me.CancelButtonVisibility = Visibility.Collapsed
                                                         CommandManager.InvalidateRequerySuggested()
                                                         If e.Cancelled Then
                                                             Me.DisableBusy()
                                                             ' If Settings raises PropertyChanged for this
                                                             ' change, _settings_PropertyChanged switches _file
                                                             ' back to the original and reloads the preview.
                                                             Me._settings.IsOptimizeEnabled = False
                                                             MsgBox("Der Vorgang wurde abgebrochen.", vbCritical, "BriefManager - Druck-Dialog")
                                                         Else
                                                             If e.Error IsNot Nothing Then
                                                                 Me.DisableBusy()
                                                                 PrintDialog._logger.Error("Exception in optimize pdf", e.Error)
                                                                 Me._settings.IsOptimizeEnabled = False
                                                                 MsgBox("Fehler beim Optimieren des PDF-Dokumentes. Die Option wird deaktiviert.", vbCritical, "BriefManager - Druck-Dialog")
                                                             Else
                                                                 Me.DisableBusy()
                                                                 ' On success _file points to the optimised copy; the
                                                                 ' preview shows it only when update_preview is True,
                                                                 ' which both callers pass.
                                                                 Me._file = CStr(e.Result)
                                                                 If update_preview Then
                                                                     Me.SfPdfPreviewControl1.SetFile(Me._file, Me._settings)
                                                                 End If
                                                             End If
                                                         End If
                                                     End Sub
        Me._optimizeWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Only sets the flag; the run stops at the next progress callback or at the check made after
    ''' OptimizePdf returns.
    ''' </summary>
    Private Sub Button_Click_Cancel(sender As Object, e As RoutedEventArgs)
        Me._cancelOptimize = True
        e.Handled = True
    End Sub


End Class
