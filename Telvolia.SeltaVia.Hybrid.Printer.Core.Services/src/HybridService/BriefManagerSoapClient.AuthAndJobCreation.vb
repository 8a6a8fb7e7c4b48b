' Gives callers three ways to reach each BriefManagerSoap SOAP operation: blocking calls,
' Begin/End pairs, and event-based ...Async methods. The shown call paths end at MyBase.Channel,
' the ClientBase proxy. The convenient overloads pack loose arguments into a fresh request message
' and Body, cast Me to the interface so the call lands on whichever member implements the
' contract, and return one field of the response Body. The ...Async methods give
' ClientBase.InvokeAsync three delegates per operation, cached in fields: an OnBegin adapter that
' reads an Object array by position, an OnEnd adapter that wraps the result in a one-element
' array, and an OnCompleted handler that raises the operation's Completed event. The array order
' built in ...Async and read in OnBegin must match, and each End call needs the IAsyncResult
' returned by the matching Begin.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Starts the allowed-countries call without blocking. The one-element array
        ''' {Authentication} is what this operation's begin delegate receives as inValues. userState
        ''' comes back unchanged on the completion event arguments, so a caller can match each
        ''' result to its request.
        ''' </summary>
        Public Overloads Sub GetAllowedSmsCountriesAndCodesAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal userState As Object)
            ' Each of the three delegates is created on the first call and kept in a field, so
            ' later calls on the same client instance reuse those instances instead of building
            ' new ones.
            If (Me.onBeginGetAllowedSmsCountriesAndCodesDelegate Is Nothing) Then
                Me.onBeginGetAllowedSmsCountriesAndCodesDelegate = AddressOf Me.OnBeginGetAllowedSmsCountriesAndCodes
            End If
            If (Me.onEndGetAllowedSmsCountriesAndCodesDelegate Is Nothing) Then
                Me.onEndGetAllowedSmsCountriesAndCodesDelegate = AddressOf Me.OnEndGetAllowedSmsCountriesAndCodes
            End If
            If (Me.onGetAllowedSmsCountriesAndCodesCompletedDelegate Is Nothing) Then
                Me.onGetAllowedSmsCountriesAndCodesCompletedDelegate = AddressOf Me.OnGetAllowedSmsCountriesAndCodesCompleted
            End If
            ' InvokeAsync returns at once. It calls the begin delegate, calls the end delegate
            ' when the channel finishes, and then posts the completed delegate with an
            ' InvokeAsyncCompletedEventArgs, using the synchronization context captured at this
            ' call when one exists. An exception from the end step arrives in that object's Error
            ' and is not thrown here.
            MyBase.InvokeAsync(Me.onBeginGetAllowedSmsCountriesAndCodesDelegate, New Object() {Authentication}, Me.onEndGetAllowedSmsCountriesAndCodesDelegate, Me.onGetAllowedSmsCountriesAndCodesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is the message-level form. It sends a caller-built PreviewCopieRequest straight
        ''' through the channel and returns the whole response message. It also implements the
        ''' interface member, so the convenient overload below reaches the service through this
        ''' method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function PreviewCopie(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.PreviewCopie
            Return MyBase.Channel.PreviewCopie(request)
        End Function
        
        ''' <summary>
        ''' Builds a new request and a new Body on every call, so no message object is shared
        ''' between calls. The three arguments are stored unchecked, so Nothing values pass into the
        ''' message as they are.
        ''' </summary>
        Public Function PreviewCopie(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Copies As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Copies) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopie_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Copies = Copies
            ' The cast to BriefManagerSoap dispatches to the interface implementation, which here
            ' is the public PreviewCopie(request) above. That method forwards the request to the
            ' channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).PreviewCopie(inValue)
            ' Only Body.Response goes back to the caller, and the other members of the response
            ' message are not passed on. A response whose Body is Nothing makes this line throw
            ' NullReferenceException.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts the preview on the channel without waiting. callback runs when the operation
        ''' finishes, and asyncState is exposed on the returned IAsyncResult. That IAsyncResult must
        ''' later be passed to one of the EndPreviewCopie forms to get the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginPreviewCopie(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginPreviewCopie
            Return MyBase.Channel.BeginPreviewCopie(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the body the same way as the blocking overload but returns the channel's
        ''' IAsyncResult. OnBeginPreviewCopie calls this method, so any change to how the body is
        ''' filled here also changes the event-based path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginPreviewCopie(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Copies As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Copies, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Copies = Copies
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginPreviewCopie(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the full PreviewCopieResponse message. The public EndPreviewCopie(IAsyncResult)
        ''' below returns the unwrapped PreviewCopie_Response. VB does not allow overloads that
        ''' differ only in return type, so the interface-shaped result is exposed under this
        ''' prefixed name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndPreviewCopie(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieResponse
            Return MyBase.Channel.EndPreviewCopie(result)
        End Function
        
        ''' <summary>
        ''' Private implementation of the interface's EndPreviewCopie, which forwards to the
        ''' prefixed public method. Code outside the class can reach it only through a
        ''' BriefManagerSoap-typed reference, such as the cast used in EndPreviewCopie below.
        ''' </summary>
        Private Function BriefManagerSoap_EndPreviewCopie(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndPreviewCopie
            Return Me.HybridService_BriefManagerSoap_EndPreviewCopie(result)
        End Function
        
        ''' <summary>
        ''' Completes a preview started by either BeginPreviewCopie overload and returns only
        ''' Body.Response. As with any Begin/End pair, it waits if the call is still running, and a
        ''' failure of the operation surfaces as an exception from this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndPreviewCopie(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopie_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndPreviewCopie(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Adapter for InvokeAsync. inValues is the array built in PreviewCopieAsync and is read by
        ''' position: 0 Authentication, 1 PdfFile, 2 Copies. Reordering one side without the other
        ''' makes CType throw InvalidCastException here. A Nothing element casts to Nothing without
        ''' error.
        ''' </summary>
        Private Function OnBeginPreviewCopie(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Dim Copies As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Copies = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Copies)
            Return Me.BeginPreviewCopie(Authentication, PdfFile, Copies, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single unwrapped result in a one-element array. InvokeAsync passes that array
        ''' to the completed step as InvokeAsyncCompletedEventArgs.Results, and
        ''' PreviewCopieCompletedEventArgs is then built from it.
        ''' </summary>
        Private Function OnEndPreviewCopie(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopie_Response = Me.EndPreviewCopie(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs when InvokeAsync posts completion. PreviewCopieCompletedEvent is the backing field
        ''' VB creates for the PreviewCopieCompleted event, and it is Nothing while no handler is
        ''' attached. In that case the result, including any error, is dropped without notice.
        ''' </summary>
        Private Sub OnPreviewCopieCompleted(ByVal state As Object)
            If (Not (Me.PreviewCopieCompletedEvent Is Nothing)) Then
                ' Results holds the array from OnEndPreviewCopie when the call succeeded. On
                ' failure, Error carries the exception instead. Cancelled and UserState are copied
                ' into the new event arguments unchanged.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent PreviewCopieCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewCopieCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers see UserState as Nothing. Concurrent previews
        ''' started through this overload cannot be told apart by it.
        ''' </summary>
        Public Sub PreviewCopieAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Copies As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Copies)
            Me.PreviewCopieAsync(Authentication, PdfFile, Copies, Nothing)
        End Sub
        
        ''' <summary>
        ''' The order Authentication, PdfFile, Copies in the array below is the layout that
        ''' OnBeginPreviewCopie reads. The three delegates are created lazily and then reused in the
        ''' same way as for the other operations.
        ''' </summary>
        Public Sub PreviewCopieAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Copies As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Copies, ByVal userState As Object)
            If (Me.onBeginPreviewCopieDelegate Is Nothing) Then
                Me.onBeginPreviewCopieDelegate = AddressOf Me.OnBeginPreviewCopie
            End If
            If (Me.onEndPreviewCopieDelegate Is Nothing) Then
                Me.onEndPreviewCopieDelegate = AddressOf Me.OnEndPreviewCopie
            End If
            If (Me.onPreviewCopieCompletedDelegate Is Nothing) Then
                Me.onPreviewCopieCompletedDelegate = AddressOf Me.OnPreviewCopieCompleted
            End If
            ' Returns immediately. The outcome is delivered only through the PreviewCopieCompleted
            ' event, never as a return value or a thrown exception from this method.
            MyBase.InvokeAsync(Me.onBeginPreviewCopieDelegate, New Object() {Authentication, PdfFile, Copies}, Me.onEndPreviewCopieDelegate, Me.onPreviewCopieCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level CheckAuth that sends a caller-built CheckAuthRequest to the channel. Here
        ''' the interface member is implemented by the private BriefManagerSoap_CheckAuth below,
        ''' which forwards to this method. Outside code therefore reaches this path either by this
        ''' prefixed name or through a BriefManagerSoap-typed reference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_CheckAuth(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthResponse
            Return MyBase.Channel.CheckAuth(request)
        End Function
        
        ''' <summary>
        ''' Being private, this method does not appear on the class's public surface. There, the
        ''' name CheckAuth belongs to the overload that takes only a credential.
        ''' </summary>
        Private Function BriefManagerSoap_CheckAuth(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CheckAuth
            Return Me.HybridService_BriefManagerSoap_CheckAuth(request)
        End Function
        
        ''' <summary>
        ''' Sends only the credential and returns Body.Response of the reply. The cast below passes
        ''' through BriefManagerSoap_CheckAuth and then the prefixed public wrapper before reaching
        ''' the channel.
        ''' </summary>
        Public Function CheckAuth(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuth_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CheckAuth(inValue)
            ' A reply whose Body is Nothing makes this line throw NullReferenceException. No other
            ' part of the reply reaches the caller.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts CheckAuth on the channel with a caller-built request. callback fires when the
        ''' reply or a failure arrives, and the returned IAsyncResult must be completed with one of
        ''' the EndCheckAuth forms.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginCheckAuth(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return MyBase.Channel.BeginCheckAuth(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Forwards the interface's BeginCheckAuth to the prefixed public method, so both routes
        ''' reach the same channel call.
        ''' </summary>
        Private Function BriefManagerSoap_BeginCheckAuth(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCheckAuth
            Return Me.HybridService_BriefManagerSoap_BeginCheckAuth(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the credential the same way as CheckAuth and starts the call. OnBeginCheckAuth
        ''' calls this method for the event-based path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckAuth(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCheckAuth(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the full CheckAuthResponse message. The unprefixed EndCheckAuth has the same
        ''' parameter list but returns CheckAuth_Response, so this interface-shaped form needs a
        ''' different name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCheckAuth(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthResponse
            Return MyBase.Channel.EndCheckAuth(result)
        End Function
        
        Private Function BriefManagerSoap_EndCheckAuth(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCheckAuth
            Return Me.HybridService_BriefManagerSoap_EndCheckAuth(result)
        End Function
        
        ''' <summary>
        ''' Finishes a call from either Begin form and returns only Body.Response. It waits if the
        ''' call has not yet completed, and a failure raised by the channel's End surfaces here as
        ''' an exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckAuth(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuth_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCheckAuth(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the credential from slot 0 of the array built by CheckAuthAsync. Any extra
        ''' elements are ignored, and an empty array would throw IndexOutOfRangeException.
        ''' </summary>
        Private Function OnBeginCheckAuth(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Return Me.BeginCheckAuth(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The one-element array becomes Results on the completion arguments that
        ''' OnCheckAuthCompleted receives.
        ''' </summary>
        Private Function OnEndCheckAuth(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuth_Response = Me.EndCheckAuth(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CheckAuthCompleted only when a handler is attached to the backing field
        ''' CheckAuthCompletedEvent. Without a handler, a failed credential check is never reported
        ''' anywhere.
        ''' </summary>
        Private Sub OnCheckAuthCompleted(ByVal state As Object)
            If (Not (Me.CheckAuthCompletedEvent Is Nothing)) Then
                ' The cast relies on ClientBase passing its InvokeAsyncCompletedEventArgs as state
                ' to the completed delegate. Any other object here would throw
                ' InvalidCastException.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckAuthCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckAuthCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses Nothing as userState. Handlers that need to correlate several checks should use the
        ''' overload that takes a state object.
        ''' </summary>
        Public Sub CheckAuthAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Me.CheckAuthAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegates are cached per client instance on first use. The array {Authentication}
        ''' must keep the credential at index 0, because that is where OnBeginCheckAuth reads it.
        ''' </summary>
        Public Sub CheckAuthAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal userState As Object)
            If (Me.onBeginCheckAuthDelegate Is Nothing) Then
                Me.onBeginCheckAuthDelegate = AddressOf Me.OnBeginCheckAuth
            End If
            If (Me.onEndCheckAuthDelegate Is Nothing) Then
                Me.onEndCheckAuthDelegate = AddressOf Me.OnEndCheckAuth
            End If
            If (Me.onCheckAuthCompletedDelegate Is Nothing) Then
                Me.onCheckAuthCompletedDelegate = AddressOf Me.OnCheckAuthCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheckAuthDelegate, New Object() {Authentication}, Me.onEndCheckAuthDelegate, Me.onCheckAuthCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The overload taking a request is itself the public interface implementation. Its
        ''' parameter type differs from the credential-and-options overload, so both can share the
        ''' name CreateSms.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateSms(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateSms
            Return MyBase.Channel.CreateSms(request)
        End Function
        
        ''' <summary>
        ''' Options is the same type used by CreateJob, CreateOcrJob and CreateAdvertisingJob. Here
        ''' it is the only payload besides the credential, and no file is attached. Both values are
        ''' stored in the body without checks.
        ''' </summary>
        Public Function CreateSms(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSms_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            ' The cast resolves to CreateSms(request) above, which sends the message through the
            ' channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateSms(inValue)
            ' Returns Body.Response, typed CreateSms_Response. A Body of Nothing would throw
            ' NullReferenceException here.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts CreateSms on the channel without waiting and returns the IAsyncResult that
        ''' EndCreateSms needs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateSms(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateSms
            Return MyBase.Channel.BeginCreateSms(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same body as the blocking CreateSms and starts the call. This is the method
        ''' OnBeginCreateSms calls when the Async path is used.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateSms(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateSms(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the full CreateSmsResponse message. The prefixed name frees
        ''' EndCreateSms(IAsyncResult) for the unwrapped form, because the two differ only in return
        ''' type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCreateSms(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsResponse
            Return MyBase.Channel.EndCreateSms(result)
        End Function
        
        ''' <summary>
        ''' Interface-facing EndCreateSms that forwards to the prefixed method. It is reached
        ''' through the BriefManagerSoap cast in EndCreateSms below.
        ''' </summary>
        Private Function BriefManagerSoap_EndCreateSms(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateSms
            Return Me.HybridService_BriefManagerSoap_EndCreateSms(result)
        End Function
        
        ''' <summary>
        ''' Completes a CreateSms started by either Begin form and returns only Body.Response. A
        ''' failed call throws from here rather than returning Nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateSms(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSms_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateSms(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads Authentication from index 0 and Options from index 1 of the array built by
        ''' CreateSmsAsync. Swapping them there would make CType throw InvalidCastException.
        ''' </summary>
        Private Function OnBeginCreateSms(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Return Me.BeginCreateSms(Authentication, Options, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The single-element array is exposed as Results to CreateSmsCompletedEventArgs.
        ''' </summary>
        Private Function OnEndCreateSms(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSms_Response = Me.EndCreateSms(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' CreateSmsCompleted fires only if its backing field CreateSmsCompletedEvent is not
        ''' Nothing. Otherwise the result and any error are discarded.
        ''' </summary>
        Private Sub OnCreateSmsCompleted(ByVal state As Object)
            If (Not (Me.CreateSmsCompletedEvent Is Nothing)) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateSmsCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSmsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers get no state to tell concurrent SMS requests
        ''' apart.
        ''' </summary>
        Public Sub CreateSmsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Me.CreateSmsAsync(Authentication, Options, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three CreateSms delegates on first use. The array below fixes the
        ''' {Authentication, Options} order that OnBeginCreateSms depends on.
        ''' </summary>
        Public Sub CreateSmsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal userState As Object)
            If (Me.onBeginCreateSmsDelegate Is Nothing) Then
                Me.onBeginCreateSmsDelegate = AddressOf Me.OnBeginCreateSms
            End If
            If (Me.onEndCreateSmsDelegate Is Nothing) Then
                Me.onEndCreateSmsDelegate = AddressOf Me.OnEndCreateSms
            End If
            If (Me.onCreateSmsCompletedDelegate Is Nothing) Then
                Me.onCreateSmsCompletedDelegate = AddressOf Me.OnCreateSmsCompleted
            End If
            ' Returns immediately. The outcome arrives only through the CreateSmsCompleted event.
            MyBase.InvokeAsync(Me.onBeginCreateSmsDelegate, New Object() {Authentication, Options}, Me.onEndCreateSmsDelegate, Me.onCreateSmsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level public implementation of the interface's CreateSafeTransferJob. It sends
        ''' the caller-built request to the channel and returns the whole response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateSafeTransferJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateSafeTransferJob
            Return MyBase.Channel.CreateSafeTransferJob(request)
        End Function
        
        ''' <summary>
        ''' Differs from the other job operations in two ways: it takes SafeTransferOptions instead
        ''' of Options, and it takes an array of files instead of one file. The array object itself
        ''' is placed in the body, not copied element by element. An empty array or Nothing is
        ''' stored unchecked.
        ''' </summary>
        Public Function CreateSafeTransferJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.SafeTransferOptions, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.Files = Files
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateSafeTransferJob(inValue)
            ' The result is read from Body.CreateSafeTransferJobResult, not Body.Response. Its
            ' type is CreateJob_Response, the same type CreateJob returns, so callers can handle
            ' both replies with the same code.
            Return retVal.Body.CreateSafeTransferJobResult
        End Function
        
        ''' <summary>
        ''' Starts a safe-transfer job on the channel with a caller-built request and returns the
        ''' IAsyncResult that EndCreateSafeTransferJob needs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateSafeTransferJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateSafeTransferJob
            Return MyBase.Channel.BeginCreateSafeTransferJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills the body exactly like the blocking overload and starts the call.
        ''' OnBeginCreateSafeTransferJob calls this method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateSafeTransferJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.SafeTransferOptions, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.Files = Files
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateSafeTransferJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the full CreateSafeTransferJobResponse message.
        ''' EndCreateSafeTransferJob(IAsyncResult) is taken by the unwrapped CreateJob_Response
        ''' form, and the two differ only in return type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCreateSafeTransferJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobResponse
            Return MyBase.Channel.EndCreateSafeTransferJob(result)
        End Function
        
        ''' <summary>
        ''' Private interface implementation that forwards to the prefixed public method. It is
        ''' reached from EndCreateSafeTransferJob through the interface cast.
        ''' </summary>
        Private Function BriefManagerSoap_EndCreateSafeTransferJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateSafeTransferJob
            Return Me.HybridService_BriefManagerSoap_EndCreateSafeTransferJob(result)
        End Function
        
        ''' <summary>
        ''' Returns Body.CreateSafeTransferJobResult, matching the blocking overload, so the sync
        ''' and async paths give callers the same CreateJob_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateSafeTransferJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateSafeTransferJob(result)
            Return retVal.Body.CreateSafeTransferJobResult
        End Function
        
        ''' <summary>
        ''' Reads index 0 as the credential, index 1 as SafeTransferOptions, and index 2 as a File
        ''' array. If slot 2 held a single File rather than an array, CType would throw
        ''' InvalidCastException.
        ''' </summary>
        Private Function OnBeginCreateSafeTransferJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.SafeTransferOptions = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.SafeTransferOptions)
            Dim Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File())
            Return Me.BeginCreateSafeTransferJob(Authentication, Options, Files, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the CreateJob_Response in a one-element array that becomes Results for
        ''' CreateSafeTransferJobCompletedEventArgs.
        ''' </summary>
        Private Function OnEndCreateSafeTransferJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJob_Response = Me.EndCreateSafeTransferJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CreateSafeTransferJobCompleted only if a handler is attached. With none attached,
        ''' both the job result and any error are lost.
        ''' </summary>
        Private Sub OnCreateSafeTransferJobCompleted(ByVal state As Object)
            If (Not (Me.CreateSafeTransferJobCompletedEvent Is Nothing)) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateSafeTransferJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSafeTransferJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Supplies Nothing as userState, so completed handlers cannot identify which transfer
        ''' finished from the state alone.
        ''' </summary>
        Public Sub CreateSafeTransferJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.SafeTransferOptions, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Me.CreateSafeTransferJobAsync(Authentication, Options, Files, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array {Authentication, Options, Files} keeps the Files array as a single element at
        ''' index 2. It is not spread out, which is why OnBeginCreateSafeTransferJob casts that slot
        ''' to File().
        ''' </summary>
        Public Sub CreateSafeTransferJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.SafeTransferOptions, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal userState As Object)
            If (Me.onBeginCreateSafeTransferJobDelegate Is Nothing) Then
                Me.onBeginCreateSafeTransferJobDelegate = AddressOf Me.OnBeginCreateSafeTransferJob
            End If
            If (Me.onEndCreateSafeTransferJobDelegate Is Nothing) Then
                Me.onEndCreateSafeTransferJobDelegate = AddressOf Me.OnEndCreateSafeTransferJob
            End If
            If (Me.onCreateSafeTransferJobCompletedDelegate Is Nothing) Then
                Me.onCreateSafeTransferJobCompletedDelegate = AddressOf Me.OnCreateSafeTransferJobCompleted
            End If
            ' Delegates are created once per client instance. InvokeAsync then runs the begin, end
            ' and completed steps.
            MyBase.InvokeAsync(Me.onBeginCreateSafeTransferJobDelegate, New Object() {Authentication, Options, Files}, Me.onEndCreateSafeTransferJobDelegate, Me.onCreateSafeTransferJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level public implementation of CreateOcrJob that passes the caller-built request
        ''' straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateOcrJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateOcrJob
            Return MyBase.Channel.CreateOcrJob(request)
        End Function
        
        ''' <summary>
        ''' Takes one file plus the shared Options type and stores both in the body without checks.
        ''' The reply member read differs from CreateJob, even though the parameter list is the
        ''' same.
        ''' </summary>
        Public Function CreateOcrJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateOcrJob(inValue)
            ' Returns Body.CreateOcrJobResult, typed CreateOcrJob_Response, rather than a member
            ' named Response. A Body of Nothing throws NullReferenceException.
            Return retVal.Body.CreateOcrJobResult
        End Function
        
        ''' <summary>
        ''' Starts an OCR job on the channel and returns the IAsyncResult that EndCreateOcrJob needs
        ''' to finish it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateOcrJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateOcrJob
            Return MyBase.Channel.BeginCreateOcrJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same packing as the blocking CreateOcrJob. This is the Begin form that
        ''' OnBeginCreateOcrJob uses.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateOcrJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateOcrJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the whole CreateOcrJobResponse message. The prefixed name exists because
        ''' EndCreateOcrJob(IAsyncResult) already returns the unwrapped CreateOcrJob_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCreateOcrJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobResponse
            Return MyBase.Channel.EndCreateOcrJob(result)
        End Function
        
        ''' <summary>
        ''' Private interface implementation forwarding to the prefixed method. The cast in
        ''' EndCreateOcrJob reaches it.
        ''' </summary>
        Private Function BriefManagerSoap_EndCreateOcrJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateOcrJob
            Return Me.HybridService_BriefManagerSoap_EndCreateOcrJob(result)
        End Function
        
        ''' <summary>
        ''' Finishes an OCR call from either Begin form and returns Body.CreateOcrJobResult.
        ''' Failures surface as exceptions here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateOcrJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateOcrJob(result)
            Return retVal.Body.CreateOcrJobResult
        End Function
        
        ''' <summary>
        ''' Reads positions 0, 1 and 2 as Authentication, Options and File, the order
        ''' CreateOcrJobAsync uses. Each slot has a distinct type, so a reordering fails with
        ''' InvalidCastException rather than silently mixing values.
        ''' </summary>
        Private Function OnBeginCreateOcrJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Return Me.BeginCreateOcrJob(Authentication, Options, File, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the CreateOcrJob_Response in a one-element array that becomes Results for the
        ''' completion arguments.
        ''' </summary>
        Private Function OnEndCreateOcrJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJob_Response = Me.EndCreateOcrJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CreateOcrJobCompleted only when the backing field CreateOcrJobCompletedEvent has
        ''' a handler. Otherwise nothing observes the outcome.
        ''' </summary>
        Private Sub OnCreateOcrJobCompleted(ByVal state As Object)
            If (Not (Me.CreateOcrJobCompletedEvent Is Nothing)) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateOcrJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateOcrJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState, so handlers see no caller-supplied state.
        ''' </summary>
        Public Sub CreateOcrJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Me.CreateOcrJobAsync(Authentication, Options, File, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three OCR delegates on first use. The array order here must stay aligned with
        ''' OnBeginCreateOcrJob.
        ''' </summary>
        Public Sub CreateOcrJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal userState As Object)
            If (Me.onBeginCreateOcrJobDelegate Is Nothing) Then
                Me.onBeginCreateOcrJobDelegate = AddressOf Me.OnBeginCreateOcrJob
            End If
            If (Me.onEndCreateOcrJobDelegate Is Nothing) Then
                Me.onEndCreateOcrJobDelegate = AddressOf Me.OnEndCreateOcrJob
            End If
            If (Me.onCreateOcrJobCompletedDelegate Is Nothing) Then
                Me.onCreateOcrJobCompletedDelegate = AddressOf Me.OnCreateOcrJobCompleted
            End If
            ' Returns without waiting. The OCR outcome is reported only through
            ' CreateOcrJobCompleted.
            MyBase.InvokeAsync(Me.onBeginCreateOcrJobDelegate, New Object() {Authentication, Options, File}, Me.onEndCreateOcrJobDelegate, Me.onCreateOcrJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level public implementation of CreateJob that sends the prebuilt request through
        ''' the channel and returns the full response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateJob
            Return MyBase.Channel.CreateJob(request)
        End Function
        
        ''' <summary>
        ''' Same argument shape as CreateOcrJob, a credential with Options and one File, but it
        ''' reads the reply from Body.Response. The values are placed in the body unchecked.
        ''' </summary>
        Public Function CreateJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateJob(inValue)
            ' Returns Body.Response, typed CreateJob_Response, the same type the safe-transfer
            ' operation returns. A reply with Body Nothing throws NullReferenceException.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts CreateJob on the channel with a caller-built request. Pass the returned
        ''' IAsyncResult to an EndCreateJob form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateJob
            Return MyBase.Channel.BeginCreateJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the body as CreateJob does and starts the call. OnBeginCreateJob calls this method
        ''' for CreateJobAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the full CreateJobResponse message. The unprefixed EndCreateJob(IAsyncResult)
        ''' returns CreateJob_Response and cannot share this signature.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCreateJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobResponse
            Return MyBase.Channel.EndCreateJob(result)
        End Function
        
        ''' <summary>
        ''' Private interface implementation reached through the BriefManagerSoap cast. It forwards
        ''' to the prefixed public method.
        ''' </summary>
        Private Function BriefManagerSoap_EndCreateJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateJob
            Return Me.HybridService_BriefManagerSoap_EndCreateJob(result)
        End Function
        
        ''' <summary>
        ''' Completes a CreateJob from either Begin form, waiting if needed, and returns
        ''' Body.Response. A failed call throws from here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateJob(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks Authentication, Options and File from indexes 0 to 2 of the array that
        ''' CreateJobAsync builds. If the array had fewer than three elements, this would throw
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private Function OnBeginCreateJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Return Me.BeginCreateJob(Authentication, Options, File, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The one-element array is what CreateJobCompletedEventArgs receives as Results.
        ''' </summary>
        Private Function OnEndCreateJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJob_Response = Me.EndCreateJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CreateJobCompleted only if the backing field CreateJobCompletedEvent has a
        ''' handler. Otherwise the job result and any error go unreported.
        ''' </summary>
        Private Sub OnCreateJobCompleted(ByVal state As Object)
            If (Not (Me.CreateJobCompletedEvent Is Nothing)) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the job with Nothing as userState, so handlers cannot match results to calls by
        ''' state.
        ''' </summary>
        Public Sub CreateJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Me.CreateJobAsync(Authentication, Options, File, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three CreateJob delegates are created on first use and reused afterwards. The
        ''' {Authentication, Options, File} order below is what OnBeginCreateJob expects.
        ''' </summary>
        Public Sub CreateJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal userState As Object)
            If (Me.onBeginCreateJobDelegate Is Nothing) Then
                Me.onBeginCreateJobDelegate = AddressOf Me.OnBeginCreateJob
            End If
            If (Me.onEndCreateJobDelegate Is Nothing) Then
                Me.onEndCreateJobDelegate = AddressOf Me.OnEndCreateJob
            End If
            If (Me.onCreateJobCompletedDelegate Is Nothing) Then
                Me.onCreateJobCompletedDelegate = AddressOf Me.OnCreateJobCompleted
            End If
            ' Returns immediately. Results, errors and cancellation arrive only through the
            ' CreateJobCompleted event.
            MyBase.InvokeAsync(Me.onBeginCreateJobDelegate, New Object() {Authentication, Options, File}, Me.onEndCreateJobDelegate, Me.onCreateJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level public implementation of CreateAdvertisingJob that passes the caller-built
        ''' request to the channel and returns the whole response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateAdvertisingJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateAdvertisingJob
            Return MyBase.Channel.CreateAdvertisingJob(request)
        End Function
        
        ''' <summary>
        ''' Adds a Recipients byte array to the usual credential, Options and File. This operation
        ''' is offered here only in its blocking forms, with no Begin/End or Async counterpart.
        ''' </summary>
        Public Function CreateAdvertisingJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            ' The byte array is placed in the body as given. Its contents are not inspected or
            ' validated, and Nothing or an empty array is stored as is.
            inValue.Body.Recipients = Recipients
            ' The cast dispatches to CreateAdvertisingJob(request) above, which sends the message
            ' through the channel and blocks until the reply arrives or the call fails.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateAdvertisingJob(inValue)
            ' Returns Body.Response, typed CreateAdvertisingJob_Response. A reply whose Body is
            ' Nothing makes this line throw NullReferenceException.
            Return retVal.Body.Response
        End Function
        
    End Class
    
End Namespace
