' Wraps the BriefManagerSoap contract so callers can use six service operations: creating
' advertising jobs, creating batch jobs, reading job status, finding a job id from a client
' transaction id, previewing a document's first page and previewing its recipient. Operations
' offer, in varying combinations, blocking calls, Begin/End pairs and event-based Async calls.
' Flattened overloads copy loose arguments into a new request message's Body and call the
' interface member through a cast on Me. The interface member forwards to the WCF channel from
' ClientBase, and the result is unwrapped from Body.Response. The Async path gives
' ClientBase.InvokeAsync three cached delegates: an OnBegin adapter that reads an Object array by
' position, an OnEnd adapter that wraps the result in a one-element array, and a completion
' handler that raises the matching event. Each XAsync method must pack its arguments in the same
' index order that the matching OnBegin adapter reads them.
Option Strict On
Option Explicit On


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Begin overload that implements the interface and takes a prebuilt request message. It
        ''' passes the caller's AsyncCallback and state to the channel unchanged, so the returned
        ''' IAsyncResult must later go to an End method of this same operation. EditorBrowsable
        ''' Advanced hides it from default IntelliSense lists, but it can still be called.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCreateAdvertisingJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateAdvertisingJob
            ' This member and the other Implements members are the only places in this class that
            ' use MyBase.Channel. The flattened overloads reach the channel through them.
            Return MyBase.Channel.BeginCreateAdvertisingJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin overload. It builds a CreateAdvertisingJobRequest from four loose
        ''' arguments and starts the call. Nothing is checked here, so Nothing values go into the
        ''' Body unchanged and any rejection appears only when the End side runs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCreateAdvertisingJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequest()
            ' The Body must be created before its fields are set. Without this line, the next
            ' assignment throws NullReferenceException.
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            ' Only the array reference is stored, so the Body and the caller share one Byte array
            ' rather than separate copies.
            inValue.Body.Recipients = Recipients
            ' Casting Me to the interface sends the call to the Implements member above. That
            ' keeps every channel access in one member per operation, so a change in how the
            ' channel is used needs only one edit.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateAdvertisingJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This has the interface prefix because the public EndCreateAdvertisingJob below takes the
        ''' same single IAsyncResult parameter. VB cannot overload on return type alone, so the
        ''' interface member needs a different name and is reached through the interface or by this
        ''' name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndCreateAdvertisingJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateAdvertisingJob
            ' Under the Begin/End pattern, the channel's End call waits if the call has not
            ' finished. It rethrows any fault or communication error raised during the call.
            Return MyBase.Channel.EndCreateAdvertisingJob(result)
        End Function
        
        ''' <summary>
        ''' Caller-facing End. It completes the call through the interface and returns only
        ''' Body.Response, dropping the envelope. If the response has no Body, this line throws
        ''' NullReferenceException.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCreateAdvertisingJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJob_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateAdvertisingJob(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Begin adapter for ClientBase.InvokeAsync, which passes all operation arguments as one
        ''' Object array. It casts each slot by position and must read the same indices that
        ''' CreateAdvertisingJobAsync writes.
        ''' </summary>
        Private Function OnBeginCreateAdvertisingJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' Slot 3 must hold a Byte array or Nothing. CType to Byte() on any other object throws
            ' InvalidCastException.
            Dim Recipients() As Byte = CType(inValues(3),Byte())
            ' Reusing the flattened Begin overload means the Async path builds the request in the
            ' same way as direct Begin callers.
            Return Me.BeginCreateAdvertisingJob(Authentication, Options, File, Recipients, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter for InvokeAsync. It completes the call when the channel signals completion
        ''' and hands back the unwrapped response.
        ''' </summary>
        Private Function OnEndCreateAdvertisingJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateAdvertisingJob_Response = Me.EndCreateAdvertisingJob(result)
            ' The response is boxed into a one-element Object array, which ClientBase passes on as
            ' e.Results. The event args therefore receive an array, not the response object
            ' itself.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the AsyncOperation it created when the call
        ''' started. With a synchronization context, such as a UI thread, the handler runs on that
        ''' context.
        ''' </summary>
        Private Sub OnCreateAdvertisingJobCompleted(ByVal state As Object)
            ' CreateAdvertisingJobCompletedEvent is the hidden delegate field behind the
            ' CreateAdvertisingJobCompleted event. Testing it skips the cast and the event-args
            ' allocation when nobody has subscribed.
            If (Not (Me.CreateAdvertisingJobCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies an InvokeAsyncCompletedEventArgs as the state. A direct
                ' call with any other object would throw InvalidCastException here.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. Error carries
                ' any exception from the call, so subscribers should check it before using the
                ' results.
                RaiseEvent CreateAdvertisingJobCompleted(Me, New CreateAdvertisingJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub CreateAdvertisingJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte)
            ' Shorthand that passes Nothing as userState. Two calls started this way cannot be
            ' told apart by UserState in the completed event.
            Me.CreateAdvertisingJobAsync(Authentication, Options, File, Recipients, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub CreateAdvertisingJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte, ByVal userState As Object)
            ' The three delegates are created on first use and kept in fields, so later Async
            ' calls on the same client reuse them instead of allocating new ones.
            If (Me.onBeginCreateAdvertisingJobDelegate Is Nothing) Then
                Me.onBeginCreateAdvertisingJobDelegate = AddressOf Me.OnBeginCreateAdvertisingJob
            End If
            If (Me.onEndCreateAdvertisingJobDelegate Is Nothing) Then
                Me.onEndCreateAdvertisingJobDelegate = AddressOf Me.OnEndCreateAdvertisingJob
            End If
            ' The completion delegate is the one InvokeAsync posts when the call ends. Without it,
            ' CreateAdvertisingJobCompleted would never be raised.
            If (Me.onCreateAdvertisingJobCompletedDelegate Is Nothing) Then
                Me.onCreateAdvertisingJobCompletedDelegate = AddressOf Me.OnCreateAdvertisingJobCompleted
            End If
            ' The array order is the contract with OnBeginCreateAdvertisingJob: Authentication at
            ' 0, Options at 1, File at 2 and Recipients at 3. InvokeAsync returns without waiting,
            ' and the result arrives only through the CreateAdvertisingJobCompleted event.
            MyBase.InvokeAsync(Me.onBeginCreateAdvertisingJobDelegate, New Object() {Authentication, Options, File, Recipients}, Me.onEndCreateAdvertisingJobDelegate, Me.onCreateAdvertisingJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking interface member. It sends a prebuilt CreateBatchJobRequest over the channel
        ''' and returns the whole response envelope, and faults propagate to the caller as
        ''' exceptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CreateBatchJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CreateBatchJob
            ' The calling thread is blocked until the service replies or the channel times out.
            Return MyBase.Channel.CreateBatchJob(request)
        End Function
        
        '''<remarks/>
        Public Function CreateBatchJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJob_Response
            ' Caller-facing blocking form. It wraps Authentication, Options and the Files array in
            ' a request Body, sends it through the interface member and returns only the inner
            ' response.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            ' The Files array is stored by reference without checks. An empty array and Nothing
            ' both pass through here unchanged.
            inValue.Body.Files = Files
            ' The cast on Me sends the call to the Implements CreateBatchJob above rather than
            ' back into this overload, because the request-typed signature selects that member.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CreateBatchJob(inValue)
            ' If the service returns an envelope whose Body is Nothing, this throws
            ' NullReferenceException instead of returning Nothing.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts the batch-job call without blocking. The returned IAsyncResult can be waited on
        ''' or passed to either End form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCreateBatchJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCreateBatchJob
            Return MyBase.Channel.BeginCreateBatchJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for batch jobs. It builds the body exactly as the blocking
        ''' CreateBatchJob does, so any change to one body layout must be mirrored in the other.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginCreateBatchJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.Files = Files
            ' Callback and asyncState travel with the request to the channel, and the callback
            ' fires once the call completes.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCreateBatchJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed for the same reason as the advertising-job End: it shares its parameter list
        ''' with the public EndCreateBatchJob.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndCreateBatchJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCreateBatchJob
            Return MyBase.Channel.EndCreateBatchJob(result)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by a BeginCreateBatchJob overload of this
        ''' client. It returns the unwrapped CreateBatchJob_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndCreateBatchJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJob_Response
            ' The envelope is unwrapped in one expression, so a missing Body throws
            ' NullReferenceException here.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCreateBatchJob(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the three slots that CreateBatchJobAsync writes and starts the call.
        ''' </summary>
        Private Function OnBeginCreateBatchJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            ' Slot 2 must be a File array or Nothing, because CType to File() on any other object
            ' throws InvalidCastException.
            Dim Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File())
            ' The adapter returns the IAsyncResult so InvokeAsync can tell whether the call
            ' completed synchronously and track it until the End side runs.
            Return Me.BeginCreateBatchJob(Authentication, Options, Files, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Runs when the batch call completes. An exception from EndCreateBatchJob is left to
        ''' InvokeAsync, which reports it through the event's Error rather than to the original
        ''' caller.
        ''' </summary>
        Private Function OnEndCreateBatchJob(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CreateBatchJob_Response = Me.EndCreateBatchJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises CreateBatchJobCompleted, with e.Results holding the single-element array from
        ''' OnEndCreateBatchJob.
        ''' </summary>
        Private Sub OnCreateBatchJobCompleted(ByVal state As Object)
            If (Not (Me.CreateBatchJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateBatchJobCompleted(Me, New CreateBatchJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub CreateBatchJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' Starts the batch call with no user state.
            Me.CreateBatchJobAsync(Authentication, Options, Files, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub CreateBatchJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal Files() As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal userState As Object)
            ' Each operation has its own three delegate fields, so caching here does not touch the
            ' delegates used by the other operations.
            If (Me.onBeginCreateBatchJobDelegate Is Nothing) Then
                Me.onBeginCreateBatchJobDelegate = AddressOf Me.OnBeginCreateBatchJob
            End If
            If (Me.onEndCreateBatchJobDelegate Is Nothing) Then
                Me.onEndCreateBatchJobDelegate = AddressOf Me.OnEndCreateBatchJob
            End If
            If (Me.onCreateBatchJobCompletedDelegate Is Nothing) Then
                Me.onCreateBatchJobCompletedDelegate = AddressOf Me.OnCreateBatchJobCompleted
            End If
            ' Authentication, Options and Files are packed at indices 0 to 2, matching
            ' OnBeginCreateBatchJob. Adding a parameter means adding it here and reading its new
            ' index there.
            MyBase.InvokeAsync(Me.onBeginCreateBatchJobDelegate, New Object() {Authentication, Options, Files}, Me.onEndCreateBatchJobDelegate, Me.onCreateBatchJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking status query over the channel, taking a prebuilt GetJobStatusRequest and
        ''' returning the full envelope.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetJobStatus(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetJobStatus
            Return MyBase.Channel.GetJobStatus(request)
        End Function
        
        '''<remarks/>
        Public Function GetJobStatus(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobstatus_Response
            ' Wraps the credential and the JobId string in a status request. JobId is passed as
            ' given, so an empty or Nothing string is not rejected here.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequestBody()
            inValue.Body.Authentication = Authentication
            ' Value and reference assignments only; no call is made until the cast on Me below.
            inValue.Body.JobId = JobId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetJobStatus(inValue)
            ' The return type GetJobstatus_Response and the envelope GetJobStatusResponse differ
            ' only in letter case and the underscore. Because VB type names ignore case, the
            ' underscore is what keeps the two apart.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin form of the status query on a prebuilt request. Callback and asyncState go to the
        ''' channel untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetJobStatus(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetJobStatus
            Return MyBase.Channel.BeginGetJobStatus(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin for status. It builds the same two-field body as the blocking
        ''' GetJobStatus and starts the call through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetJobStatus(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetJobStatus(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End for status, which returns the envelope. EndGetJobStatus below unwraps it
        ''' for callers.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetJobStatus(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobStatusResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetJobStatus
            Return MyBase.Channel.EndGetJobStatus(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the status envelope. If the call has not finished yet, the underlying End waits
        ''' for it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetJobStatus(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobstatus_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetJobStatus(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Two slots are read: the Credential at 0 and JobId at 1.
        ''' </summary>
        Private Function OnBeginGetJobStatus(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            ' CType from Object to String uses VB conversion rules rather than a plain cast, so a
            ' boxed number in slot 1 is converted to its text instead of throwing. For example, a
            ' boxed Integer 42 becomes "42".
            Dim JobId As String = CType(inValues(1),String)
            Return Me.BeginGetJobStatus(Authentication, JobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the unwrapped status response as the only element of the results array.
        ''' </summary>
        Private Function OnEndGetJobStatus(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobstatus_Response = Me.EndGetJobStatus(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetJobStatusCompleted only when a handler is attached; otherwise the completion
        ''' state is discarded.
        ''' </summary>
        Private Sub OnGetJobStatusCompleted(ByVal state As Object)
            If (Not (Me.GetJobStatusCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJobStatusCompleted(Me, New GetJobStatusCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub GetJobStatusAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String)
            ' Convenience overload with Nothing as user state.
            Me.GetJobStatusAsync(Authentication, JobId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub GetJobStatusAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal JobId As String, ByVal userState As Object)
            ' Delegates are created lazily on the first status query and reused by every later one
            ' on this client.
            If (Me.onBeginGetJobStatusDelegate Is Nothing) Then
                Me.onBeginGetJobStatusDelegate = AddressOf Me.OnBeginGetJobStatus
            End If
            If (Me.onEndGetJobStatusDelegate Is Nothing) Then
                Me.onEndGetJobStatusDelegate = AddressOf Me.OnEndGetJobStatus
            End If
            If (Me.onGetJobStatusCompletedDelegate Is Nothing) Then
                Me.onGetJobStatusCompletedDelegate = AddressOf Me.OnGetJobStatusCompleted
            End If
            ' Only two values are packed. OnBeginGetJobStatus reads exactly indices 0 and 1, so a
            ' missing element would throw IndexOutOfRangeException there.
            MyBase.InvokeAsync(Me.onBeginGetJobStatusDelegate, New Object() {Authentication, JobId}, Me.onEndGetJobStatusDelegate, Me.onGetJobStatusCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking interface member for the transaction-id lookup. The prebuilt request goes
        ''' straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetJobIdFromClientTransactionId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetJobIdFromClientTransactionId
            Return MyBase.Channel.GetJobIdFromClientTransactionId(request)
        End Function
        
        '''<remarks/>
        Public Function GetJobIdFromClientTransactionId(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ClientTransactionId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionId_Response
            ' Sends the ClientTransactionId string with the credential and returns Body.Response.
            ' The string is not checked or trimmed here.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ClientTransactionId = ClientTransactionId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetJobIdFromClientTransactionId(inValue)
            ' Only the unwrapped GetJobIdFromClientTransactionId_Response reaches the caller, not
            ' the envelope.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin form on a prebuilt request for the transaction-id lookup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetJobIdFromClientTransactionId(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetJobIdFromClientTransactionId
            Return MyBase.Channel.BeginGetJobIdFromClientTransactionId(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin. Its body layout must stay identical to the blocking
        ''' GetJobIdFromClientTransactionId above.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginGetJobIdFromClientTransactionId(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ClientTransactionId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ClientTransactionId = ClientTransactionId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetJobIdFromClientTransactionId(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Carries the interface prefix because the caller-facing End below has the same parameter
        ''' list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndGetJobIdFromClientTransactionId(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetJobIdFromClientTransactionId
            Return MyBase.Channel.EndGetJobIdFromClientTransactionId(result)
        End Function
        
        ''' <summary>
        ''' Caller-facing End. It completes the lookup and unwraps Body.Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndGetJobIdFromClientTransactionId(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionId_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetJobIdFromClientTransactionId(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the credential from slot 0 and the transaction id from slot 1, in the order
        ''' GetJobIdFromClientTransactionIdAsync packs them.
        ''' </summary>
        Private Function OnBeginGetJobIdFromClientTransactionId(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            ' Like the status adapter, this uses VB String conversion, so non-string primitives in
            ' slot 1 are turned into text.
            Dim ClientTransactionId As String = CType(inValues(1),String)
            Return Me.BeginGetJobIdFromClientTransactionId(Authentication, ClientTransactionId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the lookup result in the one-element array that InvokeAsync expects from an End
        ''' delegate.
        ''' </summary>
        Private Function OnEndGetJobIdFromClientTransactionId(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetJobIdFromClientTransactionId_Response = Me.EndGetJobIdFromClientTransactionId(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetJobIdFromClientTransactionIdCompleted with the forwarded results, error,
        ''' cancellation flag and user state.
        ''' </summary>
        Private Sub OnGetJobIdFromClientTransactionIdCompleted(ByVal state As Object)
            If (Not (Me.GetJobIdFromClientTransactionIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetJobIdFromClientTransactionIdCompleted(Me, New GetJobIdFromClientTransactionIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub GetJobIdFromClientTransactionIdAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ClientTransactionId As String)
            ' Starts the lookup with Nothing as user state.
            Me.GetJobIdFromClientTransactionIdAsync(Authentication, ClientTransactionId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub GetJobIdFromClientTransactionIdAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal ClientTransactionId As String, ByVal userState As Object)
            ' Lazy, per-instance delegate caching, as for the other operations.
            If (Me.onBeginGetJobIdFromClientTransactionIdDelegate Is Nothing) Then
                Me.onBeginGetJobIdFromClientTransactionIdDelegate = AddressOf Me.OnBeginGetJobIdFromClientTransactionId
            End If
            If (Me.onEndGetJobIdFromClientTransactionIdDelegate Is Nothing) Then
                Me.onEndGetJobIdFromClientTransactionIdDelegate = AddressOf Me.OnEndGetJobIdFromClientTransactionId
            End If
            If (Me.onGetJobIdFromClientTransactionIdCompletedDelegate Is Nothing) Then
                Me.onGetJobIdFromClientTransactionIdCompletedDelegate = AddressOf Me.OnGetJobIdFromClientTransactionIdCompleted
            End If
            ' InvokeAsync creates its async operation from userState before starting the call, so
            ' the UserState seen in GetJobIdFromClientTransactionIdCompleted is this argument.
            MyBase.InvokeAsync(Me.onBeginGetJobIdFromClientTransactionIdDelegate, New Object() {Authentication, ClientTransactionId}, Me.onEndGetJobIdFromClientTransactionIdDelegate, Me.onGetJobIdFromClientTransactionIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking interface member for the first-page preview, forwarding the prebuilt request to
        ''' the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PreviewDocumentFirstPage(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.PreviewDocumentFirstPage
            Return MyBase.Channel.PreviewDocumentFirstPage(request)
        End Function
        
        '''<remarks/>
        Public Function PreviewDocumentFirstPage(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal grayOut As Boolean, ByVal highlight As Boolean, ByVal width As Integer, ByVal prepay As Boolean) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPage_Response
            ' Seven inputs go into the body: the credential, the PDF File, Enveloping and width as
            ' Integers, and grayOut, highlight and prepay as Booleans. None is range-checked, so a
            ' zero or negative width is sent as given.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            ' Integers and Booleans are copied into the body, so later changes to the caller's
            ' variables do not affect this request.
            inValue.Body.Enveloping = Enveloping
            inValue.Body.grayOut = grayOut
            inValue.Body.highlight = highlight
            inValue.Body.width = width
            inValue.Body.prepay = prepay
            ' The cast on Me sends the call to the request-typed PreviewDocumentFirstPage above,
            ' because its single request parameter selects that overload.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).PreviewDocumentFirstPage(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin form on a prebuilt preview request. The callback fires once the channel finishes
        ''' the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginPreviewDocumentFirstPage(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginPreviewDocumentFirstPage
            Return MyBase.Channel.BeginPreviewDocumentFirstPage(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin with the same seven inputs as the blocking form. Both must set the same
        ''' body fields, or the two paths would send different requests.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginPreviewDocumentFirstPage(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal grayOut As Boolean, ByVal highlight As Boolean, ByVal width As Integer, ByVal prepay As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Enveloping = Enveloping
            inValue.Body.grayOut = grayOut
            inValue.Body.highlight = highlight
            inValue.Body.width = width
            inValue.Body.prepay = prepay
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginPreviewDocumentFirstPage(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed because the public EndPreviewDocumentFirstPage shares its single IAsyncResult
        ''' parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndPreviewDocumentFirstPage(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPageResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndPreviewDocumentFirstPage
            Return MyBase.Channel.EndPreviewDocumentFirstPage(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the preview envelope and returns PreviewDocumentFirstPage_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndPreviewDocumentFirstPage(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPage_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndPreviewDocumentFirstPage(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Reads seven slots in the exact order PreviewDocumentFirstPageAsync packs them.
        ''' </summary>
        Private Function OnBeginPreviewDocumentFirstPage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' CType from a boxed Object to Integer or Boolean converts the value rather than only
            ' unboxing it, so a slot mix-up may not throw. If width 800 and grayOut True were
            ' swapped, width would read True as -1 and grayOut would read 800 as True.
            Dim Enveloping As Integer = CType(inValues(2),Integer)
            Dim grayOut As Boolean = CType(inValues(3),Boolean)
            Dim highlight As Boolean = CType(inValues(4),Boolean)
            Dim width As Integer = CType(inValues(5),Integer)
            Dim prepay As Boolean = CType(inValues(6),Boolean)
            ' The unpacked values go through the flattened Begin, so the Async path and direct
            ' Begin callers build the request the same way.
            Return Me.BeginPreviewDocumentFirstPage(Authentication, PdfFile, Enveloping, grayOut, highlight, width, prepay, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the unwrapped preview response into the results array.
        ''' </summary>
        Private Function OnEndPreviewDocumentFirstPage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentFirstPage_Response = Me.EndPreviewDocumentFirstPage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises PreviewDocumentFirstPageCompleted when a handler is attached, passing on the
        ''' ClientBase completion state.
        ''' </summary>
        Private Sub OnPreviewDocumentFirstPageCompleted(ByVal state As Object)
            If (Not (Me.PreviewDocumentFirstPageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent PreviewDocumentFirstPageCompleted(Me, New PreviewDocumentFirstPageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub PreviewDocumentFirstPageAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal grayOut As Boolean, ByVal highlight As Boolean, ByVal width As Integer, ByVal prepay As Boolean)
            ' Shorthand with Nothing as user state, forwarding all seven preview inputs.
            Me.PreviewDocumentFirstPageAsync(Authentication, PdfFile, Enveloping, grayOut, highlight, width, prepay, Nothing)
        End Sub
        
        '''<remarks/>
        Public Sub PreviewDocumentFirstPageAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal grayOut As Boolean, ByVal highlight As Boolean, ByVal width As Integer, ByVal prepay As Boolean, ByVal userState As Object)
            ' The preview delegates are created on first use and reused by later calls on this
            ' client.
            If (Me.onBeginPreviewDocumentFirstPageDelegate Is Nothing) Then
                Me.onBeginPreviewDocumentFirstPageDelegate = AddressOf Me.OnBeginPreviewDocumentFirstPage
            End If
            If (Me.onEndPreviewDocumentFirstPageDelegate Is Nothing) Then
                Me.onEndPreviewDocumentFirstPageDelegate = AddressOf Me.OnEndPreviewDocumentFirstPage
            End If
            If (Me.onPreviewDocumentFirstPageCompletedDelegate Is Nothing) Then
                Me.onPreviewDocumentFirstPageCompletedDelegate = AddressOf Me.OnPreviewDocumentFirstPageCompleted
            End If
            ' Enveloping and width are boxed as Integer and the three flags as Boolean. Indices 0
            ' to 6 here must line up with OnBeginPreviewDocumentFirstPage.
            MyBase.InvokeAsync(Me.onBeginPreviewDocumentFirstPageDelegate, New Object() {Authentication, PdfFile, Enveloping, grayOut, highlight, width, prepay}, Me.onEndPreviewDocumentFirstPageDelegate, Me.onPreviewDocumentFirstPageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking interface member for the recipient preview. The prebuilt request goes straight
        ''' to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function PreviewDocumentRecipient(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.PreviewDocumentRecipient
            Return MyBase.Channel.PreviewDocumentRecipient(request)
        End Function
        
        '''<remarks/>
        Public Function PreviewDocumentRecipient(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipient_Response
            ' Builds a body with only the credential, the PDF File and Enveloping. None of the
            ' other first-page preview fields is set here.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Enveloping = Enveloping
            ' The call is routed through the interface to the request-typed overload above.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).PreviewDocumentRecipient(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin form on a prebuilt recipient-preview request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginPreviewDocumentRecipient(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginPreviewDocumentRecipient
            Return MyBase.Channel.BeginPreviewDocumentRecipient(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flattened Begin with the same three body fields as the blocking
        ''' PreviewDocumentRecipient.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function BeginPreviewDocumentRecipient(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Enveloping = Enveloping
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginPreviewDocumentRecipient(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed for the same return-type reason as the other interface End members.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function HybridService_BriefManagerSoap_EndPreviewDocumentRecipient(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipientResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndPreviewDocumentRecipient
            Return MyBase.Channel.EndPreviewDocumentRecipient(result)
        End Function
        
        ''' <summary>
        ''' Caller-facing End that unwraps PreviewDocumentRecipient_Response from the envelope.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EndPreviewDocumentRecipient(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipient_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndPreviewDocumentRecipient(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Three slots are read: Credential at 0, File at 1 and Enveloping at 2.
        ''' </summary>
        Private Function OnBeginPreviewDocumentRecipient(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' CType to Integer on the boxed slot converts rather than only unboxing, so a boxed
            ' Boolean True here would read as -1.
            Dim Enveloping As Integer = CType(inValues(2),Integer)
            Return Me.BeginPreviewDocumentRecipient(Authentication, PdfFile, Enveloping, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the recipient-preview result as the single element InvokeAsync expects.
        ''' </summary>
        Private Function OnEndPreviewDocumentRecipient(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.PreviewDocumentRecipient_Response = Me.EndPreviewDocumentRecipient(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler that turns the ClientBase completion state into
        ''' PreviewDocumentRecipientCompletedEventArgs.
        ''' </summary>
        Private Sub OnPreviewDocumentRecipientCompleted(ByVal state As Object)
            If (Not (Me.PreviewDocumentRecipientCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on as received. The handler
                ' does not inspect Error, so subscribers must do so.
                RaiseEvent PreviewDocumentRecipientCompleted(Me, New PreviewDocumentRecipientCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
