' Hosts a tabbed WPF dialog for sending or printing one PDF through several channels, driven by a
' shared Settings object. The Settings object is set through SetSettings and the file through
' SetFile; on Loaded the control initializes its child controls, mostly on thread-pool threads. A
' shared counter tracks that work and raises InitializingComplete with the elapsed time once every
' queued control has finished. Tab visibility follows the settings' FunctionVisibility flags, and
' a WcrResult in the settings can preselect a tab. Read-only properties then tell the host which
' channel is selected and whether sending, preview or price calculation is allowed for the current
' tab and settings.
Imports System.Threading
Imports System.ComponentModel
Imports System.Windows
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Common

''' <summary>
''' Implements INotifyPropertyChanged so bindings can follow EnableCircular, Changed, HasPostManager
''' and HasDeMail.
''' </summary>
Public Class PrintDialog2
    Implements INotifyPropertyChanged

#Region "Events"
    Public Event Close()
    Public Event EmailInitComplete()
    ''' <summary>
    ''' Raised by whichever thread brings the init counter to zero, which may be a thread-pool
    ''' thread, so handlers that touch UI must marshal to the dispatcher themselves.
    ''' </summary>
    Public Event InitializingComplete(elapsed As TimeSpan)
    Public Event Initializing()
    ''' <summary>
    ''' Forwards busy state from the configuration and post manager controls, and is also raised
    ''' around the save click.
    ''' </summary>
    Public Event IsBusy(busy As Boolean, message As String)
    Public Event SettingsChanged()
#End Region

#Region "Properties"
    ''' <summary>
    ''' Path of the PDF passed to child controls that expose InitFile; stays empty until SetFile is
    ''' called.
    ''' </summary>
    Private _file As String = String.Empty
    ''' <summary>
    ''' Declared WithEvents, so assigning a new instance in SetSettings moves the Changed and
    ''' PropertyChanged handlers below onto that instance.
    ''' </summary>
    Dim WithEvents _settings As Settings = New Settings()
    Private _telvoliaService As TelvoliaService
    Private _enable_circular As Boolean = False
    Private _initWatch As Stopwatch
    ''' <summary>
    ''' Page count of the current file, multiplied by the copy count in the 95-page limit checks of
    ''' IsSendTab and IsCalculatePriceTab.
    ''' </summary>
    Dim _file_pages As Integer = 0
    Dim _changed As Boolean = False
    ''' <summary>
    ''' Count of outstanding init work shared between the UI thread and pool threads, so it is only
    ''' changed through Interlocked.
    ''' </summary>
    Dim _threadsRunning As Integer = 0

    ''' <summary>
    ''' Bound by the UI to enable the circular option; HandlerFilePages sets it from the page count.
    ''' </summary>
    Public Property EnableCircular() As Boolean
        Get
            Return _enable_circular
        End Get
        Set(ByVal value As Boolean)
            _enable_circular = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EnableCircular"))
        End Set
    End Property


    ''' <summary>
    ''' occurs if a property value changes
    ''' </summary>
    Public Shadows Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Set once the access key has been accepted, and never reset here, so later visits to the
    ''' configuration tab are not prompted again for the life of this control.
    ''' </summary>
    Dim _isAccess As Boolean = False

#End Region

#Region "Constructor"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' The service instance is read here once and backs HasPostManager and HasDeMail.
        _telvoliaService = TelvoliaService.Instance
    End Sub
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' set file to pdf to load
    ''' </summary>
    ''' <param name="file"></param>
    Public Sub SetFile(file As String)
        _file = file
        ' Recomputes the page count right away, so the circular option reflects the new file
        ' before any init runs.
        HandlerFilePages()
    End Sub

    ''' <summary>
    ''' A one-page PDF gives EnableCircular False and forces Circular.Active off; with three pages
    ''' the option is enabled and the current Circular.Active value is left as it was.
    ''' </summary>
    Public Sub HandlerFilePages()
        _file_pages = PdfService.PageCount(_file)

        Me.EnableCircular = _file_pages > 1

        If Not Me.EnableCircular Then
            _settings.Circular.Active = False
        End If
    End Sub

    ''' <summary>
    ''' Switches to the configuration tab first so the credentials view is visible when the child
    ''' control opens it.
    ''' </summary>
    Public Sub ShowCredentials()
        Me.tabPrintDialog.SelectedItem = Me.tabConfiguration
        ConfigurationControl1.ShowCredentials()
    End Sub

    ''' <summary>
    ''' Replaces the settings object, then reapplies tab visibility and any WcrResult tab
    ''' preselection for the new instance.
    ''' </summary>
    Public Sub SetSettings(ByRef settings As Settings)
        _settings = settings
        HandleFunctionVisiblity()
        HandleWcr()
    End Sub

    ''' <summary>
    ''' Queued with BeginInvoke on this control's dispatcher, so the tabs change asynchronously on
    ''' the UI thread after the caller returns; each flag maps to one tab, Visible when true and
    ''' Collapsed when false.
    ''' </summary>
    Private Sub HandleFunctionVisiblity()
        Me.Dispatcher.BeginInvoke(New Action(Sub()
                                                 Dim fv = _settings.FunctionVisibility

                                                 If Not fv.SignEPost Then
                                                     Me.tabOnlinebrief.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabOnlinebrief.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.Fax Then
                                                     Me.tabFax.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabFax.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.SMS Then
                                                     Me.tabSms.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabSms.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.Email Then
                                                     Me.tabEmail.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabEmail.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.Print Then
                                                     Me.tabPrinter.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabPrinter.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.Signature Then
                                                     Me.tabSignature.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabSignature.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.Config Then
                                                     Me.tabConfiguration.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabConfiguration.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.Info Then
                                                     Me.tabInfo.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabInfo.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 If Not fv.PostManager Then
                                                     Me.tabPostManager.Visibility = Windows.Visibility.Collapsed
                                                 Else
                                                     Me.tabPostManager.Visibility = Windows.Visibility.Visible
                                                 End If

                                                 ' With the price panel hidden, the preset control
                                                 ' moves up to row 3 and spans two rows to fill the
                                                 ' freed space; otherwise it sits alone in row 4.
                                                 If Not fv.ContingentPrice Then
                                                     Me.ShowPriceControl1.Visibility = Windows.Visibility.Collapsed
                                                     Grid.SetRow(LoadPresetControl1, 3)
                                                     Grid.SetRowSpan(LoadPresetControl1, 2)
                                                 Else
                                                     Me.ShowPriceControl1.Visibility = Windows.Visibility.Visible
                                                     Grid.SetRow(LoadPresetControl1, 4)
                                                     Grid.SetRowSpan(LoadPresetControl1, 1)
                                                 End If
                                             End Sub))
    End Sub

    ''' <summary>
    ''' Does nothing without a WcrResult; otherwise, on the application dispatcher, it selects a tab
    ''' only when Printing is not active, taking the first active channel in the order Sign, Fax,
    ''' Sms, Email, PrintCopy.
    ''' </summary>
    Public Sub HandleWcr()
        If _settings.WcrResult Is Nothing Then
            Return
        End If

        Application.Current.Dispatcher.BeginInvoke(New Action(Sub()
                                                                  Dim result = _settings.WcrResult
                                                                  If Not result.Printing.Active Then
                                                                      If result.Sign.Active Then
                                                                          tabPrintDialog.SelectedItem = tabOnlinebrief
                                                                      ElseIf result.Fax.Active Then
                                                                          tabPrintDialog.SelectedItem = tabFax
                                                                      ElseIf result.Sms.Active Then
                                                                          tabPrintDialog.SelectedItem = tabSms
                                                                      ElseIf result.Email.Active Then
                                                                          ' Setting IsSelected on the tab has the same effect
                                                                          ' as assigning SelectedItem.
                                                                          tabEmail.IsSelected = True
                                                                      ElseIf result.PrintCopy.Active Then
                                                                          tabPrintDialog.SelectedItem = tabPrinter
                                                                      End If
                                                                      ' Clears only the local variable;
                                                                      ' _settings.WcrResult stays set, and InitControls
                                                                      ' checks it later.
                                                                      result = Nothing
                                                                  End If
                                                              End Sub))
    End Sub

    ''' <summary>
    ''' Maps the selected tab to a PrintModeEnum; when called off the UI thread it calls itself
    ''' again synchronously through the tab control's dispatcher.
    ''' </summary>
    Private Function GetChannel() As PrintModeEnum
        If Me.tabPrintDialog.Dispatcher.CheckAccess Then
            If tabPrintDialog.SelectedItem Is Nothing Then
                Return PrintModeEnum.None
            End If

            Select Case True
                Case tabPrintDialog.SelectedItem Is tabHybridbrief
                    Return PrintModeEnum.Hybridbrief
                Case tabPrintDialog.SelectedItem Is tabOnlinebrief
                    Return PrintModeEnum.SignEPost
                Case tabPrintDialog.SelectedItem Is tabSms
                    ' Transport type 0 maps to O2Sms and 1 to SipgateSms; any other value leaves
                    ' the inner Select, and the function ends at the final Return None.
                    Select Case _settings.SmsTransport.Type
                        Case 0
                            Return PrintModeEnum.O2Sms
                        Case 1
                            Return PrintModeEnum.SipgateSms
                    End Select
                Case tabPrintDialog.SelectedItem Is tabEmail
                    Return PrintModeEnum.Email
                Case tabPrintDialog.SelectedItem Is tabPrinter
                    Return PrintModeEnum.Print
                Case tabPrintDialog.SelectedItem Is tabFax
                    Return PrintModeEnum.Fax
                Case tabPrintDialog.SelectedItem Is tabDeMail
                    ' DeMail mode 1 means intern; every other mode value gives extern.
                    If _settings.DeMail.Mode = 1 Then
                        Return PrintModeEnum.DeMailIntern
                    Else
                        Return PrintModeEnum.DeMailExtern
                    End If
            End Select
        Else
            ' Dispatcher.Invoke returns Object, so the result is converted with CInt and widened
            ' back to the enum on return.
            Return CInt(tabPrintDialog.Dispatcher.Invoke(New dlgGetChannel(AddressOf GetChannel)))
        End If
        Return PrintModeEnum.None
    End Function

    ''' <summary>
    ''' Safe to read from any thread, because GetChannel marshals to the UI thread when needed.
    ''' </summary>
    Public ReadOnly Property Channel As PrintModeEnum
        Get
            Return GetChannel()
        End Get
    End Property

    ''' <summary>
    ''' True only on the hybrid letter tab with both username and password filled in; when _settings
    ''' is Nothing the credential check is skipped.
    ''' </summary>
    Public Function CanCollect() As Boolean
        If Me.tabPrintDialog.SelectedItem Is Nothing Then
            Return False
        End If

        If _settings IsNot Nothing Then
            If String.IsNullOrWhiteSpace(_settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(_settings.Authentication.Password) Then
                Return False
            End If
        End If

        If Me.tabPrintDialog.SelectedItem Is tabHybridbrief Then
            Return True

        End If
        Return False
    End Function

    ''' <summary>
    ''' Answers whether the send action may run for the selected tab; missing credentials block
    ''' every tab, and tabs not listed below, such as configuration or info, fall through to False.
    ''' </summary>
    Public ReadOnly Property IsSendTab() As Boolean
        Get
            If Me.tabPrintDialog.SelectedItem Is Nothing Then
                Return False
            End If

            If _settings IsNot Nothing Then
                If String.IsNullOrWhiteSpace(_settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(_settings.Authentication.Password) Then
                    Return False
                End If
            End If

            Select Case True
                Case tabPrintDialog.SelectedItem Is tabHybridbrief
                    'Duplicate and PaymentForm
                    If _settings.Duplicate.Active AndAlso _settings.Printing.PaymentForm Then
                        Return False
                    End If
                    ' Example: 20 pages times 5 copies is 100, which is over 95 and blocks
                    ' sending; 19 pages times 5 copies is 95, which still passes. A copy count of
                    ' 0 skips this check.
                    If _settings.Copies.Active AndAlso _settings.Copies.Count > 0 AndAlso (_file_pages * _settings.Copies.Count) > 95 Then
                        Return False
                    End If
                    ' In circular mode the result depends only on the circular control's error
                    ' state, and the payment-form attachment rule below is not checked.
                    If _settings.Circular.Active Then
                        Return CircularJobPrintSmallControl1.IsInError = False
                    Else
                        If _settings.Printing.PaymentForm Then
                            ' A payment form is only allowed when all three attachment lists are
                            ' empty.
                            If _settings.Attachments.Count > 0 OrElse _settings.TempAttachments.Count > 0 OrElse _settings.AttachmentsLocal.Count > 0 Then
                                Return False
                            End If
                        End If

                        Return True
                    End If
                Case tabPrintDialog.SelectedItem Is tabOnlinebrief
                    ' Uses And, not AndAlso, so the error state is read even when the transport is
                    ' inactive; the result is the same.
                    Return _settings.SignTransport.Active And OnlinebriefPrint1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabSms
                    Return SmsSendControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabEmail
                    Return EmailPrintControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabPrinter
                    Return PrinterPrintControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabFax
                    Return FaxPrintControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabDeMail
                    Return DeMailSendControl1.IsInError = False
            End Select

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Dirty flag set by any settings change and cleared after a save click; raises PropertyChanged
    ''' for binding.
    ''' </summary>
    Public Property Changed As Boolean
        Get
            Return _changed
        End Get
        Set(ByVal value As Boolean)
            _changed = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Changed"))
        End Set
    End Property

    ''' <summary>
    ''' Preview is offered only on the hybrid letter tab, with credentials present and circular mode
    ''' off.
    ''' </summary>
    Public ReadOnly Property IsPreviewTab() As Boolean
        Get
            If Me.tabPrintDialog.SelectedItem Is Nothing Then
                Return False
            End If

            If _settings IsNot Nothing Then
                If String.IsNullOrWhiteSpace(_settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(_settings.Authentication.Password) Then
                    Return False
                End If

                If _settings.Circular.Active Then
                    Return False
                End If
            End If

            If Me.tabPrintDialog.SelectedItem Is tabHybridbrief Then
                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Mirrors IsSendTab, except that circular mode always blocks the hybrid tab here; the
    ''' tab-change handler uses the result to switch price recalculation on or off.
    ''' </summary>
    Public ReadOnly Property IsCalculatePriceTab() As Boolean
        Get
            If Me.tabPrintDialog.SelectedItem Is Nothing Then
                Return False
            End If

            If _settings IsNot Nothing Then
                If String.IsNullOrWhiteSpace(_settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(_settings.Authentication.Password) Then
                    Return False
                End If
            End If

            Select Case True
                Case tabPrintDialog.SelectedItem Is tabHybridbrief
                    'Duplicate and PaymentForm
                    If _settings.Duplicate.Active AndAlso _settings.Printing.PaymentForm Then
                        Return False
                    End If
                    If _settings.Circular.Active Then
                        Return False
                    End If
                    If _settings.Copies.Active AndAlso _settings.Copies.Count > 0 AndAlso (_file_pages * _settings.Copies.Count) > 95 Then
                        Return False
                    End If

                    If _settings.Printing.PaymentForm Then
                        If _settings.Attachments.Count > 0 OrElse _settings.TempAttachments.Count > 0 OrElse _settings.AttachmentsLocal.Count > 0 Then
                            Return False
                        End If
                    End If

                    Return True
                Case tabPrintDialog.SelectedItem Is tabOnlinebrief
                    Return _settings.SignTransport.Active And OnlinebriefPrint1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabSms
                    Return SmsSendControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabPrinter
                    Return PrinterPrintControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabFax
                    Return FaxPrintControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabEmail
                    Return EmailPrintControl1.IsInError = False
                Case tabPrintDialog.SelectedItem Is tabDeMail
                    Return DeMailSendControl1.IsInError = False
            End Select

            Return False
        End Get
    End Property

#End Region

#Region "Private Methods"

#Region "Init"
    ''' <summary>
    ''' Loaded runs the full init; a settings change from the configuration control runs it again.
    ''' </summary>
    Private Sub PrintDialogControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        InitControls()
    End Sub

    ''' <summary>
    ''' Resumes price updates that PresetLoading suspended, then recalculates with the loaded
    ''' preset.
    ''' </summary>
    Private Sub LoadPresetControl1_PresetLoaded() Handles LoadPresetControl1.PresetLoaded
        RaiseEvent SettingsChanged()

        ShowPriceControl1.IgnoreChanges = False
        ShowPriceControl1.UpdatePrice()
    End Sub

    ''' <summary>
    ''' Starts the stopwatch and adds one guard count, so InitializingComplete cannot fire while
    ''' controls are still being queued. With 17 queued controls the counter peaks at 18, and the
    ''' final decrement below or the last worker brings it to zero.
    ''' </summary>
    Private Sub InitControls()

        _initWatch = New Stopwatch()
        _initWatch.Start()
        ' Held until every control below has been queued.
        Interlocked.Increment(_threadsRunning)

        RaiseEvent Initializing()

        ' Email is initialized synchronously on the calling thread, and depending on the branch
        ' below it may be initialized again.
        EmailPrintControl1.Init(_settings)

        ' Asks bindings to re-read the service-backed properties.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("HasPostManager"))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("HasDeMail"))

        ' Removing before adding keeps repeated InitControls calls from attaching the handler more
        ' than once.
        RemoveHandler AddAttachmentPrintControl1.AttachmentsCopiesChanged, AddressOf AttachmentsCopiesChanged
        AddHandler AddAttachmentPrintControl1.AttachmentsCopiesChanged, AddressOf AttachmentsCopiesChanged
        AddHandleInitControl(OptionPrint1)
        AddHandleInitControl(CircularJobPrintSmallControl1)
        AddHandleInitControl(TestmodePrint1)
        AddHandleInitControl(PrintSettingsPrint1)
        AddHandleInitControl(AddAttachmentPrintControl1)
        AddHandleInitControl(CopiesSmallControl1)
        AddHandleInitControl(PrinterPrintControl1)
        AddHandleInitControl(PostManagerControl1)
        AddHandleInitControl(SignaturePrintControl1)
        AddHandleInitControl(ConfigurationControl1)
        AddHandleInitControl(LoadPresetControl1)
        AddHandleInitControl(DeMailSendControl1)
        AddHandleInitControl(ShowPriceControl1)

        ' With a WcrResult present, these four controls are initialized synchronously and do not
        ' count toward _threadsRunning; otherwise they join the pooled init.
        If _settings.WcrResult IsNot Nothing Then
            EmailPrintControl1.Init(_settings)
            SmsSendControl1.Init(_settings)
            FaxPrintControl1.Init(_settings)
            OnlinebriefPrint1.Init(_settings)
        Else
            AddHandleInitControl(OnlinebriefPrint1)
            AddHandleInitControl(EmailPrintControl1)
            AddHandleInitControl(SmsSendControl1)
            AddHandleInitControl(FaxPrintControl1)
        End If

        ' Drops the guard count; if every worker has already finished, completion is raised here
        ' on the calling thread.
        If (Interlocked.Decrement(_threadsRunning) = 0) Then
            _initWatch.Stop()
            RaiseEvent InitializingComplete(_initWatch.Elapsed)
        End If
    End Sub

    ''' <summary>
    ''' False when no service instance exists; otherwise it defers to the service.
    ''' </summary>
    Public ReadOnly Property HasPostManager() As Boolean
        Get
            If _telvoliaService Is Nothing Then
                Return False
            End If
            Return _telvoliaService.HasPostManager
        End Get
    End Property
    Public ReadOnly Property HasDeMail() As Boolean
        Get
            If _telvoliaService Is Nothing Then
                Return False
            End If
            Return _telvoliaService.HasDeMail
        End Get
    End Property

    ''' <summary>
    ''' Increments before queueing, so the counter cannot reach zero between the queue call and the
    ''' worker starting.
    ''' </summary>
    Private Sub AddHandleInitControl(userControl As Object)
        Interlocked.Increment(_threadsRunning)
        ThreadPool.QueueUserWorkItem(New WaitCallback(AddressOf HandleInitControl), userControl)
    End Sub

    ''' <summary>
    ''' Late-bound calls on an Object, preferring InitFile(settings, file) over Init(settings); a
    ''' control with neither method is just counted off. Exceptions are caught, and the Finally
    ''' still decrements, so a failing control does not hold back InitializingComplete.
    ''' </summary>
    Private Sub HandleInitControl(userControl As Object)
        Try
            If userControl.GetType.GetMethod("InitFile") IsNot Nothing Then
                userControl.InitFile(_settings, _file)
            ElseIf (userControl.GetType.GetMethod("Init") IsNot Nothing) Then
                userControl.Init(_settings)
            End If
        Catch ex As Exception
        Finally
            If (Interlocked.Decrement(_threadsRunning) = 0) Then
                _initWatch.Stop()
                RaiseEvent InitializingComplete(_initWatch.Elapsed)
            End If
        End Try
    End Sub

#End Region

#Region "Print"

    ''' <summary>
    ''' Reflects only the email control's error state.
    ''' </summary>
    Public ReadOnly Property IsInError() As Boolean
        Get
            Return EmailPrintControl1.IsInError
        End Get
    End Property

#End Region

#Region "Config"
    Private Sub ConfigurationControl1_Close() Handles ConfigurationControl1.Close
        RaiseEvent Close()
    End Sub

    Private Sub ConfigurationControl1_IsBusy(busy As Boolean, message As String) Handles ConfigurationControl1.IsBusy
        RaiseEvent IsBusy(busy, message)
    End Sub

    ''' <summary>
    ''' Any settings change in the configuration control reruns the whole init sequence.
    ''' </summary>
    Private Sub ConfigurationControl1_MySettingsChanged() Handles ConfigurationControl1.MySettingsChanged
        InitControls()
    End Sub

    ''' <summary>
    ''' Reloads the preset list so new or removed presets appear.
    ''' </summary>
    Private Sub ConfigurationControl1_PresetEntriesChanged() Handles ConfigurationControl1.PresetEntriesChanged
        LoadPresetControl1.LoadPresets()
    End Sub

    Private Sub ConfigurationControl1_SaveSettings() Handles ConfigurationControl1.SaveSettings
        ' Saves before raising SettingsChanged, so listeners read the persisted state.
        SettingsService.Save(_settings)
        RaiseEvent SettingsChanged()
    End Sub

    ''' <summary>
    ''' Saves with the busy indicator around the call, clears the dirty flag and marks the routed
    ''' event handled so it does not bubble further.
    ''' </summary>
    Private Sub SaveSettingsClick(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        RaiseEvent IsBusy(True, "Einstellungen werden gespeichert.")

        SettingsService.Save(_settings)
        RaiseEvent IsBusy(False, "")

        Changed = False

        e.Handled = True
        RaiseEvent SettingsChanged()
    End Sub

#End Region

#End Region

#Region "Settings"

    ''' <summary>
    ''' A settings change marks the dialog dirty and reapplies tab visibility, because
    ''' FunctionVisibility may have changed.
    ''' </summary>
    Private Sub _settings_Changed() Handles _settings.Changed
        Changed = True

        HandleFunctionVisiblity()
    End Sub
    Private Sub _settings_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _settings.PropertyChanged
        Changed = True
    End Sub

#End Region

#Region "Handle Busy"

    Private Sub PostManagerControl1_IsBusy(busy As Boolean, message As String) Handles PostManagerControl1.IsBusy
        RaiseEvent IsBusy(busy, message)
    End Sub

#End Region

#Region "TabChange"

    Private Sub OnlinebriefPrint1_ShowSignaturePrintAuthentication() Handles OnlinebriefPrint1.ShowSignatureAuthentication
        ShowCredentials()
    End Sub

    ''' <summary>
    ''' Price updates are paused on tabs where IsCalculatePriceTab is false. With Access on and not
    ''' yet unlocked, choosing the configuration tab opens the access-key prompt; a refusal jumps
    ''' back to the hybrid letter tab.
    ''' </summary>
    Private Sub tabPrintDialog_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles tabPrintDialog.SelectionChanged
        If ShowPriceControl1 IsNot Nothing Then
            ShowPriceControl1.IgnoreChanges = Not Me.IsCalculatePriceTab
        End If

        If _settings.Access AndAlso Not _isAccess AndAlso e.AddedItems.Count > 0 Then
            If TypeOf e.AddedItems.Item(0) Is TabItem Then
                If DirectCast(e.AddedItems.Item(0), TabItem).Name = "tabConfiguration" Then
                    Dim q As New AccessKeyQuestionWindow With {.Owner = Window.GetWindow(Me), .AccessKey = _settings.AccessKey}
                    If Not q.ShowDialog() Then
                        Me.tabHybridbrief.IsSelected = True
                    Else
                        ' Set before reselecting the configuration tab, so the SelectionChanged
                        ' raised by that reselection does not prompt a second time.
                        _isAccess = True
                        Me.tabConfiguration.IsSelected = True
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "Circular"
    Private Sub LoadPresetControl1_PresetLoading() Handles LoadPresetControl1.PresetLoading
        ' Suspends price recalculation while a preset fills many settings at once; PresetLoaded
        ' turns it back on.
        ShowPriceControl1.IgnoreChanges = True
    End Sub
#End Region

#Region "Attachment"

    ''' <summary>
    ''' Recalculates the price when attachment copies change; attached in InitControls.
    ''' </summary>
    Sub AttachmentsCopiesChanged()
        ShowPriceControl1.UpdatePrice()
    End Sub

#End Region

#Region "Email"
    ''' <summary>
    ''' Forwards the email control's completion to the host.
    ''' </summary>
    Private Sub EmailPrintControl1_InitComplete() Handles EmailPrintControl1.InitComplete
        RaiseEvent EmailInitComplete()
    End Sub


#End Region

    ''' <summary>
    ''' Delegate type GetChannel uses for its synchronous dispatcher call.
    ''' </summary>
    Private Delegate Function dlgGetChannel() As PrintModeEnum
End Class
