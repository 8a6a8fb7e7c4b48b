' Stand-in for the hybrid-mail provider's SOAP contracts: the operations of BriefManagerSoap and httpSignSoap that Printer.Core.Services calls, with its proxies' namespaces, actions and message contracts.

''' <summary>
''' The contract namespaces of Printer.Core.Services' proxies (HybridService.BriefManagerSoap, HttpSignService.httpSignSoap).
''' </summary>
Public Module Names
    Public Const Hybrid As String = "https://api.lettergate.example/hybrid/1.0.1/"
    Public Const Sign As String = "https://api.httpsign.de/httpsign/1.0.1/"
End Module

''' <summary>
''' The BriefManagerSoap operations that TelvoliaService calls, and no others. Requests are
''' dispatched by Action, so each one is the proxy's.
''' </summary>
<ServiceContract(Name:="BriefManagerSoap", [Namespace]:=Names.Hybrid)>
Public Interface IBriefManager

    <OperationContract(Action:=Names.Hybrid & "CheckAuth", ReplyAction:=Names.Hybrid & "CheckAuthResponse")>
    Function CheckAuth(request As HybridService.CheckAuthRequest) As HybridService.CheckAuthResponse

    <OperationContract(Action:=Names.Hybrid & "GetSignature", ReplyAction:=Names.Hybrid & "GetSignatureResponse")>
    Function GetSignature(request As HybridService.GetSignatureRequest) As HybridService.GetSignatureResponse

    <OperationContract(Action:=Names.Hybrid & "GetAllowedSmsCountriesAndCodes", ReplyAction:=Names.Hybrid & "GetAllowedSmsCountriesAndCodesResponse")>
    Function GetAllowedSmsCountriesAndCodes(request As HybridService.GetAllowedSmsCountriesAndCodesRequest) As HybridService.GetAllowedSmsCountriesAndCodesResponse

    <OperationContract(Action:=Names.Hybrid & "GetAllowedFaxCountries", ReplyAction:=Names.Hybrid & "GetAllowedFaxCountriesResponse")>
    Function GetAllowedFaxCountries(request As HybridService.GetAllowedFaxCountriesRequest) As HybridService.GetAllowedFaxCountriesResponse

    <OperationContract(Action:=Names.Hybrid & "GetAttachments", ReplyAction:=Names.Hybrid & "GetAttachmentsResponse")>
    Function GetAttachments(request As HybridService.GetAttachmentsRequest) As HybridService.GetAttachmentsResponse

    <OperationContract(Action:=Names.Hybrid & "GetCostObjects", ReplyAction:=Names.Hybrid & "GetCostObjectsResponse")>
    Function GetCostObjects(request As HybridService.GetCostObjectsRequest) As HybridService.GetCostObjectsResponse

    <OperationContract(Action:=Names.Hybrid & "GetContingent", ReplyAction:=Names.Hybrid & "GetContingentResponse")>
    Function GetContingent(request As HybridService.GetContingentRequest) As HybridService.GetContingentResponse

    <OperationContract(Action:=Names.Hybrid & "CreateJob", ReplyAction:=Names.Hybrid & "CreateJobResponse")>
    Function CreateJob(request As HybridService.CreateJobRequest) As HybridService.CreateJobResponse

    <OperationContract(Action:=Names.Hybrid & "CreateCircularJob", ReplyAction:=Names.Hybrid & "CreateCircularJobResponse")>
    Function CreateCircularJob(request As HybridService.CreateCircularJobRequest) As HybridService.CreateCircularJobResponse

    <OperationContract(Action:=Names.Hybrid & "CreateSms", ReplyAction:=Names.Hybrid & "CreateSmsResponse")>
    Function CreateSms(request As HybridService.CreateSmsRequest) As HybridService.CreateSmsResponse

    <OperationContract(Action:=Names.Hybrid & "CreateSafeTransferJob", ReplyAction:=Names.Hybrid & "CreateSafeTransferJobResponse")>
    Function CreateSafeTransferJob(request As HybridService.CreateSafeTransferJobRequest) As HybridService.CreateSafeTransferJobResponse

    <OperationContract(Action:=Names.Hybrid & "CreateAdvertisingJob", ReplyAction:=Names.Hybrid & "CreateAdvertisingJobResponse")>
    Function CreateAdvertisingJob(request As HybridService.CreateAdvertisingJobRequest) As HybridService.CreateAdvertisingJobResponse

    <OperationContract(Action:=Names.Hybrid & "CalculateAdvertisingJob", ReplyAction:=Names.Hybrid & "CalculateAdvertisingJobResponse")>
    Function CalculateAdvertisingJob(request As HybridService.CalculateAdvertisingJobRequest) As HybridService.CalculateAdvertisingJobResponse

    <OperationContract(Action:=Names.Hybrid & "CalculatePriceShort", ReplyAction:=Names.Hybrid & "CalculatePriceShortResponse")>
    Function CalculatePriceShort(request As HybridService.CalculatePriceShortRequest) As HybridService.CalculatePriceShortResponse

    <OperationContract(Action:=Names.Hybrid & "CalculatePriceInput", ReplyAction:=Names.Hybrid & "CalculatePriceInputResponse")>
    Function CalculatePriceInput(request As HybridService.CalculatePriceInputRequest) As HybridService.CalculatePriceInputResponse

    <OperationContract(Action:=Names.Hybrid & "CalculatePriceDataSafe", ReplyAction:=Names.Hybrid & "CalculatePriceDataSafeResponse")>
    Function CalculatePriceDataSafe(request As HybridService.CalculatePriceDataSafeRequest) As HybridService.CalculatePriceDataSafeResponse

    <OperationContract(Action:=Names.Hybrid & "GetAttachmentPreview", ReplyAction:=Names.Hybrid & "GetAttachmentPreviewResponse")>
    Function GetAttachmentPreview(request As HybridService.GetAttachmentPreviewRequest) As HybridService.GetAttachmentPreviewResponse

    <OperationContract(Action:=Names.Hybrid & "PreviewDocumentFirstPage", ReplyAction:=Names.Hybrid & "PreviewDocumentFirstPageResponse")>
    Function PreviewDocumentFirstPage(request As HybridService.PreviewDocumentFirstPageRequest) As HybridService.PreviewDocumentFirstPageResponse

End Interface

''' <summary>
''' The httpSignSoap operations that SignService calls.
''' </summary>
<ServiceContract(Name:="httpSignSoap", [Namespace]:=Names.Sign)>
Public Interface IHttpSign

    <OperationContract(Action:=Names.Sign & "CheckAuth", ReplyAction:=Names.Sign & "CheckAuthResponse")>
    Function CheckAuth(request As HttpSignService.CheckAuthRequest) As HttpSignService.CheckAuthResponse

    <OperationContract(Action:=Names.Sign & "GetContingent", ReplyAction:=Names.Sign & "GetContingentResponse")>
    Function GetContingent(request As HttpSignService.GetContingentRequest) As HttpSignService.GetContingentResponse

End Interface
