' Declares the SOAP contract for a remote signing service: a job-status enumeration and an
' interface whose operations each take one request message object and return one response message
' object. A WCF client built on this interface sends each call with the SOAP action named in its
' attribute, under the shared XML namespace. The ConfigurationName links the contract to an
' endpoint entry in the application configuration, where the address and binding are set.
Namespace HttpSignService

    ''' <summary>
    ''' The Name and Namespace must match the service schema exactly, or values in received messages
    ''' will not map to this type. Because EnumMember is given no Value, each status travels on the
    ''' wire as its member name, not as its integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContractAttribute(Name:="JobStatusEnum", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>
    Public Enum JobStatusEnum As Integer

        ''' <summary>
        ''' Zero is the default of any enum, so a field that was never set reads as NoJob.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>
        NoJob = 0

        <System.Runtime.Serialization.EnumMemberAttribute()>
        Received = 1

        <System.Runtime.Serialization.EnumMemberAttribute()>
        Pending = 2

        <System.Runtime.Serialization.EnumMemberAttribute()>
        Finished = 3

        <System.Runtime.Serialization.EnumMemberAttribute()>
        Failure = 4
    End Enum

    ''' <summary>
    ''' The client looks up its endpoint by this ConfigurationName; renaming it without changing the
    ''' endpoint's contract setting in the configuration breaks creation of a client with no
    ''' arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),
     System.ServiceModel.ServiceContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ConfigurationName:="HttpSignService.httpSignSoap")>
    Public Interface httpSignSoap

        ''' <summary>
        ''' ReplyAction "*" makes the client accept a reply with any action header instead of
        ''' checking for one particular value. Wrapping each call's parameters in a request type
        ''' means new fields can be added to that type without changing this signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetJobIdFromClientTransactionId", ReplyAction:="*")>
        Function GetJobIdFromClientTransactionId(ByVal request As GetJobIdFromClientTransactionIdRequest) As GetJobIdFromClientTransactionIdResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetErrorDescription", ReplyAction:="*")>
        Function GetErrorDescription(ByVal request As GetErrorDescriptionRequest) As GetErrorDescriptionResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetAvailableConvertMethods", ReplyAction:="*")>
        Function GetAvailableConvertMethods(ByVal request As GetAvailableConvertMethodsRequest) As GetAvailableConvertMethodsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetAvailableSignMethods", ReplyAction:="*")>
        Function GetAvailableSignMethods(ByVal request As GetAvailableSignMethodsRequest) As GetAvailableSignMethodsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetAvailableTransportMethods", ReplyAction:="*")>
        Function GetAvailableTransportMethods(ByVal request As GetAvailableTransportMethodsRequest) As GetAvailableTransportMethodsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetAvailableFeedbackMethods", ReplyAction:="*")>
        Function GetAvailableFeedbackMethods(ByVal request As GetAvailableFeedbackMethodsRequest) As GetAvailableFeedbackMethodsResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetContingent", ReplyAction:="*")>
        Function GetContingent(ByVal request As GetContingentRequest) As GetContingentResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/CheckAuth", ReplyAction:="*")>
        Function CheckAuth(ByVal request As CheckAuthRequest) As CheckAuthResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetSignedFiles", ReplyAction:="*")>
        Function GetSignedFiles(ByVal request As GetSignedFilesRequest) As GetSignedFilesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/GetJobStatus", ReplyAction:="*")>
        Function GetJobStatus(ByVal request As GetJobStatusRequest) As GetJobStatusResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/DeleteSignedFiles", ReplyAction:="*")>
        Function DeleteSignedFiles(ByVal request As DeleteSignedFilesRequest) As DeleteSignedFilesResponse

        <System.ServiceModel.OperationContractAttribute(Action:="https://api.httpsign.de/httpsign/1.0.1/CreateJob", ReplyAction:="*")>
        Function CreateJob(ByVal request As CreateJobRequest) As CreateJobResponse
    End Interface

End Namespace
