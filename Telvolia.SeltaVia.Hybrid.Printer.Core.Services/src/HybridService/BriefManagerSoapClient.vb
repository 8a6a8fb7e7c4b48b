' Declares a client proxy for the BriefManagerSoap service contract. The class derives from WCF's
' ClientBase(Of BriefManagerSoap), which owns the channel to the service endpoint, and it
' implements the same interface, so an instance can stand in wherever that contract is expected.
' The members shown support the event-based asynchronous style that ClientBase offers through
' InvokeAsync: for most operations, three private fields hold a begin delegate, an end delegate
' and a SendOrPostCallback, and a public event with the same operation name carries an
' operation-specific CompletedEventArgs type. Every operation on one instance shares ClientBase's
' single inner channel, so a communication fault from any call leaves that channel Faulted and
' later calls on the same object fail. DebuggerStepThrough makes the debugger step over these
' members rather than into them.
Namespace HybridService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Holds ClientBase's nested BeginOperationDelegate type, which takes the operation's
        ''' inputs as an Object array plus an AsyncCallback and a state object, and returns an
        ''' IAsyncResult. When InvokeAsync is given this field, it calls the delegate to start the
        ''' request and passes its own callback, so completion is only detected if that callback
        ''' reaches the underlying begin call. The inputs array is positional: element 0 is whatever
        ''' the delegate reads first. A mismatch between the caller's array and the delegate's
        ''' unpacking shows up only at run time, as a cast or index error. Like every delegate field
        ''' in this class, it has no initializer and is Nothing until assigned.
        ''' </summary>
        Private onBeginGetSignedFilesDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Holds the EndOperationDelegate, which takes the IAsyncResult from the begin step and
        ''' returns the operation's results as an Object array. InvokeAsync calls it when the
        ''' request finishes and catches any exception it throws, including service faults and
        ''' timeouts. That exception is placed in the Error property of the
        ''' InvokeAsyncCompletedEventArgs rather than rethrown, so callers of the async pattern see
        ''' failures only through that object.
        ''' </summary>
        Private onEndGetSignedFilesDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Holds the SendOrPostCallback that InvokeAsync posts once the end step has run, passing
        ''' the InvokeAsyncCompletedEventArgs as its Object argument. The post goes through an
        ''' AsyncOperation created when the call started, so the callback runs on the
        ''' SynchronizationContext that was current on the starting thread. A call started on a UI
        ''' thread completes on that UI thread. A call started on a thread with no context completes
        ''' on a thread-pool thread.
        ''' </summary>
        Private onGetSignedFilesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every operation gets its own set of three fields, so results are routed to the callback
        ''' and event of the operation that produced them. When two calls of the same operation
        ''' overlap, the same three delegates serve both. The completed args can then be told apart
        ''' only by the UserState value given to InvokeAsync, which is copied into
        ''' InvokeAsyncCompletedEventArgs.
        ''' </summary>
        Private onBeginDisableConsolidatedConsignmentDelegate As BeginOperationDelegate
        
        Private onEndDisableConsolidatedConsignmentDelegate As EndOperationDelegate
        
        Private onDisableConsolidatedConsignmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginEnableConsolidatedConsignmentDelegate As BeginOperationDelegate
        
        Private onEndEnableConsolidatedConsignmentDelegate As EndOperationDelegate
        
        Private onEnableConsolidatedConsignmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The results array returned by an end delegate is positional in the same way as the
        ''' inputs. The operation's return value and any ByRef outputs must appear at the indexes
        ''' the completion side reads. Reordering one side without the other gives wrong values or
        ''' cast failures with no compile-time error.
        ''' </summary>
        Private onBeginGetConsolidatedConsignmentsDelegate As BeginOperationDelegate
        
        Private onEndGetConsolidatedConsignmentsDelegate As EndOperationDelegate
        
        Private onGetConsolidatedConsignmentsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetNotificationsDelegate As BeginOperationDelegate
        
        Private onEndGetNotificationsDelegate As EndOperationDelegate
        
        Private onGetNotificationsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetSignatureDelegate As BeginOperationDelegate
        
        Private onEndGetSignatureDelegate As EndOperationDelegate
        
        Private onGetSignatureCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetSignaturesDelegate As BeginOperationDelegate
        
        Private onEndGetSignaturesDelegate As EndOperationDelegate
        
        Private onGetSignaturesCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAllowedFaxCountriesDelegate As BeginOperationDelegate
        
        Private onEndGetAllowedFaxCountriesDelegate As EndOperationDelegate
        
        Private onGetAllowedFaxCountriesCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAllowedSmsCountriesAndCodesDelegate As BeginOperationDelegate
        
        Private onEndGetAllowedSmsCountriesAndCodesDelegate As EndOperationDelegate
        
        Private onGetAllowedSmsCountriesAndCodesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' InvokeAsync does not block the calling thread, so several operations on one instance can
        ''' be in flight at once over the shared channel. Each completes independently and in
        ''' whatever order the service answers, not in the order the calls were started.
        ''' </summary>
        Private onBeginPreviewCopieDelegate As BeginOperationDelegate
        
        Private onEndPreviewCopieDelegate As EndOperationDelegate
        
        Private onPreviewCopieCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCheckAuthDelegate As BeginOperationDelegate
        
        Private onEndCheckAuthDelegate As EndOperationDelegate
        
        Private onCheckAuthCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateSmsDelegate As BeginOperationDelegate
        
        Private onEndCreateSmsDelegate As EndOperationDelegate
        
        Private onCreateSmsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateSafeTransferJobDelegate As BeginOperationDelegate
        
        Private onEndCreateSafeTransferJobDelegate As EndOperationDelegate
        
        Private onCreateSafeTransferJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateOcrJobDelegate As BeginOperationDelegate
        
        Private onEndCreateOcrJobDelegate As EndOperationDelegate
        
        Private onCreateOcrJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The SynchronizationContext is captured when the call starts. If a thread that has such a
        ''' context blocks while waiting for a completion posted back to it, that completion can
        ''' never run, and the wait never ends. Code that needs the result synchronously should call
        ''' the contract method directly rather than wait on the async callback.
        ''' </summary>
        Private onBeginCreateJobDelegate As BeginOperationDelegate
        
        Private onEndCreateJobDelegate As EndOperationDelegate
        
        Private onCreateJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateAdvertisingJobDelegate As BeginOperationDelegate
        
        Private onEndCreateAdvertisingJobDelegate As EndOperationDelegate
        
        Private onCreateAdvertisingJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateBatchJobDelegate As BeginOperationDelegate
        
        Private onEndCreateBatchJobDelegate As EndOperationDelegate
        
        Private onCreateBatchJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' After any operation's end delegate fails with a communication error, ClientBase's
        ''' channel is Faulted, and every later begin delegate on this instance fails too, whichever
        ''' operation it belongs to. Recovery means calling Abort on this client and creating a new
        ''' one; retrying on the same object does not help.
        ''' </summary>
        Private onBeginGetJobStatusDelegate As BeginOperationDelegate
        
        Private onEndGetJobStatusDelegate As EndOperationDelegate
        
        Private onGetJobStatusCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetJobIdFromClientTransactionIdDelegate As BeginOperationDelegate
        
        Private onEndGetJobIdFromClientTransactionIdDelegate As EndOperationDelegate
        
        Private onGetJobIdFromClientTransactionIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginPreviewDocumentFirstPageDelegate As BeginOperationDelegate
        
        Private onEndPreviewDocumentFirstPageDelegate As EndOperationDelegate
        
        Private onPreviewDocumentFirstPageCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginPreviewDocumentRecipientDelegate As BeginOperationDelegate
        
        Private onEndPreviewDocumentRecipientDelegate As EndOperationDelegate
        
        Private onPreviewDocumentRecipientCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetDocumentRecipientDelegate As BeginOperationDelegate
        
        Private onEndGetDocumentRecipientDelegate As EndOperationDelegate
        
        Private onGetDocumentRecipientCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCalculateAdvertisingJobDelegate As BeginOperationDelegate
        
        Private onEndCalculateAdvertisingJobDelegate As EndOperationDelegate
        
        Private onCalculateAdvertisingJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCalculateAdvertisingJobInputDelegate As BeginOperationDelegate
        
        Private onEndCalculateAdvertisingJobInputDelegate As EndOperationDelegate
        
        Private onCalculateAdvertisingJobInputCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The binding's send timeout applies to each asynchronous request separately. When it
        ''' expires, the end delegate throws a TimeoutException, and InvokeAsync reports it through
        ''' the Error property of the completed args like any other failure.
        ''' </summary>
        Private onBeginCalculatePriceDelegate As BeginOperationDelegate
        
        Private onEndCalculatePriceDelegate As EndOperationDelegate
        
        Private onCalculatePriceCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCalculatePriceShortDelegate As BeginOperationDelegate
        
        Private onEndCalculatePriceShortDelegate As EndOperationDelegate
        
        Private onCalculatePriceShortCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCalculatePriceDataSafeDelegate As BeginOperationDelegate
        
        Private onEndCalculatePriceDataSafeDelegate As EndOperationDelegate
        
        Private onCalculatePriceDataSafeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCalculatePriceInputDelegate As BeginOperationDelegate
        
        Private onEndCalculatePriceInputDelegate As EndOperationDelegate
        
        Private onCalculatePriceInputCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' InvokeAsync opens the channel automatically on first use if it has not been opened. The
        ''' first call of any operation therefore also pays the cost of connection setup, and an
        ''' endpoint or binding error surfaces as that first call's Error rather than at
        ''' construction.
        ''' </summary>
        Private onBeginGetContingentDelegate As BeginOperationDelegate
        
        Private onEndGetContingentDelegate As EndOperationDelegate
        
        Private onGetContingentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAvailableEnvelopingMethodsDelegate As BeginOperationDelegate
        
        Private onEndGetAvailableEnvelopingMethodsDelegate As EndOperationDelegate
        
        Private onGetAvailableEnvelopingMethodsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAvailablePaperMethodesDelegate As BeginOperationDelegate
        
        Private onEndGetAvailablePaperMethodesDelegate As EndOperationDelegate
        
        Private onGetAvailablePaperMethodesCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAvailableConvertMethodsDelegate As BeginOperationDelegate
        
        Private onEndGetAvailableConvertMethodsDelegate As EndOperationDelegate
        
        Private onGetAvailableConvertMethodsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetSupportedFileFormatsDelegate As BeginOperationDelegate
        
        Private onEndGetSupportedFileFormatsDelegate As EndOperationDelegate
        
        Private onGetSupportedFileFormatsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAvailableDeliverByMethodsDelegate As BeginOperationDelegate
        
        Private onEndGetAvailableDeliverByMethodsDelegate As EndOperationDelegate
        
        Private onGetAvailableDeliverByMethodsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAttachmentsDelegate As BeginOperationDelegate
        
        Private onEndGetAttachmentsDelegate As EndOperationDelegate
        
        Private onGetAttachmentsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetUserGroupsDelegate As BeginOperationDelegate
        
        Private onEndGetUserGroupsDelegate As EndOperationDelegate
        
        Private onGetUserGroupsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetUsersInGroupDelegate As BeginOperationDelegate
        
        Private onEndGetUsersInGroupDelegate As EndOperationDelegate
        
        Private onGetUsersInGroupCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetCostObjectsDelegate As BeginOperationDelegate
        
        Private onEndGetCostObjectsDelegate As EndOperationDelegate
        
        Private onGetCostObjectsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAttachmentPreviewDelegate As BeginOperationDelegate
        
        Private onEndGetAttachmentPreviewDelegate As EndOperationDelegate
        
        Private onGetAttachmentPreviewCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateCircularJobDelegate As BeginOperationDelegate
        
        Private onEndCreateCircularJobDelegate As EndOperationDelegate
        
        Private onCreateCircularJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCreateSerialJobDelegate As BeginOperationDelegate
        
        Private onEndCreateSerialJobDelegate As EndOperationDelegate
        
        Private onCreateSerialJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAttachmentDelegate As BeginOperationDelegate
        
        Private onEndGetAttachmentDelegate As EndOperationDelegate
        
        Private onGetAttachmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAvailableAttachmentMethodesDelegate As BeginOperationDelegate
        
        Private onEndGetAvailableAttachmentMethodesDelegate As EndOperationDelegate
        
        Private onGetAvailableAttachmentMethodesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Results returned through the end delegate are deserialized from the SOAP response before
        ''' the completion callback runs. A response that does not match the contract fails inside
        ''' the end step and arrives as an Error, not as partial data.
        ''' </summary>
        Private onBeginGetJobsListDelegate As BeginOperationDelegate
        
        Private onEndGetJobsListDelegate As EndOperationDelegate
        
        Private onGetJobsListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetJobsDelegate As BeginOperationDelegate
        
        Private onEndGetJobsDelegate As EndOperationDelegate
        
        Private onGetJobsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetJobsByReferenceIdDelegate As BeginOperationDelegate
        
        Private onEndGetJobsByReferenceIdDelegate As EndOperationDelegate
        
        Private onGetJobsByReferenceIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetAvailableJobStatusMethodsDelegate As BeginOperationDelegate
        
        Private onEndGetAvailableJobStatusMethodsDelegate As EndOperationDelegate
        
        Private onGetAvailableJobStatusMethodsCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' An exception thrown from inside a completion callback or event handler is not caught by
        ''' InvokeAsync. It propagates on whichever context ran the posted callback, which can be
        ''' the UI thread.
        ''' </summary>
        Private onBeginApproveJobDelegate As BeginOperationDelegate
        
        Private onEndApproveJobDelegate As EndOperationDelegate
        
        Private onApproveJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCancelJobDelegate As BeginOperationDelegate
        
        Private onEndCancelJobDelegate As EndOperationDelegate
        
        Private onCancelJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCheckRecipientForDeliveryDelegate As BeginOperationDelegate
        
        Private onEndCheckRecipientForDeliveryDelegate As EndOperationDelegate
        
        Private onCheckRecipientForDeliveryCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetJobsToApproveDelegate As BeginOperationDelegate
        
        Private onEndGetJobsToApproveDelegate As EndOperationDelegate
        
        Private onGetJobsToApproveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCancelScheduledJobDelegate As BeginOperationDelegate
        
        Private onEndCancelScheduledJobDelegate As EndOperationDelegate
        
        Private onCancelScheduledJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCountProcessedJobDelegate As BeginOperationDelegate
        
        Private onEndCountProcessedJobDelegate As EndOperationDelegate
        
        Private onCountProcessedJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDeleteJobDelegate As BeginOperationDelegate
        
        Private onEndDeleteJobDelegate As EndOperationDelegate
        
        Private onDeleteJobCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginIsJobProcessingDelegate As BeginOperationDelegate
        
        Private onEndIsJobProcessingDelegate As EndOperationDelegate
        
        Private onIsJobProcessingCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ClientBase implements IDisposable. Dispose calls Close, which itself throws when the
        ''' channel is Faulted, so cleanup around this client has to fall back to Abort in that
        ''' state. Closing while async calls are still pending can make those calls end with an
        ''' Error.
        ''' </summary>
        Private onBeginGetPriceListDelegate As BeginOperationDelegate
        
        Private onEndGetPriceListDelegate As EndOperationDelegate
        
        Private onGetPriceListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginAddPresetDelegate As BeginOperationDelegate
        
        Private onEndAddPresetDelegate As EndOperationDelegate
        
        Private onAddPresetCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginDeletePresetDelegate As BeginOperationDelegate
        
        Private onEndDeletePresetDelegate As EndOperationDelegate
        
        Private onDeletePresetCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetPresetsDelegate As BeginOperationDelegate
        
        Private onEndGetPresetsDelegate As EndOperationDelegate
        
        Private onGetPresetsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginUpdatePresetDelegate As BeginOperationDelegate
        
        Private onEndUpdatePresetDelegate As EndOperationDelegate
        
        Private onUpdatePresetCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginGetPresetByIdDelegate As BeginOperationDelegate
        
        Private onEndGetPresetByIdDelegate As EndOperationDelegate
        
        Private onGetPresetByIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three invoice operations have only a completion-callback field each in this class,
        ''' with no begin or end delegate field beside them. Any InvokeAsync call for them has to
        ''' obtain those two delegates from elsewhere.
        ''' </summary>
        Private onGetInvoiceByInvoiceNumberCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onGetInvoiceByJobIdCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onGetInvoicesCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each public event uses EventHandler(Of T) with an args type specific to its operation.
        ''' An added handler is kept by this instance's event, which keeps the subscriber reachable
        ''' for as long as the client is. RaiseEvent with no handlers does nothing, and InvokeAsync
        ''' hands failures to the completion callback instead of throwing them, so an outcome
        ''' delivered through these events, error included, is seen only by code that subscribed
        ''' before the call finished.
        ''' </summary>
        Public Event GetSignedFilesCompleted As System.EventHandler(Of GetSignedFilesCompletedEventArgs)
        
        Public Event DisableConsolidatedConsignmentCompleted As System.EventHandler(Of DisableConsolidatedConsignmentCompletedEventArgs)
        
        Public Event EnableConsolidatedConsignmentCompleted As System.EventHandler(Of EnableConsolidatedConsignmentCompletedEventArgs)
        
        Public Event GetConsolidatedConsignmentsCompleted As System.EventHandler(Of GetConsolidatedConsignmentsCompletedEventArgs)
        
        Public Event GetNotificationsCompleted As System.EventHandler(Of GetNotificationsCompletedEventArgs)
        
        Public Event GetSignatureCompleted As System.EventHandler(Of GetSignatureCompletedEventArgs)
        
        Public Event GetSignaturesCompleted As System.EventHandler(Of GetSignaturesCompletedEventArgs)
        
        Public Event GetAllowedFaxCountriesCompleted As System.EventHandler(Of GetAllowedFaxCountriesCompletedEventArgs)
        
        Public Event GetAllowedSmsCountriesAndCodesCompleted As System.EventHandler(Of GetAllowedSmsCountriesAndCodesCompletedEventArgs)
        
        Public Event PreviewCopieCompleted As System.EventHandler(Of PreviewCopieCompletedEventArgs)
        
        Public Event CheckAuthCompleted As System.EventHandler(Of CheckAuthCompletedEventArgs)
        
        Public Event CreateSmsCompleted As System.EventHandler(Of CreateSmsCompletedEventArgs)
        
        Public Event CreateSafeTransferJobCompleted As System.EventHandler(Of CreateSafeTransferJobCompletedEventArgs)
        
        Public Event CreateOcrJobCompleted As System.EventHandler(Of CreateOcrJobCompletedEventArgs)
        
        ''' <summary>
        ''' Handlers added after a call completes do not see that call's result, because nothing in
        ''' these declarations stores past completions. Subscribe before starting the operation
        ''' whose result is needed.
        ''' </summary>
        Public Event CreateJobCompleted As System.EventHandler(Of CreateJobCompletedEventArgs)
        
        Public Event CreateAdvertisingJobCompleted As System.EventHandler(Of CreateAdvertisingJobCompletedEventArgs)
        
        Public Event CreateBatchJobCompleted As System.EventHandler(Of CreateBatchJobCompletedEventArgs)
        
        Public Event GetJobStatusCompleted As System.EventHandler(Of GetJobStatusCompletedEventArgs)
        
        Public Event GetJobIdFromClientTransactionIdCompleted As System.EventHandler(Of GetJobIdFromClientTransactionIdCompletedEventArgs)
        
        Public Event PreviewDocumentFirstPageCompleted As System.EventHandler(Of PreviewDocumentFirstPageCompletedEventArgs)
        
        Public Event PreviewDocumentRecipientCompleted As System.EventHandler(Of PreviewDocumentRecipientCompletedEventArgs)
        
        Public Event GetDocumentRecipientCompleted As System.EventHandler(Of GetDocumentRecipientCompletedEventArgs)
        
        Public Event CalculateAdvertisingJobCompleted As System.EventHandler(Of CalculateAdvertisingJobCompletedEventArgs)
        
        Public Event CalculateAdvertisingJobInputCompleted As System.EventHandler(Of CalculateAdvertisingJobInputCompletedEventArgs)
        
        Public Event CalculatePriceCompleted As System.EventHandler(Of CalculatePriceCompletedEventArgs)
        
        Public Event CalculatePriceShortCompleted As System.EventHandler(Of CalculatePriceShortCompletedEventArgs)
        
        Public Event CalculatePriceDataSafeCompleted As System.EventHandler(Of CalculatePriceDataSafeCompletedEventArgs)
        
        Public Event CalculatePriceInputCompleted As System.EventHandler(Of CalculatePriceInputCompletedEventArgs)
        
        Public Event GetContingentCompleted As System.EventHandler(Of GetContingentCompletedEventArgs)
        
        Public Event GetAvailableEnvelopingMethodsCompleted As System.EventHandler(Of GetAvailableEnvelopingMethodsCompletedEventArgs)
        
        Public Event GetAvailablePaperMethodesCompleted As System.EventHandler(Of GetAvailablePaperMethodesCompletedEventArgs)
        
        Public Event GetAvailableConvertMethodsCompleted As System.EventHandler(Of GetAvailableConvertMethodsCompletedEventArgs)
        
        Public Event GetSupportedFileFormatsCompleted As System.EventHandler(Of GetSupportedFileFormatsCompletedEventArgs)
        
        Public Event GetAvailableDeliverByMethodsCompleted As System.EventHandler(Of GetAvailableDeliverByMethodsCompletedEventArgs)
        
        ''' <summary>
        ''' Several operations can share one set of handlers only by checking the args type, because
        ''' each event has its own args class and no common event covers all operations.
        ''' </summary>
        Public Event GetAttachmentsCompleted As System.EventHandler(Of GetAttachmentsCompletedEventArgs)
        
        Public Event GetUserGroupsCompleted As System.EventHandler(Of GetUserGroupsCompletedEventArgs)
        
        Public Event GetUsersInGroupCompleted As System.EventHandler(Of GetUsersInGroupCompletedEventArgs)
        
        Public Event GetCostObjectsCompleted As System.EventHandler(Of GetCostObjectsCompletedEventArgs)
        
        Public Event GetAttachmentPreviewCompleted As System.EventHandler(Of GetAttachmentPreviewCompletedEventArgs)
        
        Public Event CreateCircularJobCompleted As System.EventHandler(Of CreateCircularJobCompletedEventArgs)
        
        Public Event CreateSerialJobCompleted As System.EventHandler(Of CreateSerialJobCompletedEventArgs)
        
        Public Event GetAttachmentCompleted As System.EventHandler(Of GetAttachmentCompletedEventArgs)
        
        Public Event GetAvailableAttachmentMethodesCompleted As System.EventHandler(Of GetAvailableAttachmentMethodesCompletedEventArgs)
        
        Public Event GetJobsListCompleted As System.EventHandler(Of GetJobsListCompletedEventArgs)
        
        Public Event GetJobsCompleted As System.EventHandler(Of GetJobsCompletedEventArgs)
        
        Public Event GetJobsByReferenceIdCompleted As System.EventHandler(Of GetJobsByReferenceIdCompletedEventArgs)
        
        Public Event GetAvailableJobStatusMethodsCompleted As System.EventHandler(Of GetAvailableJobStatusMethodsCompletedEventArgs)
        
        ''' <summary>
        ''' When one handler object subscribes to the same event twice, it is invoked twice per
        ''' completion, since VB events keep every added delegate. Duplicate AddHandler calls are a
        ''' common source of doubled processing.
        ''' </summary>
        Public Event ApproveJobCompleted As System.EventHandler(Of ApproveJobCompletedEventArgs)
        
        Public Event CancelJobCompleted As System.EventHandler(Of CancelJobCompletedEventArgs)
        
        Public Event CheckRecipientForDeliveryCompleted As System.EventHandler(Of CheckRecipientForDeliveryCompletedEventArgs)
        
        Public Event GetJobsToApproveCompleted As System.EventHandler(Of GetJobsToApproveCompletedEventArgs)
        
        Public Event CancelScheduledJobCompleted As System.EventHandler(Of CancelScheduledJobCompletedEventArgs)
        
        Public Event CountProcessedJobCompleted As System.EventHandler(Of CountProcessedJobCompletedEventArgs)
        
        Public Event DeleteJobCompleted As System.EventHandler(Of DeleteJobCompletedEventArgs)
        
        Public Event IsJobProcessingCompleted As System.EventHandler(Of IsJobProcessingCompletedEventArgs)
        
        Public Event GetPriceListCompleted As System.EventHandler(Of GetPriceListCompletedEventArgs)
        
        Public Event AddPresetCompleted As System.EventHandler(Of AddPresetCompletedEventArgs)
        
        Public Event DeletePresetCompleted As System.EventHandler(Of DeletePresetCompletedEventArgs)
        
        Public Event GetPresetsCompleted As System.EventHandler(Of GetPresetsCompletedEventArgs)
        
        Public Event UpdatePresetCompleted As System.EventHandler(Of UpdatePresetCompletedEventArgs)
        
        Public Event GetPresetByIdCompleted As System.EventHandler(Of GetPresetByIdCompletedEventArgs)
        
        ''' <summary>
        ''' These three invoice events pair by name with the completion-callback fields declared
        ''' just before the events, as the other events pair with their field triads.
        ''' </summary>
        Public Event GetInvoiceByInvoiceNumberCompleted As System.EventHandler(Of GetInvoiceByInvoiceNumberCompletedEventArgs)
        
        Public Event GetInvoiceByJobIdCompleted As System.EventHandler(Of GetInvoiceByJobIdCompletedEventArgs)
        
        ''' <summary>
        ''' Because the class implements BriefManagerSoap, every member of that interface needs an
        ''' implementing method. Adding an operation to the interface without one stops the class
        ''' from compiling, and the matching fields and event follow the three-field pattern used
        ''' above.
        ''' </summary>
        Public Event GetInvoicesCompleted As System.EventHandler(Of GetInvoicesCompletedEventArgs)
        
    End Class
    
End Namespace
