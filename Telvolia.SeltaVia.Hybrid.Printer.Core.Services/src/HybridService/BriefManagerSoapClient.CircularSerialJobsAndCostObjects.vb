' Client-side proxy for a SOAP service, written as a WCF ClientBase that also implements the
' service contract interface. For each operation it offers three calling styles: a synchronous
' call, a Begin/End pair, and an event-based Async method with a matching Completed event. The
' flattened methods wrap loose arguments in a request message and body, then call the contract
' member through an interface cast, which forwards to the channel. The Async methods pack their
' arguments into an object array. ClientBase.InvokeAsync then runs the private OnBegin, OnEnd and
' OnCompleted helpers in that order, using delegate fields that are created once and then reused.
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Contract-level End for GetUsersInGroup. It hands the IAsyncResult to the channel and
        ''' returns the whole response message, not the unwrapped payload. The result must come from
        ''' a Begin call for the same operation on this client's channel, otherwise the channel
        ''' cannot match it to a pending call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetUsersInGroup(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetUsersInGroup
            Return MyBase.Channel.EndGetUsersInGroup(result)
        End Function
        
        ''' <summary>
        ''' Caller-facing End that returns only the payload inside the response body. Use this one,
        ''' not the contract-level member, when the caller wants the typed response object and does
        ''' not need the message wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUsersInGroup(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroup_Response
            ' The cast to the contract interface is what reaches the differently named
            ' implementing member above. A plain call on Me could not, because that member's
            ' public name carries the interface prefix. If the channel returns a message whose
            ' Body is Nothing, reading Response here throws a NullReferenceException.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetUsersInGroup(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Begin step that InvokeAsync calls with the object array packed by GetUsersInGroupAsync.
        ''' It rebuilds the typed arguments and starts the call through the flattened Begin
        ''' overload, so the request message is built in only one place.
        ''' </summary>
        Private Function OnBeginGetUsersInGroup(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 0 is the credential and index 1 is the group id, matching the array order in
            ' GetUsersInGroupAsync. Reordering either side makes the CType cast fail at run time
            ' or pass the wrong value.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim GroupId As String = CType(inValues(1),String)
            Return Me.BeginGetUsersInGroup(Authentication, GroupId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End step for InvokeAsync. It wraps the single payload in a one-element array, because
        ''' InvokeAsyncCompletedEventArgs carries results as Object(). The Completed event arguments
        ''' get the payload from element 0.
        ''' </summary>
        Private Function OnEndGetUsersInGroup(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroup_Response = Me.EndGetUsersInGroup(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step. InvokeAsync posts it through the AsyncOperation captured when the call
        ''' started, so for a caller with a UI synchronization context it runs on that thread. The
        ''' state argument is always the InvokeAsyncCompletedEventArgs built by ClientBase.
        ''' </summary>
        Private Sub OnGetUsersInGroupCompleted(ByVal state As Object)
            ' GetUsersInGroupCompletedEvent is the hidden backing field of the Completed event. It
            ' is Nothing when no handler is attached, and in that case the outcome is dropped
            ' without building any event arguments.
            If (Not (Me.GetUsersInGroupCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged, so a handler sees
                ' the exception in Error instead of having it thrown. The UserState is whatever
                ' object the caller passed to the Async overload.
                RaiseEvent GetUsersInGroupCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetUsersInGroupCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that starts the event-based call with no user state. Handlers then
        ''' receive Nothing as UserState and cannot tell overlapping calls apart by that value.
        ''' </summary>
        Public Overloads Sub GetUsersInGroupAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal GroupId As String)
            Me.GetUsersInGroupAsync(Authentication, GroupId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point. It returns at once and reports the outcome only through
        ''' GetUsersInGroupCompleted, so a handler must be attached before calling or the result is
        ''' lost. Pass a distinct userState to match completions to calls when several are in
        ''' flight.
        ''' </summary>
        Public Overloads Sub GetUsersInGroupAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal GroupId As String, ByVal userState As Object)
            ' The three delegates are created on the first Async call and then kept in fields, so
            ' later calls reuse the same instances instead of allocating new ones each time.
            If (Me.onBeginGetUsersInGroupDelegate Is Nothing) Then
                Me.onBeginGetUsersInGroupDelegate = AddressOf Me.OnBeginGetUsersInGroup
            End If
            If (Me.onEndGetUsersInGroupDelegate Is Nothing) Then
                Me.onEndGetUsersInGroupDelegate = AddressOf Me.OnEndGetUsersInGroup
            End If
            If (Me.onGetUsersInGroupCompletedDelegate Is Nothing) Then
                Me.onGetUsersInGroupCompletedDelegate = AddressOf Me.OnGetUsersInGroupCompleted
            End If
            ' InvokeAsync runs the chain in a fixed order. The begin delegate gets the packed
            ' array, the end delegate turns the IAsyncResult into results, and the completed
            ' delegate raises the event. Exceptions thrown by the begin or end step are captured
            ' and reported through e.Error.
            MyBase.InvokeAsync(Me.onBeginGetUsersInGroupDelegate, New Object() {Authentication, GroupId}, Me.onEndGetUsersInGroupDelegate, Me.onGetUsersInGroupCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract-level synchronous GetCostObjects that sends a prebuilt request message straight
        ''' over the channel and returns the full response message. Callers normally use the
        ''' flattened overload below instead.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetCostObjects(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetCostObjects
            Return MyBase.Channel.GetCostObjects(request)
        End Function
        
        ''' <summary>
        ''' Flattened synchronous GetCostObjects. It builds the request from a credential and group
        ''' id, blocks until the service replies, and returns only the payload from the response
        ''' body.
        ''' </summary>
        Public Function GetCostObjects(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal GroupId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjects_Response
            ' The message must exist before its body, and the body must exist before its fields
            ' are set. Skipping either New leaves Body as Nothing, and the field assignments below
            ' then throw.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            ' Both overloads share the name GetCostObjects. Casting to the contract interface
            ' picks the message-typed member that implements the contract, instead of recursing
            ' into this method.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetCostObjects(inValue)
            ' Only the body's payload is returned, so any other parts of the response message are
            ' discarded.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract-level Begin for GetCostObjects. It forwards the request, callback and state to
        ''' the channel, which invokes the callback when the reply arrives and returns the
        ''' IAsyncResult that EndGetCostObjects needs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCostObjects(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetCostObjects
            Return MyBase.Channel.BeginGetCostObjects(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for GetCostObjects. It builds the same request shape as the synchronous
        ''' overload, so the two must be kept in step when the request body gains or loses fields.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCostObjects(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal GroupId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            ' The interface cast selects the message-typed BeginGetCostObjects. The callback and
            ' asyncState pass through unchanged, so the caller's callback still receives its own
            ' state object.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetCostObjects(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Contract-level End for GetCostObjects. It completes the channel call that
        ''' BeginGetCostObjects started and returns the full response message; a fault from the
        ''' service surfaces here as an exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetCostObjects(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetCostObjects
            Return MyBase.Channel.EndGetCostObjects(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the payload after completing the asynchronous call. It is used directly by
        ''' Begin/End callers and, through OnEndGetCostObjects, by the event-based path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCostObjects(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjects_Response
            ' The cast is needed because the implementing End member is published under its
            ' interface-prefixed name, and this method shares the name EndGetCostObjects.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetCostObjects(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Rebuilds the credential and group id from the packed array built by GetCostObjectsAsync,
        ''' in the same two-slot order, then starts the flattened Begin.
        ''' </summary>
        Private Function OnBeginGetCostObjects(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim GroupId As String = CType(inValues(1),String)
            Return Me.BeginGetCostObjects(Authentication, GroupId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the payload as element 0 of a one-element array, the only shape
        ''' InvokeAsyncCompletedEventArgs.Results can carry.
        ''' </summary>
        Private Function OnEndGetCostObjects(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjects_Response = Me.EndGetCostObjects(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetCostObjectsCompleted only when a handler is attached. Building the event
        ''' arguments is skipped otherwise, and the call's result or error is discarded.
        ''' </summary>
        Private Sub OnGetCostObjectsCompleted(ByVal state As Object)
            If (Not (Me.GetCostObjectsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' A new GetCostObjectsCompletedEventArgs is built from the base completion data.
                ' This is how a handler gets the typed result and any exception for this specific
                ' operation.
                RaiseEvent GetCostObjectsCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetCostObjectsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetCostObjects without a user state, equivalent to passing Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCostObjectsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal GroupId As String)
            Me.GetCostObjectsAsync(Authentication, GroupId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetCostObjects. Each call is independent, and the fields touched here only
        ''' cache delegates, so several requests can be in flight at once with results told apart by
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetCostObjectsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal GroupId As String, ByVal userState As Object)
            If (Me.onBeginGetCostObjectsDelegate Is Nothing) Then
                Me.onBeginGetCostObjectsDelegate = AddressOf Me.OnBeginGetCostObjects
            End If
            If (Me.onEndGetCostObjectsDelegate Is Nothing) Then
                Me.onEndGetCostObjectsDelegate = AddressOf Me.OnEndGetCostObjects
            End If
            If (Me.onGetCostObjectsCompletedDelegate Is Nothing) Then
                Me.onGetCostObjectsCompletedDelegate = AddressOf Me.OnGetCostObjectsCompleted
            End If
            ' The argument array {Authentication, GroupId} is the only link between this call and
            ' OnBeginGetCostObjects, which reads it back by position 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetCostObjectsDelegate, New Object() {Authentication, GroupId}, Me.onEndGetCostObjectsDelegate, Me.onGetCostObjectsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract-level synchronous GetAttachmentPreview that sends a caller-built request
        ''' message over the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAttachmentPreview(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAttachmentPreview
            Return MyBase.Channel.GetAttachmentPreview(request)
        End Function
        
        ''' <summary>
        ''' Flattened synchronous preview request. It sets three body fields, including the
        ''' FirstPageOnly flag, and returns the unwrapped preview payload.
        ''' </summary>
        Public Function GetAttachmentPreview(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String, ByVal FirstPageOnly As Boolean) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreview_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.AttachmentId = AttachmentId
            ' FirstPageOnly is a value type, so it is always set; an unset caller value is simply
            ' False rather than absent.
            inValue.Body.FirstPageOnly = FirstPageOnly
            ' The interface cast routes to the message-typed GetAttachmentPreview overload that
            ' implements the contract, not back to this flattened overload.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAttachmentPreview(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract-level Begin for the preview call. The returned IAsyncResult must later be
        ''' passed to an End for the same operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAttachmentPreview(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAttachmentPreview
            Return MyBase.Channel.BeginGetAttachmentPreview(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for GetAttachmentPreview. It builds the same three-field request as the
        ''' synchronous overload before starting the asynchronous channel call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAttachmentPreview(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String, ByVal FirstPageOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.AttachmentId = AttachmentId
            inValue.Body.FirstPageOnly = FirstPageOnly
            ' The callback and asyncState are forwarded untouched. The channel calls the callback
            ' once the reply or a failure is ready, and the callback is expected to call
            ' EndGetAttachmentPreview.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAttachmentPreview(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the preview call on the channel and returns the full response message;
        ''' exceptions from the service or transport are thrown here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetAttachmentPreview(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAttachmentPreview
            Return MyBase.Channel.EndGetAttachmentPreview(result)
        End Function
        
        ''' <summary>
        ''' Returns only the preview payload from the completed call's response body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAttachmentPreview(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreview_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAttachmentPreview(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks three slots from the array built by GetAttachmentPreviewAsync: credential at 0,
        ''' attachment id at 1, flag at 2.
        ''' </summary>
        Private Function OnBeginGetAttachmentPreview(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim AttachmentId As String = CType(inValues(1),String)
            ' The flag was boxed as Object when the array was built, and CType unboxes it back to
            ' Boolean. For example, passing True to the Async method puts a boxed True in slot 2,
            ' which arrives here as True.
            Dim FirstPageOnly As Boolean = CType(inValues(2),Boolean)
            Return Me.BeginGetAttachmentPreview(Authentication, AttachmentId, FirstPageOnly, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapts the preview payload to the Object() result shape that InvokeAsync expects.
        ''' </summary>
        Private Function OnEndGetAttachmentPreview(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreview_Response = Me.EndGetAttachmentPreview(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetAttachmentPreviewCompleted with the typed arguments when at least one handler
        ''' is attached.
        ''' </summary>
        Private Sub OnGetAttachmentPreviewCompleted(ByVal state As Object)
            If (Not (Me.GetAttachmentPreviewCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAttachmentPreviewCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentPreviewCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the preview call with no user state.
        ''' </summary>
        Public Overloads Sub GetAttachmentPreviewAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String, ByVal FirstPageOnly As Boolean)
            Me.GetAttachmentPreviewAsync(Authentication, AttachmentId, FirstPageOnly, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based preview call. The outcome, including any fault, is delivered only through
        ''' GetAttachmentPreviewCompleted.
        ''' </summary>
        Public Overloads Sub GetAttachmentPreviewAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String, ByVal FirstPageOnly As Boolean, ByVal userState As Object)
            If (Me.onBeginGetAttachmentPreviewDelegate Is Nothing) Then
                Me.onBeginGetAttachmentPreviewDelegate = AddressOf Me.OnBeginGetAttachmentPreview
            End If
            If (Me.onEndGetAttachmentPreviewDelegate Is Nothing) Then
                Me.onEndGetAttachmentPreviewDelegate = AddressOf Me.OnEndGetAttachmentPreview
            End If
            If (Me.onGetAttachmentPreviewCompletedDelegate Is Nothing) Then
                Me.onGetAttachmentPreviewCompletedDelegate = AddressOf Me.OnGetAttachmentPreviewCompleted
            End If
            ' The flag is boxed into the object array here; its position must stay third to match
            ' OnBeginGetAttachmentPreview.
            MyBase.InvokeAsync(Me.onBeginGetAttachmentPreviewDelegate, New Object() {Authentication, AttachmentId, FirstPageOnly}, Me.onEndGetAttachmentPreviewDelegate, Me.onGetAttachmentPreviewCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract-level synchronous CreateCircularJob that sends a fully built request message
        ''' straight over the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateCircularJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateCircularJob
            Return MyBase.Channel.CreateCircularJob(request)
        End Function
        
        ''' <summary>
        ''' Flattened synchronous job creation. It copies the credential, options, file, page mark
        ''' string and page count into a new request body and returns the unwrapped response.
        ''' </summary>
        Public Function CreateCircularJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal PageMark As String, ByVal PageCount As Integer) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            inValue.Body.PageMark = PageMark
            ' PageCount is sent exactly as given. No range check happens on this side, so zero or
            ' negative values reach the service unchanged.
            inValue.Body.PageCount = PageCount
            ' The interface cast reaches the message-typed CreateCircularJob overload, which
            ' forwards the request to the channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateCircularJob(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract-level Begin for CreateCircularJob. It starts the channel call and returns the
        ''' handle needed by the matching End.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateCircularJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateCircularJob
            Return MyBase.Channel.BeginCreateCircularJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for CreateCircularJob with the same five request fields as the
        ''' synchronous overload, plus callback and state.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateCircularJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal PageMark As String, ByVal PageCount As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            inValue.Body.PageMark = PageMark
            inValue.Body.PageCount = PageCount
            ' Starts the asynchronous call through the contract member. Object references such as
            ' Options and File are placed into the body as they are, so changing those objects
            ' before the request is serialized would change what is sent.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateCircularJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes CreateCircularJob on the channel and returns the full response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCreateCircularJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateCircularJob
            Return MyBase.Channel.EndCreateCircularJob(result)
        End Function
        
        ''' <summary>
        ''' Returns the CreateCircularJob payload from the response body after the asynchronous call
        ''' completes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateCircularJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJob_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateCircularJob(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the five-slot array built by CreateCircularJobAsync. For example, {cred, opts,
        ''' file, "M", 3} gives Authentication=cred, Options=opts, File=file, PageMark="M",
        ''' PageCount=3.
        ''' </summary>
        Private Function OnBeginCreateCircularJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Dim PageMark As String = CType(inValues(3),String)
            ' Slot 4 holds a boxed Integer, and CType unboxes it. It would fail only if the array
            ' order changed so that a non-numeric value landed in this slot.
            Dim PageCount As Integer = CType(inValues(4),Integer)
            Return Me.BeginCreateCircularJob(Authentication, Options, File, PageMark, PageCount, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the CreateCircularJob payload as the single element of the results array.
        ''' </summary>
        Private Function OnEndCreateCircularJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJob_Response = Me.EndCreateCircularJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CreateCircularJobCompleted only when a handler is attached; otherwise the result
        ''' or error of the call is dropped.
        ''' </summary>
        Private Sub OnCreateCircularJobCompleted(ByVal state As Object)
            If (Not (Me.CreateCircularJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateCircularJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateCircularJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts CreateCircularJob without a user state.
        ''' </summary>
        Public Overloads Sub CreateCircularJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal PageMark As String, ByVal PageCount As Integer)
            Me.CreateCircularJobAsync(Authentication, Options, File, PageMark, PageCount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based CreateCircularJob. It returns immediately, and the created job's response
        ''' arrives only through CreateCircularJobCompleted.
        ''' </summary>
        Public Overloads Sub CreateCircularJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal PageMark As String, ByVal PageCount As Integer, ByVal userState As Object)
            If (Me.onBeginCreateCircularJobDelegate Is Nothing) Then
                Me.onBeginCreateCircularJobDelegate = AddressOf Me.OnBeginCreateCircularJob
            End If
            If (Me.onEndCreateCircularJobDelegate Is Nothing) Then
                Me.onEndCreateCircularJobDelegate = AddressOf Me.OnEndCreateCircularJob
            End If
            If (Me.onCreateCircularJobCompletedDelegate Is Nothing) Then
                Me.onCreateCircularJobCompletedDelegate = AddressOf Me.OnCreateCircularJobCompleted
            End If
            ' The five arguments are packed in the exact order OnBeginCreateCircularJob reads
            ' them, with PageCount boxed as Object.
            MyBase.InvokeAsync(Me.onBeginCreateCircularJobDelegate, New Object() {Authentication, Options, File, PageMark, PageCount}, Me.onEndCreateCircularJobDelegate, Me.onCreateCircularJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract-level synchronous CreateSerialJob that sends a prebuilt request message over
        ''' the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateSerialJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateSerialJob
            Return MyBase.Channel.CreateSerialJob(request)
        End Function
        
        ''' <summary>
        ''' Flattened synchronous serial job creation. It puts the credential, options, file and the
        ''' recipients byte array into the request body, then returns the unwrapped response.
        ''' </summary>
        Public Function CreateSerialJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal RecipientsCSV() As Byte) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            ' The byte array reference is stored as it is, not copied. Changing the caller's array
            ' before the request is serialized changes the bytes that are sent.
            inValue.Body.RecipientsCSV = RecipientsCSV
            ' The interface cast picks the message-typed CreateSerialJob overload instead of this
            ' flattened one.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateSerialJob(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract-level Begin for CreateSerialJob, forwarding the request, callback and state to
        ''' the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateSerialJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateSerialJob
            Return MyBase.Channel.BeginCreateSerialJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for CreateSerialJob. It builds the same four-field request body as the
        ''' synchronous overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateSerialJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal RecipientsCSV() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            inValue.Body.RecipientsCSV = RecipientsCSV
            ' The asynchronous call starts through the contract member, and the caller's callback
            ' and state reach the channel unchanged.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateSerialJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes CreateSerialJob on the channel and returns the full response message, throwing
        ''' on service or transport failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCreateSerialJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateSerialJob
            Return MyBase.Channel.EndCreateSerialJob(result)
        End Function
        
        ''' <summary>
        ''' Returns only the CreateSerialJob payload after the asynchronous call completes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateSerialJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJob_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateSerialJob(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the four slots from CreateSerialJobAsync: credential, options, file, then the
        ''' recipients byte array at index 3.
        ''' </summary>
        Private Function OnBeginCreateSerialJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' Slot 3 is cast back to Byte(). A Nothing array passes through as Nothing, and the
            ' request body then holds Nothing for RecipientsCSV.
            Dim RecipientsCSV() As Byte = CType(inValues(3),Byte())
            Return Me.BeginCreateSerialJob(Authentication, Options, File, RecipientsCSV, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the CreateSerialJob payload as element 0 of the results array passed to the
        ''' completion step.
        ''' </summary>
        Private Function OnEndCreateSerialJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJob_Response = Me.EndCreateSerialJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CreateSerialJobCompleted with the typed arguments if a handler is attached.
        ''' </summary>
        Private Sub OnCreateSerialJobCompleted(ByVal state As Object)
            If (Not (Me.CreateSerialJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateSerialJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateSerialJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts CreateSerialJob with no user state attached.
        ''' </summary>
        Public Overloads Sub CreateSerialJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal RecipientsCSV() As Byte)
            Me.CreateSerialJobAsync(Authentication, Options, File, RecipientsCSV, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based CreateSerialJob. Attach a handler to CreateSerialJobCompleted first, or the
        ''' response and any error are lost.
        ''' </summary>
        Public Overloads Sub CreateSerialJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal RecipientsCSV() As Byte, ByVal userState As Object)
            If (Me.onBeginCreateSerialJobDelegate Is Nothing) Then
                Me.onBeginCreateSerialJobDelegate = AddressOf Me.OnBeginCreateSerialJob
            End If
            If (Me.onEndCreateSerialJobDelegate Is Nothing) Then
                Me.onEndCreateSerialJobDelegate = AddressOf Me.OnEndCreateSerialJob
            End If
            If (Me.onCreateSerialJobCompletedDelegate Is Nothing) Then
                Me.onCreateSerialJobCompletedDelegate = AddressOf Me.OnCreateSerialJobCompleted
            End If
            ' Packs the four arguments in the order OnBeginCreateSerialJob expects. The byte array
            ' goes in by reference.
            MyBase.InvokeAsync(Me.onBeginCreateSerialJobDelegate, New Object() {Authentication, Options, File, RecipientsCSV}, Me.onEndCreateSerialJobDelegate, Me.onCreateSerialJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract-level synchronous GetAttachment that sends a caller-built request message over
        ''' the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetAttachment(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAttachment
            Return MyBase.Channel.GetAttachment(request)
        End Function
        
        ''' <summary>
        ''' Flattened synchronous GetAttachment. It builds the request from a credential and
        ''' attachment id and returns the unwrapped attachment payload.
        ''' </summary>
        Public Function GetAttachment(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachment_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.AttachmentId = AttachmentId
            ' The interface cast resolves to the message-typed GetAttachment overload, which is
            ' the contract implementation.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAttachment(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract-level Begin for GetAttachment, returning the channel's IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAttachment(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAttachment
            Return MyBase.Channel.BeginGetAttachment(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for GetAttachment. It builds the two-field request body before starting
        ''' the asynchronous call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAttachment(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.AttachmentId = AttachmentId
            ' Starts the asynchronous call through the contract member. Completion must be
            ' collected with EndGetAttachment using the returned handle.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAttachment(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetAttachment on the channel and returns the full response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetAttachment(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAttachment
            Return MyBase.Channel.EndGetAttachment(result)
        End Function
        
        ''' <summary>
        ''' Returns only the GetAttachment payload from the completed call's body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAttachment(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachment_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAttachment(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the credential at index 0 and the attachment id at index 1 from the array built
        ''' by GetAttachmentAsync.
        ''' </summary>
        Private Function OnBeginGetAttachment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim AttachmentId As String = CType(inValues(1),String)
            Return Me.BeginGetAttachment(Authentication, AttachmentId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the attachment payload in the one-element array that InvokeAsync hands on to the
        ''' completion step.
        ''' </summary>
        Private Function OnEndGetAttachment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachment_Response = Me.EndGetAttachment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetAttachmentCompleted when a handler is attached. A fault from the End step
        ''' shows up as e.Error, and the handler should check it before reading results.
        ''' </summary>
        Private Sub OnGetAttachmentCompleted(ByVal state As Object)
            If (Not (Me.GetAttachmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAttachmentCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAttachmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetAttachment without user state.
        ''' </summary>
        Public Overloads Sub GetAttachmentAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String)
            Me.GetAttachmentAsync(Authentication, AttachmentId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetAttachment. The delegates are cached on first use, and each call hands
        ''' its own argument array and user state to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetAttachmentAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal AttachmentId As String, ByVal userState As Object)
            If (Me.onBeginGetAttachmentDelegate Is Nothing) Then
                Me.onBeginGetAttachmentDelegate = AddressOf Me.OnBeginGetAttachment
            End If
            If (Me.onEndGetAttachmentDelegate Is Nothing) Then
                Me.onEndGetAttachmentDelegate = AddressOf Me.OnEndGetAttachment
            End If
            If (Me.onGetAttachmentCompletedDelegate Is Nothing) Then
                Me.onGetAttachmentCompletedDelegate = AddressOf Me.OnGetAttachmentCompleted
            End If
            ' The order {Authentication, AttachmentId} must match the positions read back in
            ' OnBeginGetAttachment.
            MyBase.InvokeAsync(Me.onBeginGetAttachmentDelegate, New Object() {Authentication, AttachmentId}, Me.onEndGetAttachmentDelegate, Me.onGetAttachmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of GetAvailableAttachmentMethodes under an interface-prefixed
        ''' name. It sends the request message straight to the channel, leaving the plain name free
        ''' for the flattened overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_GetAvailableAttachmentMethodes(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAvailableAttachmentMethodes
            Return MyBase.Channel.GetAvailableAttachmentMethodes(request)
        End Function
        
        ''' <summary>
        ''' Flattened synchronous call that needs only a credential. It returns the payload of type
        ''' GetAvailableAttachmentMethods_Response from the response body.
        ''' </summary>
        Public Function GetAvailableAttachmentMethodes(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethods_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequestBody()
            inValue.Body.Authentication = Authentication
            ' The interface cast is the only route to the prefixed implementing member, which then
            ' forwards to the channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAvailableAttachmentMethodes(inValue)
            ' As elsewhere, a response with no Body makes this line throw a NullReferenceException
            ' rather than return Nothing.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract-level Begin for GetAvailableAttachmentMethodes, published under an
        ''' interface-prefixed name. It passes the request, callback and state straight to the
        ''' channel and returns its IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_BeginGetAvailableAttachmentMethodes(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAvailableAttachmentMethodes
            Return MyBase.Channel.BeginGetAvailableAttachmentMethodes(request, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
