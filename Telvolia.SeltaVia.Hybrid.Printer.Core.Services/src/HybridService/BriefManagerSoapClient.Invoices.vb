' Wraps three invoice lookups (by invoice number, by job id, and by date range) in a WCF
' ClientBase proxy for the BriefManagerSoap contract. Each lookup comes in three layers. The
' interface-implementing members pass a ready request message straight to the channel. Overloads
' taking loose arguments build that message, call through the interface and unwrap Body.Response.
' The event-based Async methods hand lazily cached begin, end and completed delegates to
' ClientBase.InvokeAsync, which packs the arguments into an object array, unpacks them by
' position, begins and ends the call, wraps the result in a one-element array and raises a
' Completed event.
Option Strict On
Option Explicit On


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Cached begin delegate for the event-based invoice-number lookup. It stays Nothing until
        ''' the first GetInvoiceByInvoiceNumberAsync call, which points it at
        ''' OnBeginGetInvoiceByInvoiceNumber; later calls on this instance reuse the same delegate.
        ''' </summary>
        Private onBeginGetInvoiceByInvoiceNumberDelegate As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginOperationDelegate
        
        ''' <summary>
        ''' Cached end delegate for the invoice-number lookup, set on first use to
        ''' OnEndGetInvoiceByInvoiceNumber and reused afterwards.
        ''' </summary>
        Private onEndGetInvoiceByInvoiceNumberDelegate As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndOperationDelegate
        
        ''' <summary>
        ''' Cached begin delegate for the job-id lookup, created on the first GetInvoiceByJobIdAsync
        ''' call.
        ''' </summary>
        Private onBeginGetInvoiceByJobIdDelegate As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginOperationDelegate
        
        ''' <summary>
        ''' Cached end delegate for the job-id lookup, created alongside the begin delegate.
        ''' </summary>
        Private onEndGetInvoiceByJobIdDelegate As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndOperationDelegate
        
        ''' <summary>
        ''' Cached begin delegate for the date-range lookup, created on the first GetInvoicesAsync
        ''' call.
        ''' </summary>
        Private onBeginGetInvoicesDelegate As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginOperationDelegate
        
        ''' <summary>
        ''' Cached end delegate for the date-range lookup, created alongside the begin delegate.
        ''' </summary>
        Private onEndGetInvoicesDelegate As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndOperationDelegate
        
        ''' <summary>
        ''' Synchronous lookup by invoice number. It builds a fresh request and body for every call,
        ''' so no message object is shared between calls. It then sends the request and returns only
        ''' the inner Body.Response, dropping the message wrapper.
        ''' </summary>
        Public Function GetInvoiceByInvoiceNumber(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal InvoiceNumber As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoice_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.InvoiceNumber = InvoiceNumber
            ' The cast to the interface makes the call dispatch to whichever member implements the
            ' contract's message-based operation, not to this loose-argument overload of the same
            ' name.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetInvoiceByInvoiceNumber(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract implementation of the asynchronous begin step. It forwards the message
        ''' unchanged to the channel; the returned IAsyncResult must later go to the matching end
        ''' member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInvoiceByInvoiceNumber(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetInvoiceByInvoiceNumber
            ' The callback and asyncState go to the channel untouched, so the caller gets them
            ' back on completion.
            Return MyBase.Channel.BeginGetInvoiceByInvoiceNumber(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Loose-argument begin overload. It builds the same message as the synchronous form and
        ''' starts the call through the interface. Pass its IAsyncResult to
        ''' EndGetInvoiceByInvoiceNumber to get the unwrapped response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInvoiceByInvoiceNumber(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal InvoiceNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.InvoiceNumber = InvoiceNumber
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetInvoiceByInvoiceNumber(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Implements the contract's end step under a prefixed name, which VB allows through the
        ''' Implements clause. That frees the plain name EndGetInvoiceByInvoiceNumber for the public
        ''' overload that returns the unwrapped response type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetInvoiceByInvoiceNumber(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetInvoiceByInvoiceNumber
            Return MyBase.Channel.EndGetInvoiceByInvoiceNumber(result)
        End Function
        
        ''' <summary>
        ''' Unwrapping end step. It calls the contract's end operation through the interface cast,
        ''' which reaches the prefixed method above, then returns Body.Response. The result argument
        ''' must come from one of the BeginGetInvoiceByInvoiceNumber calls on this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetInvoiceByInvoiceNumber(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoice_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetInvoiceByInvoiceNumber(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin operation run by ClientBase.InvokeAsync. inValues is the array built in
        ''' GetInvoiceByInvoiceNumberAsync: index 0 holds the credential and index 1 holds the
        ''' invoice number. The two sides must keep the same order. With Option Strict on, a
        ''' mismatched element type throws InvalidCastException here.
        ''' </summary>
        Private Function OnBeginGetInvoiceByInvoiceNumber(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim InvoiceNumber As String = CType(inValues(1),String)
            Return Me.BeginGetInvoiceByInvoiceNumber(Authentication, InvoiceNumber, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End operation run by InvokeAsync. It wraps the typed response in a one-element array.
        ''' ClientBase later hands that array back as Results in the completed-state object that
        ''' OnGetInvoiceByInvoiceNumberCompleted receives.
        ''' </summary>
        Private Function OnEndGetInvoiceByInvoiceNumber(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoice_Response = Me.EndGetInvoiceByInvoiceNumber(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback that InvokeAsync posts after the end step. It checks the event's
        ''' hidden backing field, so when no handler is attached nothing is built or raised. An
        ''' exception from the call reaches handlers through Error rather than being thrown to the
        ''' caller.
        ''' </summary>
        Private Sub OnGetInvoiceByInvoiceNumberCompleted(ByVal state As Object)
            If (Not (Me.GetInvoiceByInvoiceNumberCompletedEvent) Is Nothing) Then
                ' state is always the InvokeAsyncCompletedEventArgs that ClientBase produced for
                ' this operation, so the cast matches what InvokeAsync supplies.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' event args, which is where handlers read the response.
                RaiseEvent GetInvoiceByInvoiceNumberCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no user state; it passes Nothing, so handlers see Nothing as
        ''' UserState.
        ''' </summary>
        Public Overloads Sub GetInvoiceByInvoiceNumberAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal InvoiceNumber As String)
            Me.GetInvoiceByInvoiceNumberAsync(Authentication, InvoiceNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based lookup by invoice number. It returns at once; the result arrives through
        ''' GetInvoiceByInvoiceNumberCompleted. userState travels to the handler unchanged. For
        ''' example, two calls made with states "first" and "second" raise two events whose
        ''' UserState tells them apart.
        ''' </summary>
        Public Overloads Sub GetInvoiceByInvoiceNumberAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal InvoiceNumber As String, ByVal userState As Object)
            ' Each delegate is created only when its field is still Nothing, so repeated calls
            ' reuse one delegate instance per step.
            If (Me.onBeginGetInvoiceByInvoiceNumberDelegate Is Nothing) Then
                Me.onBeginGetInvoiceByInvoiceNumberDelegate = AddressOf Me.OnBeginGetInvoiceByInvoiceNumber
            End If
            If (Me.onEndGetInvoiceByInvoiceNumberDelegate Is Nothing) Then
                Me.onEndGetInvoiceByInvoiceNumberDelegate = AddressOf Me.OnEndGetInvoiceByInvoiceNumber
            End If
            If (Me.onGetInvoiceByInvoiceNumberCompletedDelegate Is Nothing) Then
                Me.onGetInvoiceByInvoiceNumberCompletedDelegate = AddressOf Me.OnGetInvoiceByInvoiceNumberCompleted
            End If
            ' The argument array order, credential then invoice number, is the contract that
            ' OnBeginGetInvoiceByInvoiceNumber reads at indexes 0 and 1.
            MyBase.InvokeAsync(Me.onBeginGetInvoiceByInvoiceNumberDelegate, New Object() {Authentication, InvoiceNumber}, Me.onEndGetInvoiceByInvoiceNumberDelegate, Me.onGetInvoiceByInvoiceNumberCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of the synchronous job-id lookup. It passes the prepared message
        ''' straight to the channel and returns the full response wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInvoiceByJobId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetInvoiceByJobId
            Return MyBase.Channel.GetInvoiceByJobId(request)
        End Function
        
        ''' <summary>
        ''' Synchronous lookup by job id. It builds a new request and body, sets the credential and
        ''' JobId, then returns the inner Body.Response. The response type is the same
        ''' GetInvoice_Response that the invoice-number lookup returns.
        ''' </summary>
        Public Function GetInvoiceByJobId(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoice_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            ' The interface cast routes the call to the message-based contract member above rather
            ' than to this overload.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetInvoiceByJobId(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract begin step for the job-id lookup. It forwards the message, callback and state
        ''' unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInvoiceByJobId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetInvoiceByJobId
            Return MyBase.Channel.BeginGetInvoiceByJobId(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Loose-argument begin overload for the job-id lookup. Pair its IAsyncResult with
        ''' EndGetInvoiceByJobId.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInvoiceByJobId(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetInvoiceByJobId(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Contract end step for the job-id lookup, given a prefixed name so the plain
        ''' EndGetInvoiceByJobId can return the unwrapped type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetInvoiceByJobId(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetInvoiceByJobId
            Return MyBase.Channel.EndGetInvoiceByJobId(result)
        End Function
        
        ''' <summary>
        ''' Ends a job-id lookup through the interface, which reaches the prefixed method above, and
        ''' returns Body.Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetInvoiceByJobId(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoice_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetInvoiceByJobId(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' InvokeAsync begin step for the job-id lookup. It reads the credential at index 0 and the
        ''' job id at index 1 of the array built in GetInvoiceByJobIdAsync.
        ''' </summary>
        Private Function OnBeginGetInvoiceByJobId(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim JobId As String = CType(inValues(1),String)
            Return Me.BeginGetInvoiceByJobId(Authentication, JobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the job-id response in a one-element array so ClientBase can return it as Results
        ''' to the completion callback.
        ''' </summary>
        Private Function OnEndGetInvoiceByJobId(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoice_Response = Me.EndGetInvoiceByJobId(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetInvoiceByJobIdCompleted only when a handler is attached, passing the response,
        ''' any error, the cancel flag and the user state through.
        ''' </summary>
        Private Sub OnGetInvoiceByJobIdCompleted(ByVal state As Object)
            If (Not (Me.GetInvoiceByJobIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetInvoiceByJobIdCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByJobIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the job-id lookup with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInvoiceByJobIdAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String)
            Me.GetInvoiceByJobIdAsync(Authentication, JobId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based job-id lookup. It lazily creates and caches the three delegates, then hands
        ''' them to InvokeAsync; the result arrives through GetInvoiceByJobIdCompleted.
        ''' </summary>
        Public Overloads Sub GetInvoiceByJobIdAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String, ByVal userState As Object)
            If (Me.onBeginGetInvoiceByJobIdDelegate Is Nothing) Then
                Me.onBeginGetInvoiceByJobIdDelegate = AddressOf Me.OnBeginGetInvoiceByJobId
            End If
            If (Me.onEndGetInvoiceByJobIdDelegate Is Nothing) Then
                Me.onEndGetInvoiceByJobIdDelegate = AddressOf Me.OnEndGetInvoiceByJobId
            End If
            If (Me.onGetInvoiceByJobIdCompletedDelegate Is Nothing) Then
                Me.onGetInvoiceByJobIdCompletedDelegate = AddressOf Me.OnGetInvoiceByJobIdCompleted
            End If
            ' Argument order, credential then job id, must match the indexes read in
            ' OnBeginGetInvoiceByJobId.
            MyBase.InvokeAsync(Me.onBeginGetInvoiceByJobIdDelegate, New Object() {Authentication, JobId}, Me.onEndGetInvoiceByJobIdDelegate, Me.onGetInvoiceByJobIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of the synchronous date-range lookup. It passes the message to
        ''' the channel and returns the full wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInvoices(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetInvoices
            Return MyBase.Channel.GetInvoices(request)
        End Function
        
        ''' <summary>
        ''' Synchronous lookup of invoices between two dates. It returns GetInvoices_Response, a
        ''' different type from the single-invoice lookups.
        ''' </summary>
        Public Function GetInvoices(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal startDate As Date, ByVal endDate As Date) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoices_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequestBody()
            inValue.Body.Authentication = Authentication
            ' Both dates are copied as given. This code neither compares them nor adjusts their
            ' time of day.
            inValue.Body.startDate = startDate
            inValue.Body.endDate = endDate
            ' The interface cast sends the message through the contract member that GetInvoices at
            ' the top of this section implements.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetInvoices(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract begin step for the date-range lookup. It forwards the message, callback and
        ''' state unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInvoices(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetInvoices
            Return MyBase.Channel.BeginGetInvoices(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Loose-argument begin overload for the date-range lookup. Pair its IAsyncResult with
        ''' EndGetInvoices.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetInvoices(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.startDate = startDate
            inValue.Body.endDate = endDate
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetInvoices(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Contract end step for the date-range lookup, named with a prefix so the plain
        ''' EndGetInvoices can return the unwrapped type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetInvoices(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetInvoices
            Return MyBase.Channel.EndGetInvoices(result)
        End Function
        
        ''' <summary>
        ''' Ends a date-range lookup through the interface and returns Body.Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetInvoices(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoices_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetInvoices(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' InvokeAsync begin step for the date-range lookup. The dates are stored boxed in the
        ''' array built by GetInvoicesAsync and are unboxed here by position: index 1 is the start
        ''' and index 2 is the end. Swapping either side would silently swap the range.
        ''' </summary>
        Private Function OnBeginGetInvoices(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim startDate As Date = CType(inValues(1),Date)
            Dim endDate As Date = CType(inValues(2),Date)
            Return Me.BeginGetInvoices(Authentication, startDate, endDate, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the date-range response in a one-element array so ClientBase can return it as
        ''' Results to the completion callback.
        ''' </summary>
        Private Function OnEndGetInvoices(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoices_Response = Me.EndGetInvoices(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetInvoicesCompleted only when a handler is attached, carrying the results,
        ''' error, cancel flag and user state from ClientBase.
        ''' </summary>
        Private Sub OnGetInvoicesCompleted(ByVal state As Object)
            If (Not (Me.GetInvoicesCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetInvoicesCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoicesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the date-range lookup with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetInvoicesAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetInvoicesAsync(Authentication, startDate, endDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based date-range lookup. It caches the three delegates on first use and returns
        ''' immediately; the outcome, including any error, arrives through GetInvoicesCompleted.
        ''' </summary>
        Public Overloads Sub GetInvoicesAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.onBeginGetInvoicesDelegate Is Nothing) Then
                Me.onBeginGetInvoicesDelegate = AddressOf Me.OnBeginGetInvoices
            End If
            If (Me.onEndGetInvoicesDelegate Is Nothing) Then
                Me.onEndGetInvoicesDelegate = AddressOf Me.OnEndGetInvoices
            End If
            If (Me.onGetInvoicesCompletedDelegate Is Nothing) Then
                Me.onGetInvoicesCompletedDelegate = AddressOf Me.OnGetInvoicesCompleted
            End If
            ' The array holds three entries: credential at index 0, start date at index 1 and end
            ' date at index 2. Date is a value type, so both dates are boxed here and unboxed in
            ' OnBeginGetInvoices.
            MyBase.InvokeAsync(Me.onBeginGetInvoicesDelegate, New Object() {Authentication, startDate, endDate}, Me.onEndGetInvoicesDelegate, Me.onGetInvoicesCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
