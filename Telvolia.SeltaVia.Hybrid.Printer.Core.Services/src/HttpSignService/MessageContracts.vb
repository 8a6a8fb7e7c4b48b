Option Strict On
Option Explicit On

Namespace HttpSignService
    
    ''' <summary>
    ''' Message contracts of the httpSignSoap operations: each Request carries its RequestBody as the
    ''' operation's wrapper element (named after the operation), each Response its ResponseBody as
    ''' the element OperationResponse, whose Response member holds the reply. Every wrapper and body
    ''' is in the contract namespace, as are the data contracts they carry.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobIdFromClientTransactionIdRequest
        
        ''' <summary>
        ''' With IsWrapped:=false, WCF adds no element of its own, so this single member, written
        ''' under the Name given here, forms the whole SOAP body. Changing Name or the namespace
        ''' makes the element differ from the operation's element. A new request has Body set to
        ''' Nothing, so the caller assigns a body before sending.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobIdFromClientTransactionId", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetJobIdFromClientTransactionIdRequestBody
    End Class
    
    ''' <summary>
    ''' These attributes repeat on every contract here. DebuggerStepThrough makes the debugger step
    ''' over the members, and EditorBrowsable Advanced lets editors hide the types from their
    ''' default completion lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobIdFromClientTransactionIdResponse
        
        ''' <summary>
        ''' When the reply is read, the body element with this name is deserialized into Body.
        ''' Order:=0 marks it as the first and only body member, which fits IsWrapped:=false, where
        ''' the members themselves make up the body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobIdFromClientTransactionIdResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetJobIdFromClientTransactionIdResponseBody
    End Class
    
    ''' <summary>
    ''' DataContract sets no Name, so the contract name is the class name. Used as a message body
    ''' member, though, the element takes its name from the MessageBodyMember attribute of the
    ''' response wrapper instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetJobIdFromClientTransactionIdResponseBody
        
        ''' <summary>
        ''' The child element is named after the field, Response, and sits in the class's contract
        ''' namespace. EmitDefaultValue:=false together with the default IsRequired of false means a
        ''' reply without that child deserializes without error and leaves Response as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobIdFromClientTransactionId_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetErrorDescriptionRequest
        
        ''' <summary>
        ''' Tracing a call: a GetErrorDescriptionRequest with Body set produces a SOAP body holding
        ''' one GetErrorDescription element in the contract namespace, with Body's data members as
        ''' its children and nothing else beside it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetErrorDescription", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetErrorDescriptionRequestBody
    End Class
    
    ''' <summary>
    ''' Only a Body member is declared, with no MessageHeader members, so this contract puts nothing
    ''' into the SOAP header.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetErrorDescriptionResponse
        
        ''' <summary>
        ''' Reading runs the reverse path: the GetErrorDescriptionResponse element becomes Body, and
        ''' its Response child becomes Body.Response, typed GetErrorDescription_Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetErrorDescriptionResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetErrorDescriptionResponseBody
    End Class
    
    ''' <summary>
    ''' The XML namespace is fixed by the attribute rather than by the VB namespace HttpSignService.
    ''' Moving the class to another VB namespace therefore leaves the wire format untouched.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetErrorDescriptionResponseBody
        
        ''' <summary>
        ''' Response is the body's only data member, at Order 0. Any member added with a higher
        ''' Order would have its element written after Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetErrorDescription_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableConvertMethodsRequest
        
        ''' <summary>
        ''' Body becomes the GetAvailableConvertMethods element, and its request body, declared
        ''' next, carries only the credential.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableConvertMethods", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableConvertMethodsRequestBody
    End Class
    
    ''' <summary>
    ''' The body's only content is the credential, so the GetAvailableConvertMethods element ends up
    ''' with exactly one child, Authentication, in the contract namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableConvertMethodsRequestBody
        
        ''' <summary>
        ''' Because EmitDefaultValue is false, leaving Authentication as Nothing omits the element
        ''' entirely instead of writing a nil marker. The request then goes out with an empty
        ''' GetAvailableConvertMethods element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableConvertMethodsResponse
        
        ''' <summary>
        ''' The reply path mirrors the request: the GetAvailableConvertMethodsResponse element fills
        ''' Body, whose Response field is typed GetAvailableConvertMethods_Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableConvertMethodsResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableConvertMethodsResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableConvertMethodsResponseBody
        
        ''' <summary>
        ''' A reply that lacks the Response child still deserializes. A caller that reads a member
        ''' of Body.Response without checking for Nothing then throws NullReferenceException at that
        ''' point rather than during deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableConvertMethods_Response
    End Class
    
    ''' <summary>
    ''' GetAvailableSignMethods follows the same request, response and body pattern as the
    ''' operations above; only the element names and the reply type differ.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableSignMethodsRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableSignMethods", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableSignMethodsRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableSignMethodsRequestBody
        
        ''' <summary>
        ''' Every request body here that has an Authentication member types it as Credential. The
        ''' same credential object can therefore be assigned to each of them, and each call
        ''' serializes it afresh into its own body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableSignMethodsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableSignMethodsResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableSignMethodsResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableSignMethodsResponseBody
        
        ''' <summary>
        ''' These are public fields rather than properties, so the serializer reads and writes them
        ''' directly. Nothing checks or transforms a value, whether on assignment or on
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableSignMethods_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableTransportMethodsRequest
        
        ''' <summary>
        ''' The Name must spell the operation exactly, GetAvailableTransportMethods. With no
        ''' wrapper, this element name is the only thing in the body that tells which operation the
        ''' message is for.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableTransportMethods", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableTransportMethodsRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableTransportMethodsRequestBody
        
        ''' <summary>
        ''' DataMember sets no Name, so renaming this field changes the element written. It would no
        ''' longer be Authentication but the new field name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableTransportMethodsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableTransportMethodsResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableTransportMethodsResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableTransportMethodsResponseBody
        
        ''' <summary>
        ''' The parsed reply is a GetAvailableTransportMethods_Response, which callers reach through
        ''' Body.Response of the GetAvailableTransportMethodsResponse they receive.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableTransportMethods_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableFeedbackMethodsRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableFeedbackMethods", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableFeedbackMethodsRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableFeedbackMethodsRequestBody
        
        ''' <summary>
        ''' The body holds only Authentication, so a credential is the only input this operation's
        ''' contract takes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableFeedbackMethodsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableFeedbackMethodsResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableFeedbackMethodsResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetAvailableFeedbackMethodsResponseBody
        
        ''' <summary>
        ''' GetAvailableFeedbackMethods_Response arrives under the Response child of the
        ''' GetAvailableFeedbackMethodsResponse element, or is Nothing when the reply omits that
        ''' child.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableFeedbackMethods_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetContingentRequest
        
        ''' <summary>
        ''' To call GetContingent, set Body to a GetContingentRequestBody whose Authentication is
        ''' filled, then send. The element written is GetContingent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetContingent", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetContingentRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetContingentRequestBody
        
        ''' <summary>
        ''' As in the other credential-only bodies, this member alone decides the content of the
        ''' GetContingent element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetContingentResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetContingentResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetContingentResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetContingentResponseBody
        
        ''' <summary>
        ''' Each operation has its own reply type, here GetContingent_Response. The reply is matched
        ''' by element name and namespace before this field is filled.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetContingent_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CheckAuthRequest
        
        ''' <summary>
        ''' CheckAuth takes the same credential-only body, so the Authentication element sent here
        ''' has the same shape as for every other operation that carries a Credential.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckAuth", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As CheckAuthRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class CheckAuthRequestBody
        
        ''' <summary>
        ''' A Nothing credential leaves out the Authentication element, so CheckAuth is then sent
        ''' with an empty CheckAuth element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CheckAuthResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckAuthResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As CheckAuthResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class CheckAuthResponseBody
        
        ''' <summary>
        ''' The outcome is read from Body.Response as a CheckAuth_Response, which is Nothing if the
        ''' reply carries no Response child.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CheckAuth_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignedFilesRequest
        
        ''' <summary>
        ''' Which child elements the GetSignedFiles element contains depends solely on the data
        ''' contract of GetSignedFilesRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignedFiles", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetSignedFilesRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignedFilesResponse
        
        ''' <summary>
        ''' The reply element GetSignedFilesResponse is deserialized into Body, the only body
        ''' member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignedFilesResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetSignedFilesResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetSignedFilesResponseBody
        
        ''' <summary>
        ''' GetSignedFiles_Response is held in the single Response member, which is omitted on
        ''' writing and left Nothing on reading when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetSignedFiles_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobStatusRequest
        
        ''' <summary>
        ''' The GetJobStatus element is built from Body, in the contract namespace; its children
        ''' come from GetJobStatusRequestBody's data contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobStatus", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetJobStatusRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobStatusResponse
        
        ''' <summary>
        ''' GetJobStatusResponse follows the same unwrapped, single-member layout as every response
        ''' wrapper in this namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobStatusResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As GetJobStatusResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetJobStatusResponseBody
        
        ''' <summary>
        ''' GetJobStatus_Response is reached as Body.Response. Renaming the field would change the
        ''' element the reader looks for, so replies would leave it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobStatus_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteSignedFilesRequest
        
        ''' <summary>
        ''' Body is written as the DeleteSignedFiles element; its content is defined by
        ''' DeleteSignedFilesRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteSignedFiles", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As DeleteSignedFilesRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteSignedFilesResponse
        
        ''' <summary>
        ''' The DeleteSignedFilesResponse element of the reply fills Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteSignedFilesResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As DeleteSignedFilesResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class DeleteSignedFilesResponseBody
        
        ''' <summary>
        ''' The reply's result lands here as a DeleteSignedFiles_Response, under the element name
        ''' Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As DeleteSignedFiles_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateJobRequest
        
        ''' <summary>
        ''' Body is written as the CreateJob element, whose children come from the data contract of
        ''' CreateJobRequestBody.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateJob", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As CreateJobRequestBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateJobResponse
        
        ''' <summary>
        ''' The reply element CreateJobResponse is read into Body. No header members are declared
        ''' here either, so everything the reply carries for this contract sits in the body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateJobResponse", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", Order:=0)>  _
        Public Body As CreateJobResponseBody
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class CreateJobResponseBody
        
        ''' <summary>
        ''' CreateJob_Response is the parsed reply, available as Body.Response, or Nothing when the
        ''' reply leaves out that child element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateJob_Response
    End Class
    
End Namespace
