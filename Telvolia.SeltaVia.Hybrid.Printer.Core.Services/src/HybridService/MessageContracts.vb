Option Strict On
Option Explicit On

Namespace HybridService
    
    ''' <summary>
    ''' Message contracts of the BriefManagerSoap operations: each Request carries its RequestBody as the
    ''' operation's wrapper element (named after the operation), each Response its ResponseBody as
    ''' the element OperationResponse, whose Response member (OperationResult for CreateSafeTransferJob,
    ''' CreateOcrJob and CalculatePriceDataSafe) holds the reply. Every wrapper and body
    ''' is in the contract namespace, as are the data contracts they carry.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignedFilesRequest
        
        ''' <summary>
        ''' The request contract is unwrapped, so this one body member is the entire SOAP body. The
        ''' element written takes its name and namespace from this attribute, not from the
        ''' GetSignedFilesRequestBody type name. Order 0 has no effect while the contract has a
        ''' single member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignedFiles", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSignedFilesRequestBody
    End Class
    
    ''' <summary>
    ''' DataContractSerializer writes each DataMember field of this class as a child element in
    ''' ascending Order. Each element uses the field name exactly as spelled and the namespace given
    ''' on this attribute, so renaming or reordering a field changes the XML the service receives.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSignedFilesRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a credential left as Nothing is dropped from the XML
        ''' instead of being written as a nil element. The body then starts directly with JobId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Like the credential, JobId is omitted while it is Nothing. It appears at position 1 only
        ''' after the caller assigns it, and the element is named JobId with a capital J.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
        
        ''' <summary>
        ''' Compressed has no EmitDefaultValue false, and Boolean is a value type, so it is always
        ''' serialized. A caller who never touches it still sends an explicit false at Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Compressed As Boolean
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetSignedFiles and is also unwrapped. When the reply is read,
    ''' the body's top-level element is bound to its single Body member, and no extra wrapper of its
    ''' own is expected.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignedFilesResponse
        
        ''' <summary>
        ''' When the reply is read, the body element is matched against this Name and Namespace, so
        ''' these two strings must agree with what the service emits for the reply to land in Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignedFilesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSignedFilesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the parsed GetSignedFiles reply. Callers reach the payload as
    ''' Body.Response, so both links in that chain should be checked for Nothing before use.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSignedFilesResponseBody
        
        ''' <summary>
        ''' DataMember fields are not required by default. A reply that lacks this element therefore
        ''' deserializes without error and simply leaves Response as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetSignedFiles_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for DisableConsolidatedConsignment. Its body type has the same
    ''' two fields, in the same order, as the one used for EnableConsolidatedConsignment.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DisableConsolidatedConsignmentRequest
        
        ''' <summary>
        ''' Apart from the body type, this element name is the visible difference between the
        ''' disable and enable calls on the wire. Copying code between them requires changing both.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DisableConsolidatedConsignment", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As DisableConsolidatedConsignmentRequestBody
    End Class
    
    ''' <summary>
    ''' Two members are written in Order, Authentication and then ConsolidatedConsignmentId, and
    ''' either one is skipped while it holds Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class DisableConsolidatedConsignmentRequestBody
        
        ''' <summary>
        ''' The credential is the first element of the body. When it is Nothing it is omitted rather
        ''' than sent as nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The identifier travels as a plain String and nothing here checks its format. Leaving it
        ''' Nothing removes the element, and the body then carries only the credential.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ConsolidatedConsignmentId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for DisableConsolidatedConsignment. The unwrapped body element is
    ''' bound straight to Body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DisableConsolidatedConsignmentResponse
        
        ''' <summary>
        ''' This name must match the reply element exactly, including case, because XML element
        ''' names are compared case-sensitively.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DisableConsolidatedConsignmentResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As DisableConsolidatedConsignmentResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the result of the disable call. Its single member is left as Nothing when
    ''' the reply omits it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class DisableConsolidatedConsignmentResponseBody
        
        ''' <summary>
        ''' The member is typed as DisableConsolidatedConsignment_Response, which is distinct from
        ''' the type used by the enable reply even though the two requests share a layout.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As DisableConsolidatedConsignment_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for EnableConsolidatedConsignment. It mirrors
    ''' DisableConsolidatedConsignmentRequest except for the operation element name and the body
    ''' type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class EnableConsolidatedConsignmentRequest
        
        ''' <summary>
        ''' The operation element written into the SOAP body is named EnableConsolidatedConsignment.
        ''' Together with the namespace, it is what separates this message from the disable message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EnableConsolidatedConsignment", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As EnableConsolidatedConsignmentRequestBody
    End Class
    
    ''' <summary>
    ''' The members are emitted in ascending Order. Both are reference types with EmitDefaultValue
    ''' false, so an empty instance produces an operation element with no children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class EnableConsolidatedConsignmentRequestBody
        
        ''' <summary>
        ''' The credential is sent first and only when it has been assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The identifier is written as the second element. Its name and position must stay
        ''' identical to the disable body for the two requests to keep matching shapes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ConsolidatedConsignmentId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for EnableConsolidatedConsignment. It is unwrapped, so its one
    ''' member maps to the whole reply body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class EnableConsolidatedConsignmentResponse
        
        ''' <summary>
        ''' The reply element is bound to Body by this Name and Namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EnableConsolidatedConsignmentResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As EnableConsolidatedConsignmentResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the enable call's result in Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class EnableConsolidatedConsignmentResponseBody
        
        ''' <summary>
        ''' The member is typed EnableConsolidatedConsignment_Response, and it stays Nothing if the
        ''' service sends no such element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As EnableConsolidatedConsignment_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetConsolidatedConsignments. Its body carries nothing but
    ''' the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetConsolidatedConsignmentsRequest
        
        ''' <summary>
        ''' The operation element is named GetConsolidatedConsignments.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetConsolidatedConsignments", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetConsolidatedConsignmentsRequestBody
    End Class
    
    ''' <summary>
    ''' This body has a single member. An instance with no credential serializes as an empty
    ''' operation element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetConsolidatedConsignmentsRequestBody
        
        ''' <summary>
        ''' This credential is the only input to the call. Omitting it leaves the request with no
        ''' data at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetConsolidatedConsignments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetConsolidatedConsignmentsResponse
        
        ''' <summary>
        ''' The reply body element is matched by this Name and Namespace when deserializing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetConsolidatedConsignmentsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetConsolidatedConsignmentsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the list reply. Callers read it through Body.Response after checking both
    ''' for Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetConsolidatedConsignmentsResponseBody
        
        ''' <summary>
        ''' The member is typed GetConsolidatedConsignments_Response and stays Nothing when the
        ''' reply lacks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetConsolidatedConsignments_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetNotifications. Unlike most bodies here, it carries a
    ''' date and a flag that are always serialized.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetNotificationsRequest
        
        ''' <summary>
        ''' The operation element is named GetNotifications in the contract namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetNotifications", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetNotificationsRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, StartDate, Open. Only the credential can be omitted;
    ''' the two value-type fields are written on every call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetNotificationsRequestBody
        
        ''' <summary>
        ''' The credential is omitted while it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' StartDate has no EmitDefaultValue false, so an unassigned Date is still sent as its
        ''' default of 0001-01-01T00:00:00. DataContractSerializer appends Z for a Utc value, an
        ''' offset for a Local value, and nothing for an Unspecified value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public StartDate As Date
        
        ''' <summary>
        ''' Open is a Boolean that is always written. An untouched instance therefore sends false,
        ''' which the service receives as a deliberate value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Open As Boolean
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetNotifications.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetNotificationsResponse
        
        ''' <summary>
        ''' This Name and Namespace bind the reply element to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetNotificationsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetNotificationsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the notifications reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetNotificationsResponseBody
        
        ''' <summary>
        ''' The member is typed GetNotifications_Response and stays Nothing when the reply omits it,
        ''' because DataMember defaults to not required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetNotifications_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetSignature. Its body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignatureRequest
        
        ''' <summary>
        ''' The operation element is named GetSignature, which is singular. It is a different
        ''' operation from GetSignatures, whose body also takes a GroupId.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignature", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSignatureRequestBody
    End Class
    
    ''' <summary>
    ''' This body has a single optional member, so an empty instance still produces the GetSignature
    ''' element, but with no children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSignatureRequestBody
        
        ''' <summary>
        ''' The credential is the only input and is dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetSignature.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignatureResponse
        
        ''' <summary>
        ''' The reply element is matched by this exact Name and Namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignatureResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSignatureResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the GetSignature reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSignatureResponseBody
        
        ''' <summary>
        ''' The member is typed GetSignature_Response, which is separate from the
        ''' GetSignatures_Response type used by the plural operation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetSignature_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetSignatures, the plural operation. Its body adds a
    ''' GroupId after the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignaturesRequest
        
        ''' <summary>
        ''' The operation element is named GetSignatures.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignatures", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSignaturesRequestBody
    End Class
    
    ''' <summary>
    ''' The members are emitted as Authentication and then GroupId. Each is omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSignaturesRequestBody
        
        ''' <summary>
        ''' The credential comes first and is skipped when unassigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' GroupId is sent as an opaque String at position 1. Leaving it Nothing removes the
        ''' element, so the call goes out with the credential alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public GroupId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetSignatures.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSignaturesResponse
        
        ''' <summary>
        ''' The reply element name is GetSignaturesResponse in the contract namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSignaturesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSignaturesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the plural signatures reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSignaturesResponseBody
        
        ''' <summary>
        ''' The member is typed GetSignatures_Response and is left as Nothing if the reply has no
        ''' such element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetSignatures_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAllowedFaxCountries. Its body takes only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAllowedFaxCountriesRequest
        
        ''' <summary>
        ''' The operation element is named GetAllowedFaxCountries.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAllowedFaxCountries", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAllowedFaxCountriesRequestBody
    End Class
    
    ''' <summary>
    ''' This body has one member, so no further filter can be passed to this lookup.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAllowedFaxCountriesRequestBody
        
        ''' <summary>
        ''' The credential is the sole input and is omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAllowedFaxCountries.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAllowedFaxCountriesResponse
        
        ''' <summary>
        ''' The reply body element is matched on this Name and Namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAllowedFaxCountriesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAllowedFaxCountriesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the fax-country reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAllowedFaxCountriesResponseBody
        
        ''' <summary>
        ''' The member is typed GetAllowedFaxCountries_Response and stays Nothing when the reply
        ''' omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAllowedFaxCountries_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAllowedSmsCountriesAndCodes. As with the fax variant,
    ''' the body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAllowedSmsCountriesAndCodesRequest
        
        ''' <summary>
        ''' The operation element is named GetAllowedSmsCountriesAndCodes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAllowedSmsCountriesAndCodes", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAllowedSmsCountriesAndCodesRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body, so an empty instance yields an operation element with no
    ''' children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAllowedSmsCountriesAndCodesRequestBody
        
        ''' <summary>
        ''' The credential is the only input to this lookup.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAllowedSmsCountriesAndCodes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAllowedSmsCountriesAndCodesResponse
        
        ''' <summary>
        ''' This Name must match the reply element exactly for the result to bind to Body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAllowedSmsCountriesAndCodesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAllowedSmsCountriesAndCodesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the SMS countries-and-codes reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAllowedSmsCountriesAndCodesResponseBody
        
        ''' <summary>
        ''' The member is typed GetAllowedSmsCountriesAndCodes_Response and stays Nothing if absent
        ''' from the reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAllowedSmsCountriesAndCodes_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for PreviewCopie. Its body sends a file and a Copies value next
    ''' to the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PreviewCopieRequest
        
        ''' <summary>
        ''' The operation element is named PreviewCopie, spelled as written here. The element name
        ''' must match this spelling exactly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PreviewCopie", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As PreviewCopieRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out in Order as Authentication, PdfFile, Copies. All three are reference
    ''' types with EmitDefaultValue false, so any left as Nothing simply disappears from the XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class PreviewCopieRequestBody
        
        ''' <summary>
        ''' The credential is written first when assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The file is written at position 1 under the element name PdfFile, which comes from the
        ''' field name. The field's type is File.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PdfFile As File
        
        ''' <summary>
        ''' The field and its type are both named Copies, which Visual Basic permits. On the wire
        ''' the element is named after the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Copies As Copies
    End Class
    
    ''' <summary>
    ''' This is the reply contract for PreviewCopie.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PreviewCopieResponse
        
        ''' <summary>
        ''' The reply element name is PreviewCopieResponse in the contract namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PreviewCopieResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As PreviewCopieResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the preview reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class PreviewCopieResponseBody
        
        ''' <summary>
        ''' The member is typed PreviewCopie_Response and stays Nothing when the reply omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As PreviewCopie_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CheckAuth. Its body carries only the credential that is to
    ''' be checked.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CheckAuthRequest
        
        ''' <summary>
        ''' The operation element is named CheckAuth.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckAuth", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CheckAuthRequestBody
    End Class
    
    ''' <summary>
    ''' The credential is the only member here, so an unassigned one yields an empty CheckAuth
    ''' element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CheckAuthRequestBody
        
        ''' <summary>
        ''' Here the credential is both the authentication and the subject of the call. It is
        ''' omitted when Nothing, like everywhere else in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CheckAuth.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CheckAuthResponse
        
        ''' <summary>
        ''' The reply element is bound to Body by this Name and Namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckAuthResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CheckAuthResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the CheckAuth result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CheckAuthResponseBody
        
        ''' <summary>
        ''' The member is typed CheckAuth_Response. Callers should treat Nothing as "no result
        ''' element received" rather than as a verdict on the credential.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CheckAuth_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateSms. Its body holds the credential and an Options
    ''' value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateSmsRequest
        
        ''' <summary>
        ''' The operation element is named CreateSms.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateSms", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateSmsRequestBody
    End Class
    
    ''' <summary>
    ''' The members are emitted as Authentication and then Options, and each is skipped when
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateSmsRequestBody
        
        ''' <summary>
        ''' The credential is sent first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is of type Options and is written at position 1. Whatever the call needs beyond
        ''' the credential has to travel inside this object, because the body has no other fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateSms.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateSmsResponse
        
        ''' <summary>
        ''' The reply element name is CreateSmsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateSmsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateSmsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the CreateSms reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateSmsResponseBody
        
        ''' <summary>
        ''' The member is typed CreateSms_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateSms_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateSafeTransferJob. Its body carries the credential, a
    ''' SafeTransferOptions value and an array of files.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateSafeTransferJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateSafeTransferJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateSafeTransferJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateSafeTransferJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, Options, Files. All three are omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateSafeTransferJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options here is typed SafeTransferOptions, not the Options type used by CreateJob and
        ''' its siblings. Values cannot be swapped between the two without conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As SafeTransferOptions
        
        ''' <summary>
        ''' DataContractSerializer writes a non-Nothing array as a Files element containing one
        ''' child per item. A Nothing array is left out entirely, while an array of length zero is
        ''' still written as an empty Files element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Files As File()
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateSafeTransferJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateSafeTransferJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateSafeTransferJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateSafeTransferJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateSafeTransferJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the safe-transfer reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateSafeTransferJobResponseBody
        
        ''' <summary>
        ''' The member is named CreateSafeTransferJobResult, so the element read is
        ''' CreateSafeTransferJobResult, not Response. Its type, CreateJob_Response, is the same one
        ''' CreateJobResponseBody.Response carries, so code that reads a CreateJob reply can read
        ''' this value once it is taken from this field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CreateSafeTransferJobResult As CreateJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateOcrJob. Its body has the same layout as
    ''' CreateJobRequestBody and CalculatePriceRequestBody: a credential, an Options value and one
    ''' File.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateOcrJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateOcrJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateOcrJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateOcrJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members are written in the order Authentication, Options, File. Each is dropped when
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateOcrJobRequestBody
        
        ''' <summary>
        ''' The credential is the first element when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, the same type CreateJob and CalculatePrice bodies take, so one
        ''' instance can be assigned to any of them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' The field is named File and has the type File. The element is named File and holds a
        ''' single file, unlike the Files array on the batch and safe-transfer bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public File As File
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateOcrJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateOcrJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateOcrJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateOcrJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateOcrJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the OCR job reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateOcrJobResponseBody
        
        ''' <summary>
        ''' The member is named CreateOcrJobResult, so the reply element is read under that name.
        ''' Its type, CreateOcrJob_Response, is specific to this operation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CreateOcrJobResult As CreateOcrJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateJob. Its body layout matches CreateOcrJobRequestBody
    ''' and CalculatePriceRequestBody field for field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, Options, File. Any member left as Nothing is omitted.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, shared with the OCR, price, circular, serial, batch,
        ''' advertising and SMS request bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' A single File is sent here. For multiple files, the CreateBatchJob body takes an array
        ''' instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public File As File
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the CreateJob reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateJobResponseBody
        
        ''' <summary>
        ''' Response is typed CreateJob_Response, the same type CreateSafeTransferJobResponseBody
        ''' exposes as CreateSafeTransferJobResult. The element name differs between the two
        ''' replies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateAdvertisingJob. Its body extends the CreateJob layout
    ''' with a raw Recipients byte array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateAdvertisingJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateAdvertisingJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateAdvertisingJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateAdvertisingJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members are emitted as Authentication, Options, File, Recipients. All four are omitted
    ''' when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateAdvertisingJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, as in CreateJobRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' One File is sent at position 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public File As File
        
        ''' <summary>
        ''' DataContractSerializer sends a Byte() as a single base64 text element; for example, 3
        ''' bytes become 4 characters and 4 bytes become 8 with padding. The bytes pass through
        ''' unchanged, and their content and encoding are whatever the caller supplies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Recipients As Byte()
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateAdvertisingJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateAdvertisingJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateAdvertisingJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateAdvertisingJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateAdvertisingJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the advertising job reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateAdvertisingJobResponseBody
        
        ''' <summary>
        ''' The member is typed CreateAdvertisingJob_Response and stays Nothing when the reply omits
        ''' it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateAdvertisingJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateBatchJob. Its body carries several files in one call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateBatchJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateBatchJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateBatchJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateBatchJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members are written as Authentication, Options, Files, each omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateBatchJobRequestBody
        
        ''' <summary>
        ''' The credential comes first when assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, so one settings object can serve as the shared settings for
        ''' every file in the array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' The array is written as one Files element with a child per item. Nothing removes the
        ''' element, and an empty array sends an empty Files element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Files As File()
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateBatchJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateBatchJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateBatchJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateBatchJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateBatchJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the batch job reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateBatchJobResponseBody
        
        ''' <summary>
        ''' The member is typed CreateBatchJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateBatchJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetJobStatus. Its body names one job by JobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobStatusRequest
        
        ''' <summary>
        ''' The operation element is named GetJobStatus.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobStatus", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobStatusRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then JobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobStatusRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' JobId uses a capital J. Several other bodies here, such as those for ApproveJob and
        ''' DeleteJob, spell it jobId, and because XML names are case-sensitive the two are
        ''' different elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetJobStatus.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobStatusResponse
        
        ''' <summary>
        ''' The reply element name is GetJobStatusResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobStatusResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobStatusResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the job status reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobStatusResponseBody
        
        ''' <summary>
        ''' The member type is spelled GetJobstatus_Response, with a lowercase s, unlike the
        ''' operation name. Code that declares this type must use that exact spelling.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobstatus_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetJobIdFromClientTransactionId. Its body looks a job up by
    ''' a caller-side identifier.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobIdFromClientTransactionIdRequest
        
        ''' <summary>
        ''' The operation element is named GetJobIdFromClientTransactionId.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobIdFromClientTransactionId", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobIdFromClientTransactionIdRequestBody
    End Class
    
    ''' <summary>
    ''' The members are written as Authentication and then ClientTransactionId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobIdFromClientTransactionIdRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The identifier is sent as an opaque String. When it is Nothing the element is dropped,
        ''' and the lookup key is then absent from the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ClientTransactionId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetJobIdFromClientTransactionId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobIdFromClientTransactionIdResponse
        
        ''' <summary>
        ''' The reply element name is GetJobIdFromClientTransactionIdResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobIdFromClientTransactionIdResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobIdFromClientTransactionIdResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the lookup reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobIdFromClientTransactionIdResponseBody
        
        ''' <summary>
        ''' The member is typed GetJobIdFromClientTransactionId_Response and stays Nothing when the
        ''' reply lacks it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobIdFromClientTransactionId_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for PreviewDocumentFirstPage. It is the richest preview body,
    ''' with four value-type fields that are always sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PreviewDocumentFirstPageRequest
        
        ''' <summary>
        ''' The operation element is named PreviewDocumentFirstPage.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PreviewDocumentFirstPage", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As PreviewDocumentFirstPageRequestBody
    End Class
    
    ''' <summary>
    ''' Seven members go out in Order 0 to 6. Only Authentication and PdfFile can be omitted;
    ''' Enveloping, grayOut, highlight, width and prepay are written on every call. An untouched
    ''' instance therefore sends 0, false, false, 0, false.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class PreviewDocumentFirstPageRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The file is sent as PdfFile at position 1 and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PdfFile As File
        
        ''' <summary>
        ''' Enveloping is an Integer that is always written. Leaving it unset sends 0, which the
        ''' service cannot tell apart from a deliberate 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Enveloping As Integer
        
        ''' <summary>
        ''' The field is spelled grayOut in lowercase camel case, and that spelling is the element
        ''' name on the wire. Renaming it to GrayOut would emit a different element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public grayOut As Boolean
        
        ''' <summary>
        ''' The element is named highlight, all lowercase. Like grayOut, it is always sent,
        ''' defaulting to false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public highlight As Boolean
        
        ''' <summary>
        ''' The element is named width. It is a 32-bit Integer that is always written, so an unset
        ''' width goes out as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public width As Integer
        
        ''' <summary>
        ''' The element is named prepay, all lowercase. It is always serialized and is false unless
        ''' set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public prepay As Boolean
    End Class
    
    ''' <summary>
    ''' This is the reply contract for PreviewDocumentFirstPage.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PreviewDocumentFirstPageResponse
        
        ''' <summary>
        ''' The reply element name is PreviewDocumentFirstPageResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PreviewDocumentFirstPageResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As PreviewDocumentFirstPageResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the first-page preview reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class PreviewDocumentFirstPageResponseBody
        
        ''' <summary>
        ''' The member is typed PreviewDocumentFirstPage_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As PreviewDocumentFirstPage_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for PreviewDocumentRecipient. Its body has the same three
    ''' fields in the same order as GetDocumentRecipientRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PreviewDocumentRecipientRequest
        
        ''' <summary>
        ''' The operation element is named PreviewDocumentRecipient. It and the reply type separate
        ''' this call from GetDocumentRecipient, whose body is laid out identically.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PreviewDocumentRecipient", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As PreviewDocumentRecipientRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, PdfFile, Enveloping. Enveloping is always written.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class PreviewDocumentRecipientRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The file is sent as PdfFile and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PdfFile As File
        
        ''' <summary>
        ''' Enveloping is always serialized, even when it is 0. Unlike the first-page preview body,
        ''' this one carries no grayOut, highlight, width or prepay flags.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Enveloping As Integer
    End Class
    
    ''' <summary>
    ''' This is the reply contract for PreviewDocumentRecipient.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class PreviewDocumentRecipientResponse
        
        ''' <summary>
        ''' The reply element name is PreviewDocumentRecipientResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="PreviewDocumentRecipientResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As PreviewDocumentRecipientResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the recipient preview reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class PreviewDocumentRecipientResponseBody
        
        ''' <summary>
        ''' The member is typed PreviewDocumentRecipient_Response, which is distinct from the
        ''' GetDocumentRecipient_Response type returned by the sibling call.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As PreviewDocumentRecipient_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetDocumentRecipient. Its body matches
    ''' PreviewDocumentRecipientRequestBody field for field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetDocumentRecipientRequest
        
        ''' <summary>
        ''' The operation element is named GetDocumentRecipient.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDocumentRecipient", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetDocumentRecipientRequestBody
    End Class
    
    ''' <summary>
    ''' The members are emitted as Authentication, PdfFile, Enveloping. Only the first two can be
    ''' omitted.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetDocumentRecipientRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The file is sent at position 1 as PdfFile.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PdfFile As File
        
        ''' <summary>
        ''' This Integer is always written, so an unset value is sent as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Enveloping As Integer
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetDocumentRecipient.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetDocumentRecipientResponse
        
        ''' <summary>
        ''' The reply element name is GetDocumentRecipientResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetDocumentRecipientResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetDocumentRecipientResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the recipient lookup reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetDocumentRecipientResponseBody
        
        ''' <summary>
        ''' The member is typed GetDocumentRecipient_Response and stays Nothing if absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetDocumentRecipient_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CalculateAdvertisingJob. Its body sends a file and raw
    ''' recipient bytes but, unlike CreateAdvertisingJob, no Options.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculateAdvertisingJobRequest
        
        ''' <summary>
        ''' The operation element is named CalculateAdvertisingJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculateAdvertisingJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculateAdvertisingJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, File, Recipients. Each is omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculateAdvertisingJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Here File sits at position 1, one slot earlier than in CreateAdvertisingJobRequestBody,
        ''' because there is no Options member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public File As File
        
        ''' <summary>
        ''' Recipients is written as base64 text at position 2; for example, 6 bytes become 8
        ''' characters. The same byte array could be passed to the create call, where it sits at
        ''' position 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Recipients As Byte()
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CalculateAdvertisingJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculateAdvertisingJobResponse
        
        ''' <summary>
        ''' The reply element name is CalculateAdvertisingJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculateAdvertisingJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculateAdvertisingJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the advertising price reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculateAdvertisingJobResponseBody
        
        ''' <summary>
        ''' The member is typed CalculateAdvertisingJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CalculateAdvertisingJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CalculateAdvertisingJobInput. Its body describes the job
    ''' through nine numeric and flag fields instead of a file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculateAdvertisingJobInputRequest
        
        ''' <summary>
        ''' The operation element is named CalculateAdvertisingJobInput.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculateAdvertisingJobInput", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculateAdvertisingJobInputRequestBody
    End Class
    
    ''' <summary>
    ''' Apart from the credential, every member is a value type without EmitDefaultValue false, so
    ''' all nine are always written. An untouched instance sends Pages 0, Color false, Duplex false,
    ''' Enveloping 0, both recipient counts 0, HeavyPaper false, NotePaperWeight 0 and OwnPaper
    ''' false.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculateAdvertisingJobInputRequestBody
        
        ''' <summary>
        ''' The credential is the only member that can be omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Pages is a 32-bit Integer and is sent even when 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Pages As Integer
        
        ''' <summary>
        ''' Color is always sent. False is written explicitly rather than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Color As Boolean
        
        ''' <summary>
        ''' Duplex is always sent and defaults to false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Duplex As Boolean
        
        ''' <summary>
        ''' Enveloping is an Integer and is written even when 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Enveloping As Integer
        
        ''' <summary>
        ''' The national count is an Integer that is always written. It sits at Order 5, directly
        ''' before the international count.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public RecipientsNational As Integer
        
        ''' <summary>
        ''' The international count is an Integer that is always written at Order 6. The two counts
        ''' are separate elements, and nothing here combines them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public RecipientsInternational As Integer
        
        ''' <summary>
        ''' HeavyPaper is a Boolean that is always serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public HeavyPaper As Boolean
        
        ''' <summary>
        ''' NotePaperWeight is an Integer that is always written. Its unit and allowed range are not
        ''' stated in this contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public NotePaperWeight As Integer
        
        ''' <summary>
        ''' OwnPaper is the last member, at Order 9, and is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=9)>  _
        Public OwnPaper As Boolean
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CalculateAdvertisingJobInput.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculateAdvertisingJobInputResponse
        
        ''' <summary>
        ''' The reply element name is CalculateAdvertisingJobInputResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculateAdvertisingJobInputResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculateAdvertisingJobInputResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the input-based advertising price reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculateAdvertisingJobInputResponseBody
        
        ''' <summary>
        ''' The member is typed CalculateAdvertisingJobInput_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CalculateAdvertisingJobInput_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CalculatePrice. Its body layout is the same as
    ''' CreateJobRequestBody, so one set of credential, options and file can be priced and then
    ''' submitted.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceRequest
        
        ''' <summary>
        ''' The operation element is named CalculatePrice.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePrice", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, Options, File, each omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, as in CreateJobRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' A single File is sent at position 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public File As File
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CalculatePrice.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceResponse
        
        ''' <summary>
        ''' The reply element name is CalculatePriceResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the price reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceResponseBody
        
        ''' <summary>
        ''' Response is typed CalculatePrice_Response, which CalculatePriceDataSafeResponseBody also
        ''' uses, under the member name CalculatePriceDataSafeResult.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CalculatePrice_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CalculatePriceShort. Its body prices a job from one page's
    ''' bytes plus numeric settings, with thirteen members in total.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceShortRequest
        
        ''' <summary>
        ''' The operation element is named CalculatePriceShort.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceShort", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceShortRequestBody
    End Class
    
    ''' <summary>
    ''' The members run from Order 0 to 12. The credential, the page bytes and the three SMS and fax
    ''' strings are dropped when Nothing, while the Integer and Boolean fields are always written.
    ''' The Order numbers differ from CalculatePriceInputRequestBody even where the field names
    ''' match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceShortRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The page bytes are sent as base64 at position 1; for example, 300 bytes become 400
        ''' characters. The element is omitted when the array is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PageWithRecipient As Byte()
        
        ''' <summary>
        ''' Pages is an Integer that is always written, at Order 2 here but at Order 1 in
        ''' CalculatePriceInputRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Pages As Integer
        
        ''' <summary>
        ''' Color is always sent and defaults to false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Color As Boolean
        
        ''' <summary>
        ''' Duplex is always sent and defaults to false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Duplex As Boolean
        
        ''' <summary>
        ''' Enveloping is an Integer that is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Enveloping As Integer
        
        ''' <summary>
        ''' Transport is an Integer that is always written. Here it directly follows Enveloping,
        ''' with no Postage member between them as there is in the Input variant.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Transport As Integer
        
        ''' <summary>
        ''' Attachments is an Integer that is always sent, even when 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=7)>  _
        Public Attachments As Integer
        
        ''' <summary>
        ''' The name is TackAttachments as spelled, and that spelling is the element name. It is
        ''' always sent as a Boolean.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=8)>  _
        Public TackAttachments As Boolean
        
        ''' <summary>
        ''' SmsRecipient is written at Order 9 when not Nothing. In CalculatePriceInputRequestBody
        ''' the same field sits at Order 7.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public SmsRecipient As String
        
        ''' <summary>
        ''' FaxRecipient is omitted when Nothing and otherwise written at Order 10.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public FaxRecipient As String
        
        ''' <summary>
        ''' SmsMessage is omitted when Nothing and otherwise written at Order 11.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public SmsMessage As String
        
        ''' <summary>
        ''' PaymentForm is the last member, at Order 12. It is an Integer that is always written, so
        ''' an unset value goes out as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=12)>  _
        Public PaymentForm As Integer
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CalculatePriceShort.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceShortResponse
        
        ''' <summary>
        ''' The reply element name is CalculatePriceShortResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceShortResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceShortResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the short price reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceShortResponseBody
        
        ''' <summary>
        ''' Response is typed CalculatePriceInput_Response, the same type
        ''' CalculatePriceInputResponseBody uses, so both price calls can share result handling.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CalculatePriceInput_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CalculatePriceDataSafe. Its body carries three Integers,
    ''' all of them always sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceDataSafeRequest
        
        ''' <summary>
        ''' The operation element is named CalculatePriceDataSafe.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceDataSafe", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceDataSafeRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, Level, Files, Size. An untouched instance sends 0 for
    ''' all three numbers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceDataSafeRequestBody
        
        ''' <summary>
        ''' The credential is the only member that can be omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Level is an Integer that is always written at Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Level As Integer
        
        ''' <summary>
        ''' In this body, Files is an Integer count rather than a File array, so the name does not
        ''' carry the meaning it has in the batch and safe-transfer bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Files As Integer
        
        ''' <summary>
        ''' Size is a 32-bit Integer, so it cannot carry a value above 2,147,483,647. It is always
        ''' written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Size As Integer
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CalculatePriceDataSafe.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceDataSafeResponse
        
        ''' <summary>
        ''' The reply element name is CalculatePriceDataSafeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceDataSafeResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceDataSafeResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the data-safe price reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceDataSafeResponseBody
        
        ''' <summary>
        ''' The member is named CalculatePriceDataSafeResult, so the element read is that name, not
        ''' Response. Its type, CalculatePrice_Response, is the same as
        ''' CalculatePriceResponseBody.Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CalculatePriceDataSafeResult As CalculatePrice_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CalculatePriceInput. Its body prices a job from eleven
    ''' members and no file.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceInputRequest
        
        ''' <summary>
        ''' The operation element is named CalculatePriceInput.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceInput", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceInputRequestBody
    End Class
    
    ''' <summary>
    ''' The members run from Order 0 to 10. Compared with CalculatePriceShortRequestBody, it adds
    ''' Postage and lacks PageWithRecipient, Attachments and TackAttachments, so shared field names
    ''' sit at different positions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceInputRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Pages is an Integer at Order 1 that is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Pages As Integer
        
        ''' <summary>
        ''' Color is always sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public Color As Boolean
        
        ''' <summary>
        ''' Duplex is always sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public Duplex As Boolean
        
        ''' <summary>
        ''' Enveloping is an Integer that is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public Enveloping As Integer
        
        ''' <summary>
        ''' Postage appears only in this price body. It is an Integer that is always written, so
        ''' leaving it unset sends 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=5)>  _
        Public Postage As Integer
        
        ''' <summary>
        ''' Transport is at Order 6 here, against Order 6 in the short variant as well, but there it
        ''' follows Enveloping directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=6)>  _
        Public Transport As Integer
        
        ''' <summary>
        ''' SmsRecipient is written at Order 7 when not Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public SmsRecipient As String
        
        ''' <summary>
        ''' FaxRecipient is omitted when Nothing and otherwise written at Order 8.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public FaxRecipient As String
        
        ''' <summary>
        ''' SmsMessage is omitted when Nothing and otherwise written at Order 9.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public SmsMessage As String
        
        ''' <summary>
        ''' PaymentForm is the last member, at Order 10, and is always written as an Integer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=10)>  _
        Public PaymentForm As Integer
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CalculatePriceInput.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CalculatePriceInputResponse
        
        ''' <summary>
        ''' The reply element name is CalculatePriceInputResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CalculatePriceInputResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CalculatePriceInputResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the input price reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CalculatePriceInputResponseBody
        
        ''' <summary>
        ''' The member is typed CalculatePriceInput_Response, which is shared with the
        ''' CalculatePriceShort reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CalculatePriceInput_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetContingent. Its body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetContingentRequest
        
        ''' <summary>
        ''' The operation element is named GetContingent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetContingent", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetContingentRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body, so an empty instance yields an empty operation element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetContingentRequestBody
        
        ''' <summary>
        ''' The credential is the only input and is dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetContingent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetContingentResponse
        
        ''' <summary>
        ''' The reply element name is GetContingentResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetContingentResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetContingentResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the GetContingent reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetContingentResponseBody
        
        ''' <summary>
        ''' The member is typed GetContingent_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetContingent_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAvailableEnvelopingMethods. Its body carries only the
    ''' credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableEnvelopingMethodsRequest
        
        ''' <summary>
        ''' The operation element is named GetAvailableEnvelopingMethods.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableEnvelopingMethods", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableEnvelopingMethodsRequestBody
    End Class
    
    ''' <summary>
    ''' This body has a single optional member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableEnvelopingMethodsRequestBody
        
        ''' <summary>
        ''' The credential is the only input to this lookup.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAvailableEnvelopingMethods.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableEnvelopingMethodsResponse
        
        ''' <summary>
        ''' The reply element name is GetAvailableEnvelopingMethodsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableEnvelopingMethodsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableEnvelopingMethodsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the enveloping-methods reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableEnvelopingMethodsResponseBody
        
        ''' <summary>
        ''' The member is typed GetAvailableEnvelopingMethods_Response and stays Nothing when
        ''' absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableEnvelopingMethods_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAvailablePaperMethodes, spelled as written. The
    ''' operation and element names keep that spelling, even though the reply type does not.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailablePaperMethodesRequest
        
        ''' <summary>
        ''' The element name is GetAvailablePaperMethodes. Correcting the spelling here would send
        ''' an element with a different name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailablePaperMethodes", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailablePaperMethodesRequestBody
    End Class
    
    ''' <summary>
    ''' This body has one member, the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailablePaperMethodesRequestBody
        
        ''' <summary>
        ''' The credential is the sole input and is omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAvailablePaperMethodes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailablePaperMethodesResponse
        
        ''' <summary>
        ''' The reply element is named GetAvailablePaperMethodesResponse, spelled the same way as
        ''' the operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailablePaperMethodesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailablePaperMethodesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the paper-methods reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailablePaperMethodesResponseBody
        
        ''' <summary>
        ''' The member type is spelled GetAvailablePaperMethods_Response, without the e in the
        ''' operation name, so it has to be referenced by that spelling.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailablePaperMethods_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAvailableConvertMethods. Its body carries only the
    ''' credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableConvertMethodsRequest
        
        ''' <summary>
        ''' The operation element is named GetAvailableConvertMethods.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableConvertMethods", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableConvertMethodsRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableConvertMethodsRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAvailableConvertMethods.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableConvertMethodsResponse
        
        ''' <summary>
        ''' The reply element name is GetAvailableConvertMethodsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableConvertMethodsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableConvertMethodsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the convert-methods reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableConvertMethodsResponseBody
        
        ''' <summary>
        ''' The member is typed GetAvailableConvertMethods_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableConvertMethods_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetSupportedFileFormats. Its body carries only the
    ''' credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSupportedFileFormatsRequest
        
        ''' <summary>
        ''' The operation element is named GetSupportedFileFormats.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSupportedFileFormats", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSupportedFileFormatsRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSupportedFileFormatsRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetSupportedFileFormats.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetSupportedFileFormatsResponse
        
        ''' <summary>
        ''' The reply element name is GetSupportedFileFormatsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSupportedFileFormatsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetSupportedFileFormatsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the supported-formats reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetSupportedFileFormatsResponseBody
        
        ''' <summary>
        ''' The member is typed GetSupportedFileFormats_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetSupportedFileFormats_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAvailableDeliverByMethods. Its body carries only the
    ''' credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableDeliverByMethodsRequest
        
        ''' <summary>
        ''' The operation element is named GetAvailableDeliverByMethods.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableDeliverByMethods", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableDeliverByMethodsRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableDeliverByMethodsRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAvailableDeliverByMethods.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableDeliverByMethodsResponse
        
        ''' <summary>
        ''' The reply element name is GetAvailableDeliverByMethodsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableDeliverByMethodsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableDeliverByMethodsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the deliver-by reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableDeliverByMethodsResponseBody
        
        ''' <summary>
        ''' The member is typed GetAvailableDeliverByMethods_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableDeliverByMethods_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAttachments, the plural operation. Its body filters by
    ''' GroupId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAttachmentsRequest
        
        ''' <summary>
        ''' The operation element is named GetAttachments. It is distinct from GetAttachment, which
        ''' takes an AttachmentId instead.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAttachments", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAttachmentsRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then GroupId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAttachmentsRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' GroupId is an opaque String at position 1. The same field appears in the GetSignatures,
        ''' GetUsersInGroup and GetCostObjects bodies, always at Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public GroupId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAttachments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAttachmentsResponse
        
        ''' <summary>
        ''' The reply element name is GetAttachmentsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAttachmentsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAttachmentsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the attachment list reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAttachmentsResponseBody
        
        ''' <summary>
        ''' The member is typed GetAttachments_Response, which differs from GetAttachment_Response
        ''' on the singular call.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAttachments_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetUserGroups. Its body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetUserGroupsRequest
        
        ''' <summary>
        ''' The operation element is named GetUserGroups.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserGroups", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetUserGroupsRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body, so no group filter can be sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetUserGroupsRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetUserGroups.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetUserGroupsResponse
        
        ''' <summary>
        ''' The reply element name is GetUserGroupsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserGroupsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetUserGroupsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the user groups reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetUserGroupsResponseBody
        
        ''' <summary>
        ''' The member is typed GetUserGroups_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetUserGroups_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetUsersInGroup. Its body names one group by GroupId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetUsersInGroupRequest
        
        ''' <summary>
        ''' The operation element is named GetUsersInGroup.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUsersInGroup", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetUsersInGroupRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then GroupId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetUsersInGroupRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The group identifier is sent at position 1 and dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public GroupId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetUsersInGroup.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetUsersInGroupResponse
        
        ''' <summary>
        ''' The reply element name is GetUsersInGroupResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUsersInGroupResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetUsersInGroupResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the group members reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetUsersInGroupResponseBody
        
        ''' <summary>
        ''' The member is typed GetUsersInGroup_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetUsersInGroup_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetCostObjects. Its body takes a GroupId like the other
    ''' group-scoped lookups.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetCostObjectsRequest
        
        ''' <summary>
        ''' The operation element is named GetCostObjects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCostObjects", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetCostObjectsRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then GroupId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetCostObjectsRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' GroupId is sent at position 1. When it is Nothing the element is omitted and the request
        ''' carries only the credential.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public GroupId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetCostObjects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetCostObjectsResponse
        
        ''' <summary>
        ''' The reply element name is GetCostObjectsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCostObjectsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetCostObjectsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the cost objects reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetCostObjectsResponseBody
        
        ''' <summary>
        ''' The member is typed GetCostObjects_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetCostObjects_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAttachmentPreview. Its body names one attachment and
    ''' adds a flag that is always sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAttachmentPreviewRequest
        
        ''' <summary>
        ''' The operation element is named GetAttachmentPreview.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAttachmentPreview", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAttachmentPreviewRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, AttachmentId, FirstPageOnly. Only the last is written
    ''' even when left at its default.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAttachmentPreviewRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The attachment identifier is an opaque String that is dropped when Nothing. The same
        ''' field name is used by the GetAttachment body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public AttachmentId As String
        
        ''' <summary>
        ''' FirstPageOnly is a Boolean without EmitDefaultValue false, so false is sent explicitly
        ''' when the caller does not set it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public FirstPageOnly As Boolean
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAttachmentPreview.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAttachmentPreviewResponse
        
        ''' <summary>
        ''' The reply element name is GetAttachmentPreviewResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAttachmentPreviewResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAttachmentPreviewResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the attachment preview reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAttachmentPreviewResponseBody
        
        ''' <summary>
        ''' The member is typed GetAttachmentPreview_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAttachmentPreview_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateCircularJob. Its body extends the CreateJob layout
    ''' with a page mark string and a page count.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateCircularJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateCircularJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateCircularJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateCircularJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members are written as Authentication, Options, File, PageMark, PageCount. Only
    ''' PageCount is always emitted; the other four are omitted when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateCircularJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, as in CreateJobRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' A single File is sent at position 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public File As File
        
        ''' <summary>
        ''' PageMark is an opaque String at Order 3 and is dropped when Nothing. Nothing here checks
        ''' its content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public PageMark As String
        
        ''' <summary>
        ''' PageCount is an Integer that is always written, so an unset count is sent as 0 rather
        ''' than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=4)>  _
        Public PageCount As Integer
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateCircularJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateCircularJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateCircularJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateCircularJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateCircularJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the circular job reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateCircularJobResponseBody
        
        ''' <summary>
        ''' The member is typed CreateCircularJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateCircularJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CreateSerialJob. Its body extends the CreateJob layout with
    ''' a RecipientsCSV byte array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateSerialJobRequest
        
        ''' <summary>
        ''' The operation element is named CreateSerialJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateSerialJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateSerialJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, Options, File, RecipientsCSV. Each is omitted when
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateSerialJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Options is typed Options, shared with CreateJob.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Options As Options
        
        ''' <summary>
        ''' A single File is sent at position 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public File As File
        
        ''' <summary>
        ''' The bytes are sent base64-encoded at Order 3; for example, 9 bytes become 12 characters.
        ''' The text encoding of the bytes is not fixed by this contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public RecipientsCSV As Byte()
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CreateSerialJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CreateSerialJobResponse
        
        ''' <summary>
        ''' The reply element name is CreateSerialJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CreateSerialJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CreateSerialJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the serial job reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CreateSerialJobResponseBody
        
        ''' <summary>
        ''' The member is typed CreateSerialJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CreateSerialJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAttachment, the singular operation. Its body names one
    ''' attachment.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAttachmentRequest
        
        ''' <summary>
        ''' The operation element is named GetAttachment.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAttachment", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAttachmentRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then AttachmentId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAttachmentRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The identifier is sent at position 1. Unlike GetAttachmentPreview, there is no
        ''' first-page flag here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public AttachmentId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAttachment.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAttachmentResponse
        
        ''' <summary>
        ''' The reply element name is GetAttachmentResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAttachmentResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAttachmentResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the attachment reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAttachmentResponseBody
        
        ''' <summary>
        ''' The member is typed GetAttachment_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAttachment_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAvailableAttachmentMethodes, spelled as written, like
    ''' the paper-methods operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableAttachmentMethodesRequest
        
        ''' <summary>
        ''' The element name GetAvailableAttachmentMethodes must be sent with this exact spelling.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableAttachmentMethodes", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableAttachmentMethodesRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableAttachmentMethodesRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAvailableAttachmentMethodes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableAttachmentMethodesResponse
        
        ''' <summary>
        ''' The reply element is named GetAvailableAttachmentMethodesResponse, spelled the same way
        ''' as the operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableAttachmentMethodesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableAttachmentMethodesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the attachment-methods reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableAttachmentMethodesResponseBody
        
        ''' <summary>
        ''' The member type is spelled GetAvailableAttachmentMethods_Response, without the e in the
        ''' operation name.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableAttachmentMethods_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetJobsList. Its body has the same fields in the same order
    ''' as GetJobsRequestBody, but the reply type differs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsListRequest
        
        ''' <summary>
        ''' The operation element is named GetJobsList.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsList", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsListRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, Status, StartDate, EndDate, and the last three are
    ''' always written. With no values set, the body sends Status 0 and both dates as
    ''' 0001-01-01T00:00:00.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsListRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Status is an Integer that is always written, so 0 is sent when it is not assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Status As Integer
        
        ''' <summary>
        ''' StartDate is always serialized. An unassigned value goes out as the Date default, and
        ''' its Kind controls whether Z, an offset or nothing follows the time.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public StartDate As Date
        
        ''' <summary>
        ''' EndDate is always serialized in the same way as StartDate. Nothing on this side checks
        ''' that it falls after StartDate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public EndDate As Date
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetJobsList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsListResponse
        
        ''' <summary>
        ''' The reply element name is GetJobsListResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsListResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsListResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the job list reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsListResponseBody
        
        ''' <summary>
        ''' Response is typed GetJobsList_Response, not the GetJobs_Response that GetJobs returns
        ''' for an identically shaped request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobsList_Response
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsRequest
        
        ''' <summary>
        ''' The operation element is named GetJobs.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobs", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsRequestBody
    End Class
    
    ''' <summary>
    ''' The body has the same four members in the same Order as GetJobsListRequestBody:
    ''' Authentication, Status, StartDate, EndDate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' Status is an Integer that is always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public Status As Integer
        
        ''' <summary>
        ''' StartDate is always written, including the Date default when it is unset.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public StartDate As Date
        
        ''' <summary>
        ''' EndDate is always written. Its name uses PascalCase here, unlike the startDate and
        ''' endDate fields of GetInvoicesRequestBody.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public EndDate As Date
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetJobs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsResponse
        
        ''' <summary>
        ''' The reply element name is GetJobsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the jobs reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsResponseBody
        
        ''' <summary>
        ''' Response is typed GetJobs_Response, which the GetJobsByReferenceId and GetJobsToApprove
        ''' replies also use, so one handler can read all three.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobs_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetJobsByReferenceId. Its body filters by a ReferenceId
    ''' string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsByReferenceIdRequest
        
        ''' <summary>
        ''' The operation element is named GetJobsByReferenceId.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsByReferenceId", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsByReferenceIdRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then ReferenceId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsByReferenceIdRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' ReferenceId is an opaque String at Order 1 and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ReferenceId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetJobsByReferenceId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsByReferenceIdResponse
        
        ''' <summary>
        ''' The reply element name is GetJobsByReferenceIdResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsByReferenceIdResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsByReferenceIdResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the reference lookup reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsByReferenceIdResponseBody
        
        ''' <summary>
        ''' Response is typed GetJobs_Response, shared with GetJobs and GetJobsToApprove.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobs_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetAvailableJobStatusMethods. Its body carries only the
    ''' credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableJobStatusMethodsRequest
        
        ''' <summary>
        ''' The operation element is named GetAvailableJobStatusMethods.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableJobStatusMethods", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableJobStatusMethodsRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableJobStatusMethodsRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetAvailableJobStatusMethods.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetAvailableJobStatusMethodsResponse
        
        ''' <summary>
        ''' The reply element name is GetAvailableJobStatusMethodsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAvailableJobStatusMethodsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetAvailableJobStatusMethodsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the status-methods reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetAvailableJobStatusMethodsResponseBody
        
        ''' <summary>
        ''' The member is typed GetAvailableJobStatusMethods_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetAvailableJobStatusMethods_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for ApproveJob. Its body names the job through a lowercase
    ''' jobId field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ApproveJobRequest
        
        ''' <summary>
        ''' The operation element is named ApproveJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ApproveJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As ApproveJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class ApproveJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The element is named jobId, with a lowercase j. The CancelScheduledJob,
        ''' CountProcessedJob, DeleteJob and IsJobProcessing bodies share this spelling, while
        ''' CancelJob and GetJobStatus use JobId, so the two field names are not interchangeable on
        ''' the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public jobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for ApproveJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class ApproveJobResponse
        
        ''' <summary>
        ''' The reply element name is ApproveJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ApproveJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As ApproveJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the approval reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class ApproveJobResponseBody
        
        ''' <summary>
        ''' The member is typed ApproveJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As ApproveJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CancelJob. Its body names the job with a capital-J JobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CancelJobRequest
        
        ''' <summary>
        ''' The operation element is named CancelJob. It is separate from CancelScheduledJob, whose
        ''' body spells the field jobId.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CancelJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CancelJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then JobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CancelJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' JobId uses PascalCase here. Copying a value from a CancelScheduledJob body means moving
        ''' it from its jobId field into this one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CancelJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CancelJobResponse
        
        ''' <summary>
        ''' The reply element name is CancelJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CancelJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CancelJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the cancel reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CancelJobResponseBody
        
        ''' <summary>
        ''' The member is typed CancelJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CancelJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CheckRecipientForDelivery. Its body carries a Recipient
    ''' value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CheckRecipientForDeliveryRequest
        
        ''' <summary>
        ''' The operation element is named CheckRecipientForDelivery.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckRecipientForDelivery", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CheckRecipientForDeliveryRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then Recipient.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CheckRecipientForDeliveryRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The field and its type are both named Recipient. It is omitted when Nothing, which
        ''' leaves nothing to check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Recipient As Recipient
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CheckRecipientForDelivery.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CheckRecipientForDeliveryResponse
        
        ''' <summary>
        ''' The reply element name is CheckRecipientForDeliveryResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckRecipientForDeliveryResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CheckRecipientForDeliveryResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the recipient check reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CheckRecipientForDeliveryResponseBody
        
        ''' <summary>
        ''' The member is typed CheckRecipientForDelivery_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CheckRecipientForDelivery_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetJobsToApprove. Its body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsToApproveRequest
        
        ''' <summary>
        ''' The operation element is named GetJobsToApprove.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsToApprove", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsToApproveRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body, with no status or date filter, unlike GetJobsRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsToApproveRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetJobsToApprove.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetJobsToApproveResponse
        
        ''' <summary>
        ''' The reply element name is GetJobsToApproveResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetJobsToApproveResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetJobsToApproveResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the pending-approval reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetJobsToApproveResponseBody
        
        ''' <summary>
        ''' Response is typed GetJobs_Response, shared with GetJobs and GetJobsByReferenceId.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetJobs_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CancelScheduledJob. Its body uses the lowercase jobId
    ''' field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CancelScheduledJobRequest
        
        ''' <summary>
        ''' The operation element is named CancelScheduledJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CancelScheduledJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CancelScheduledJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CancelScheduledJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The element is jobId, with a lowercase j, and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public jobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CancelScheduledJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CancelScheduledJobResponse
        
        ''' <summary>
        ''' The reply element name is CancelScheduledJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CancelScheduledJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CancelScheduledJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the scheduled-cancel reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CancelScheduledJobResponseBody
        
        ''' <summary>
        ''' The member is typed CancelScheduledJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CancelScheduledJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for CountProcessedJob. Its body names one job through jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CountProcessedJobRequest
        
        ''' <summary>
        ''' The operation element is named CountProcessedJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CountProcessedJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CountProcessedJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CountProcessedJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The element is jobId, with a lowercase j, and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public jobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for CountProcessedJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class CountProcessedJobResponse
        
        ''' <summary>
        ''' The reply element name is CountProcessedJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CountProcessedJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As CountProcessedJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the processed-count reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class CountProcessedJobResponseBody
        
        ''' <summary>
        ''' The member is typed CountProcessedJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As CountProcessedJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for DeleteJob. Its body names the job through jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteJobRequest
        
        ''' <summary>
        ''' The operation element is named DeleteJob.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteJob", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As DeleteJobRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class DeleteJobRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The element is jobId, with a lowercase j, and is dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public jobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for DeleteJob.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeleteJobResponse
        
        ''' <summary>
        ''' The reply element name is DeleteJobResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeleteJobResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As DeleteJobResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the delete reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class DeleteJobResponseBody
        
        ''' <summary>
        ''' The member is typed DeleteJob_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As DeleteJob_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for IsJobProcessing. Its body names one job through jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IsJobProcessingRequest
        
        ''' <summary>
        ''' The operation element is named IsJobProcessing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IsJobProcessing", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As IsJobProcessingRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then jobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class IsJobProcessingRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The element is jobId, with a lowercase j, and is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public jobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for IsJobProcessing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IsJobProcessingResponse
        
        ''' <summary>
        ''' The reply element name is IsJobProcessingResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IsJobProcessingResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As IsJobProcessingResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the processing-state reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class IsJobProcessingResponseBody
        
        ''' <summary>
        ''' The member is typed IsJobProcessing_Response. A Nothing value means the element was
        ''' missing, not that the job is idle.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As IsJobProcessing_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetPriceList. Its body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetPriceListRequest
        
        ''' <summary>
        ''' The operation element is named GetPriceList.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPriceList", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetPriceListRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetPriceListRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetPriceList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetPriceListResponse
        
        ''' <summary>
        ''' The reply element name is GetPriceListResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPriceListResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetPriceListResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the price list reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetPriceListResponseBody
        
        ''' <summary>
        ''' The member is typed GetPriceList_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetPriceList_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for AddPreset. Its body carries a whole Preset and has the same
    ''' layout as UpdatePresetRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AddPresetRequest
        
        ''' <summary>
        ''' The operation element is named AddPreset. It and the body type are what separate this
        ''' message from UpdatePreset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AddPreset", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As AddPresetRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then Preset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class AddPresetRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The field and its type are both named Preset. It is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Preset As Preset
    End Class
    
    ''' <summary>
    ''' This is the reply contract for AddPreset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AddPresetResponse
        
        ''' <summary>
        ''' The reply element name is AddPresetResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AddPresetResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As AddPresetResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the add-preset reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class AddPresetResponseBody
        
        ''' <summary>
        ''' The member is typed AddPreset_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As AddPreset_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for DeletePreset. Its body names the preset by PresetId, like
    ''' GetPresetByIdRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeletePresetRequest
        
        ''' <summary>
        ''' The operation element is named DeletePreset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeletePreset", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As DeletePresetRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then PresetId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class DeletePresetRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' PresetId is an opaque String at Order 1 and is dropped when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PresetId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for DeletePreset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DeletePresetResponse
        
        ''' <summary>
        ''' The reply element name is DeletePresetResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DeletePresetResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As DeletePresetResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the delete-preset reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class DeletePresetResponseBody
        
        ''' <summary>
        ''' The member is typed DeletePreset_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As DeletePreset_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetPresets. Its body carries only the credential.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetPresetsRequest
        
        ''' <summary>
        ''' The operation element is named GetPresets.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPresets", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetPresetsRequestBody
    End Class
    
    ''' <summary>
    ''' This is a single-member body.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetPresetsRequestBody
        
        ''' <summary>
        ''' The credential is the only input.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetPresets.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetPresetsResponse
        
        ''' <summary>
        ''' The reply element name is GetPresetsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPresetsResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetPresetsResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the preset list reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetPresetsResponseBody
        
        ''' <summary>
        ''' The member is typed GetPresets_Response, which differs from GetPresetById_Response for
        ''' the single lookup.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetPresets_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for UpdatePreset. Its body has the same fields as
    ''' AddPresetRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdatePresetRequest
        
        ''' <summary>
        ''' The operation element is named UpdatePreset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatePreset", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As UpdatePresetRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then Preset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class UpdatePresetRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The whole Preset is sent and is omitted when Nothing. Which of its fields identify the
        ''' preset to update is decided inside the Preset type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Preset As Preset
    End Class
    
    ''' <summary>
    ''' This is the reply contract for UpdatePreset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdatePresetResponse
        
        ''' <summary>
        ''' The reply element name is UpdatePresetResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdatePresetResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As UpdatePresetResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the update-preset reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class UpdatePresetResponseBody
        
        ''' <summary>
        ''' The member is typed UpdatePreset_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As UpdatePreset_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetPresetById. Its body has the same fields as
    ''' DeletePresetRequestBody.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetPresetByIdRequest
        
        ''' <summary>
        ''' The operation element is named GetPresetById.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPresetById", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetPresetByIdRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then PresetId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetPresetByIdRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' PresetId is sent at Order 1 and omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PresetId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetPresetById.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetPresetByIdResponse
        
        ''' <summary>
        ''' The reply element name is GetPresetByIdResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetPresetByIdResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetPresetByIdResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the single preset reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetPresetByIdResponseBody
        
        ''' <summary>
        ''' The member is typed GetPresetById_Response and stays Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetPresetById_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetInvoiceByInvoiceNumber. Its body looks an invoice up by
    ''' number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvoiceByInvoiceNumberRequest
        
        ''' <summary>
        ''' The operation element is named GetInvoiceByInvoiceNumber.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvoiceByInvoiceNumber", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetInvoiceByInvoiceNumberRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then InvoiceNumber.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetInvoiceByInvoiceNumberRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' InvoiceNumber is sent as a String, so any leading zeros the caller supplies are kept as
        ''' typed. It is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public InvoiceNumber As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetInvoiceByInvoiceNumber.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvoiceByInvoiceNumberResponse
        
        ''' <summary>
        ''' The reply element name is GetInvoiceByInvoiceNumberResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvoiceByInvoiceNumberResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetInvoiceByInvoiceNumberResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the invoice reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetInvoiceByInvoiceNumberResponseBody
        
        ''' <summary>
        ''' Response is typed GetInvoice_Response, shared with the GetInvoiceByJobId reply.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetInvoice_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetInvoiceByJobId. Its body looks an invoice up by job.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvoiceByJobIdRequest
        
        ''' <summary>
        ''' The operation element is named GetInvoiceByJobId.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvoiceByJobId", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetInvoiceByJobIdRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication and then JobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetInvoiceByJobIdRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' JobId uses PascalCase here, matching GetJobStatus and CancelJob rather than the
        ''' lowercase jobId bodies.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetInvoiceByJobId.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvoiceByJobIdResponse
        
        ''' <summary>
        ''' The reply element name is GetInvoiceByJobIdResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvoiceByJobIdResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetInvoiceByJobIdResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the invoice-by-job reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetInvoiceByJobIdResponseBody
        
        ''' <summary>
        ''' Response is typed GetInvoice_Response, the same type as the invoice-number lookup, so
        ''' one handler serves both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetInvoice_Response
    End Class
    
    ''' <summary>
    ''' This is the request contract for GetInvoices. Its body selects invoices by a date range.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvoicesRequest
        
        ''' <summary>
        ''' The operation element is named GetInvoices.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvoices", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetInvoicesRequestBody
    End Class
    
    ''' <summary>
    ''' The members go out as Authentication, startDate, endDate, and both dates are always written.
    ''' With nothing set, both go out as 0001-01-01T00:00:00.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetInvoicesRequestBody
        
        ''' <summary>
        ''' The credential is written first when set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential
        
        ''' <summary>
        ''' The element is startDate, in lowercase camel case, unlike StartDate in the job list
        ''' bodies. It is always serialized, including the Date default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=1)>  _
        Public startDate As Date
        
        ''' <summary>
        ''' The element is endDate, in lowercase camel case. It is always written, and nothing here
        ''' checks that it is not earlier than startDate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=2)>  _
        Public endDate As Date
    End Class
    
    ''' <summary>
    ''' This is the reply contract for GetInvoices.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetInvoicesResponse
        
        ''' <summary>
        ''' The reply element name is GetInvoicesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetInvoicesResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Order:=0)>  _
        Public Body As GetInvoicesResponseBody
    End Class
    
    ''' <summary>
    ''' This class holds the invoice list reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class GetInvoicesResponseBody
        
        ''' <summary>
        ''' Response is typed GetInvoices_Response, which is distinct from the GetInvoice_Response
        ''' used by the two single-invoice lookups.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Response As GetInvoices_Response
    End Class
    
End Namespace
