' Declares the client-side WCF service contract through which the program calls a remote SOAP
' service for jobs, prices, attachments, presets, invoices and related lookups. Each remote
' operation appears three times: a blocking method, and a Begin/End pair marked AsyncPattern that
' WCF merges into the same operation because both carry the same Action. Each Action here is the
' contract namespace followed by the synchronous method name. A caller builds one request object,
' sends it through a proxy or channel that implements this interface, and reads one response
' object back. The interface holds no state, and in the asynchronous form each Begin must be
' followed by exactly one End that receives the IAsyncResult it returned.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace HybridService
    
    ''' <summary>
    ''' ConfigurationName is the name a client endpoint in the application configuration uses for
    ''' this contract, so it must stay in step with that configuration even if the VB interface is
    ''' renamed. Namespace is the XML namespace of the contract and the prefix of every Action
    ''' below, so changing it changes the messages on the wire and must agree with the service.
    ''' GeneratedCodeAttribute lets code-analysis tools treat the type as generated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="https://api.lettergate.example/hybrid/1.0.1/", ConfigurationName:="HybridService.BriefManagerSoap")>  _
    Public Interface BriefManagerSoap
        
        ''' <summary>
        ''' Blocking call: the calling thread waits until the reply arrives, or until the binding's
        ''' send timeout runs out and WCF throws a TimeoutException. ReplyAction "*" tells WCF to
        ''' accept the reply whatever Action header it carries. The request travels as one
        ''' GetSignedFilesRequest and the result comes back as one GetSignedFilesResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetSignedFiles", ReplyAction:="*")>  _
        Function GetSignedFiles(ByVal request As GetSignedFilesRequest) As GetSignedFilesResponse
        
        ''' <summary>
        ''' With AsyncPattern set to True, this is the start half of the same operation as
        ''' GetSignedFiles, and WCF pairs the two because their Action strings are identical. Begin
        ''' returns at once with an IAsyncResult. The callback runs when the reply is ready,
        ''' possibly on another thread, and asyncState comes back unchanged as
        ''' IAsyncResult.AsyncState. The callback may be Nothing when the caller waits or polls
        ''' instead.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetSignedFiles", ReplyAction:="*")>  _
        Function BeginGetSignedFiles(ByVal request As GetSignedFilesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Has no OperationContractAttribute because WCF finds it by name: it must be called End
        ''' plus the text after Begin, take the IAsyncResult from BeginGetSignedFiles, and return
        ''' the same type as the blocking method. If the call has not finished, End blocks until the
        ''' reply arrives. Faults returned by the service are thrown here, so call it exactly once
        ''' for each Begin, inside a Try block.
        ''' </summary>
        Function EndGetSignedFiles(ByVal result As System.IAsyncResult) As GetSignedFilesResponse
        
        ''' <summary>
        ''' Disable and Enable ConsolidatedConsignment are separate operations with separate Actions
        ''' and request types. The contract enforces no order between them, so any sequencing rule
        ''' lies with the caller or the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/DisableConsolidatedConsignment", ReplyAction:="*")>  _
        Function DisableConsolidatedConsignment(ByVal request As DisableConsolidatedConsignmentRequest) As DisableConsolidatedConsignmentResponse
        
        ''' <summary>
        ''' Shares its Action with DisableConsolidatedConsignment. If this method is renamed without
        ''' renaming EndDisableConsolidatedConsignment to match, WCF cannot pair Begin with End and
        ''' rejects the contract when the channel or proxy is built.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/DisableConsolidatedConsignment", ReplyAction:="*")>  _
        Function BeginDisableConsolidatedConsignment(ByVal request As DisableConsolidatedConsignmentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDisableConsolidatedConsignment(ByVal result As System.IAsyncResult) As DisableConsolidatedConsignmentResponse
        
        ''' <summary>
        ''' What goes on the wire is the explicit Action, not the method name. Renaming this VB
        ''' method therefore leaves the message the service receives unchanged, while editing the
        ''' Action string does change it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/EnableConsolidatedConsignment", ReplyAction:="*")>  _
        Function EnableConsolidatedConsignment(ByVal request As EnableConsolidatedConsignmentRequest) As EnableConsolidatedConsignmentResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/EnableConsolidatedConsignment", ReplyAction:="*")>  _
        Function BeginEnableConsolidatedConsignment(ByVal request As EnableConsolidatedConsignmentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndEnableConsolidatedConsignment(ByVal result As System.IAsyncResult) As EnableConsolidatedConsignmentResponse
        
        ''' <summary>
        ''' IsOneWay is left at its default of False, as it is for every operation in this contract.
        ''' Even a call whose response carries little still waits for the service's answer before
        ''' returning.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetConsolidatedConsignments", ReplyAction:="*")>  _
        Function GetConsolidatedConsignments(ByVal request As GetConsolidatedConsignmentsRequest) As GetConsolidatedConsignmentsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetConsolidatedConsignments", ReplyAction:="*")>  _
        Function BeginGetConsolidatedConsignments(ByVal request As GetConsolidatedConsignmentsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetConsolidatedConsignments(ByVal result As System.IAsyncResult) As GetConsolidatedConsignmentsResponse
        
        ''' <summary>
        ''' To add an operation next to this one, declare all three members the same way: the
        ''' blocking method and the Begin method with the same Action, and an End method without an
        ''' attribute. If End is left out while Begin exists, WCF rejects the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetNotifications", ReplyAction:="*")>  _
        Function GetNotifications(ByVal request As GetNotificationsRequest) As GetNotificationsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetNotifications", ReplyAction:="*")>  _
        Function BeginGetNotifications(ByVal request As GetNotificationsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetNotifications(ByVal result As System.IAsyncResult) As GetNotificationsResponse
        
        ''' <summary>
        ''' GetSignature and GetSignatures differ by one letter in both the method name and the
        ''' Action. Each request type belongs only with its own Action, so swapping the Action
        ''' strings would send one request shape to the other operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetSignature", ReplyAction:="*")>  _
        Function GetSignature(ByVal request As GetSignatureRequest) As GetSignatureResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetSignature", ReplyAction:="*")>  _
        Function BeginGetSignature(ByVal request As GetSignatureRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetSignature(ByVal result As System.IAsyncResult) As GetSignatureResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetSignatures", ReplyAction:="*")>  _
        Function GetSignatures(ByVal request As GetSignaturesRequest) As GetSignaturesResponse
        
        ''' <summary>
        ''' Pass the IAsyncResult returned here only to EndGetSignatures, the End method WCF pairs
        ''' with this Begin, and not to EndGetSignature, which belongs to a different operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetSignatures", ReplyAction:="*")>  _
        Function BeginGetSignatures(ByVal request As GetSignaturesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetSignatures(ByVal result As System.IAsyncResult) As GetSignaturesResponse
        
        ''' <summary>
        ''' Callers reach this and every other operation through an object that implements the
        ''' interface, such as a channel from ChannelFactory(Of BriefManagerSoap) or a ClientBase
        ''' proxy. That object, not this contract, supplies the endpoint address and the binding.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAllowedFaxCountries", ReplyAction:="*")>  _
        Function GetAllowedFaxCountries(ByVal request As GetAllowedFaxCountriesRequest) As GetAllowedFaxCountriesResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAllowedFaxCountries", ReplyAction:="*")>  _
        Function BeginGetAllowedFaxCountries(ByVal request As GetAllowedFaxCountriesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAllowedFaxCountries(ByVal result As System.IAsyncResult) As GetAllowedFaxCountriesResponse
        
        ''' <summary>
        ''' The blocking form holds the calling thread for the whole round trip. On a UI thread,
        ''' BeginGetAllowedSmsCountriesAndCodes with a callback keeps the interface responsive.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAllowedSmsCountriesAndCodes", ReplyAction:="*")>  _
        Function GetAllowedSmsCountriesAndCodes(ByVal request As GetAllowedSmsCountriesAndCodesRequest) As GetAllowedSmsCountriesAndCodesResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAllowedSmsCountriesAndCodes", ReplyAction:="*")>  _
        Function BeginGetAllowedSmsCountriesAndCodes(ByVal request As GetAllowedSmsCountriesAndCodesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAllowedSmsCountriesAndCodes(ByVal result As System.IAsyncResult) As GetAllowedSmsCountriesAndCodesResponse
        
        ''' <summary>
        ''' The name PreviewCopie appears exactly as written in the Action. A service that
        ''' dispatches on Action compares the string exactly, including case and spelling, so the
        ''' text must stay as it is.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/PreviewCopie", ReplyAction:="*")>  _
        Function PreviewCopie(ByVal request As PreviewCopieRequest) As PreviewCopieResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/PreviewCopie", ReplyAction:="*")>  _
        Function BeginPreviewCopie(ByVal request As PreviewCopieRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndPreviewCopie(ByVal result As System.IAsyncResult) As PreviewCopieResponse
        
        ''' <summary>
        ''' The contract declares no session requirement, because SessionMode stays at its default.
        ''' Nothing here makes a CheckAuth call affect later calls; any such effect depends on the
        ''' binding and the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CheckAuth", ReplyAction:="*")>  _
        Function CheckAuth(ByVal request As CheckAuthRequest) As CheckAuthResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CheckAuth", ReplyAction:="*")>  _
        Function BeginCheckAuth(ByVal request As CheckAuthRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheckAuth(ByVal result As System.IAsyncResult) As CheckAuthResponse
        
        ''' <summary>
        ''' If the blocking call times out on the client, the request may still have reached the
        ''' service, and the contract offers no way to tell. Retrying a create call such as this one
        ''' can therefore submit it twice.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateSms", ReplyAction:="*")>  _
        Function CreateSms(ByVal request As CreateSmsRequest) As CreateSmsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateSms", ReplyAction:="*")>  _
        Function BeginCreateSms(ByVal request As CreateSmsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateSms(ByVal result As System.IAsyncResult) As CreateSmsResponse
        
        ''' <summary>
        ''' CreateSafeTransferJob, CreateOcrJob, CreateJob, CreateAdvertisingJob, CreateBatchJob,
        ''' CreateCircularJob and CreateSerialJob each have their own request and response types.
        ''' The caller picks the kind of job by which method it calls and which request type it
        ''' fills.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateSafeTransferJob", ReplyAction:="*")>  _
        Function CreateSafeTransferJob(ByVal request As CreateSafeTransferJobRequest) As CreateSafeTransferJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateSafeTransferJob", ReplyAction:="*")>  _
        Function BeginCreateSafeTransferJob(ByVal request As CreateSafeTransferJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateSafeTransferJob(ByVal result As System.IAsyncResult) As CreateSafeTransferJobResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateOcrJob", ReplyAction:="*")>  _
        Function CreateOcrJob(ByVal request As CreateOcrJobRequest) As CreateOcrJobResponse
        
        ''' <summary>
        ''' asyncState comes back untouched as IAsyncResult.AsyncState. A caller can, for example,
        ''' pass the CreateOcrJobRequest itself here so the callback knows which submission
        ''' finished.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateOcrJob", ReplyAction:="*")>  _
        Function BeginCreateOcrJob(ByVal request As CreateOcrJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateOcrJob(ByVal result As System.IAsyncResult) As CreateOcrJobResponse
        
        ''' <summary>
        ''' A fault returned by the service surfaces in the blocking form as an exception thrown
        ''' from this call. After a communication error the underlying channel can end up in the
        ''' Faulted state, and then it cannot be used for later calls until it is replaced.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateJob", ReplyAction:="*")>  _
        Function CreateJob(ByVal request As CreateJobRequest) As CreateJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateJob", ReplyAction:="*")>  _
        Function BeginCreateJob(ByVal request As CreateJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateJob(ByVal result As System.IAsyncResult) As CreateJobResponse
        
        ''' <summary>
        ''' CreateAdvertisingJob is a separate operation from CalculateAdvertisingJob and
        ''' CalculateAdvertisingJobInput further down. Nothing in the contract requires either
        ''' calculation to be called first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateAdvertisingJob", ReplyAction:="*")>  _
        Function CreateAdvertisingJob(ByVal request As CreateAdvertisingJobRequest) As CreateAdvertisingJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateAdvertisingJob", ReplyAction:="*")>  _
        Function BeginCreateAdvertisingJob(ByVal request As CreateAdvertisingJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateAdvertisingJob(ByVal result As System.IAsyncResult) As CreateAdvertisingJobResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateBatchJob", ReplyAction:="*")>  _
        Function CreateBatchJob(ByVal request As CreateBatchJobRequest) As CreateBatchJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateBatchJob", ReplyAction:="*")>  _
        Function BeginCreateBatchJob(ByVal request As CreateBatchJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks if the batch call has not finished yet. Calling it from the callback given to
        ''' BeginCreateBatchJob avoids the wait, and exceptions must be caught here because this is
        ''' where a failed call reports.
        ''' </summary>
        Function EndCreateBatchJob(ByVal result As System.IAsyncResult) As CreateBatchJobResponse
        
        ''' <summary>
        ''' Each status check is a full round trip. With the Begin form, several status calls can be
        ''' in flight at once on one proxy, each tracked by its own IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobStatus", ReplyAction:="*")>  _
        Function GetJobStatus(ByVal request As GetJobStatusRequest) As GetJobStatusResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobStatus", ReplyAction:="*")>  _
        Function BeginGetJobStatus(ByVal request As GetJobStatusRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJobStatus(ByVal result As System.IAsyncResult) As GetJobStatusResponse
        
        ''' <summary>
        ''' The job id comes back inside GetJobIdFromClientTransactionIdResponse rather than as a
        ''' bare value, because every operation in this contract passes one wrapper object in each
        ''' direction.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobIdFromClientTransactionId", ReplyAction:="*")>  _
        Function GetJobIdFromClientTransactionId(ByVal request As GetJobIdFromClientTransactionIdRequest) As GetJobIdFromClientTransactionIdResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobIdFromClientTransactionId", ReplyAction:="*")>  _
        Function BeginGetJobIdFromClientTransactionId(ByVal request As GetJobIdFromClientTransactionIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJobIdFromClientTransactionId(ByVal result As System.IAsyncResult) As GetJobIdFromClientTransactionIdResponse
        
        ''' <summary>
        ''' The whole reply arrives as one message. A large reply can exceed the binding's
        ''' MaxReceivedMessageSize, which is 65536 bytes by default, and then fails on receipt until
        ''' that limit is raised in the binding.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/PreviewDocumentFirstPage", ReplyAction:="*")>  _
        Function PreviewDocumentFirstPage(ByVal request As PreviewDocumentFirstPageRequest) As PreviewDocumentFirstPageResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/PreviewDocumentFirstPage", ReplyAction:="*")>  _
        Function BeginPreviewDocumentFirstPage(ByVal request As PreviewDocumentFirstPageRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndPreviewDocumentFirstPage(ByVal result As System.IAsyncResult) As PreviewDocumentFirstPageResponse
        
        ''' <summary>
        ''' PreviewDocumentRecipient and GetDocumentRecipient below are separate Actions with
        ''' separate message types. Compare their response types before using one call in place of
        ''' the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/PreviewDocumentRecipient", ReplyAction:="*")>  _
        Function PreviewDocumentRecipient(ByVal request As PreviewDocumentRecipientRequest) As PreviewDocumentRecipientResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/PreviewDocumentRecipient", ReplyAction:="*")>  _
        Function BeginPreviewDocumentRecipient(ByVal request As PreviewDocumentRecipientRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndPreviewDocumentRecipient(ByVal result As System.IAsyncResult) As PreviewDocumentRecipientResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetDocumentRecipient", ReplyAction:="*")>  _
        Function GetDocumentRecipient(ByVal request As GetDocumentRecipientRequest) As GetDocumentRecipientResponse
        
        ''' <summary>
        ''' Starting several Begin calls before ending any of them is allowed. Each End must receive
        ''' the IAsyncResult of its own Begin, and the calls may complete in any order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetDocumentRecipient", ReplyAction:="*")>  _
        Function BeginGetDocumentRecipient(ByVal request As GetDocumentRecipientRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetDocumentRecipient(ByVal result As System.IAsyncResult) As GetDocumentRecipientResponse
        
        ''' <summary>
        ''' CalculateAdvertisingJob and CalculateAdvertisingJobInput differ in both Action and
        ''' request type. A caller moving from one to the other must build a different request
        ''' object, not only call a different method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CalculateAdvertisingJob", ReplyAction:="*")>  _
        Function CalculateAdvertisingJob(ByVal request As CalculateAdvertisingJobRequest) As CalculateAdvertisingJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CalculateAdvertisingJob", ReplyAction:="*")>  _
        Function BeginCalculateAdvertisingJob(ByVal request As CalculateAdvertisingJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalculateAdvertisingJob(ByVal result As System.IAsyncResult) As CalculateAdvertisingJobResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CalculateAdvertisingJobInput", ReplyAction:="*")>  _
        Function CalculateAdvertisingJobInput(ByVal request As CalculateAdvertisingJobInputRequest) As CalculateAdvertisingJobInputResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CalculateAdvertisingJobInput", ReplyAction:="*")>  _
        Function BeginCalculateAdvertisingJobInput(ByVal request As CalculateAdvertisingJobInputRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the same CalculateAdvertisingJobInputResponse type as the blocking form. Code
        ''' that handles the result can therefore be shared between the synchronous and asynchronous
        ''' paths.
        ''' </summary>
        Function EndCalculateAdvertisingJobInput(ByVal result As System.IAsyncResult) As CalculateAdvertisingJobInputResponse
        
        ''' <summary>
        ''' Four pricing operations follow one another: CalculatePrice, CalculatePriceShort,
        ''' CalculatePriceDataSafe and CalculatePriceInput. Each has its own Action and message
        ''' types, so switching a caller between them means changing both the request it builds and
        ''' the response it reads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePrice", ReplyAction:="*")>  _
        Function CalculatePrice(ByVal request As CalculatePriceRequest) As CalculatePriceResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePrice", ReplyAction:="*")>  _
        Function BeginCalculatePrice(ByVal request As CalculatePriceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalculatePrice(ByVal result As System.IAsyncResult) As CalculatePriceResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePriceShort", ReplyAction:="*")>  _
        Function CalculatePriceShort(ByVal request As CalculatePriceShortRequest) As CalculatePriceShortResponse
        
        ''' <summary>
        ''' Completion is reported through callback. An exception thrown inside that callback does
        ''' not travel back to the code that called Begin, so the callback should catch whatever
        ''' EndCalculatePriceShort throws.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePriceShort", ReplyAction:="*")>  _
        Function BeginCalculatePriceShort(ByVal request As CalculatePriceShortRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalculatePriceShort(ByVal result As System.IAsyncResult) As CalculatePriceShortResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePriceDataSafe", ReplyAction:="*")>  _
        Function CalculatePriceDataSafe(ByVal request As CalculatePriceDataSafeRequest) As CalculatePriceDataSafeResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePriceDataSafe", ReplyAction:="*")>  _
        Function BeginCalculatePriceDataSafe(ByVal request As CalculatePriceDataSafeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' An IAsyncResult from BeginCalculatePriceDataSafe is valid only here. Once the result has
        ''' been ended, it should not be passed to End again.
        ''' </summary>
        Function EndCalculatePriceDataSafe(ByVal result As System.IAsyncResult) As CalculatePriceDataSafeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePriceInput", ReplyAction:="*")>  _
        Function CalculatePriceInput(ByVal request As CalculatePriceInputRequest) As CalculatePriceInputResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CalculatePriceInput", ReplyAction:="*")>  _
        Function BeginCalculatePriceInput(ByVal request As CalculatePriceInputRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCalculatePriceInput(ByVal result As System.IAsyncResult) As CalculatePriceInputResponse
        
        ''' <summary>
        ''' Because ReplyAction is "*", the reply is not checked against an expected Action header.
        ''' WCF reads its body as GetContingentResponse whatever Action the service puts on it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetContingent", ReplyAction:="*")>  _
        Function GetContingent(ByVal request As GetContingentRequest) As GetContingentResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetContingent", ReplyAction:="*")>  _
        Function BeginGetContingent(ByVal request As GetContingentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetContingent(ByVal result As System.IAsyncResult) As GetContingentResponse
        
        ''' <summary>
        ''' This starts a run of lookup operations: enveloping, paper, convert, supported file
        ''' formats and deliver-by. Each is independent with its own message types, so the lookups
        ''' can be fetched in any order or in parallel through their Begin forms.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableEnvelopingMethods", ReplyAction:="*")>  _
        Function GetAvailableEnvelopingMethods(ByVal request As GetAvailableEnvelopingMethodsRequest) As GetAvailableEnvelopingMethodsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableEnvelopingMethods", ReplyAction:="*")>  _
        Function BeginGetAvailableEnvelopingMethods(ByVal request As GetAvailableEnvelopingMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAvailableEnvelopingMethods(ByVal result As System.IAsyncResult) As GetAvailableEnvelopingMethodsResponse
        
        ''' <summary>
        ''' The method name and its Action are spelled the same way. Keep them in step when editing:
        ''' the Action string is what gets sent, while the method name fixes the Begin and End names
        ''' WCF looks for.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailablePaperMethodes", ReplyAction:="*")>  _
        Function GetAvailablePaperMethodes(ByVal request As GetAvailablePaperMethodesRequest) As GetAvailablePaperMethodesResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailablePaperMethodes", ReplyAction:="*")>  _
        Function BeginGetAvailablePaperMethodes(ByVal request As GetAvailablePaperMethodesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAvailablePaperMethodes(ByVal result As System.IAsyncResult) As GetAvailablePaperMethodesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableConvertMethods", ReplyAction:="*")>  _
        Function GetAvailableConvertMethods(ByVal request As GetAvailableConvertMethodsRequest) As GetAvailableConvertMethodsResponse
        
        ''' <summary>
        ''' Like every Begin in this contract, it takes exactly the blocking method's request plus
        ''' callback and asyncState. Adding or removing a parameter breaks the match WCF makes with
        ''' GetAvailableConvertMethods.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableConvertMethods", ReplyAction:="*")>  _
        Function BeginGetAvailableConvertMethods(ByVal request As GetAvailableConvertMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAvailableConvertMethods(ByVal result As System.IAsyncResult) As GetAvailableConvertMethodsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetSupportedFileFormats", ReplyAction:="*")>  _
        Function GetSupportedFileFormats(ByVal request As GetSupportedFileFormatsRequest) As GetSupportedFileFormatsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetSupportedFileFormats", ReplyAction:="*")>  _
        Function BeginGetSupportedFileFormats(ByVal request As GetSupportedFileFormatsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Called on a completed IAsyncResult, it returns without waiting. Checking IsCompleted
        ''' first lets a caller poll instead of supplying a callback.
        ''' </summary>
        Function EndGetSupportedFileFormats(ByVal result As System.IAsyncResult) As GetSupportedFileFormatsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableDeliverByMethods", ReplyAction:="*")>  _
        Function GetAvailableDeliverByMethods(ByVal request As GetAvailableDeliverByMethodsRequest) As GetAvailableDeliverByMethodsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableDeliverByMethods", ReplyAction:="*")>  _
        Function BeginGetAvailableDeliverByMethods(ByVal request As GetAvailableDeliverByMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Both this End and the blocking GetAvailableDeliverByMethods return
        ''' GetAvailableDeliverByMethodsResponse. If the two return types differed, WCF could not
        ''' merge them into one operation.
        ''' </summary>
        Function EndGetAvailableDeliverByMethods(ByVal result As System.IAsyncResult) As GetAvailableDeliverByMethodsResponse
        
        ''' <summary>
        ''' GetAttachments, GetAttachment and GetAttachmentPreview are three separate operations.
        ''' The singular and plural forms are different Actions, so a slip between them in an Action
        ''' string sends the request to the wrong operation instead of failing locally.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAttachments", ReplyAction:="*")>  _
        Function GetAttachments(ByVal request As GetAttachmentsRequest) As GetAttachmentsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAttachments", ReplyAction:="*")>  _
        Function BeginGetAttachments(ByVal request As GetAttachmentsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAttachments(ByVal result As System.IAsyncResult) As GetAttachmentsResponse
        
        ''' <summary>
        ''' The contract does not link GetUserGroups to GetUsersInGroup. Any value a caller carries
        ''' from one response into the next request is moved by the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetUserGroups", ReplyAction:="*")>  _
        Function GetUserGroups(ByVal request As GetUserGroupsRequest) As GetUserGroupsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetUserGroups", ReplyAction:="*")>  _
        Function BeginGetUserGroups(ByVal request As GetUserGroupsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUserGroups(ByVal result As System.IAsyncResult) As GetUserGroupsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetUsersInGroup", ReplyAction:="*")>  _
        Function GetUsersInGroup(ByVal request As GetUsersInGroupRequest) As GetUsersInGroupResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetUsersInGroup", ReplyAction:="*")>  _
        Function BeginGetUsersInGroup(ByVal request As GetUsersInGroupRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetUsersInGroup(ByVal result As System.IAsyncResult) As GetUsersInGroupResponse
        
        ''' <summary>
        ''' Like the other calls, it runs on whatever channel the implementing object holds. A proxy
        ''' that has been closed or has faulted throws before any message is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetCostObjects", ReplyAction:="*")>  _
        Function GetCostObjects(ByVal request As GetCostObjectsRequest) As GetCostObjectsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetCostObjects", ReplyAction:="*")>  _
        Function BeginGetCostObjects(ByVal request As GetCostObjectsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCostObjects(ByVal result As System.IAsyncResult) As GetCostObjectsResponse
        
        ''' <summary>
        ''' The preview reply arrives as a single message, so the same MaxReceivedMessageSize limit
        ''' that applies to the document previews applies here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAttachmentPreview", ReplyAction:="*")>  _
        Function GetAttachmentPreview(ByVal request As GetAttachmentPreviewRequest) As GetAttachmentPreviewResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAttachmentPreview", ReplyAction:="*")>  _
        Function BeginGetAttachmentPreview(ByVal request As GetAttachmentPreviewRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAttachmentPreview(ByVal result As System.IAsyncResult) As GetAttachmentPreviewResponse
        
        ''' <summary>
        ''' CreateCircularJob and CreateSerialJob are separate operations with their own message
        ''' types. Which one is called decides which request type the caller has to fill.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateCircularJob", ReplyAction:="*")>  _
        Function CreateCircularJob(ByVal request As CreateCircularJobRequest) As CreateCircularJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateCircularJob", ReplyAction:="*")>  _
        Function BeginCreateCircularJob(ByVal request As CreateCircularJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateCircularJob(ByVal result As System.IAsyncResult) As CreateCircularJobResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CreateSerialJob", ReplyAction:="*")>  _
        Function CreateSerialJob(ByVal request As CreateSerialJobRequest) As CreateSerialJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CreateSerialJob", ReplyAction:="*")>  _
        Function BeginCreateSerialJob(ByVal request As CreateSerialJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCreateSerialJob(ByVal result As System.IAsyncResult) As CreateSerialJobResponse
        
        ''' <summary>
        ''' Unlike GetAttachments, this operation has a singular name and its own
        ''' GetAttachmentRequest and GetAttachmentResponse types. A response from one cannot be read
        ''' as the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAttachment", ReplyAction:="*")>  _
        Function GetAttachment(ByVal request As GetAttachmentRequest) As GetAttachmentResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAttachment", ReplyAction:="*")>  _
        Function BeginGetAttachment(ByVal request As GetAttachmentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAttachment(ByVal result As System.IAsyncResult) As GetAttachmentResponse
        
        ''' <summary>
        ''' The name GetAvailableAttachmentMethodes is kept verbatim in the Action. It must match
        ''' what the service expects character for character.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableAttachmentMethodes", ReplyAction:="*")>  _
        Function GetAvailableAttachmentMethodes(ByVal request As GetAvailableAttachmentMethodesRequest) As GetAvailableAttachmentMethodesResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableAttachmentMethodes", ReplyAction:="*")>  _
        Function BeginGetAvailableAttachmentMethodes(ByVal request As GetAvailableAttachmentMethodesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAvailableAttachmentMethodes(ByVal result As System.IAsyncResult) As GetAvailableAttachmentMethodesResponse
        
        ''' <summary>
        ''' GetJobsList, GetJobs and GetJobsByReferenceId are three distinct listing operations.
        ''' They differ in Action and in request type, and the contract says nothing about whether
        ''' their results overlap.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobsList", ReplyAction:="*")>  _
        Function GetJobsList(ByVal request As GetJobsListRequest) As GetJobsListResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobsList", ReplyAction:="*")>  _
        Function BeginGetJobsList(ByVal request As GetJobsListRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJobsList(ByVal result As System.IAsyncResult) As GetJobsListResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobs", ReplyAction:="*")>  _
        Function GetJobs(ByVal request As GetJobsRequest) As GetJobsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobs", ReplyAction:="*")>  _
        Function BeginGetJobs(ByVal request As GetJobsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJobs(ByVal result As System.IAsyncResult) As GetJobsResponse
        
        ''' <summary>
        ''' The reference id travels inside GetJobsByReferenceIdRequest. The interface has no extra
        ''' parameter for it, so adding a filter means changing that request type, not this
        ''' signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobsByReferenceId", ReplyAction:="*")>  _
        Function GetJobsByReferenceId(ByVal request As GetJobsByReferenceIdRequest) As GetJobsByReferenceIdResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobsByReferenceId", ReplyAction:="*")>  _
        Function BeginGetJobsByReferenceId(ByVal request As GetJobsByReferenceIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJobsByReferenceId(ByVal result As System.IAsyncResult) As GetJobsByReferenceIdResponse
        
        ''' <summary>
        ''' A lookup that is independent of GetJobStatus. Calling one does not require calling the
        ''' other first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableJobStatusMethods", ReplyAction:="*")>  _
        Function GetAvailableJobStatusMethods(ByVal request As GetAvailableJobStatusMethodsRequest) As GetAvailableJobStatusMethodsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetAvailableJobStatusMethods", ReplyAction:="*")>  _
        Function BeginGetAvailableJobStatusMethods(ByVal request As GetAvailableJobStatusMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAvailableJobStatusMethods(ByVal result As System.IAsyncResult) As GetAvailableJobStatusMethodsResponse
        
        ''' <summary>
        ''' ApproveJob and GetJobsToApprove further down are separate Actions. Any link between
        ''' listing jobs and approving them is made by the caller passing values from one response
        ''' into the next request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/ApproveJob", ReplyAction:="*")>  _
        Function ApproveJob(ByVal request As ApproveJobRequest) As ApproveJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/ApproveJob", ReplyAction:="*")>  _
        Function BeginApproveJob(ByVal request As ApproveJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndApproveJob(ByVal result As System.IAsyncResult) As ApproveJobResponse
        
        ''' <summary>
        ''' CancelJob, CancelScheduledJob and DeleteJob are three distinct operations with their own
        ''' message types. Retrying one of them after a client-side timeout can repeat an action
        ''' that already reached the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CancelJob", ReplyAction:="*")>  _
        Function CancelJob(ByVal request As CancelJobRequest) As CancelJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CancelJob", ReplyAction:="*")>  _
        Function BeginCancelJob(ByVal request As CancelJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCancelJob(ByVal result As System.IAsyncResult) As CancelJobResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CheckRecipientForDelivery", ReplyAction:="*")>  _
        Function CheckRecipientForDelivery(ByVal request As CheckRecipientForDeliveryRequest) As CheckRecipientForDeliveryResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CheckRecipientForDelivery", ReplyAction:="*")>  _
        Function BeginCheckRecipientForDelivery(ByVal request As CheckRecipientForDeliveryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheckRecipientForDelivery(ByVal result As System.IAsyncResult) As CheckRecipientForDeliveryResponse
        
        ''' <summary>
        ''' With the Begin form, the list can be requested while other work continues. The result is
        ''' only available once EndGetJobsToApprove has been called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobsToApprove", ReplyAction:="*")>  _
        Function GetJobsToApprove(ByVal request As GetJobsToApproveRequest) As GetJobsToApproveResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetJobsToApprove", ReplyAction:="*")>  _
        Function BeginGetJobsToApprove(ByVal request As GetJobsToApproveRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJobsToApprove(ByVal result As System.IAsyncResult) As GetJobsToApproveResponse
        
        ''' <summary>
        ''' Has its own Action, separate from CancelJob. Code that handles both kinds of
        ''' cancellation must call the matching operation rather than reuse one request type for the
        ''' other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CancelScheduledJob", ReplyAction:="*")>  _
        Function CancelScheduledJob(ByVal request As CancelScheduledJobRequest) As CancelScheduledJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CancelScheduledJob", ReplyAction:="*")>  _
        Function BeginCancelScheduledJob(ByVal request As CancelScheduledJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCancelScheduledJob(ByVal result As System.IAsyncResult) As CancelScheduledJobResponse
        
        ''' <summary>
        ''' CountProcessedJob and IsJobProcessing are independent reads. Each call makes its own
        ''' round trip, and nothing is cached on the client side of this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/CountProcessedJob", ReplyAction:="*")>  _
        Function CountProcessedJob(ByVal request As CountProcessedJobRequest) As CountProcessedJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/CountProcessedJob", ReplyAction:="*")>  _
        Function BeginCountProcessedJob(ByVal request As CountProcessedJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCountProcessedJob(ByVal result As System.IAsyncResult) As CountProcessedJobResponse
        
        ''' <summary>
        ''' The blocking form returns only when DeleteJobResponse has arrived. An exception from
        ''' this call does not show whether the service carried out the request before the failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/DeleteJob", ReplyAction:="*")>  _
        Function DeleteJob(ByVal request As DeleteJobRequest) As DeleteJobResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/DeleteJob", ReplyAction:="*")>  _
        Function BeginDeleteJob(ByVal request As DeleteJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeleteJob(ByVal result As System.IAsyncResult) As DeleteJobResponse
        
        ''' <summary>
        ''' As with every call here, the answer reflects the service at the moment it replied. Two
        ''' calls can return different results without anything changing on the client.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/IsJobProcessing", ReplyAction:="*")>  _
        Function IsJobProcessing(ByVal request As IsJobProcessingRequest) As IsJobProcessingResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/IsJobProcessing", ReplyAction:="*")>  _
        Function BeginIsJobProcessing(ByVal request As IsJobProcessingRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndIsJobProcessing(ByVal result As System.IAsyncResult) As IsJobProcessingResponse
        
        ''' <summary>
        ''' GetPriceList is a separate Action from the four CalculatePrice operations. Its response
        ''' type is not interchangeable with theirs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetPriceList", ReplyAction:="*")>  _
        Function GetPriceList(ByVal request As GetPriceListRequest) As GetPriceListResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetPriceList", ReplyAction:="*")>  _
        Function BeginGetPriceList(ByVal request As GetPriceListRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetPriceList(ByVal result As System.IAsyncResult) As GetPriceListResponse
        
        ''' <summary>
        ''' AddPreset, DeletePreset, GetPresets, UpdatePreset and GetPresetById together cover
        ''' presets, each with its own Action and message types. Any identifier linking an added
        ''' preset to later updates or deletes travels in their request and response objects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/AddPreset", ReplyAction:="*")>  _
        Function AddPreset(ByVal request As AddPresetRequest) As AddPresetResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/AddPreset", ReplyAction:="*")>  _
        Function BeginAddPreset(ByVal request As AddPresetRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddPreset(ByVal result As System.IAsyncResult) As AddPresetResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/DeletePreset", ReplyAction:="*")>  _
        Function DeletePreset(ByVal request As DeletePresetRequest) As DeletePresetResponse
        
        ''' <summary>
        ''' Shares its Action with DeletePreset, which is how WCF knows both forms are one
        ''' operation. Changing the Action in only one of the two splits them apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/DeletePreset", ReplyAction:="*")>  _
        Function BeginDeletePreset(ByVal request As DeletePresetRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndDeletePreset(ByVal result As System.IAsyncResult) As DeletePresetResponse
        
        ''' <summary>
        ''' GetPresets and GetPresetById are separate operations. Fetching a single preset does not
        ''' go through the list call, and the reverse is also true.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetPresets", ReplyAction:="*")>  _
        Function GetPresets(ByVal request As GetPresetsRequest) As GetPresetsResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetPresets", ReplyAction:="*")>  _
        Function BeginGetPresets(ByVal request As GetPresetsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetPresets(ByVal result As System.IAsyncResult) As GetPresetsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/UpdatePreset", ReplyAction:="*")>  _
        Function UpdatePreset(ByVal request As UpdatePresetRequest) As UpdatePresetResponse
        
        ''' <summary>
        ''' Like the other update and create calls, an update started here has not reached a known
        ''' outcome until EndUpdatePreset returns without an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/UpdatePreset", ReplyAction:="*")>  _
        Function BeginUpdatePreset(ByVal request As UpdatePresetRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndUpdatePreset(ByVal result As System.IAsyncResult) As UpdatePresetResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetPresetById", ReplyAction:="*")>  _
        Function GetPresetById(ByVal request As GetPresetByIdRequest) As GetPresetByIdResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetPresetById", ReplyAction:="*")>  _
        Function BeginGetPresetById(ByVal request As GetPresetByIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetPresetById(ByVal result As System.IAsyncResult) As GetPresetByIdResponse
        
        ''' <summary>
        ''' GetInvoiceByInvoiceNumber, GetInvoiceByJobId and GetInvoices look up invoices through
        ''' three different Actions. The key used for the lookup is carried in each operation's own
        ''' request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetInvoiceByInvoiceNumber", ReplyAction:="*")>  _
        Function GetInvoiceByInvoiceNumber(ByVal request As GetInvoiceByInvoiceNumberRequest) As GetInvoiceByInvoiceNumberResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetInvoiceByInvoiceNumber", ReplyAction:="*")>  _
        Function BeginGetInvoiceByInvoiceNumber(ByVal request As GetInvoiceByInvoiceNumberRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetInvoiceByInvoiceNumber(ByVal result As System.IAsyncResult) As GetInvoiceByInvoiceNumberResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetInvoiceByJobId", ReplyAction:="*")>  _
        Function GetInvoiceByJobId(ByVal request As GetInvoiceByJobIdRequest) As GetInvoiceByJobIdResponse
        
        ''' <summary>
        ''' As with every Begin in this contract, the IAsyncResult returned here must be passed to
        ''' EndGetInvoiceByJobId. Otherwise the result and any fault from the call are never
        ''' observed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetInvoiceByJobId", ReplyAction:="*")>  _
        Function BeginGetInvoiceByJobId(ByVal request As GetInvoiceByJobIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetInvoiceByJobId(ByVal result As System.IAsyncResult) As GetInvoiceByJobIdResponse
        
        ''' <summary>
        ''' This is the last operation in the contract. An operation added after it needs the same
        ''' three members and an Action built from the same namespace and its method name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.lettergate.example/hybrid/1.0.1/GetInvoices", ReplyAction:="*")>  _
        Function GetInvoices(ByVal request As GetInvoicesRequest) As GetInvoicesResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="https://api.lettergate.example/hybrid/1.0.1/GetInvoices", ReplyAction:="*")>  _
        Function BeginGetInvoices(ByVal request As GetInvoicesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Throws any fault or communication error from BeginGetInvoices. When the reply is already
        ''' in, it returns GetInvoicesResponse without waiting.
        ''' </summary>
        Function EndGetInvoices(ByVal result As System.IAsyncResult) As GetInvoicesResponse
    End Interface
    
End Namespace
