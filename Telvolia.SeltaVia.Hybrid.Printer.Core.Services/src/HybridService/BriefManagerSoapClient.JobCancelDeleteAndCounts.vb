' Wraps seven job-related operations of the BriefManagerSoap contract so callers can pass plain
' arguments instead of message objects: cancelling a job, checking a recipient for delivery,
' listing jobs to approve, cancelling a scheduled job, counting processed jobs, deleting a job and
' asking whether a job is processing. An operation can have up to three forms: a blocking call, a
' Begin/End pair built on IAsyncResult, and an XxxAsync method that reports through a Completed
' event. The plain-argument forms build a fresh XxxRequest with an XxxRequestBody, send it through
' the contract interface to the message-level implementation, which forwards it to ClientBase's
' Channel, and return the reply's Body.Response. The event form sits on top of the Begin/End pair
' through three cached delegates handed to ClientBase.InvokeAsync, which calls them in begin, end,
' completed order.
Option Strict On
Option Explicit On


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Implements the contract's BeginCancelJob by handing the prepared message straight to the
        ''' channel. callback runs when the reply arrives, and asyncState comes back on the returned
        ''' IAsyncResult. The EditorBrowsable Advanced attribute keeps this message-level overload
        ''' out of default IntelliSense listings, so callers see the plain-argument overload first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCancelJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCancelJob
            Return MyBase.Channel.BeginCancelJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Plain-argument entry to the asynchronous cancel. It wraps Authentication and JobId in a
        ''' CancelJobRequest and starts the call. Pass the returned IAsyncResult to EndCancelJob to
        ''' get the answer or the exception raised by the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCancelJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request and its body are created anew on each call, so concurrent calls on this
            ' client never share a message object.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            ' Casting Me to the contract interface routes the call to the method that implements
            ' BeginCancelJob, which is the message overload above. The same cast is used in every
            ' wrapper in this file, including those whose implementing method carries a prefixed
            ' name and so cannot be reached by its public name.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCancelJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' VB overloads cannot differ only by return type. This implementation therefore carries a
        ''' prefixed name, while the public EndCancelJob below takes the same parameter and returns
        ''' the unwrapped CancelJob_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCancelJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCancelJob
            ' If the call has not finished, this waits for the reply. Any fault or communication
            ' error raised during the call is thrown from here.
            Return MyBase.Channel.EndCancelJob(result)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by either BeginCancelJob overload and returns only the payload
        ''' of the reply, not the whole response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCancelJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCancelJob(result)
            ' Expects the reply to carry a Body. Only its Response member is returned to the
            ' caller.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' First stage of the event-based pattern. InvokeAsync passes back the object array built
        ''' in CancelJobAsync, so index 0 must hold the Credential and index 1 the job id. For
        ''' example, CancelJobAsync(cred, "42") yields {cred, "42"}, which unpacks here to
        ''' Authentication = cred and JobId = "42". With Option Strict on, a swapped array fails at
        ''' the Credential cast instead of sending mismatched data.
        ''' </summary>
        Private Function OnBeginCancelJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim JobId As String = CType(inValues(1),String)
            Return Me.BeginCancelJob(Authentication, JobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Second stage. It completes the call and packs the unwrapped response into a one-element
        ''' array, which InvokeAsync hands to the completed delegate as Results. If EndCancelJob
        ''' throws, InvokeAsync captures the exception and reports it through the event's Error
        ''' instead of throwing it to the caller of CancelJobAsync.
        ''' </summary>
        Private Function OnEndCancelJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJob_Response = Me.EndCancelJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Final stage. InvokeAsync runs it through the synchronization context captured when
        ''' CancelJobAsync was called, so a UI subscriber receives the event on its own thread.
        ''' </summary>
        Private Sub OnCancelJobCompleted(ByVal state As Object)
            ' CancelJobCompletedEvent is the backing delegate VB creates for the
            ' CancelJobCompleted event. It is Nothing while no handler is attached, and in that
            ' case the finished result is dropped without building event arguments.
            If (Not (Me.CancelJobCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase passes to the
                ' completed delegate. It holds the outcome of both earlier stages.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' The four values are copied across unchanged. Results is the array from
                ' OnEndCancelJob. UserState is the object given to CancelJobAsync, which lets a
                ' handler tell overlapping cancel calls apart. Handlers should inspect Error and
                ' Cancelled before relying on the result.
                RaiseEvent CancelJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without a user state. The completed event then reports Nothing as UserState, so
        ''' a handler cannot distinguish overlapping cancel calls made this way.
        ''' </summary>
        Public Overloads Sub CancelJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String)
            Me.CancelJobAsync(Authentication, JobId, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Starts the cancel and returns without waiting for the reply. The outcome arrives only
        ''' through CancelJobCompleted, so a call that completes while no handler is attached is
        ''' lost.
        ''' </summary>
        Public Overloads Sub CancelJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String, ByVal userState As Object)
            ' The three delegates are created on first use and kept in fields of this instance.
            ' Later calls reuse them instead of allocating new delegates each time.
            If (Me.onBeginCancelJobDelegate Is Nothing) Then
                Me.onBeginCancelJobDelegate = AddressOf Me.OnBeginCancelJob
            End If
            If (Me.onEndCancelJobDelegate Is Nothing) Then
                Me.onEndCancelJobDelegate = AddressOf Me.OnEndCancelJob
            End If
            If (Me.onCancelJobCompletedDelegate Is Nothing) Then
                Me.onCancelJobCompletedDelegate = AddressOf Me.OnCancelJobCompleted
            End If
            ' The order in this array is what OnBeginCancelJob relies on: Authentication at 0,
            ' JobId at 1. Reordering one side without the other breaks the unpacking.
            MyBase.InvokeAsync(Me.onBeginCancelJobDelegate, New Object() {Authentication, JobId}, Me.onEndCancelJobDelegate, Me.onCancelJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level synchronous implementation of CheckRecipientForDelivery. It waits on the
        ''' calling thread for the channel's reply and returns the whole response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CheckRecipientForDelivery(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CheckRecipientForDelivery
            Return MyBase.Channel.CheckRecipientForDelivery(request)
        End Function
        
        ''' <summary>
        ''' Checks a Recipient for delivery in one blocking round trip. It builds the request
        ''' message, sends it through the contract interface and returns the reply's Body.Response.
        ''' Neither argument is checked before it is placed into the body.
        ''' </summary>
        Public Function CheckRecipientForDelivery(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Recipient As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDelivery_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Recipient = Recipient
            ' A fault or communication failure throws here, so only a completed reply reaches the
            ' unwrap on the next line.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CheckRecipientForDelivery(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Message-level Begin for the recipient check. It forwards the request, callback and state
        ''' to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckRecipientForDelivery(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCheckRecipientForDelivery
            Return MyBase.Channel.BeginCheckRecipientForDelivery(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the blocking overload but starts it asynchronously. The
        ''' returned IAsyncResult must later be passed to EndCheckRecipientForDelivery.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckRecipientForDelivery(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Recipient As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Recipient = Recipient
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCheckRecipientForDelivery(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Carries a prefixed name because the public EndCheckRecipientForDelivery below takes the
        ''' same IAsyncResult parameter but returns the unwrapped
        ''' CheckRecipientForDelivery_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCheckRecipientForDelivery(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCheckRecipientForDelivery
            Return MyBase.Channel.EndCheckRecipientForDelivery(result)
        End Function
        
        ''' <summary>
        ''' Completes a recipient check started by either Begin overload and returns only its
        ''' payload, expecting the reply to carry a Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckRecipientForDelivery(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDelivery_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCheckRecipientForDelivery(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the two-element array from CheckRecipientForDeliveryAsync, with the Credential
        ''' at index 0 and the Recipient at index 1. Both casts are checked, so a misordered array
        ''' throws here.
        ''' </summary>
        Private Function OnBeginCheckRecipientForDelivery(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Recipient As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient)
            Return Me.BeginCheckRecipientForDelivery(Authentication, Recipient, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The single unwrapped result is wrapped in an array because InvokeAsync's end delegate
        ''' must return Object(). Subscribers find it as the only element of Results.
        ''' </summary>
        Private Function OnEndCheckRecipientForDelivery(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDelivery_Response = Me.EndCheckRecipientForDelivery(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CheckRecipientForDeliveryCompleted with the outcome, or does nothing when no
        ''' handler is attached.
        ''' </summary>
        Private Sub OnCheckRecipientForDeliveryCompleted(ByVal state As Object)
            If (Not (Me.CheckRecipientForDeliveryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckRecipientForDeliveryCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CheckRecipientForDeliveryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a recipient check with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CheckRecipientForDeliveryAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Recipient As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient)
            Me.CheckRecipientForDeliveryAsync(Authentication, Recipient, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based recipient check. It returns immediately, creates its begin, end and
        ''' completed delegates on first use, and lets InvokeAsync call them in that order.
        ''' </summary>
        Public Overloads Sub CheckRecipientForDeliveryAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Recipient As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient, ByVal userState As Object)
            If (Me.onBeginCheckRecipientForDeliveryDelegate Is Nothing) Then
                Me.onBeginCheckRecipientForDeliveryDelegate = AddressOf Me.OnBeginCheckRecipientForDelivery
            End If
            If (Me.onEndCheckRecipientForDeliveryDelegate Is Nothing) Then
                Me.onEndCheckRecipientForDeliveryDelegate = AddressOf Me.OnEndCheckRecipientForDelivery
            End If
            If (Me.onCheckRecipientForDeliveryCompletedDelegate Is Nothing) Then
                Me.onCheckRecipientForDeliveryCompletedDelegate = AddressOf Me.OnCheckRecipientForDeliveryCompleted
            End If
            ' A new argument array is built for each call, so concurrent calls never share inputs
            ' even though they share the cached delegates.
            MyBase.InvokeAsync(Me.onBeginCheckRecipientForDeliveryDelegate, New Object() {Authentication, Recipient}, Me.onEndCheckRecipientForDeliveryDelegate, Me.onCheckRecipientForDeliveryCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Implements the contract's synchronous GetJobsToApprove under a prefixed name. The public
        ''' name GetJobsToApprove belongs to the Credential-only overload below, and this message
        ''' form stays reachable through the BriefManagerSoap interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetJobsToApprove(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetJobsToApprove
            Return MyBase.Channel.GetJobsToApprove(request)
        End Function
        
        ''' <summary>
        ''' Lists the jobs awaiting approval for the given credential. The request body carries only
        ''' Authentication, and the reply's Body.Response is returned as a GetJobs_Response.
        ''' </summary>
        Public Function GetJobsToApprove(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequestBody()
            inValue.Body.Authentication = Authentication
            ' No public method named GetJobsToApprove accepts the request message, so the
            ' interface cast is the only route from here to
            ' HybridService_BriefManagerSoap_GetJobsToApprove.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetJobsToApprove(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Message-level Begin for the approval list. Like the synchronous form it has a prefixed
        ''' name, so reach it through the BriefManagerSoap interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetJobsToApprove(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetJobsToApprove
            Return MyBase.Channel.BeginGetJobsToApprove(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Starts the approval-list request asynchronously with only a credential. Finish it with
        ''' EndGetJobsToApprove.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobsToApprove(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveRequestBody()
            inValue.Body.Authentication = Authentication
            ' Dispatches through the interface to
            ' HybridService_BriefManagerSoap_BeginGetJobsToApprove, because that method is not
            ' reachable by the name BeginGetJobsToApprove.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetJobsToApprove(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed implementation of the contract's End for the approval list. It returns the full
        ''' GetJobsToApproveResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetJobsToApprove(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetJobsToApprove
            Return MyBase.Channel.EndGetJobsToApprove(result)
        End Function
        
        ''' <summary>
        ''' Returns the GetJobs_Response payload of a finished approval-list call and expects the
        ''' reply to carry a Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetJobsToApprove(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetJobsToApprove(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the only element of the array built in GetJobsToApproveAsync. There is nothing at
        ''' index 1 because the request body holds just Authentication.
        ''' </summary>
        Private Function OnBeginGetJobsToApprove(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Return Me.BeginGetJobsToApprove(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the approval list into a one-element array for InvokeAsync, which delivers it as
        ''' Results.
        ''' </summary>
        Private Function OnEndGetJobsToApprove(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response = Me.EndGetJobsToApprove(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetJobsToApproveCompleted when a handler is attached. Otherwise the finished list
        ''' is discarded.
        ''' </summary>
        Private Sub OnGetJobsToApproveCompleted(ByVal state As Object)
            If (Not (Me.GetJobsToApproveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJobsToApproveCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsToApproveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Requests the approval list with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetJobsToApproveAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Me.GetJobsToApproveAsync(Authentication, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based approval list. After the delegates are cached, InvokeAsync receives a
        ''' one-element array holding only the credential, matching the single read in
        ''' OnBeginGetJobsToApprove.
        ''' </summary>
        Public Overloads Sub GetJobsToApproveAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal userState As Object)
            If (Me.onBeginGetJobsToApproveDelegate Is Nothing) Then
                Me.onBeginGetJobsToApproveDelegate = AddressOf Me.OnBeginGetJobsToApprove
            End If
            If (Me.onEndGetJobsToApproveDelegate Is Nothing) Then
                Me.onEndGetJobsToApproveDelegate = AddressOf Me.OnEndGetJobsToApprove
            End If
            If (Me.onGetJobsToApproveCompletedDelegate Is Nothing) Then
                Me.onGetJobsToApproveCompletedDelegate = AddressOf Me.OnGetJobsToApproveCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetJobsToApproveDelegate, New Object() {Authentication}, Me.onEndGetJobsToApproveDelegate, Me.onGetJobsToApproveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level synchronous implementation for cancelling a scheduled job. It forwards the
        ''' request to the channel and returns the whole response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CancelScheduledJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CancelScheduledJob
            Return MyBase.Channel.CancelScheduledJob(request)
        End Function
        
        ''' <summary>
        ''' Cancels the scheduled job given by jobId in one blocking call and returns the unwrapped
        ''' CancelScheduledJob_Response. The job id goes into the body as passed, with no validation
        ''' or trimming here.
        ''' </summary>
        Public Function CancelScheduledJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CancelScheduledJob(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Message-level Begin for cancelling a scheduled job, forwarded to the channel as is.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCancelScheduledJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCancelScheduledJob
            Return MyBase.Channel.BeginCancelScheduledJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Plain-argument Begin that builds the same request as the synchronous CancelScheduledJob.
        ''' Complete it later with EndCancelScheduledJob.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCancelScheduledJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCancelScheduledJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Has a prefixed implementing name, which leaves EndCancelScheduledJob free to return the
        ''' payload type instead of CancelScheduledJobResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCancelScheduledJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCancelScheduledJob
            Return MyBase.Channel.EndCancelScheduledJob(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the payload of a finished scheduled-job cancel from the reply's Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCancelScheduledJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCancelScheduledJob(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Inputs arrive as the Credential at index 0 and jobId at index 1, matching the array
        ''' order in CancelScheduledJobAsync.
        ''' </summary>
        Private Function OnBeginCancelScheduledJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim jobId As String = CType(inValues(1),String)
            Return Me.BeginCancelScheduledJob(Authentication, jobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the unwrapped cancel result in the one-element array that InvokeAsync expects from
        ''' the end stage.
        ''' </summary>
        Private Function OnEndCancelScheduledJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJob_Response = Me.EndCancelScheduledJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CancelScheduledJobCompleted with the results, error, cancellation flag and user
        ''' state, or does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnCancelScheduledJobCompleted(ByVal state As Object)
            If (Not (Me.CancelScheduledJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CancelScheduledJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelScheduledJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a scheduled-job cancel with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CancelScheduledJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String)
            Me.CancelScheduledJobAsync(Authentication, jobId, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based scheduled-job cancel. It returns without waiting for the reply, and the
        ''' outcome reaches only CancelScheduledJobCompleted subscribers.
        ''' </summary>
        Public Overloads Sub CancelScheduledJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal userState As Object)
            If (Me.onBeginCancelScheduledJobDelegate Is Nothing) Then
                Me.onBeginCancelScheduledJobDelegate = AddressOf Me.OnBeginCancelScheduledJob
            End If
            If (Me.onEndCancelScheduledJobDelegate Is Nothing) Then
                Me.onEndCancelScheduledJobDelegate = AddressOf Me.OnEndCancelScheduledJob
            End If
            If (Me.onCancelScheduledJobCompletedDelegate Is Nothing) Then
                Me.onCancelScheduledJobCompletedDelegate = AddressOf Me.OnCancelScheduledJobCompleted
            End If
            ' The array order, credential first and job id second, must stay in step with
            ' OnBeginCancelScheduledJob.
            MyBase.InvokeAsync(Me.onBeginCancelScheduledJobDelegate, New Object() {Authentication, jobId}, Me.onEndCancelScheduledJobDelegate, Me.onCancelScheduledJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level synchronous implementation of CountProcessedJob, returning the whole
        ''' response message from the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CountProcessedJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CountProcessedJob
            Return MyBase.Channel.CountProcessedJob(request)
        End Function
        
        ''' <summary>
        ''' Sends the job given by jobId with the credential, blocks until the reply arrives, and
        ''' returns the CountProcessedJob_Response payload. How the count is represented is defined
        ''' by that payload type, not by this wrapper.
        ''' </summary>
        Public Function CountProcessedJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CountProcessedJob(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Message-level Begin for the processed-job count.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCountProcessedJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCountProcessedJob
            Return MyBase.Channel.BeginCountProcessedJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Starts the count request asynchronously. The returned IAsyncResult must be passed to
        ''' EndCountProcessedJob.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCountProcessedJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCountProcessedJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Has a prefixed name for the same reason as the other End implementations: the public
        ''' EndCountProcessedJob shares its parameter list but returns the payload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCountProcessedJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCountProcessedJob
            Return MyBase.Channel.EndCountProcessedJob(result)
        End Function
        
        ''' <summary>
        ''' Returns the CountProcessedJob_Response payload from the finished reply's Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCountProcessedJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCountProcessedJob(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the Credential from index 0 and jobId from index 1 of the array built in
        ''' CountProcessedJobAsync.
        ''' </summary>
        Private Function OnBeginCountProcessedJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim jobId As String = CType(inValues(1),String)
            Return Me.BeginCountProcessedJob(Authentication, jobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the count payload into a one-element array for InvokeAsync.
        ''' </summary>
        Private Function OnEndCountProcessedJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJob_Response = Me.EndCountProcessedJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CountProcessedJobCompleted when subscribed. With no subscriber the result is
        ''' dropped.
        ''' </summary>
        Private Sub OnCountProcessedJobCompleted(ByVal state As Object)
            If (Not (Me.CountProcessedJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CountProcessedJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CountProcessedJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a count request with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CountProcessedJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String)
            Me.CountProcessedJobAsync(Authentication, jobId, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based count request. It caches its three delegates on first use and then hands
        ''' them to InvokeAsync together with the two-element argument array.
        ''' </summary>
        Public Overloads Sub CountProcessedJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal userState As Object)
            If (Me.onBeginCountProcessedJobDelegate Is Nothing) Then
                Me.onBeginCountProcessedJobDelegate = AddressOf Me.OnBeginCountProcessedJob
            End If
            If (Me.onEndCountProcessedJobDelegate Is Nothing) Then
                Me.onEndCountProcessedJobDelegate = AddressOf Me.OnEndCountProcessedJob
            End If
            If (Me.onCountProcessedJobCompletedDelegate Is Nothing) Then
                Me.onCountProcessedJobCompletedDelegate = AddressOf Me.OnCountProcessedJobCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCountProcessedJobDelegate, New Object() {Authentication, jobId}, Me.onEndCountProcessedJobDelegate, Me.onCountProcessedJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level synchronous implementation of DeleteJob.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeleteJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.DeleteJob
            Return MyBase.Channel.DeleteJob(request)
        End Function
        
        ''' <summary>
        ''' Sends a delete request for the job given by jobId, blocks for the reply, and returns the
        ''' DeleteJob_Response payload. The job id is passed through without checks.
        ''' </summary>
        Public Function DeleteJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).DeleteJob(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Message-level Begin for deleting a job.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginDeleteJob
            Return MyBase.Channel.BeginDeleteJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Plain-argument Begin that builds the delete request and starts it. Finish it with
        ''' EndDeleteJob.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeleteJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginDeleteJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed implementation of the contract's End for deletion. It returns the full
        ''' DeleteJobResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndDeleteJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndDeleteJob
            Return MyBase.Channel.EndDeleteJob(result)
        End Function
        
        ''' <summary>
        ''' Returns the DeleteJob_Response payload of a finished delete and expects the reply to
        ''' carry a Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeleteJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJob_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndDeleteJob(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the Credential at index 0 and jobId at index 1, the order in which DeleteJobAsync
        ''' builds its array.
        ''' </summary>
        Private Function OnBeginDeleteJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim jobId As String = CType(inValues(1),String)
            Return Me.BeginDeleteJob(Authentication, jobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the delete result in a one-element array for the completed stage.
        ''' </summary>
        Private Function OnEndDeleteJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJob_Response = Me.EndDeleteJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises DeleteJobCompleted with the copied outcome, or skips it when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnDeleteJobCompleted(ByVal state As Object)
            If (Not (Me.DeleteJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent DeleteJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeleteJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a delete with Nothing as the user state, so a handler cannot tell overlapping
        ''' deletes apart by UserState.
        ''' </summary>
        Public Overloads Sub DeleteJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String)
            Me.DeleteJobAsync(Authentication, jobId, CType(Nothing,Object))
        End Sub
        
        ''' <summary>
        ''' Event-based delete. It returns without waiting, and the outcome arrives only through
        ''' DeleteJobCompleted.
        ''' </summary>
        Public Overloads Sub DeleteJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal userState As Object)
            If (Me.onBeginDeleteJobDelegate Is Nothing) Then
                Me.onBeginDeleteJobDelegate = AddressOf Me.OnBeginDeleteJob
            End If
            If (Me.onEndDeleteJobDelegate Is Nothing) Then
                Me.onEndDeleteJobDelegate = AddressOf Me.OnEndDeleteJob
            End If
            If (Me.onDeleteJobCompletedDelegate Is Nothing) Then
                Me.onDeleteJobCompletedDelegate = AddressOf Me.OnDeleteJobCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDeleteJobDelegate, New Object() {Authentication, jobId}, Me.onEndDeleteJobDelegate, Me.onDeleteJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level synchronous implementation of IsJobProcessing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IsJobProcessing(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.IsJobProcessing
            Return MyBase.Channel.IsJobProcessing(request)
        End Function
        
        ''' <summary>
        ''' Asks whether the job given by jobId is processing and returns the
        ''' IsJobProcessing_Response payload from the reply body, blocking until the reply arrives.
        ''' </summary>
        Public Function IsJobProcessing(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessing_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).IsJobProcessing(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Message-level Begin for the processing check, forwarded to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginIsJobProcessing(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginIsJobProcessing
            Return MyBase.Channel.BeginIsJobProcessing(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the processing-check request from plain arguments and starts it through the
        ''' interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginIsJobProcessing(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginIsJobProcessing(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed implementation of the contract's End for the processing check. It waits for the
        ''' reply if needed and returns the whole IsJobProcessingResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndIsJobProcessing(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndIsJobProcessing
            Return MyBase.Channel.EndIsJobProcessing(result)
        End Function
        
    End Class
    
End Namespace
