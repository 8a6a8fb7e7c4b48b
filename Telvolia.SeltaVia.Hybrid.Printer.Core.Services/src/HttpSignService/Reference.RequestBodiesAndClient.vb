' Gives the program a SOAP client for a remote signing service, plus the request-body data
' contracts that carry each call's arguments. Each plain client method takes simple arguments,
' builds a request wrapper with a fresh body, and fills the body's fields. It then calls the
' message-level form through the contract interface, which hands the wrapper to the channel kept
' by ClientBase. Finally it returns only Body.Response from the reply. The client instance holds
' the only shared state: its endpoint, binding and channel. Every operation goes through that
' state, so one client serves all calls to the same endpoint.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace HttpSignService
    
    ''' <summary>
    ''' Body for the signed-files download call. DataContractSerializer writes Authentication first
    ''' and JobId second, as their Order values say. Because EmitDefaultValue is false, a field left
    ''' as Nothing is left out of the XML altogether rather than sent as an empty or nil element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetSignedFilesRequestBody
        
        ''' <summary>
        ''' The credential travels inside every body shown here, not in a header. Changing this
        ''' Order value changes the element sequence the server receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
        
        ''' <summary>
        ''' The client methods below use this constructor, then assign each field one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores both references as given, without checking them. A Nothing value is allowed and
        ''' simply drops out when the body is serialized.
        ''' </summary>
        Public Sub New(ByVal Authentication As Credential, ByVal JobId As String)
            MyBase.New
            Me.Authentication = Authentication
            Me.JobId = JobId
        End Sub
    End Class
    
    ''' <summary>
    ''' Same two members, in the same order, as the signed-files body. Only the class differs, so a
    ''' field typed as one of these bodies will not take the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetJobStatusRequestBody
        
        ''' <summary>
        ''' Order 0 keeps the credential ahead of JobId on the wire, matching the other job-based
        ''' bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Authentication As Credential, ByVal JobId As String)
            MyBase.New
            Me.Authentication = Authentication
            Me.JobId = JobId
        End Sub
    End Class
    
    ''' <summary>
    ''' Body for deleting a job's signed files. It has the same credential-then-JobId layout and
    ''' omits null fields in the same way.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class DeleteSignedFilesRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' As in the other bodies, the arguments are stored unchecked. Whether the job exists is
        ''' decided only on the server side.
        ''' </summary>
        Public Sub New(ByVal Authentication As Credential, ByVal JobId As String)
            MyBase.New
            Me.Authentication = Authentication
            Me.JobId = JobId
        End Sub
    End Class
    
    ''' <summary>
    ''' Body for starting a job. It carries five members serialized in Order 0 to 4: credential,
    ''' mail, options, document data, then the file array. Reordering the Order values reorders the
    ''' XML elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class CreateJobRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Mail As Mail
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Options As Options
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public DocumentData As DocumentData
        
        ''' <summary>
        ''' Because EmitDefaultValue is false, a Files value of Nothing is left out entirely. An
        ''' empty array is not the default value, so it is still written as an empty element. For
        ''' example, Files = New SignFile() {} produces an element with no children, while Files =
        ''' Nothing produces no element at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Files() As SignFile
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each argument is stored by reference, and the array reference is kept as it is, not
        ''' copied. Changes the caller makes to the array's elements before the call is sent are
        ''' therefore included in what gets serialized.
        ''' </summary>
        Public Sub New(ByVal Authentication As Credential, ByVal Mail As Mail, ByVal Options As Options, ByVal DocumentData As DocumentData, ByVal Files() As SignFile)
            MyBase.New
            Me.Authentication = Authentication
            Me.Mail = Mail
            Me.Options = Options
            Me.DocumentData = DocumentData
            Me.Files = Files
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy that derives from ClientBase over the service contract and also implements that
    ''' contract. Each operation appears twice. One form is a message-level method that satisfies
    ''' the interface and forwards to the channel. The other is a parameter form that wraps
    ''' arguments into a request and unwraps the response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class httpSignSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap
        
        ''' <summary>
        ''' With no arguments, ClientBase builds the endpoint from the single matching client
        ''' endpoint in the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses a named endpoint section from configuration, for when more than one is defined.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration but replaces its address with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code from a binding and an address, so no configuration
        ''' section is needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level form: hands the complete request wrapper to MyBase.Channel unchanged.
        ''' Transport failures and SOAP faults from the service are raised from this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function GetJobIdFromClientTransactionId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetJobIdFromClientTransactionIdRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetJobIdFromClientTransactionIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetJobIdFromClientTransactionId
            Return MyBase.Channel.GetJobIdFromClientTransactionId(request)
        End Function
        
        ''' <summary>
        ''' Fills a new request body with the credential and the caller's transaction id. It sends
        ''' the body through the interface form and returns just Body.Response. If the reply's Body
        ''' is Nothing, reading Response throws a NullReferenceException here.
        ''' </summary>
        Public Overloads Function GetJobIdFromClientTransactionId(ByVal Authentication As Credential, ByVal ClientTransactionId As String) As GetJobIdFromClientTransactionId_Response
            Dim inValue As GetJobIdFromClientTransactionIdRequest = New GetJobIdFromClientTransactionIdRequest()
            inValue.Body = New GetJobIdFromClientTransactionIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ClientTransactionId = ClientTransactionId
            ' Casting Me to the contract interface calls whatever member implements the operation,
            ' whatever its public name. That is how the prefixed methods further down are reached.
            Dim retVal As GetJobIdFromClientTransactionIdResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetJobIdFromClientTransactionId(inValue)
            Return retVal.Body.Response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function GetErrorDescription(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetErrorDescriptionRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetErrorDescriptionResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetErrorDescription
            Return MyBase.Channel.GetErrorDescription(request)
        End Function
        
        ''' <summary>
        ''' Looks up error text for one job by JobId. The flow is the same: build the body, call
        ''' through the interface, return Body.Response.
        ''' </summary>
        Public Overloads Function GetErrorDescription(ByVal Authentication As Credential, ByVal JobId As String) As GetErrorDescription_Response
            Dim inValue As GetErrorDescriptionRequest = New GetErrorDescriptionRequest()
            inValue.Body = New GetErrorDescriptionRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            Dim retVal As GetErrorDescriptionResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetErrorDescription(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' This message-level implementation has a prefixed public name, so the short name
        ''' GetAvailableConvertMethods refers only to the credential-only form. Code that has a
        ''' prebuilt request must use this name or call through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HttpSignService_httpSignSoap_GetAvailableConvertMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableConvertMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableConvertMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetAvailableConvertMethods
            Return MyBase.Channel.GetAvailableConvertMethods(request)
        End Function
        
        ''' <summary>
        ''' Takes only the credential, because the body has no other field. The list of methods
        ''' comes back inside the returned response object.
        ''' </summary>
        Public Overloads Function GetAvailableConvertMethods(ByVal Authentication As Credential) As GetAvailableConvertMethods_Response
            Dim inValue As GetAvailableConvertMethodsRequest = New GetAvailableConvertMethodsRequest()
            inValue.Body = New GetAvailableConvertMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetAvailableConvertMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetAvailableConvertMethods(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Prefixed message-level form for the sign-method list, reached through the interface cast
        ''' in the overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HttpSignService_httpSignSoap_GetAvailableSignMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableSignMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableSignMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetAvailableSignMethods
            Return MyBase.Channel.GetAvailableSignMethods(request)
        End Function
        
        ''' <summary>
        ''' Credential-only query, wrapped and unwrapped in the same way as the convert-method list.
        ''' </summary>
        Public Overloads Function GetAvailableSignMethods(ByVal Authentication As Credential) As GetAvailableSignMethods_Response
            Dim inValue As GetAvailableSignMethodsRequest = New GetAvailableSignMethodsRequest()
            inValue.Body = New GetAvailableSignMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetAvailableSignMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetAvailableSignMethods(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Prefixed message-level form for transport methods, forwarding straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HttpSignService_httpSignSoap_GetAvailableTransportMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableTransportMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableTransportMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetAvailableTransportMethods
            Return MyBase.Channel.GetAvailableTransportMethods(request)
        End Function
        
        ''' <summary>
        ''' Credential-only query whose result is taken from Body.Response of the reply.
        ''' </summary>
        Public Overloads Function GetAvailableTransportMethods(ByVal Authentication As Credential) As GetAvailableTransportMethods_Response
            Dim inValue As GetAvailableTransportMethodsRequest = New GetAvailableTransportMethodsRequest()
            inValue.Body = New GetAvailableTransportMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetAvailableTransportMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetAvailableTransportMethods(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Prefixed message-level form for feedback methods. The plain name belongs only to the
        ''' overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HttpSignService_httpSignSoap_GetAvailableFeedbackMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableFeedbackMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetAvailableFeedbackMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetAvailableFeedbackMethods
            Return MyBase.Channel.GetAvailableFeedbackMethods(request)
        End Function
        
        ''' <summary>
        ''' Credential-only query, following the same wrap, interface call and unwrap steps as the
        ''' other list queries.
        ''' </summary>
        Public Overloads Function GetAvailableFeedbackMethods(ByVal Authentication As Credential) As GetAvailableFeedbackMethods_Response
            Dim inValue As GetAvailableFeedbackMethodsRequest = New GetAvailableFeedbackMethodsRequest()
            inValue.Body = New GetAvailableFeedbackMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetAvailableFeedbackMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetAvailableFeedbackMethods(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Prefixed message-level form for the contingent query, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HttpSignService_httpSignSoap_GetContingent(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetContingentRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetContingentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetContingent
            Return MyBase.Channel.GetContingent(request)
        End Function
        
        ''' <summary>
        ''' Sends only the credential and returns the service's answer as the response object,
        ''' without interpreting it.
        ''' </summary>
        Public Overloads Function GetContingent(ByVal Authentication As Credential) As GetContingent_Response
            Dim inValue As GetContingentRequest = New GetContingentRequest()
            inValue.Body = New GetContingentRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetContingentResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetContingent(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Prefixed message-level form for the credential check.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HttpSignService_httpSignSoap_CheckAuth(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.CheckAuthRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.CheckAuthResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.CheckAuth
            Return MyBase.Channel.CheckAuth(request)
        End Function
        
        ''' <summary>
        ''' Sends the credential alone. The outcome arrives as response data from the server, unless
        ''' the call faults or fails in transport.
        ''' </summary>
        Public Overloads Function CheckAuth(ByVal Authentication As Credential) As CheckAuth_Response
            Dim inValue As CheckAuthRequest = New CheckAuthRequest()
            inValue.Body = New CheckAuthRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As CheckAuthResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).CheckAuth(inValue)
            Return retVal.Body.Response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function GetSignedFiles(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetSignedFilesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetSignedFilesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetSignedFiles
            Return MyBase.Channel.GetSignedFiles(request)
        End Function
        
        ''' <summary>
        ''' JobId is passed through unchanged. A Nothing JobId is left out of the XML because of
        ''' EmitDefaultValue, so the server sees no job element at all.
        ''' </summary>
        Public Overloads Function GetSignedFiles(ByVal Authentication As Credential, ByVal JobId As String) As GetSignedFiles_Response
            Dim inValue As GetSignedFilesRequest = New GetSignedFilesRequest()
            inValue.Body = New GetSignedFilesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            Dim retVal As GetSignedFilesResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetSignedFiles(inValue)
            Return retVal.Body.Response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function GetJobStatus(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetJobStatusRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.GetJobStatusResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.GetJobStatus
            Return MyBase.Channel.GetJobStatus(request)
        End Function
        
        ''' <summary>
        ''' Builds a GetJobStatusRequestBody, whose layout matches the signed-files body. The body
        ''' type decides which operation runs, not the field contents.
        ''' </summary>
        Public Overloads Function GetJobStatus(ByVal Authentication As Credential, ByVal JobId As String) As GetJobStatus_Response
            Dim inValue As GetJobStatusRequest = New GetJobStatusRequest()
            inValue.Body = New GetJobStatusRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            Dim retVal As GetJobStatusResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).GetJobStatus(inValue)
            Return retVal.Body.Response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function DeleteSignedFiles(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.DeleteSignedFilesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.DeleteSignedFilesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.DeleteSignedFiles
            Return MyBase.Channel.DeleteSignedFiles(request)
        End Function
        
        ''' <summary>
        ''' Wraps credential and JobId into the delete body and returns the service's response.
        ''' Nothing is deleted locally.
        ''' </summary>
        Public Overloads Function DeleteSignedFiles(ByVal Authentication As Credential, ByVal JobId As String) As DeleteSignedFiles_Response
            Dim inValue As DeleteSignedFilesRequest = New DeleteSignedFilesRequest()
            inValue.Body = New DeleteSignedFilesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            Dim retVal As DeleteSignedFilesResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).DeleteSignedFiles(inValue)
            Return retVal.Body.Response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Overloads Function CreateJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.CreateJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.CreateJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap.CreateJob
            Return MyBase.Channel.CreateJob(request)
        End Function
        
        ''' <summary>
        ''' Copies all five arguments into the body in serialization order and sends them in one
        ''' call. Any argument left as Nothing is omitted from the XML rather than rejected here.
        ''' </summary>
        Public Overloads Function CreateJob(ByVal Authentication As Credential, ByVal Mail As Mail, ByVal Options As Options, ByVal DocumentData As DocumentData, ByVal Files() As SignFile) As CreateJob_Response
            Dim inValue As CreateJobRequest = New CreateJobRequest()
            inValue.Body = New CreateJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Mail = Mail
            inValue.Body.Options = Options
            inValue.Body.DocumentData = DocumentData
            inValue.Body.Files = Files
            ' Routed through the interface like the other operations, so the message-level
            ' CreateJob above is the one place the request reaches the channel.
            Dim retVal As CreateJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService.httpSignSoap).CreateJob(inValue)
            Return retVal.Body.Response
        End Function
    End Class
End Namespace
