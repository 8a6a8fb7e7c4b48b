' Wraps six remote SOAP operations behind a WCF ClientBase: consolidated consignments,
' notifications, a single signature, signatures by group, and allowed fax and SMS countries. They
' share one pattern. Interface members pass a message-contract request straight to MyBase.Channel.
' Loose-argument overloads build that request, call the interface member by casting Me, and return
' only Body.Response, in blocking and Begin/End forms. The event-based XxxAsync methods give
' ClientBase.InvokeAsync three cached delegates, which run OnBeginXxx with a packed argument
' array, then OnEndXxx, then OnXxxCompleted to raise XxxCompleted, so the packing order in
' XxxAsync must match the indexes OnBeginXxx reads.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Blocking call that returns once the service replies. It wraps the credential in a new
        ''' request and body and returns only the inner Response, dropping the envelope. Faults from
        ''' the channel surface as exceptions thrown to the caller.
        ''' </summary>
        Public Function GetConsolidatedConsignments(ByVal Authentication As Credential) As GetConsolidatedConsignments_Response
            ' A fresh request and body are built per call, so no request state is shared between
            ' concurrent calls made through this method.
            Dim inValue As GetConsolidatedConsignmentsRequest = New GetConsolidatedConsignmentsRequest()
            inValue.Body = New GetConsolidatedConsignmentsRequestBody()
            inValue.Body.Authentication = Authentication
            ' The cast to the interface dispatches to the member that forwards to the channel, not
            ' back to this loose-argument overload. If the reply's Body is Nothing, the next line
            ' throws NullReferenceException.
            Dim retVal As GetConsolidatedConsignmentsResponse = CType(Me,BriefManagerSoap).GetConsolidatedConsignments(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Interface implementation for starting the call. It hands the message-contract request to
        ''' the channel unchanged. EditorBrowsable Advanced keeps it out of default IntelliSense
        ''' lists, so callers are steered to the loose-argument overloads.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetConsolidatedConsignments(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetConsolidatedConsignmentsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetConsolidatedConsignments
            Return MyBase.Channel.BeginGetConsolidatedConsignments(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Starts the same request the blocking overload sends and returns at once. Pass the
        ''' returned IAsyncResult to EndGetConsolidatedConsignments on this client. The callback
        ''' runs when the reply arrives, and asyncState is exposed as IAsyncResult.AsyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetConsolidatedConsignments(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As GetConsolidatedConsignmentsRequest = New GetConsolidatedConsignmentsRequest()
            inValue.Body = New GetConsolidatedConsignmentsRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,BriefManagerSoap).BeginGetConsolidatedConsignments(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a channel call started by the matching Begin. Under the IAsyncResult pattern
        ''' it waits if the call is still running and rethrows any fault the operation produced.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetConsolidatedConsignments(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetConsolidatedConsignmentsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetConsolidatedConsignments
            Return MyBase.Channel.EndGetConsolidatedConsignments(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the raw reply to its Response. When reached through
        ''' OnEndGetConsolidatedConsignments inside InvokeAsync, an exception thrown here is
        ''' reported as the completed event's Error rather than escaping to the code that called the
        ''' Async method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetConsolidatedConsignments(ByVal result As System.IAsyncResult) As GetConsolidatedConsignments_Response
            Dim retVal As GetConsolidatedConsignmentsResponse = CType(Me,BriefManagerSoap).EndGetConsolidatedConsignments(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Adapts InvokeAsync's untyped begin delegate to the typed Begin overload. Slot 0 holds
        ''' the credential packed by GetConsolidatedConsignmentsAsync. Option Strict On forces the
        ''' explicit CType, and a value of another type in that slot throws InvalidCastException.
        ''' </summary>
        Private Function OnBeginGetConsolidatedConsignments(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetConsolidatedConsignments(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the unwrapped response as the only element of the array. InvokeAsync passes this
        ''' array on as Results, so element 0 is the response.
        ''' </summary>
        Private Function OnEndGetConsolidatedConsignments(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetConsolidatedConsignments_Response = Me.EndGetConsolidatedConsignments(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for InvokeAsync. Testing the event's implicit backing field skips
        ''' building event arguments when nobody has subscribed. state is ClientBase's
        ''' InvokeAsyncCompletedEventArgs, and its Results, Error, Cancelled and UserState are
        ''' passed into the typed arguments.
        ''' </summary>
        Private Sub OnGetConsolidatedConsignmentsCompleted(ByVal state As Object)
            If (Not (Me.GetConsolidatedConsignmentsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetConsolidatedConsignmentsCompleted(Me, New GetConsolidatedConsignmentsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so completion events from overlapping calls made through
        ''' this overload cannot be told apart by UserState.
        ''' </summary>
        Public Overloads Sub GetConsolidatedConsignmentsAsync(ByVal Authentication As Credential)
            Me.GetConsolidatedConsignmentsAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start that returns immediately and reports through
        ''' GetConsolidatedConsignmentsCompleted. Each of the three delegates is created on first
        ''' use and kept in its field, so later calls reuse those instances instead of allocating
        ''' new ones.
        ''' </summary>
        Public Overloads Sub GetConsolidatedConsignmentsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetConsolidatedConsignmentsDelegate Is Nothing) Then
                Me.onBeginGetConsolidatedConsignmentsDelegate = AddressOf Me.OnBeginGetConsolidatedConsignments
            End If
            If (Me.onEndGetConsolidatedConsignmentsDelegate Is Nothing) Then
                Me.onEndGetConsolidatedConsignmentsDelegate = AddressOf Me.OnEndGetConsolidatedConsignments
            End If
            If (Me.onGetConsolidatedConsignmentsCompletedDelegate Is Nothing) Then
                Me.onGetConsolidatedConsignmentsCompletedDelegate = AddressOf Me.OnGetConsolidatedConsignmentsCompleted
            End If
            ' The one-element array {Authentication} is exactly what
            ' OnBeginGetConsolidatedConsignments reads at index 0. userState comes back as the
            ' event's UserState. InvokeAsync captures the synchronization context current at this
            ' call and raises completion on it, for example a UI thread.
            MyBase.InvokeAsync(Me.onBeginGetConsolidatedConsignmentsDelegate, New Object() {Authentication}, Me.onEndGetConsolidatedConsignmentsDelegate, Me.onGetConsolidatedConsignmentsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Interface member that keeps the public name GetNotifications. It coexists with the
        ''' loose-argument overload below because the parameter lists differ, so overload resolution
        ''' chooses by argument types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetNotifications(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetNotificationsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetNotificationsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetNotifications
            Return MyBase.Channel.GetNotifications(request)
        End Function
        
        ''' <summary>
        ''' StartDate and Open go into the body exactly as given. There is no range or default check
        ''' here, so whatever Date the caller passes, Date.MinValue included, is sent to the
        ''' service.
        ''' </summary>
        Public Function GetNotifications(ByVal Authentication As Credential, ByVal StartDate As Date, ByVal Open As Boolean) As GetNotifications_Response
            Dim inValue As GetNotificationsRequest = New GetNotificationsRequest()
            inValue.Body = New GetNotificationsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.StartDate = StartDate
            inValue.Body.Open = Open
            ' Same unwrapping as the other blocking calls. Only Body.Response is returned, and a
            ' reply without a Body fails on the next line.
            Dim retVal As GetNotificationsResponse = CType(Me,BriefManagerSoap).GetNotifications(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Interface implementation for starting GetNotifications. Like GetNotifications above, it
        ''' shares its public name with a loose-argument overload and is distinguished by its single
        ''' request parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetNotifications(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetNotificationsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetNotifications
            Return MyBase.Channel.BeginGetNotifications(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills the same three body fields as the blocking overload. callback and asyncState go to
        ''' the channel unchanged, so the caller's callback sees the caller's state.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetNotifications(ByVal Authentication As Credential, ByVal StartDate As Date, ByVal Open As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As GetNotificationsRequest = New GetNotificationsRequest()
            inValue.Body = New GetNotificationsRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.StartDate = StartDate
            inValue.Body.Open = Open
            Return CType(Me,BriefManagerSoap).BeginGetNotifications(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a channel call begun by BeginGetNotifications. The result must come from that Begin
        ''' on this client, otherwise the channel cannot match it to an operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetNotifications(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetNotificationsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetNotifications
            Return MyBase.Channel.EndGetNotifications(result)
        End Function
        
        ''' <summary>
        ''' Returns only the Response of the finished call. OnEndGetNotifications relies on this so
        ''' the completed event carries the unwrapped object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetNotifications(ByVal result As System.IAsyncResult) As GetNotifications_Response
            Dim retVal As GetNotificationsResponse = CType(Me,BriefManagerSoap).EndGetNotifications(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks by position the array built in GetNotificationsAsync. For
        ''' GetNotificationsAsync(cred, d, True) the array is {cred, d, True}: index 0 gives cred,
        ''' index 1 unboxes d and index 2 unboxes True. Reordering one side alone throws
        ''' InvalidCastException or sends the wrong field values.
        ''' </summary>
        Private Function OnBeginGetNotifications(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim StartDate As Date = CType(inValues(1),Date)
            Dim Open As Boolean = CType(inValues(2),Boolean)
            Return Me.BeginGetNotifications(Authentication, StartDate, Open, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the response in a one-element array, the shape the completed event later reads as
        ''' Results.
        ''' </summary>
        Private Function OnEndGetNotifications(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetNotifications_Response = Me.EndGetNotifications(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raised on the captured synchronization context. When no handler is attached, the
        ''' completed result is silently dropped.
        ''' </summary>
        Private Sub OnGetNotificationsCompleted(ByVal state As Object)
            If (Not (Me.GetNotificationsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetNotificationsCompleted(Me, New GetNotificationsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No-state overload. It forwards with userState Nothing, keeping the argument order the
        ''' four-parameter overload expects.
        ''' </summary>
        Public Overloads Sub GetNotificationsAsync(ByVal Authentication As Credential, ByVal StartDate As Date, ByVal Open As Boolean)
            Me.GetNotificationsAsync(Authentication, StartDate, Open, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three delegate fields are checked separately, so each is created once, on the first
        ''' call through this method.
        ''' </summary>
        Public Overloads Sub GetNotificationsAsync(ByVal Authentication As Credential, ByVal StartDate As Date, ByVal Open As Boolean, ByVal userState As Object)
            If (Me.onBeginGetNotificationsDelegate Is Nothing) Then
                Me.onBeginGetNotificationsDelegate = AddressOf Me.OnBeginGetNotifications
            End If
            If (Me.onEndGetNotificationsDelegate Is Nothing) Then
                Me.onEndGetNotificationsDelegate = AddressOf Me.OnEndGetNotifications
            End If
            If (Me.onGetNotificationsCompletedDelegate Is Nothing) Then
                Me.onGetNotificationsCompletedDelegate = AddressOf Me.OnGetNotificationsCompleted
            End If
            ' The array order Authentication, StartDate, Open must match the indexes 0, 1 and 2
            ' read in OnBeginGetNotifications. StartDate and Open are boxed into the Object array
            ' here.
            MyBase.InvokeAsync(Me.onBeginGetNotificationsDelegate, New Object() {Authentication, StartDate, Open}, Me.onEndGetNotificationsDelegate, Me.onGetNotificationsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Interface implementation that sends a GetSignature request to the channel unchanged. Its
        ''' prefixed name leaves the plain name GetSignature to the credential-only overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetSignature(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignatureRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignatureResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetSignature
            Return MyBase.Channel.GetSignature(request)
        End Function
        
        ''' <summary>
        ''' Blocking call whose only input is the credential. It returns the unwrapped Response, or
        ''' throws if the channel faults.
        ''' </summary>
        Public Function GetSignature(ByVal Authentication As Credential) As GetSignature_Response
            Dim inValue As GetSignatureRequest = New GetSignatureRequest()
            inValue.Body = New GetSignatureRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetSignatureResponse = CType(Me,BriefManagerSoap).GetSignature(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts GetSignature on the channel with the given request. The matching End is
        ''' HybridService_BriefManagerSoap_EndGetSignature, reached through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetSignature(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignatureRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetSignature
            Return MyBase.Channel.BeginGetSignature(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Begin overload built from a credential. The IAsyncResult it returns belongs to
        ''' EndGetSignature of this same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSignature(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As GetSignatureRequest = New GetSignatureRequest()
            inValue.Body = New GetSignatureRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,BriefManagerSoap).BeginGetSignature(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Channel-level End for GetSignature. It blocks until the reply arrives and rethrows any
        ''' fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetSignature(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignatureResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetSignature
            Return MyBase.Channel.EndGetSignature(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the finished GetSignature reply, and throws NullReferenceException if the reply
        ''' carries no Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetSignature(ByVal result As System.IAsyncResult) As GetSignature_Response
            Dim retVal As GetSignatureResponse = CType(Me,BriefManagerSoap).EndGetSignature(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the credential from slot 0 of the array packed by GetSignatureAsync.
        ''' </summary>
        Private Function OnBeginGetSignature(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetSignature(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the response so that Results(0) of the completion arguments holds it.
        ''' </summary>
        Private Function OnEndGetSignature(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetSignature_Response = Me.EndGetSignature(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds GetSignatureCompletedEventArgs from the ClientBase arguments only when a handler
        ''' is attached. Error is set instead of a result when the call failed.
        ''' </summary>
        Private Sub OnGetSignatureCompleted(ByVal state As Object)
            If (Not (Me.GetSignatureCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetSignatureCompleted(Me, New GetSignatureCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSignatureAsync(ByVal Authentication As Credential)
            Me.GetSignatureAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the begin, end and completion delegates for GetSignature, then starts the
        ''' call without waiting.
        ''' </summary>
        Public Overloads Sub GetSignatureAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetSignatureDelegate Is Nothing) Then
                Me.onBeginGetSignatureDelegate = AddressOf Me.OnBeginGetSignature
            End If
            If (Me.onEndGetSignatureDelegate Is Nothing) Then
                Me.onEndGetSignatureDelegate = AddressOf Me.OnEndGetSignature
            End If
            If (Me.onGetSignatureCompletedDelegate Is Nothing) Then
                Me.onGetSignatureCompletedDelegate = AddressOf Me.OnGetSignatureCompleted
            End If
            ' Packs only the credential, matching the single index read in OnBeginGetSignature.
            MyBase.InvokeAsync(Me.onBeginGetSignatureDelegate, New Object() {Authentication}, Me.onEndGetSignatureDelegate, Me.onGetSignatureCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Interface member that keeps the public name GetSignatures alongside the overload taking
        ''' a credential and a GroupId. The request parameter is what selects this one.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetSignatures(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignaturesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignaturesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetSignatures
            Return MyBase.Channel.GetSignatures(request)
        End Function
        
        ''' <summary>
        ''' GroupId is placed in the body as given. Nothing is not rejected here, so what it means
        ''' is up to the service.
        ''' </summary>
        Public Function GetSignatures(ByVal Authentication As Credential, ByVal GroupId As String) As GetSignatures_Response
            Dim inValue As GetSignaturesRequest = New GetSignaturesRequest()
            inValue.Body = New GetSignaturesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            Dim retVal As GetSignaturesResponse = CType(Me,BriefManagerSoap).GetSignatures(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Interface implementation for starting GetSignatures. It shares its name with the
        ''' loose-argument Begin overload and differs in its parameters.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSignatures(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignaturesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetSignatures
            Return MyBase.Channel.BeginGetSignatures(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the body from credential and GroupId, then starts the call through the interface
        ''' cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSignatures(ByVal Authentication As Credential, ByVal GroupId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As GetSignaturesRequest = New GetSignaturesRequest()
            inValue.Body = New GetSignaturesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.GroupId = GroupId
            Return CType(Me,BriefManagerSoap).BeginGetSignatures(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a GetSignatures channel call and returns the whole message before any unwrapping.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetSignatures(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignaturesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetSignatures
            Return MyBase.Channel.EndGetSignatures(result)
        End Function
        
        ''' <summary>
        ''' Returns the Response of a finished GetSignatures call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetSignatures(ByVal result As System.IAsyncResult) As GetSignatures_Response
            Dim retVal As GetSignaturesResponse = CType(Me,BriefManagerSoap).EndGetSignatures(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' For GetSignaturesAsync(cred, "g1") the array is {cred, "g1"}. Index 0 is cast to
        ''' Credential and index 1 to String, and a Nothing GroupId converts to a Nothing String
        ''' without error.
        ''' </summary>
        Private Function OnBeginGetSignatures(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim GroupId As String = CType(inValues(1),String)
            Return Me.BeginGetSignatures(Authentication, GroupId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Single-element result array, element 0 being the response.
        ''' </summary>
        Private Function OnEndGetSignatures(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetSignatures_Response = Me.EndGetSignatures(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetSignaturesCompleted only when subscribed. Cancelled and UserState come
        ''' straight from ClientBase.
        ''' </summary>
        Private Sub OnGetSignaturesCompleted(ByVal state As Object)
            If (Not (Me.GetSignaturesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetSignaturesCompleted(Me, New GetSignaturesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without state. It passes Nothing on, keeping credential and GroupId in order.
        ''' </summary>
        Public Overloads Sub GetSignaturesAsync(ByVal Authentication As Credential, ByVal GroupId As String)
            Me.GetSignaturesAsync(Authentication, GroupId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three GetSignatures delegates on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub GetSignaturesAsync(ByVal Authentication As Credential, ByVal GroupId As String, ByVal userState As Object)
            If (Me.onBeginGetSignaturesDelegate Is Nothing) Then
                Me.onBeginGetSignaturesDelegate = AddressOf Me.OnBeginGetSignatures
            End If
            If (Me.onEndGetSignaturesDelegate Is Nothing) Then
                Me.onEndGetSignaturesDelegate = AddressOf Me.OnEndGetSignatures
            End If
            If (Me.onGetSignaturesCompletedDelegate Is Nothing) Then
                Me.onGetSignaturesCompletedDelegate = AddressOf Me.OnGetSignaturesCompleted
            End If
            ' The array order {Authentication, GroupId} must stay in step with the indexes read in
            ' OnBeginGetSignatures.
            MyBase.InvokeAsync(Me.onBeginGetSignaturesDelegate, New Object() {Authentication, GroupId}, Me.onEndGetSignaturesDelegate, Me.onGetSignaturesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Interface implementation that forwards the allowed fax countries request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetAllowedFaxCountries(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedFaxCountriesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedFaxCountriesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAllowedFaxCountries
            Return MyBase.Channel.GetAllowedFaxCountries(request)
        End Function
        
        ''' <summary>
        ''' Blocking call that needs only the credential and returns the unwrapped fax-country
        ''' Response.
        ''' </summary>
        Public Function GetAllowedFaxCountries(ByVal Authentication As Credential) As GetAllowedFaxCountries_Response
            Dim inValue As GetAllowedFaxCountriesRequest = New GetAllowedFaxCountriesRequest()
            inValue.Body = New GetAllowedFaxCountriesRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetAllowedFaxCountriesResponse = CType(Me,BriefManagerSoap).GetAllowedFaxCountries(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Channel-level start for the fax-country query.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetAllowedFaxCountries(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedFaxCountriesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAllowedFaxCountries
            Return MyBase.Channel.BeginGetAllowedFaxCountries(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Begin overload from a credential. The result must be ended with
        ''' EndGetAllowedFaxCountries.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAllowedFaxCountries(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As GetAllowedFaxCountriesRequest = New GetAllowedFaxCountriesRequest()
            inValue.Body = New GetAllowedFaxCountriesRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,BriefManagerSoap).BeginGetAllowedFaxCountries(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Channel-level End for the fax-country query. It rethrows faults raised by the operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetAllowedFaxCountries(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedFaxCountriesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAllowedFaxCountries
            Return MyBase.Channel.EndGetAllowedFaxCountries(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the fax-country reply to its Response object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAllowedFaxCountries(ByVal result As System.IAsyncResult) As GetAllowedFaxCountries_Response
            Dim retVal As GetAllowedFaxCountriesResponse = CType(Me,BriefManagerSoap).EndGetAllowedFaxCountries(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Takes the credential from slot 0 of the array packed by GetAllowedFaxCountriesAsync.
        ''' </summary>
        Private Function OnBeginGetAllowedFaxCountries(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetAllowedFaxCountries(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the response at Results(0) for the completion path.
        ''' </summary>
        Private Function OnEndGetAllowedFaxCountries(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetAllowedFaxCountries_Response = Me.EndGetAllowedFaxCountries(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetAllowedFaxCountriesCompleted on the captured context when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetAllowedFaxCountriesCompleted(ByVal state As Object)
            If (Not (Me.GetAllowedFaxCountriesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAllowedFaxCountriesCompleted(Me, New GetAllowedFaxCountriesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the fax-country query with no user state.
        ''' </summary>
        Public Overloads Sub GetAllowedFaxCountriesAsync(ByVal Authentication As Credential)
            Me.GetAllowedFaxCountriesAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three fax-country delegates on the first call, then starts the request and
        ''' returns.
        ''' </summary>
        Public Overloads Sub GetAllowedFaxCountriesAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetAllowedFaxCountriesDelegate Is Nothing) Then
                Me.onBeginGetAllowedFaxCountriesDelegate = AddressOf Me.OnBeginGetAllowedFaxCountries
            End If
            If (Me.onEndGetAllowedFaxCountriesDelegate Is Nothing) Then
                Me.onEndGetAllowedFaxCountriesDelegate = AddressOf Me.OnEndGetAllowedFaxCountries
            End If
            If (Me.onGetAllowedFaxCountriesCompletedDelegate Is Nothing) Then
                Me.onGetAllowedFaxCountriesCompletedDelegate = AddressOf Me.OnGetAllowedFaxCountriesCompleted
            End If
            ' Packs just the credential, the only value OnBeginGetAllowedFaxCountries reads.
            MyBase.InvokeAsync(Me.onBeginGetAllowedFaxCountriesDelegate, New Object() {Authentication}, Me.onEndGetAllowedFaxCountriesDelegate, Me.onGetAllowedFaxCountriesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Interface implementation that sends the allowed SMS countries and codes request to the
        ''' channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetAllowedSmsCountriesAndCodes(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedSmsCountriesAndCodesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedSmsCountriesAndCodesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAllowedSmsCountriesAndCodes
            Return MyBase.Channel.GetAllowedSmsCountriesAndCodes(request)
        End Function
        
        ''' <summary>
        ''' Blocking SMS-country query from a credential. It returns only the unwrapped Response.
        ''' </summary>
        Public Function GetAllowedSmsCountriesAndCodes(ByVal Authentication As Credential) As GetAllowedSmsCountriesAndCodes_Response
            Dim inValue As GetAllowedSmsCountriesAndCodesRequest = New GetAllowedSmsCountriesAndCodesRequest()
            inValue.Body = New GetAllowedSmsCountriesAndCodesRequestBody()
            inValue.Body.Authentication = Authentication
            Dim retVal As GetAllowedSmsCountriesAndCodesResponse = CType(Me,BriefManagerSoap).GetAllowedSmsCountriesAndCodes(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Channel-level start for the SMS-country query.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetAllowedSmsCountriesAndCodes(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedSmsCountriesAndCodesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAllowedSmsCountriesAndCodes
            Return MyBase.Channel.BeginGetAllowedSmsCountriesAndCodes(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Begin overload built from a credential. Pair it with EndGetAllowedSmsCountriesAndCodes
        ''' on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAllowedSmsCountriesAndCodes(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As GetAllowedSmsCountriesAndCodesRequest = New GetAllowedSmsCountriesAndCodesRequest()
            inValue.Body = New GetAllowedSmsCountriesAndCodesRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,BriefManagerSoap).BeginGetAllowedSmsCountriesAndCodes(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Channel-level End for the SMS-country query. It waits for completion and rethrows
        ''' faults.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetAllowedSmsCountriesAndCodes(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAllowedSmsCountriesAndCodesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAllowedSmsCountriesAndCodes
            Return MyBase.Channel.EndGetAllowedSmsCountriesAndCodes(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the finished SMS-country reply to its Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAllowedSmsCountriesAndCodes(ByVal result As System.IAsyncResult) As GetAllowedSmsCountriesAndCodes_Response
            Dim retVal As GetAllowedSmsCountriesAndCodesResponse = CType(Me,BriefManagerSoap).EndGetAllowedSmsCountriesAndCodes(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the credential from slot 0 of the packed argument array.
        ''' </summary>
        Private Function OnBeginGetAllowedSmsCountriesAndCodes(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetAllowedSmsCountriesAndCodes(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the response in a one-element array, read later as Results(0).
        ''' </summary>
        Private Function OnEndGetAllowedSmsCountriesAndCodes(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetAllowedSmsCountriesAndCodes_Response = Me.EndGetAllowedSmsCountriesAndCodes(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetAllowedSmsCountriesAndCodesCompleted with the ClientBase results only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnGetAllowedSmsCountriesAndCodesCompleted(ByVal state As Object)
            If (Not (Me.GetAllowedSmsCountriesAndCodesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAllowedSmsCountriesAndCodesCompleted(Me, New GetAllowedSmsCountriesAndCodesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Event-based start with no user state. It forwards with Nothing as userState to the
        ''' overload that takes one.
        ''' </summary>
        Public Overloads Sub GetAllowedSmsCountriesAndCodesAsync(ByVal Authentication As Credential)
            Me.GetAllowedSmsCountriesAndCodesAsync(Authentication, Nothing)
        End Sub
        
    End Class
    
End Namespace
