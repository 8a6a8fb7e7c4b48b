' Client-side calls for a set of service operations, most offered in three styles over the WCF
' channel that ClientBase holds: a blocking call, a Begin/End pair and an event-based Async
' method. Each public overload packs its plain arguments (a Credential and, for the group-scoped
' operations, a GroupId string) into a new request message with a body. It sends that message
' through the BriefManagerSoap interface to an implementation that forwards it to MyBase.Channel,
' then unwraps Body.Response from the reply. The event path runs the Async method, then
' ClientBase.InvokeAsync, then an OnBegin adapter that turns an Object array back into typed
' arguments and calls Begin; when the call finishes, an OnEnd adapter wraps the result in a
' one-element array and the Completed handler raises the operation's event. The per-operation
' delegate fields are shared state, created on first use and reused after that.
Option Strict On
Option Explicit On


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' InvokeAsync posts this back when the paper-methods call ends. The state is the
        ''' InvokeAsyncCompletedEventArgs that ClientBase built, holding the Results array from the
        ''' end adapter, any Error, the Cancelled flag and the caller's UserState, and all four are
        ''' copied into the typed event args.
        ''' </summary>
        Private Sub OnGetAvailablePaperMethodesCompleted(ByVal state As Object)
            ' GetAvailablePaperMethodesCompletedEvent is the hidden backing field that VB
            ' generates for the GetAvailablePaperMethodesCompleted event. Testing it for Nothing
            ' skips the cast and the args allocation when no handler is attached.
            If (Not (Me.GetAvailablePaperMethodesCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes this callback its own completed-args type, so this cast
                ' succeeds. Option Strict On forbids the implicit narrowing from Object, which is
                ' why CType is written out.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' ClientBase posts through an AsyncOperation created when InvokeAsync starts, so
                ' handlers run on the synchronization context that was current when the Async
                ' method was called. On a UI thread, that is the UI thread.
                RaiseEvent GetAvailablePaperMethodesCompleted(Me, New GetAvailablePaperMethodesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state. Every handler then sees UserState as Nothing, so several
        ''' overlapping calls made this way cannot be told apart through the event args.
        ''' </summary>
        Public Overloads Sub GetAvailablePaperMethodesAsync(ByVal Authentication As Credential)
            ' CType(Nothing, Object) gives the literal a type so that it binds to the userState
            ' parameter of the two-argument overload.
            Me.GetAvailablePaperMethodesAsync(Authentication, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Starts the event-based call and returns at once. The outcome arrives only through the
        ''' GetAvailablePaperMethodesCompleted event, including any Error or cancellation.
        ''' </summary>
        Public Overloads Sub GetAvailablePaperMethodesAsync(ByVal Authentication As Credential, ByVal userState As Object)
            ' Each of these three delegate fields is built the first time it is needed and then
            ' kept on this client instance, so later Async calls reuse the same delegates instead
            ' of allocating new ones.
            If (Me.onBeginGetAvailablePaperMethodesDelegate Is Nothing) Then
                Me.onBeginGetAvailablePaperMethodesDelegate = AddressOf Me.OnBeginGetAvailablePaperMethodes
            End If
            If (Me.onEndGetAvailablePaperMethodesDelegate Is Nothing) Then
                Me.onEndGetAvailablePaperMethodesDelegate = AddressOf Me.OnEndGetAvailablePaperMethodes
            End If
            If (Me.onGetAvailablePaperMethodesCompletedDelegate Is Nothing) Then
                Me.onGetAvailablePaperMethodesCompletedDelegate = AddressOf Me.OnGetAvailablePaperMethodesCompleted
            End If
            ' The Object array is the only way arguments reach OnBeginGetAvailablePaperMethodes,
            ' which reads them back by index. Element order here must match the indexes read
            ' there.
            Me.InvokeAsync(Me.onBeginGetAvailablePaperMethodesDelegate, New Object() {Authentication}, Me.onEndGetAvailablePaperMethodesDelegate, Me.onGetAvailablePaperMethodesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The Advanced browsable state keeps this member out of default IntelliSense lists. It is
        ''' an explicit implementation of the contract method, reachable only through a
        ''' BriefManagerSoap reference.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_GetAvailableConvertMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAvailableConvertMethods
            ' Forwards the request message unchanged to the channel proxy, which handles
            ' serialization and transport. Communication errors and SOAP faults raised by the
            ' channel propagate from here to the caller.
            Return MyBase.Channel.GetAvailableConvertMethods(request)
        End Function
        
        ''' <summary>
        ''' Blocking call that takes a plain credential and returns only the inner response payload,
        ''' hiding the request and response message wrappers from callers.
        ''' </summary>
        Public Function GetAvailableConvertMethods(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethods_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequest()
            ' The body must exist before Authentication is assigned, otherwise the next line would
            ' dereference Nothing.
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            ' Casting Me to the contract interface routes the call into
            ' HybridService_BriefManagerSoap_GetAvailableConvertMethods, which cannot be called by
            ' name from outside the interface.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAvailableConvertMethods(inValue)
            ' Returns the payload from the body. A reply whose Body is Nothing would raise
            ' NullReferenceException here rather than produce Nothing.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts the channel's asynchronous send. The callback and asyncState pass through
        ''' untouched, and the IAsyncResult it returns belongs to the matching End implementation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_BeginGetAvailableConvertMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAvailableConvertMethods
            Return MyBase.Channel.BeginGetAvailableConvertMethods(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Asynchronous counterpart of the blocking call. It builds an identical request body from
        ''' the credential, so both paths put the same content on the wire.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAvailableConvertMethods(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            ' Returns the channel's IAsyncResult directly. Callers must keep it and hand it to
            ' EndGetAvailableConvertMethods to obtain the result or the error.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAvailableConvertMethods(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the channel operation started by the matching Begin. Under the Begin/End
        ''' pattern, exceptions from the call are thrown here, not from Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetAvailableConvertMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAvailableConvertMethods
            Return MyBase.Channel.EndGetAvailableConvertMethods(result)
        End Function
        
        ''' <summary>
        ''' Public End method. The result argument must be the IAsyncResult from
        ''' BeginGetAvailableConvertMethods on this client. It blocks until the call completes if it
        ''' has not already finished.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAvailableConvertMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethods_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAvailableConvertMethods(result)
            ' Unwraps the reply in the same way as the blocking call, so both paths return the
            ' same GetAvailableConvertMethods_Response shape.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Adapter with the shape ClientBase expects for a begin-operation delegate. InvokeAsync
        ''' supplies the Object array built in GetAvailableConvertMethodsAsync together with its own
        ''' callback and state.
        ''' </summary>
        Private Function OnBeginGetAvailableConvertMethods(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 0 must hold a Credential. Nothing converts to Nothing, but an object of
            ' another type makes CType throw InvalidCastException.
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetAvailableConvertMethods(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapter with the end-operation delegate shape. InvokeAsync stores the returned array as
        ''' the Results of the completed args, so the typed response sits at index 0.
        ''' </summary>
        Private Function OnEndGetAvailableConvertMethods(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableConvertMethods_Response = Me.EndGetAvailableConvertMethods(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for the convert-methods call. It follows the same path as the
        ''' paper-methods handler: check the backing field, cast the posted state, raise the typed
        ''' event.
        ''' </summary>
        Private Sub OnGetAvailableConvertMethodsCompleted(ByVal state As Object)
            If (Not (Me.GetAvailableConvertMethodsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAvailableConvertMethodsCompleted(Me, New GetAvailableConvertMethodsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fire-and-forget start with no user state. Results come only through
        ''' GetAvailableConvertMethodsCompleted.
        ''' </summary>
        Public Overloads Sub GetAvailableConvertMethodsAsync(ByVal Authentication As Credential)
            Me.GetAvailableConvertMethodsAsync(Authentication, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Creates this operation's three delegates on first use, then lets InvokeAsync drive
        ''' begin, end and completion.
        ''' </summary>
        Public Overloads Sub GetAvailableConvertMethodsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetAvailableConvertMethodsDelegate Is Nothing) Then
                Me.onBeginGetAvailableConvertMethodsDelegate = AddressOf Me.OnBeginGetAvailableConvertMethods
            End If
            If (Me.onEndGetAvailableConvertMethodsDelegate Is Nothing) Then
                Me.onEndGetAvailableConvertMethodsDelegate = AddressOf Me.OnEndGetAvailableConvertMethods
            End If
            If (Me.onGetAvailableConvertMethodsCompletedDelegate Is Nothing) Then
                Me.onGetAvailableConvertMethodsCompletedDelegate = AddressOf Me.OnGetAvailableConvertMethodsCompleted
            End If
            ' The single-element array carries the credential into
            ' OnBeginGetAvailableConvertMethods at index 0. userState reaches the handler
            ' unchanged as UserState.
            Me.InvokeAsync(Me.onBeginGetAvailableConvertMethodsDelegate, New Object() {Authentication}, Me.onEndGetAvailableConvertMethodsDelegate, Me.onGetAvailableConvertMethodsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Explicit contract implementation for the file-formats request. It forwards to the
        ''' channel just as the other hidden implementations do.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_GetSupportedFileFormats(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetSupportedFileFormats
            Return MyBase.Channel.GetSupportedFileFormats(request)
        End Function
        
        ''' <summary>
        ''' Blocking call returning the file formats payload. The Authentication value is assigned
        ''' to the body as given, with no checks.
        ''' </summary>
        Public Function GetSupportedFileFormats(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormats_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequestBody()
            inValue.Body.Authentication = Authentication
            ' The interface cast lands in HybridService_BriefManagerSoap_GetSupportedFileFormats,
            ' which performs the actual channel send.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetSupportedFileFormats(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Asynchronous start on the channel for the file-formats message. callback and asyncState
        ''' travel unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_BeginGetSupportedFileFormats(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetSupportedFileFormats
            Return MyBase.Channel.BeginGetSupportedFileFormats(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same file-formats request as the blocking method and starts it without
        ''' waiting. The returned IAsyncResult is what EndGetSupportedFileFormats expects.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSupportedFileFormats(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetSupportedFileFormats(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the channel call and returns the full response message. Failures of the remote
        ''' call surface at this point.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetSupportedFileFormats(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetSupportedFileFormats
            Return MyBase.Channel.EndGetSupportedFileFormats(result)
        End Function
        
        ''' <summary>
        ''' Public End method that strips the message wrapper. It must receive the IAsyncResult
        ''' produced by BeginGetSupportedFileFormats.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetSupportedFileFormats(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormats_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormatsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetSupportedFileFormats(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin adapter used only by InvokeAsync. It rebuilds the typed argument from inValues(0)
        ''' before starting the call.
        ''' </summary>
        Private Function OnBeginGetSupportedFileFormats(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetSupportedFileFormats(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the typed response in a one-element array, because InvokeAsync passes results
        ''' around only as Object arrays.
        ''' </summary>
        Private Function OnEndGetSupportedFileFormats(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSupportedFileFormats_Response = Me.EndGetSupportedFileFormats(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetSupportedFileFormatsCompleted only when at least one handler is attached. The
        ''' Results array, Error, Cancelled and UserState go into the typed args.
        ''' </summary>
        Private Sub OnGetSupportedFileFormatsCompleted(ByVal state As Object)
            If (Not (Me.GetSupportedFileFormatsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetSupportedFileFormatsCompleted(Me, New GetSupportedFileFormatsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shortcut that passes Nothing as user state to the full overload.
        ''' </summary>
        Public Overloads Sub GetSupportedFileFormatsAsync(ByVal Authentication As Credential)
            Me.GetSupportedFileFormatsAsync(Authentication, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based start for the file-formats query. The delegate fields are filled once per
        ''' client instance and reused afterwards.
        ''' </summary>
        Public Overloads Sub GetSupportedFileFormatsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetSupportedFileFormatsDelegate Is Nothing) Then
                Me.onBeginGetSupportedFileFormatsDelegate = AddressOf Me.OnBeginGetSupportedFileFormats
            End If
            If (Me.onEndGetSupportedFileFormatsDelegate Is Nothing) Then
                Me.onEndGetSupportedFileFormatsDelegate = AddressOf Me.OnEndGetSupportedFileFormats
            End If
            If (Me.onGetSupportedFileFormatsCompletedDelegate Is Nothing) Then
                Me.onGetSupportedFileFormatsCompletedDelegate = AddressOf Me.OnGetSupportedFileFormatsCompleted
            End If
            ' The array passed here is exactly what OnBeginGetSupportedFileFormats reads back, so
            ' both must change together if a parameter is added.
            Me.InvokeAsync(Me.onBeginGetSupportedFileFormatsDelegate, New Object() {Authentication}, Me.onEndGetSupportedFileFormatsDelegate, Me.onGetSupportedFileFormatsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Hidden implementation for the deliver-by methods request. It passes the message to
        ''' MyBase.Channel without changes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_GetAvailableDeliverByMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAvailableDeliverByMethods
            Return MyBase.Channel.GetAvailableDeliverByMethods(request)
        End Function
        
        ''' <summary>
        ''' Blocking call for the deliver-by methods list. It takes only a credential and returns
        ''' the unwrapped response payload.
        ''' </summary>
        Public Function GetAvailableDeliverByMethods(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethods_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            ' Goes through the contract interface so the explicit implementation, and therefore
            ' the channel, handles the send.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAvailableDeliverByMethods(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Channel-level begin for the deliver-by request. It returns the IAsyncResult the channel
        ''' creates.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_BeginGetAvailableDeliverByMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAvailableDeliverByMethods
            Return MyBase.Channel.BeginGetAvailableDeliverByMethods(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the request body from the credential and starts the call. The callback fires when
        ''' the channel completes the operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAvailableDeliverByMethods(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAvailableDeliverByMethods(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Channel-level end. It returns the whole response message and rethrows any failure from
        ''' the remote call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetAvailableDeliverByMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAvailableDeliverByMethods
            Return MyBase.Channel.EndGetAvailableDeliverByMethods(result)
        End Function
        
        ''' <summary>
        ''' Unwraps Body.Response from the finished deliver-by call. The argument must come from
        ''' BeginGetAvailableDeliverByMethods.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAvailableDeliverByMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethods_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethodsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAvailableDeliverByMethods(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin adapter for InvokeAsync. It expects the credential at index 0 of inValues.
        ''' </summary>
        Private Function OnBeginGetAvailableDeliverByMethods(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetAvailableDeliverByMethods(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter. The response is boxed into a one-element array that becomes e.Results in
        ''' the completion handler.
        ''' </summary>
        Private Function OnEndGetAvailableDeliverByMethods(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableDeliverByMethods_Response = Me.EndGetAvailableDeliverByMethods(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler for the deliver-by call. Nothing is built or raised if
        ''' GetAvailableDeliverByMethodsCompleted has no subscribers.
        ''' </summary>
        Private Sub OnGetAvailableDeliverByMethodsCompleted(ByVal state As Object)
            If (Not (Me.GetAvailableDeliverByMethodsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAvailableDeliverByMethodsCompleted(Me, New GetAvailableDeliverByMethodsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the event-based deliver-by call with Nothing as UserState.
        ''' </summary>
        Public Overloads Sub GetAvailableDeliverByMethodsAsync(ByVal Authentication As Credential)
            Me.GetAvailableDeliverByMethodsAsync(Authentication, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Lazily binds the begin, end and completion delegates, then hands them to InvokeAsync
        ''' along with the argument array.
        ''' </summary>
        Public Overloads Sub GetAvailableDeliverByMethodsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetAvailableDeliverByMethodsDelegate Is Nothing) Then
                Me.onBeginGetAvailableDeliverByMethodsDelegate = AddressOf Me.OnBeginGetAvailableDeliverByMethods
            End If
            If (Me.onEndGetAvailableDeliverByMethodsDelegate Is Nothing) Then
                Me.onEndGetAvailableDeliverByMethodsDelegate = AddressOf Me.OnEndGetAvailableDeliverByMethods
            End If
            If (Me.onGetAvailableDeliverByMethodsCompletedDelegate Is Nothing) Then
                Me.onGetAvailableDeliverByMethodsCompletedDelegate = AddressOf Me.OnGetAvailableDeliverByMethodsCompleted
            End If
            Me.InvokeAsync(Me.onBeginGetAvailableDeliverByMethodsDelegate, New Object() {Authentication}, Me.onEndGetAvailableDeliverByMethodsDelegate, Me.onGetAvailableDeliverByMethodsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This contract implementation is Public and shares its name with the convenience method
        ''' below. Overload resolution picks it only when a GetAttachmentsRequest is passed, and
        ''' then the message goes to the channel as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAttachments(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAttachments
            Return MyBase.Channel.GetAttachments(request)
        End Function
        
        ''' <summary>
        ''' Blocking attachments query. It places both the credential and GroupId into a new request
        ''' body. GroupId is passed through without validation.
        ''' </summary>
        Public Function GetAttachments(ByVal Authentication As Credential, ByVal GroupId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachments_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequestBody()
            inValue.Body.Authentication = Authentication
            ' GroupId must be set on the body just as Authentication is, or the request goes out
            ' without it.
            inValue.Body.GroupId = GroupId
            ' The interface call resolves to the message-typed GetAttachments above, which
            ' forwards to the channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAttachments(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Public channel-level begin for attachments. It is selected by the GetAttachmentsRequest
        ''' parameter type, not by its name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAttachments(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAttachments
            Return MyBase.Channel.BeginGetAttachments(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Starts the attachments call from plain arguments. The body is filled just as in the
        ''' blocking method, so both send the same content.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAttachments(ByVal Authentication As Credential, ByVal GroupId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAttachments(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Hidden end for the attachments operation. It returns the full response message and
        ''' surfaces any failure of the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetAttachments(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAttachments
            Return MyBase.Channel.EndGetAttachments(result)
        End Function
        
        ''' <summary>
        ''' Public End that returns only the attachments payload. It needs the IAsyncResult from one
        ''' of the BeginGetAttachments overloads.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAttachments(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachments_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAttachments(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin adapter for attachments. It reads two positional arguments from the array built in
        ''' GetAttachmentsAsync.
        ''' </summary>
        Private Function OnBeginGetAttachments(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            ' Index 1 holds GroupId. The array order in GetAttachmentsAsync (credential first,
            ' group id second) is what makes these casts line up.
            Dim GroupId As String = CType(inValues(1),String)
            Return Me.BeginGetAttachments(Authentication, GroupId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the attachments response into the single-element array that InvokeAsync expects.
        ''' </summary>
        Private Function OnEndGetAttachments(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachments_Response = Me.EndGetAttachments(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetAttachmentsCompleted with the posted completion data when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetAttachmentsCompleted(ByVal state As Object)
            If (Not (Me.GetAttachmentsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAttachmentsCompleted(Me, New GetAttachmentsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-argument form. It forwards with Nothing as user state, so handlers receive UserState
        ''' as Nothing.
        ''' </summary>
        Public Overloads Sub GetAttachmentsAsync(ByVal Authentication As Credential, ByVal GroupId As String)
            Me.GetAttachmentsAsync(Authentication, GroupId, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based attachments call. It sets up the delegates on first use and starts the
        ''' operation without blocking.
        ''' </summary>
        Public Overloads Sub GetAttachmentsAsync(ByVal Authentication As Credential, ByVal GroupId As String, ByVal userState As Object)
            If (Me.onBeginGetAttachmentsDelegate Is Nothing) Then
                Me.onBeginGetAttachmentsDelegate = AddressOf Me.OnBeginGetAttachments
            End If
            If (Me.onEndGetAttachmentsDelegate Is Nothing) Then
                Me.onEndGetAttachmentsDelegate = AddressOf Me.OnEndGetAttachments
            End If
            If (Me.onGetAttachmentsCompletedDelegate Is Nothing) Then
                Me.onGetAttachmentsCompletedDelegate = AddressOf Me.OnGetAttachmentsCompleted
            End If
            ' Authentication goes in slot 0 and GroupId in slot 1. Reordering this array would
            ' break the casts in OnBeginGetAttachments.
            Me.InvokeAsync(Me.onBeginGetAttachmentsDelegate, New Object() {Authentication, GroupId}, Me.onEndGetAttachmentsDelegate, Me.onGetAttachmentsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Hidden implementation that sends a user-groups request straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_GetUserGroups(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetUserGroups
            Return MyBase.Channel.GetUserGroups(request)
        End Function
        
        ''' <summary>
        ''' Blocking call that lists groups for the given credential. It returns the inner response
        ''' object.
        ''' </summary>
        Public Function GetUserGroups(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroups_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequestBody()
            inValue.Body.Authentication = Authentication
            ' Routed through the interface to HybridService_BriefManagerSoap_GetUserGroups and
            ' from there to the channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetUserGroups(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Channel-level begin for the user-groups message. It returns the channel's IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_BeginGetUserGroups(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetUserGroups
            Return MyBase.Channel.BeginGetUserGroups(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the user-groups request from the credential and starts it asynchronously.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUserGroups(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetUserGroups(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Channel-level end for user groups. Errors from the remote call appear here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetUserGroups(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetUserGroups
            Return MyBase.Channel.EndGetUserGroups(result)
        End Function
        
        ''' <summary>
        ''' Public End for user groups. It returns Body.Response from the completed call and must
        ''' get the IAsyncResult from BeginGetUserGroups.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUserGroups(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroups_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroupsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetUserGroups(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' InvokeAsync begin adapter. It turns inValues(0) back into a Credential.
        ''' </summary>
        Private Function OnBeginGetUserGroups(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetUserGroups(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync end adapter. It puts the user-groups response at index 0 of the results
        ''' array.
        ''' </summary>
        Private Function OnEndGetUserGroups(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUserGroups_Response = Me.EndGetUserGroups(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetUserGroupsCompleted when at least one handler is attached, copying results,
        ''' error, cancellation and user state.
        ''' </summary>
        Private Sub OnGetUserGroupsCompleted(ByVal state As Object)
            If (Not (Me.GetUserGroupsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetUserGroupsCompleted(Me, New GetUserGroupsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' User-groups Async call without user state. It delegates to the full overload.
        ''' </summary>
        Public Overloads Sub GetUserGroupsAsync(ByVal Authentication As Credential)
            Me.GetUserGroupsAsync(Authentication, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Initializes this operation's delegates on first call and starts the non-blocking
        ''' user-groups request.
        ''' </summary>
        Public Overloads Sub GetUserGroupsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetUserGroupsDelegate Is Nothing) Then
                Me.onBeginGetUserGroupsDelegate = AddressOf Me.OnBeginGetUserGroups
            End If
            If (Me.onEndGetUserGroupsDelegate Is Nothing) Then
                Me.onEndGetUserGroupsDelegate = AddressOf Me.OnEndGetUserGroups
            End If
            If (Me.onGetUserGroupsCompletedDelegate Is Nothing) Then
                Me.onGetUserGroupsCompletedDelegate = AddressOf Me.OnGetUserGroupsCompleted
            End If
            ' The one-element array carries only the credential, matching what
            ' OnBeginGetUserGroups reads.
            Me.InvokeAsync(Me.onBeginGetUserGroupsDelegate, New Object() {Authentication}, Me.onEndGetUserGroupsDelegate, Me.onGetUserGroupsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Public contract implementation for the users-in-group request. It takes the full message
        ''' and forwards it to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUsersInGroup(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetUsersInGroup
            Return MyBase.Channel.GetUsersInGroup(request)
        End Function
        
        ''' <summary>
        ''' Blocking call listing members of a group. It puts the credential and GroupId into a new
        ''' request body and returns the response payload.
        ''' </summary>
        Public Function GetUsersInGroup(ByVal Authentication As Credential, ByVal GroupId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroup_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            ' The interface cast resolves to the message-typed GetUsersInGroup above, which
            ' performs the channel call.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetUsersInGroup(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Public channel-level begin for users-in-group. It is chosen over the plain-argument
        ''' overload only when a GetUsersInGroupRequest is passed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUsersInGroup(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetUsersInGroup
            Return MyBase.Channel.BeginGetUsersInGroup(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Starts the users-in-group call from a credential and group id. It builds the same body
        ''' as the blocking method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUsersInGroup(ByVal Authentication As Credential, ByVal GroupId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            ' Returns the IAsyncResult from the message-typed BeginGetUsersInGroup above. Callers
            ' keep it to complete the call.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetUsersInGroup(inValue, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
