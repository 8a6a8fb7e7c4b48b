' Wraps a SOAP service contract in a client that offers each operation as a synchronous call, a
' Begin/End pair, an event-based Async method, and raw message-contract members that implement the
' interface by forwarding to the channel. Each convenience overload builds a request object, fills
' its Body from plain arguments, calls the interface member through a cast of Me, and returns only
' Body.Response. The event-based path hands ClientBase.InvokeAsync three lazily cached delegates:
' one unpacks an argument array and calls Begin, one calls End and boxes the result, and one
' raises the completion event. The order of the packed array must match the indices the unpacking
' delegate reads.
Option Strict On
Option Explicit On


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Builds the request envelope from the credential alone and starts the call, so the
        ''' channel receives a message-contract object rather than a bare parameter; callback and
        ''' asyncState pass through unchanged and come back in the IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAvailableAttachmentMethodes(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A fresh request and body are built on every call, so overlapping calls never share a
            ' message object.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesRequestBody()
            inValue.Body.Authentication = Authentication
            ' Dispatches through the interface so the contract's request-message Begin member runs
            ' rather than this credential overload.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAvailableAttachmentMethodes(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Explicit interface implementation under a prefixed name, leaving the plain
        ''' EndGetAvailableAttachmentMethodes name free for the unwrapping overload below, which
        ''' returns a different type; this one returns the whole response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetAvailableAttachmentMethodes(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethodesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAvailableAttachmentMethodes
            ' MyBase.Channel is the proxy ClientBase creates for the contract; the IAsyncResult
            ' passed in must be the one returned by the matching Begin call.
            Return MyBase.Channel.EndGetAvailableAttachmentMethodes(result)
        End Function
        
        ''' <summary>
        ''' Ends the call and strips the message wrapper; on the Begin/End path any fault raised by
        ''' the channel's End surfaces here as an exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAvailableAttachmentMethodes(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethods_Response
            ' Reading .Body.Response relies on the reply carrying a Body; on the event path any
            ' exception from this line is caught by the base class and reported through e.Error
            ' instead of being thrown.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAvailableAttachmentMethodes(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Begin delegate for InvokeAsync: the base class passes in the array built in
        ''' GetAvailableAttachmentMethodesAsync, whose element 0 is the credential.
        ''' </summary>
        Private Function OnBeginGetAvailableAttachmentMethodes(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CType from Object to a class type throws InvalidCastException if element 0 holds
            ' another type; a Nothing element passes through as Nothing.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Return Me.BeginGetAvailableAttachmentMethodes(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End delegate for InvokeAsync; the base class stores the array returned here as the
        ''' Results of the completion arguments.
        ''' </summary>
        Private Function OnEndGetAvailableAttachmentMethodes(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableAttachmentMethods_Response = Me.EndGetAvailableAttachmentMethodes(result)
            ' Boxed into a one-element array because InvokeAsync carries results as Object();
            ' element 0 is the unwrapped response.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion delegate; InvokeAsync posts it with an InvokeAsyncCompletedEventArgs as
        ''' state, on the synchronization context captured when the call was started.
        ''' </summary>
        Private Sub OnGetAvailableAttachmentMethodesCompleted(ByVal state As Object)
            ' GetAvailableAttachmentMethodesCompletedEvent is the backing delegate VB generates
            ' for the event; it is Nothing when no handler is attached, and then the result,
            ' including any error, is discarded.
            If (Not (Me.GetAvailableAttachmentMethodesCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync handing its completion arguments over as the
                ' state object.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the typed args; when the
                ' call failed, Error carries the exception instead of it being thrown to the
                ' caller.
                RaiseEvent GetAvailableAttachmentMethodesCompleted(Me, New GetAvailableAttachmentMethodesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no user state; Nothing is passed through and comes back as
        ''' UserState in the completion event.
        ''' </summary>
        Public Overloads Sub GetAvailableAttachmentMethodesAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Me.GetAvailableAttachmentMethodesAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; the outcome arrives only through the
        ''' GetAvailableAttachmentMethodesCompleted event, and userState lets a handler tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetAvailableAttachmentMethodesAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal userState As Object)
            ' The three delegates are created on first use and cached in fields, so repeated calls
            ' on this client reuse the same instances.
            If (Me.onBeginGetAvailableAttachmentMethodesDelegate Is Nothing) Then
                Me.onBeginGetAvailableAttachmentMethodesDelegate = AddressOf Me.OnBeginGetAvailableAttachmentMethodes
            End If
            If (Me.onEndGetAvailableAttachmentMethodesDelegate Is Nothing) Then
                Me.onEndGetAvailableAttachmentMethodesDelegate = AddressOf Me.OnEndGetAvailableAttachmentMethodes
            End If
            If (Me.onGetAvailableAttachmentMethodesCompletedDelegate Is Nothing) Then
                Me.onGetAvailableAttachmentMethodesCompletedDelegate = AddressOf Me.OnGetAvailableAttachmentMethodesCompleted
            End If
            ' Packs the credential at index 0, the one slot OnBeginGetAvailableAttachmentMethodes
            ' reads; InvokeAsync then runs the Begin delegate, the End delegate and finally the
            ' completion delegate, in that order.
            MyBase.InvokeAsync(Me.onBeginGetAvailableAttachmentMethodesDelegate, New Object() {Authentication}, Me.onEndGetAvailableAttachmentMethodesDelegate, Me.onGetAvailableAttachmentMethodesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous interface member taking the full request message; it blocks on the channel
        ''' until the reply or a fault arrives.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetJobsList(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetJobsList
            Return MyBase.Channel.GetJobsList(request)
        End Function
        
        ''' <summary>
        ''' Synchronous convenience form: packs the four arguments into a GetJobsListRequest body
        ''' and returns just the inner response. The Date parameters are value types, so a caller
        ''' passing Nothing sends Date.MinValue rather than leaving the field out.
        ''' </summary>
        Public Function GetJobsList(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsList_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequestBody()
            inValue.Body.Authentication = Authentication
            ' Status is sent as the raw integer given; no range check is made here, so its meaning
            ' and validation rest with the service.
            inValue.Body.Status = Status
            ' StartDate and EndDate are copied as given; nothing here checks that StartDate comes
            ' before EndDate.
            inValue.Body.StartDate = StartDate
            inValue.Body.EndDate = EndDate
            ' Calls the message-contract GetJobsList through the interface, which forwards to the
            ' channel, then unwraps Body.Response.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetJobsList(inValue).Body.Response
        End Function
        
        ''' <summary>
        ''' Interface Begin member: hands the request straight to the channel proxy and returns its
        ''' IAsyncResult, which must later go to the matching End.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobsList(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetJobsList
            Return MyBase.Channel.BeginGetJobsList(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Begin overload taking plain arguments; it builds the same request shape as the
        ''' synchronous GetJobsList, so both paths send identical messages for the same inputs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobsList(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Status = Status
            inValue.Body.StartDate = StartDate
            inValue.Body.EndDate = EndDate
            ' The interface cast selects the contract's request-message BeginGetJobsList, the
            ' implementation above, rather than this overload.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetJobsList(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed name implements the interface End so the public EndGetJobsList can return the
        ''' unwrapped type; End is called once per Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetJobsList(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsListResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetJobsList
            Return MyBase.Channel.EndGetJobsList(result)
        End Function
        
        ''' <summary>
        ''' Returns GetJobsList_Response, the Body.Response of the message; channel faults raised by
        ''' End are thrown from here on the Begin/End path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetJobsList(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsList_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetJobsList(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the array built in GetJobsListAsync by fixed position: 0 credential, 1 status, 2
        ''' start date, 3 end date.
        ''' </summary>
        Private Function OnBeginGetJobsList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            ' Example: GetJobsListAsync(cred, 3, d1, d2) packs {cred, 3, d1, d2}, so inValues(1)
            ' is a boxed 3 and Status becomes 3; if the array order changed, converting a boxed
            ' Date to Integer here would throw InvalidCastException.
            Dim Status As Integer = CType(inValues(1),Integer)
            Dim StartDate As Date = CType(inValues(2),Date)
            ' A Nothing element converts to the default Date, so an empty slot would not fail but
            ' would send Date.MinValue.
            Dim EndDate As Date = CType(inValues(3),Date)
            ' Forwards to the plain-argument Begin, so the event-based and Begin/End paths share
            ' one request-building routine.
            Return Me.BeginGetJobsList(Authentication, Status, StartDate, EndDate, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Called by InvokeAsync once the channel completes; an exception from EndGetJobsList is
        ''' caught by the base class and reported as the event's Error.
        ''' </summary>
        Private Function OnEndGetJobsList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsList_Response = Me.EndGetJobsList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetJobsListCompleted only when a handler exists; e.Results is the one-element
        ''' array produced by OnEndGetJobsList.
        ''' </summary>
        Private Sub OnGetJobsListCompleted(ByVal state As Object)
            If (Not (Me.GetJobsListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJobsListCompleted(Me, New GetJobsListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state; forwards Nothing, which arrives as UserState in the
        ''' handler.
        ''' </summary>
        Public Overloads Sub GetJobsListAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetJobsListAsync(Authentication, Status, StartDate, EndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point: returns at once, and the typed result reaches
        ''' GetJobsListCompleted handlers; the three delegates are cached on first use.
        ''' </summary>
        Public Overloads Sub GetJobsListAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.onBeginGetJobsListDelegate Is Nothing) Then
                Me.onBeginGetJobsListDelegate = AddressOf Me.OnBeginGetJobsList
            End If
            If (Me.onEndGetJobsListDelegate Is Nothing) Then
                Me.onEndGetJobsListDelegate = AddressOf Me.OnEndGetJobsList
            End If
            If (Me.onGetJobsListCompletedDelegate Is Nothing) Then
                Me.onGetJobsListCompletedDelegate = AddressOf Me.OnGetJobsListCompleted
            End If
            ' The array order here fixes the indices OnBeginGetJobsList reads, so adding or moving
            ' a parameter means changing both places together.
            MyBase.InvokeAsync(Me.onBeginGetJobsListDelegate, New Object() {Authentication, Status, StartDate, EndDate}, Me.onEndGetJobsListDelegate, Me.onGetJobsListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous interface member for GetJobs; same argument shape as GetJobsList but a
        ''' separate operation with its own request and response message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetJobs(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetJobs
            Return MyBase.Channel.GetJobs(request)
        End Function
        
        ''' <summary>
        ''' Builds a GetJobsRequest from the four values and returns GetJobs_Response, the same
        ''' inner type GetJobsByReferenceId returns, so callers can handle both results alike.
        ''' </summary>
        Public Function GetJobs(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Status = Status
            inValue.Body.StartDate = StartDate
            inValue.Body.EndDate = EndDate
            ' Dispatches through the interface to the channel and blocks the calling thread until
            ' the reply arrives.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetJobs(inValue).Body.Response
        End Function
        
        ''' <summary>
        ''' Begin member of the contract; passes the message to the channel together with the
        ''' callback and state the caller supplied.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobs(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetJobs
            Return MyBase.Channel.BeginGetJobs(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Plain-argument Begin used directly and by OnBeginGetJobs; fills the body in the same
        ''' order as the synchronous GetJobs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobs(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Status = Status
            inValue.Body.StartDate = StartDate
            inValue.Body.EndDate = EndDate
            ' The returned IAsyncResult carries asyncState and callback runs when the reply is
            ' ready; pass that IAsyncResult to EndGetJobs exactly once.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetJobs(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End under a prefixed name so EndGetJobs can expose the unwrapped type; this
        ''' one returns the full GetJobsResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetJobs(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetJobs
            Return MyBase.Channel.EndGetJobs(result)
        End Function
        
        ''' <summary>
        ''' Ends a GetJobs call and returns Body.Response; result must come from a BeginGetJobs on
        ''' this same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetJobs(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetJobs(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the packed array by position 0 to 3 as built in GetJobsAsync; the casts unbox the
        ''' Integer and Date values.
        ''' </summary>
        Private Function OnBeginGetJobs(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Status As Integer = CType(inValues(1),Integer)
            Dim StartDate As Date = CType(inValues(2),Date)
            Dim EndDate As Date = CType(inValues(3),Date)
            Return Me.BeginGetJobs(Authentication, Status, StartDate, EndDate, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the unwrapped response into the single-element Results array InvokeAsync expects.
        ''' </summary>
        Private Function OnEndGetJobs(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response = Me.EndGetJobs(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetJobsCompleted with typed args built from the base completion arguments, or
        ''' does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnGetJobsCompleted(ByVal state As Object)
            If (Not (Me.GetJobsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJobsCompleted(Me, New GetJobsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetJobsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetJobsAsync(Authentication, Status, StartDate, EndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GetJobs on the event-based pattern; creates and caches the Begin, End and
        ''' completion delegates on first use before calling InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetJobsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Status As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            If (Me.onBeginGetJobsDelegate Is Nothing) Then
                Me.onBeginGetJobsDelegate = AddressOf Me.OnBeginGetJobs
            End If
            If (Me.onEndGetJobsDelegate Is Nothing) Then
                Me.onEndGetJobsDelegate = AddressOf Me.OnEndGetJobs
            End If
            If (Me.onGetJobsCompletedDelegate Is Nothing) Then
                Me.onGetJobsCompletedDelegate = AddressOf Me.OnGetJobsCompleted
            End If
            ' Packs {Authentication, Status, StartDate, EndDate}; for example a Status of 0 lands
            ' at index 1 and the two dates at 2 and 3, matching what OnBeginGetJobs reads.
            MyBase.InvokeAsync(Me.onBeginGetJobsDelegate, New Object() {Authentication, Status, StartDate, EndDate}, Me.onEndGetJobsDelegate, Me.onGetJobsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous contract member taking the full GetJobsByReferenceIdRequest message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetJobsByReferenceId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetJobsByReferenceId
            Return MyBase.Channel.GetJobsByReferenceId(request)
        End Function
        
        ''' <summary>
        ''' Looks jobs up by a reference string rather than by status and date range, yet returns
        ''' the same GetJobs_Response type as GetJobs.
        ''' </summary>
        Public Function GetJobsByReferenceId(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ReferenceId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequestBody()
            inValue.Body.Authentication = Authentication
            ' ReferenceId is sent as given, including Nothing or an empty string; no trimming or
            ' validation happens here.
            inValue.Body.ReferenceId = ReferenceId
            ' Unwraps Body.Response after the interface call has gone through the channel.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetJobsByReferenceId(inValue).Body.Response
        End Function
        
        ''' <summary>
        ''' Contract Begin member; forwards the message, callback and state to the channel proxy.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobsByReferenceId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetJobsByReferenceId
            Return MyBase.Channel.BeginGetJobsByReferenceId(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Plain-argument Begin; wraps the credential and reference in a fresh request, so
        ''' concurrent calls never share a body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetJobsByReferenceId(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ReferenceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ReferenceId = ReferenceId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetJobsByReferenceId(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed interface End returning the whole message; the public EndGetJobsByReferenceId
        ''' below unwraps it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetJobsByReferenceId(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobsByReferenceIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetJobsByReferenceId
            Return MyBase.Channel.EndGetJobsByReferenceId(result)
        End Function
        
        ''' <summary>
        ''' Returns GetJobs_Response from Body.Response; call it with the IAsyncResult from
        ''' BeginGetJobsByReferenceId.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetJobsByReferenceId(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetJobsByReferenceId(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks index 0 as the credential and index 1 as the reference string, the order used in
        ''' GetJobsByReferenceIdAsync.
        ''' </summary>
        Private Function OnBeginGetJobsByReferenceId(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            ' A String conversion from Object accepts Nothing, so a Nothing reference travels
            ' through unchanged to the request body.
            Dim ReferenceId As String = CType(inValues(1),String)
            Return Me.BeginGetJobsByReferenceId(Authentication, ReferenceId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End delegate; wraps the result as the single element of InvokeAsync's Results array.
        ''' </summary>
        Private Function OnEndGetJobsByReferenceId(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobs_Response = Me.EndGetJobsByReferenceId(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion delegate; raises GetJobsByReferenceIdCompleted only when a handler is
        ''' subscribed.
        ''' </summary>
        Private Sub OnGetJobsByReferenceIdCompleted(ByVal state As Object)
            If (Not (Me.GetJobsByReferenceIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJobsByReferenceIdCompleted(Me, New GetJobsByReferenceIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetJobsByReferenceIdAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ReferenceId As String)
            Me.GetJobsByReferenceIdAsync(Authentication, ReferenceId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: caches the delegates on first use, then InvokeAsync runs Begin, End
        ''' and completion in turn.
        ''' </summary>
        Public Overloads Sub GetJobsByReferenceIdAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ReferenceId As String, ByVal userState As Object)
            If (Me.onBeginGetJobsByReferenceIdDelegate Is Nothing) Then
                Me.onBeginGetJobsByReferenceIdDelegate = AddressOf Me.OnBeginGetJobsByReferenceId
            End If
            If (Me.onEndGetJobsByReferenceIdDelegate Is Nothing) Then
                Me.onEndGetJobsByReferenceIdDelegate = AddressOf Me.OnEndGetJobsByReferenceId
            End If
            If (Me.onGetJobsByReferenceIdCompletedDelegate Is Nothing) Then
                Me.onGetJobsByReferenceIdCompletedDelegate = AddressOf Me.OnGetJobsByReferenceIdCompleted
            End If
            ' Two-element array, credential then reference, matching the positions
            ' OnBeginGetJobsByReferenceId reads.
            MyBase.InvokeAsync(Me.onBeginGetJobsByReferenceIdDelegate, New Object() {Authentication, ReferenceId}, Me.onEndGetJobsByReferenceIdDelegate, Me.onGetJobsByReferenceIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Here the synchronous interface member itself carries the prefixed name, so the public
        ''' GetAvailableJobStatusMethods can take a credential and return the unwrapped type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetAvailableJobStatusMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAvailableJobStatusMethods
            Return MyBase.Channel.GetAvailableJobStatusMethods(request)
        End Function
        
        ''' <summary>
        ''' Builds a request holding only the credential and returns
        ''' GetAvailableJobStatusMethods_Response.
        ''' </summary>
        Public Overloads Function GetAvailableJobStatusMethods(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethods_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            ' The interface cast reaches the prefixed implementation above, which calls the
            ' channel.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAvailableJobStatusMethods(inValue).Body.Response
        End Function
        
        ''' <summary>
        ''' Prefixed Begin implementation; passes the request message and the caller's callback and
        ''' state to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetAvailableJobStatusMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAvailableJobStatusMethods
            Return MyBase.Channel.BeginGetAvailableJobStatusMethods(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Public Begin overload taking just the credential; used directly and by
        ''' OnBeginGetAvailableJobStatusMethods.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAvailableJobStatusMethods(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            ' Routes through the interface to the prefixed Begin member above.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAvailableJobStatusMethods(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed End implementation returning the full response message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetAvailableJobStatusMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAvailableJobStatusMethods
            Return MyBase.Channel.EndGetAvailableJobStatusMethods(result)
        End Function
        
        ''' <summary>
        ''' Unwraps Body.Response; call once with the IAsyncResult from the matching Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAvailableJobStatusMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethods_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAvailableJobStatusMethods(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the credential from index 0 of the array built in
        ''' GetAvailableJobStatusMethodsAsync.
        ''' </summary>
        Private Function OnBeginGetAvailableJobStatusMethods(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Return Me.BeginGetAvailableJobStatusMethods(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the response as the sole element of Results.
        ''' </summary>
        Private Function OnEndGetAvailableJobStatusMethods(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableJobStatusMethods_Response = Me.EndGetAvailableJobStatusMethods(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetAvailableJobStatusMethodsCompleted when a handler is attached; otherwise the
        ''' result and any error are discarded.
        ''' </summary>
        Private Sub OnGetAvailableJobStatusMethodsCompleted(ByVal state As Object)
            If (Not (Me.GetAvailableJobStatusMethodsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAvailableJobStatusMethodsCompleted(Me, New GetAvailableJobStatusMethodsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetAvailableJobStatusMethodsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Me.GetAvailableJobStatusMethodsAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form; the delegates are created once per client instance and reused on later
        ''' calls.
        ''' </summary>
        Public Overloads Sub GetAvailableJobStatusMethodsAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal userState As Object)
            If (Me.onBeginGetAvailableJobStatusMethodsDelegate Is Nothing) Then
                Me.onBeginGetAvailableJobStatusMethodsDelegate = AddressOf Me.OnBeginGetAvailableJobStatusMethods
            End If
            If (Me.onEndGetAvailableJobStatusMethodsDelegate Is Nothing) Then
                Me.onEndGetAvailableJobStatusMethodsDelegate = AddressOf Me.OnEndGetAvailableJobStatusMethods
            End If
            If (Me.onGetAvailableJobStatusMethodsCompletedDelegate Is Nothing) Then
                Me.onGetAvailableJobStatusMethodsCompletedDelegate = AddressOf Me.OnGetAvailableJobStatusMethodsCompleted
            End If
            ' Single-element array holding the credential; InvokeAsync passes it to the Begin
            ' delegate unchanged.
            MyBase.InvokeAsync(Me.onBeginGetAvailableJobStatusMethodsDelegate, New Object() {Authentication}, Me.onEndGetAvailableJobStatusMethodsDelegate, Me.onGetAvailableJobStatusMethodsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous contract member for approving a job; sends the full request message on the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ApproveJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.ApproveJob
            Return MyBase.Channel.ApproveJob(request)
        End Function
        
        ''' <summary>
        ''' Sends the credential and job identifier and returns ApproveJob_Response; jobId goes out
        ''' as given, so an empty or Nothing value reaches the service untouched.
        ''' </summary>
        Public Function ApproveJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequestBody()
            inValue.Body.Authentication = Authentication
            ' This body's member is jobId, while CancelJob's body uses JobId; each request type
            ' keeps its own member name.
            inValue.Body.jobId = jobId
            ' Blocks until the service replies; a service fault surfaces as an exception thrown
            ' from this call.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).ApproveJob(inValue).Body.Response
        End Function
        
        ''' <summary>
        ''' Contract Begin member; forwards the request, callback and state to the channel proxy.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginApproveJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginApproveJob
            Return MyBase.Channel.BeginApproveJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Plain-argument Begin used by OnBeginApproveJob; builds the same body as the synchronous
        ''' ApproveJob.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginApproveJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.jobId = jobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginApproveJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed End implementation returning the whole ApproveJobResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndApproveJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndApproveJob
            Return MyBase.Channel.EndApproveJob(result)
        End Function
        
        ''' <summary>
        ''' Unwraps Body.Response from the ended call; any fault from the channel is thrown here on
        ''' the Begin/End path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndApproveJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJob_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndApproveJob(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the credential at 0 and the job identifier at 1, the order set in
        ''' ApproveJobAsync.
        ''' </summary>
        Private Function OnBeginApproveJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim jobId As String = CType(inValues(1),String)
            Return Me.BeginApproveJob(Authentication, jobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the response in a one-element array for InvokeAsync.
        ''' </summary>
        Private Function OnEndApproveJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.ApproveJob_Response = Me.EndApproveJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises ApproveJobCompleted with typed args when subscribed; with no handler the outcome,
        ''' failures included, is dropped.
        ''' </summary>
        Private Sub OnApproveJobCompleted(ByVal state As Object)
            If (Not (Me.ApproveJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent ApproveJobCompleted(Me, New ApproveJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ApproveJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String)
            Me.ApproveJobAsync(Authentication, jobId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts an approval without blocking; the typed outcome arrives through
        ''' ApproveJobCompleted.
        ''' </summary>
        Public Overloads Sub ApproveJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal jobId As String, ByVal userState As Object)
            If (Me.onBeginApproveJobDelegate Is Nothing) Then
                Me.onBeginApproveJobDelegate = AddressOf Me.OnBeginApproveJob
            End If
            If (Me.onEndApproveJobDelegate Is Nothing) Then
                Me.onEndApproveJobDelegate = AddressOf Me.OnEndApproveJob
            End If
            If (Me.onApproveJobCompletedDelegate Is Nothing) Then
                Me.onApproveJobCompletedDelegate = AddressOf Me.OnApproveJobCompleted
            End If
            ' The array order, credential then jobId, must match the indices OnBeginApproveJob
            ' reads.
            MyBase.InvokeAsync(Me.onBeginApproveJobDelegate, New Object() {Authentication, jobId}, Me.onEndApproveJobDelegate, Me.onApproveJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous contract member for cancelling a job; passes the request message to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CancelJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CancelJob
            Return MyBase.Channel.CancelJob(request)
        End Function
        
        ''' <summary>
        ''' Builds a CancelJobRequest from the credential and JobId and returns CancelJob_Response,
        ''' blocking until the service answers.
        ''' </summary>
        Public Function CancelJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJob_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CancelJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            ' Dispatches through the interface to the channel and returns the inner response, so
            ' callers never see the message wrapper.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CancelJob(inValue).Body.Response
        End Function
        
    End Class
    
End Namespace
