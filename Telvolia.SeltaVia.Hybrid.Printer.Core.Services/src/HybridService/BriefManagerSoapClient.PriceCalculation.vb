Option Strict On
Option Explicit On


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Overload without a user state. It forwards to the four-argument form, so the delegate
        ''' setup and the InvokeAsync call are written only once for the preview lookup.
        ''' </summary>
        Public Sub PreviewDocumentRecipientAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer)
            ' With Nothing as user state, the completion event sees Nothing in UserState. Callers
            ' that start several lookups at once cannot then tell the replies apart by UserState.
            Me.PreviewDocumentRecipientAsync(Authentication, PdfFile, Enveloping, CObj(Nothing))
        End Sub
        
        ''' <summary>
        ''' Starts the lookup in the background and returns at once. The result comes back only
        ''' through the completion event. The three delegates are created on the first call and
        ''' reused by every later call on this client instance.
        ''' </summary>
        Public Sub PreviewDocumentRecipientAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal userState As Object)
            ' The begin delegate is the first step InvokeAsync runs. It receives the object array
            ' built below and must return the IAsyncResult of the channel call it starts.
            If (Me.onBeginPreviewDocumentRecipientDelegate Is Nothing) Then
                Me.onBeginPreviewDocumentRecipientDelegate = AddressOf Me.OnBeginPreviewDocumentRecipient
            End If
            ' The end delegate runs after the channel call finishes. The array it returns becomes
            ' Results in the completion args, so its shape must match what the event args class
            ' reads.
            If (Me.onEndPreviewDocumentRecipientDelegate Is Nothing) Then
                Me.onEndPreviewDocumentRecipientDelegate = AddressOf Me.OnEndPreviewDocumentRecipient
            End If
            ' The completion delegate receives the InvokeAsyncCompletedEventArgs as its state
            ' object. InvokeAsync posts it through the synchronization context captured when the
            ' call started, so in a UI app it runs on the thread that called this method.
            If (Me.onPreviewDocumentRecipientCompletedDelegate Is Nothing) Then
                Me.onPreviewDocumentRecipientCompletedDelegate = AddressOf Me.OnPreviewDocumentRecipientCompleted
            End If
            ' The argument array is positional: the begin handler expects Authentication at index
            ' 0, PdfFile at 1 and Enveloping at 2. Keep this order in step with that handler.
            MyBase.InvokeAsync(Me.onBeginPreviewDocumentRecipientDelegate, New Object() {Authentication, PdfFile, Enveloping}, Me.onEndPreviewDocumentRecipientDelegate, Me.onPreviewDocumentRecipientCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of the operation, hidden from normal code completion. It passes
        ''' the wrapped request to the channel unchanged. The flat overloads below route through
        ''' this member by casting to the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetDocumentRecipient(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetDocumentRecipient
            ' No wrapping happens here. Callers who build the request message themselves must set
            ' its Body, which the flat overload below does for them.
            Return MyBase.Channel.GetDocumentRecipient(request)
        End Function
        
        ''' <summary>
        ''' Blocks until the service replies. It wraps the three arguments in a new request with a
        ''' new body, then returns only the Response part of the reply.
        ''' </summary>
        Public Function GetDocumentRecipient(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipient_Response
            ' A new request and body are created on every call, so no value from an earlier call
            ' can leak into this one, even when the same client instance is reused.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequestBody()
            ' The three values are copied into the body field by field. The body field names must
            ' stay in step with the parameters, because the two overloads of each call style build
            ' the request the same way.
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Enveloping = Enveloping
            ' The cast to the interface sends the call through the explicit implementation above,
            ' so both call styles reach the channel the same way.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetDocumentRecipient(inValue)
            ' If the reply carries no body, reading Body.Response throws NullReferenceException
            ' here.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the message-contract form. The callback and asyncState go to the
        ''' channel unchanged, so the callback later fires with this same state when the reply or a
        ''' fault arrives.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetDocumentRecipient(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetDocumentRecipient
            Return MyBase.Channel.BeginGetDocumentRecipient(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the request before the call starts. The IAsyncResult returned here must be passed
        ''' to EndGetDocumentRecipient to collect the reply or any error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetDocumentRecipient(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same request shape as the blocking overload. A body field added or
            ' renamed must change in both places, or the blocking and background paths send
            ' different requests.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PdfFile = PdfFile
            inValue.Body.Enveloping = Enveloping
            ' The interface cast lands in the message-form Begin member above, which is the one
            ' that calls Channel.BeginGetDocumentRecipient. The callback and asyncState pass
            ' through untouched.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetDocumentRecipient(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Carries the interface prefix because a public EndGetDocumentRecipient with the same
        ''' IAsyncResult parameter already exists, and Visual Basic cannot overload on return type
        ''' alone. This member returns the whole reply message, while the public one returns only
        ''' Body.Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetDocumentRecipient(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetDocumentRecipient
            ' Returns the whole reply message. A fault or transport error for the call is thrown
            ' from this call on the channel.
            Return MyBase.Channel.EndGetDocumentRecipient(result)
        End Function
        
        ''' <summary>
        ''' Unwraps Body.Response from the full reply. An exception raised by the call surfaces
        ''' here, not in the begin method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetDocumentRecipient(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipient_Response
            ' Calling through the interface reaches the prefixed member above, because that member
            ' is the one bound to EndGetDocumentRecipient on the contract.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetDocumentRecipient(result)
            ' A reply without a body makes this line throw. In the InvokeAsync path, the end
            ' delegate calls this method, so that exception ends the background call instead of a
            ' result.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the positional array built in GetDocumentRecipientAsync: Authentication at 0,
        ''' PdfFile at 1, Enveloping at 2.
        ''' </summary>
        Private Function OnBeginGetDocumentRecipient(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A Nothing at index 0 or 1 passes the cast and is sent as Nothing. An object of
            ' another reference type throws InvalidCastException here, before any request is
            ' built.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' CType on an Object slot unboxes the Integer packed by the Async method. For example,
            ' Enveloping 3 packed as a boxed 3 reads back as 3, and a slot holding Nothing would
            ' read back as 0 rather than fail.
            Dim Enveloping As Integer = CType(inValues(2),Integer)
            ' callback and asyncState come from InvokeAsync and must be passed through unchanged,
            ' because InvokeAsync relies on them to run the end and completion steps for this
            ' call.
            Return Me.BeginGetDocumentRecipient(Authentication, PdfFile, Enveloping, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single result in a one-element array because InvokeAsync hands this array to
        ''' the completion handler as e.Results. The event args are built from that array.
        ''' </summary>
        Private Function OnEndGetDocumentRecipient(ByVal result As System.IAsyncResult) As Object()
            ' EndGetDocumentRecipient already unwraps Body.Response, so Results(0) holds the
            ' GetDocumentRecipient_Response and not the whole reply message.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipient_Response = Me.EndGetDocumentRecipient(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs when a background GetDocumentRecipient call ends. A failure or cancellation arrives
        ''' in e.Error and e.Cancelled rather than as a thrown exception, so handlers must check
        ''' those before reading the result. If nobody has subscribed, the outcome is dropped
        ''' without any signal.
        ''' </summary>
        Private Sub OnGetDocumentRecipientCompleted(ByVal state As Object)
            ' GetDocumentRecipientCompletedEvent is the backing field that Visual Basic creates
            ' for the event. It is Nothing while no handler is attached.
            If (Not (Me.GetDocumentRecipientCompletedEvent) Is Nothing) Then
                ' The state object is the one InvokeAsync hands to the completion delegate. The
                ' cast matches only on that path, so this sub must not be called with any other
                ' state.
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' The values are copied one to one into the operation-specific args. Results is
                ' still the one-element array from OnEndGetDocumentRecipient, and UserState is
                ' whatever was passed to GetDocumentRecipientAsync.
                RaiseEvent GetDocumentRecipientCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetDocumentRecipientCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand without user state. It reaches the same InvokeAsync path as the four-argument
        ''' form, with UserState Nothing in the completion args.
        ''' </summary>
        Public Sub GetDocumentRecipientAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer)
            Me.GetDocumentRecipientAsync(Authentication, PdfFile, Enveloping, CObj(Nothing))
        End Sub
        
        ''' <summary>
        ''' Same lazy, per-instance delegate setup as the preview call. Only the operation differs.
        ''' </summary>
        Public Sub GetDocumentRecipientAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PdfFile As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Enveloping As Integer, ByVal userState As Object)
            ' Points at OnBeginGetDocumentRecipient, which reads the array built below by
            ' position.
            If (Me.onBeginGetDocumentRecipientDelegate Is Nothing) Then
                Me.onBeginGetDocumentRecipientDelegate = AddressOf Me.OnBeginGetDocumentRecipient
            End If
            ' OnEndGetDocumentRecipient turns the reply into the one-element Results array.
            If (Me.onEndGetDocumentRecipientDelegate Is Nothing) Then
                Me.onEndGetDocumentRecipientDelegate = AddressOf Me.OnEndGetDocumentRecipient
            End If
            ' OnGetDocumentRecipientCompleted raises GetDocumentRecipientCompleted, but only when
            ' a handler is attached.
            If (Me.onGetDocumentRecipientCompletedDelegate Is Nothing) Then
                Me.onGetDocumentRecipientCompletedDelegate = AddressOf Me.OnGetDocumentRecipientCompleted
            End If
            ' Array order must match OnBeginGetDocumentRecipient: Authentication, PdfFile,
            ' Enveloping.
            MyBase.InvokeAsync(Me.onBeginGetDocumentRecipientDelegate, New Object() {Authentication, PdfFile, Enveloping}, Me.onEndGetDocumentRecipientDelegate, Me.onGetDocumentRecipientCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of the advertising-job call, hidden from normal code completion
        ''' like the other message forms. It passes the request to the channel unchanged and returns
        ''' the full reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CalculateAdvertisingJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CalculateAdvertisingJob
            Return MyBase.Channel.CalculateAdvertisingJob(request)
        End Function
        
        ''' <summary>
        ''' Blocking call. The Recipients byte array is placed in the request as given. Nothing here
        ''' checks it for Nothing or empty input, so any such case is left to the service.
        ''' </summary>
        Public Function CalculateAdvertisingJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJob_Response
            ' Builds a new request on each call. The three flat values are placed in the body so
            ' the message form can send them as one unit.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.File = File
            inValue.Body.Recipients = Recipients
            ' The cast sends the call through the message-form member above, which is the member
            ' that calls Channel.CalculateAdvertisingJob.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CalculateAdvertisingJob(inValue)
            ' Only Body.Response reaches the caller, and the rest of the reply message is dropped.
            ' A reply without a body throws NullReferenceException here.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Asynchronous start for callers that build the request message themselves. callback and
        ''' asyncState go to the channel as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculateAdvertisingJob(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCalculateAdvertisingJob
            Return MyBase.Channel.BeginCalculateAdvertisingJob(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same body as the blocking overload. The returned IAsyncResult must go to
        ''' EndCalculateAdvertisingJob, which returns the response or throws the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculateAdvertisingJob(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.File = File
            inValue.Body.Recipients = Recipients
            ' Routes through the message-form Begin above, so the flat and message forms start the
            ' channel call in the same way.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCalculateAdvertisingJob(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed for the same reason as the other End members: the public
        ''' EndCalculateAdvertisingJob already takes an IAsyncResult and differs only in return
        ''' type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCalculateAdvertisingJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCalculateAdvertisingJob
            ' Returns the full reply. A service fault or transport error for this call is thrown
            ' from here.
            Return MyBase.Channel.EndCalculateAdvertisingJob(result)
        End Function
        
        ''' <summary>
        ''' Collects the reply started by either BeginCalculateAdvertisingJob overload and unwraps
        ''' Body.Response. Errors from the call are thrown here and not from Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCalculateAdvertisingJob(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJob_Response
            ' The interface call resolves to the prefixed End member above, which is bound to the
            ' contract's EndCalculateAdvertisingJob.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCalculateAdvertisingJob(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Positional unpack matching the array in CalculateAdvertisingJobAsync: Authentication,
        ''' File, Recipients at 0 to 2.
        ''' </summary>
        Private Function OnBeginCalculateAdvertisingJob(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Each slot is cast back to the type the Async method packed. A wrong reference type
            ' at a slot throws InvalidCastException before the channel call starts.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' A Nothing at index 2 stays Nothing after the cast, so the request then carries no
            ' recipients array. The array itself is the same reference the caller packed.
            Dim Recipients() As Byte = CType(inValues(2),Byte())
            ' Delegates to the flat Begin overload so the request is built in one place, with
            ' callback and asyncState from InvokeAsync passed through.
            Return Me.BeginCalculateAdvertisingJob(Authentication, File, Recipients, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the unwrapped CalculateAdvertisingJob_Response as Results(0), the element the
        ''' completion args are built from.
        ''' </summary>
        Private Function OnEndCalculateAdvertisingJob(ByVal result As System.IAsyncResult) As Object()
            ' A reply without a body or a service fault throws here, and that ends the background
            ' call instead of producing a result.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJob_Response = Me.EndCalculateAdvertisingJob(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion runs with errors and cancellation carried in the event args. Without a
        ''' subscriber the result is discarded.
        ''' </summary>
        Private Sub OnCalculateAdvertisingJobCompleted(ByVal state As Object)
            ' The check on the event's backing field means the cast and the new args object are
            ' made only when at least one handler is attached.
            If (Not (Me.CalculateAdvertisingJobCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' UserState is the object passed to CalculateAdvertisingJobAsync, which lets a
                ' handler match replies when several calls run at once.
                RaiseEvent CalculateAdvertisingJobCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand without user state. Completion handlers will see UserState Nothing for calls
        ''' started this way.
        ''' </summary>
        Public Sub CalculateAdvertisingJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte)
            Me.CalculateAdvertisingJobAsync(Authentication, File, Recipients, CObj(Nothing))
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate setup as the other Async methods. Each operation has its own
        ''' three fields, so handlers for this call never mix with those for the price or recipient
        ''' calls.
        ''' </summary>
        Public Sub CalculateAdvertisingJobAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal Recipients() As Byte, ByVal userState As Object)
            If (Me.onBeginCalculateAdvertisingJobDelegate Is Nothing) Then
                Me.onBeginCalculateAdvertisingJobDelegate = AddressOf Me.OnBeginCalculateAdvertisingJob
            End If
            If (Me.onEndCalculateAdvertisingJobDelegate Is Nothing) Then
                Me.onEndCalculateAdvertisingJobDelegate = AddressOf Me.OnEndCalculateAdvertisingJob
            End If
            If (Me.onCalculateAdvertisingJobCompletedDelegate Is Nothing) Then
                Me.onCalculateAdvertisingJobCompletedDelegate = AddressOf Me.OnCalculateAdvertisingJobCompleted
            End If
            ' Order must match OnBeginCalculateAdvertisingJob. Moving Recipients away from index 2
            ' makes its Byte() cast fail.
            MyBase.InvokeAsync(Me.onBeginCalculateAdvertisingJobDelegate, New Object() {Authentication, File, Recipients}, Me.onEndCalculateAdvertisingJobDelegate, Me.onCalculateAdvertisingJobCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of the input-based advertising-job call. It is hidden from code
        ''' completion and hands the request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CalculateAdvertisingJobInput(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CalculateAdvertisingJobInput
            Return MyBase.Channel.CalculateAdvertisingJobInput(request)
        End Function
        
        ''' <summary>
        ''' Blocking price request built from plain values instead of a file. Pages, the two
        ''' recipient counts and NotePaperWeight are passed through without range checks, so zero or
        ''' negative values reach the service as they are.
        ''' </summary>
        Public Function CalculateAdvertisingJobInput(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal RecipientsNational As Integer, ByVal RecipientsInternational As Integer, ByVal HeavyPaper As Boolean, ByVal NotePaperWeight As Integer, ByVal OwnPaper As Boolean) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInput_Response
            ' A new request and body are created per call. The ten fields are set in parameter
            ' order, the same order the Async array uses, which makes a mismatch between the paths
            ' easier to spot.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequestBody()
            inValue.Body.Authentication = Authentication
            ' Pages and the two recipient counts are plain Integers copied as given. A caller
            ' passing 0 sends 0.
            inValue.Body.Pages = Pages
            inValue.Body.Color = Color
            inValue.Body.Duplex = Duplex
            inValue.Body.Enveloping = Enveloping
            inValue.Body.RecipientsNational = RecipientsNational
            inValue.Body.RecipientsInternational = RecipientsInternational
            inValue.Body.HeavyPaper = HeavyPaper
            inValue.Body.NotePaperWeight = NotePaperWeight
            inValue.Body.OwnPaper = OwnPaper
            ' The interface cast reaches the message-form member above, which is the member that
            ' calls Channel.CalculateAdvertisingJobInput.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CalculateAdvertisingJobInput(inValue)
            ' Only Body.Response is returned. A reply without a body throws NullReferenceException
            ' here.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Asynchronous start for callers that build the request message themselves. The callback
        ''' and state are passed to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculateAdvertisingJobInput(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCalculateAdvertisingJobInput
            Return MyBase.Channel.BeginCalculateAdvertisingJobInput(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here is the only handle for collecting the reply through
        ''' EndCalculateAdvertisingJobInput.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculateAdvertisingJobInput(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal RecipientsNational As Integer, ByVal RecipientsInternational As Integer, ByVal HeavyPaper As Boolean, ByVal NotePaperWeight As Integer, ByVal OwnPaper As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Fills the same ten-field body as the blocking overload. A field added to one must be
            ' added here too, or the blocking and background paths price different jobs.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Pages = Pages
            inValue.Body.Color = Color
            inValue.Body.Duplex = Duplex
            inValue.Body.Enveloping = Enveloping
            inValue.Body.RecipientsNational = RecipientsNational
            inValue.Body.RecipientsInternational = RecipientsInternational
            inValue.Body.HeavyPaper = HeavyPaper
            inValue.Body.NotePaperWeight = NotePaperWeight
            inValue.Body.OwnPaper = OwnPaper
            ' Starts through the message-form Begin above. callback and asyncState reach the
            ' channel unchanged.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCalculateAdvertisingJobInput(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCalculateAdvertisingJobInput(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCalculateAdvertisingJobInput
            ' Returns the whole reply message. A fault for the call is thrown from this channel
            ' call.
            Return MyBase.Channel.EndCalculateAdvertisingJobInput(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCalculateAdvertisingJobInput(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInput_Response
            ' The interface call resolves to the prefixed End member, because that member
            ' implements the contract's EndCalculateAdvertisingJobInput.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCalculateAdvertisingJobInput(result)
            ' Unwraps Body.Response. In the InvokeAsync path, this is the value that ends up in
            ' Results(0).
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the ten positional values that CalculateAdvertisingJobInputAsync packs. Color and
        ''' Duplex at 2 and 3, RecipientsNational and RecipientsInternational at 5 and 6, and
        ''' HeavyPaper and OwnPaper at 7 and 9 share types, so a swapped index goes unnoticed and
        ''' the service prices a different job.
        ''' </summary>
        Private Function OnBeginCalculateAdvertisingJobInput(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 0 must hold a Credential or Nothing. Any other object throws
            ' InvalidCastException before the request is built.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            ' Value slots unbox with CType. A slot holding Nothing yields 0 or False instead of
            ' failing, so a missing value would be sent as a zero or a cleared flag.
            Dim Pages As Integer = CType(inValues(1),Integer)
            Dim Color As Boolean = CType(inValues(2),Boolean)
            Dim Duplex As Boolean = CType(inValues(3),Boolean)
            Dim Enveloping As Integer = CType(inValues(4),Integer)
            ' For example, if the Async array held RecipientsNational 120 at index 6 and
            ' RecipientsInternational 5 at index 5, these two lines would read 5 national and 120
            ' international, and the call would still succeed.
            Dim RecipientsNational As Integer = CType(inValues(5),Integer)
            Dim RecipientsInternational As Integer = CType(inValues(6),Integer)
            Dim HeavyPaper As Boolean = CType(inValues(7),Boolean)
            ' NotePaperWeight sits at index 8, between HeavyPaper and OwnPaper, so the two paper
            ' flags are not next to each other in the array.
            Dim NotePaperWeight As Integer = CType(inValues(8),Integer)
            Dim OwnPaper As Boolean = CType(inValues(9),Boolean)
            ' Hands the ten unpacked values to the flat Begin overload in parameter order,
            ' together with callback and asyncState from InvokeAsync.
            Return Me.BeginCalculateAdvertisingJobInput(Authentication, Pages, Color, Duplex, Enveloping, RecipientsNational, RecipientsInternational, HeavyPaper, NotePaperWeight, OwnPaper, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the unwrapped CalculateAdvertisingJobInput_Response as the single element of
        ''' Results.
        ''' </summary>
        Private Function OnEndCalculateAdvertisingJobInput(ByVal result As System.IAsyncResult) As Object()
            ' Errors from the call or a missing reply body surface here, which ends the background
            ' call with an error.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInput_Response = Me.EndCalculateAdvertisingJobInput(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raised when the background request finishes. Check e.Error and e.Cancelled before using
        ''' the result.
        ''' </summary>
        Private Sub OnCalculateAdvertisingJobInputCompleted(ByVal state As Object)
            ' Reads the event's backing field, which is Nothing while no handler is attached.
            ' Without a handler, the reply is discarded.
            If (Not (Me.CalculateAdvertisingJobInputCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Builds the operation-specific args from the generic ones. Results keeps the
                ' one-element array made by OnEndCalculateAdvertisingJobInput.
                RaiseEvent CalculateAdvertisingJobInputCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculateAdvertisingJobInputCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand without user state. It forwards all ten values in the same order to the full
        ''' overload.
        ''' </summary>
        Public Sub CalculateAdvertisingJobInputAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal RecipientsNational As Integer, ByVal RecipientsInternational As Integer, ByVal HeavyPaper As Boolean, ByVal NotePaperWeight As Integer, ByVal OwnPaper As Boolean)
            Me.CalculateAdvertisingJobInputAsync(Authentication, Pages, Color, Duplex, Enveloping, RecipientsNational, RecipientsInternational, HeavyPaper, NotePaperWeight, OwnPaper, CObj(Nothing))
        End Sub
        
        ''' <summary>
        ''' The three delegate fields for this operation are set on the first call and then reused.
        ''' The array below is the only link between these parameters and
        ''' OnBeginCalculateAdvertisingJobInput.
        ''' </summary>
        Public Sub CalculateAdvertisingJobInputAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal RecipientsNational As Integer, ByVal RecipientsInternational As Integer, ByVal HeavyPaper As Boolean, ByVal NotePaperWeight As Integer, ByVal OwnPaper As Boolean, ByVal userState As Object)
            If (Me.onBeginCalculateAdvertisingJobInputDelegate Is Nothing) Then
                Me.onBeginCalculateAdvertisingJobInputDelegate = AddressOf Me.OnBeginCalculateAdvertisingJobInput
            End If
            If (Me.onEndCalculateAdvertisingJobInputDelegate Is Nothing) Then
                Me.onEndCalculateAdvertisingJobInputDelegate = AddressOf Me.OnEndCalculateAdvertisingJobInput
            End If
            If (Me.onCalculateAdvertisingJobInputCompletedDelegate Is Nothing) Then
                Me.onCalculateAdvertisingJobInputCompletedDelegate = AddressOf Me.OnCalculateAdvertisingJobInputCompleted
            End If
            ' The order in this array is the contract with OnBeginCalculateAdvertisingJobInput.
            ' Index n here must be the parameter that handler reads at index n.
            MyBase.InvokeAsync(Me.onBeginCalculateAdvertisingJobInputDelegate, New Object() {Authentication, Pages, Color, Duplex, Enveloping, RecipientsNational, RecipientsInternational, HeavyPaper, NotePaperWeight, OwnPaper}, Me.onEndCalculateAdvertisingJobInputDelegate, Me.onCalculateAdvertisingJobInputCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of the price call. It is hidden from code completion and passes
        ''' the request to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CalculatePrice(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CalculatePrice
            Return MyBase.Channel.CalculatePrice(request)
        End Function
        
        ''' <summary>
        ''' Blocking call that sends an Options object together with the File. Both are put into the
        ''' body as given, with no check for Nothing.
        ''' </summary>
        Public Function CalculatePrice(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePrice_Response
            ' A new request and body are created on every call, so nothing from an earlier price
            ' request is carried over.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            ' The interface cast sends the call through the message-form member above, which is
            ' the member that calls Channel.CalculatePrice.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CalculatePrice(inValue)
            ' Returns only Body.Response. A reply without a body throws NullReferenceException
            ' here.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Asynchronous start for callers that build the request message themselves. The callback
        ''' and state reach the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculatePrice(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCalculatePrice
            Return MyBase.Channel.BeginCalculatePrice(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same body as the blocking overload. The returned IAsyncResult must go to
        ''' EndCalculatePrice to get the response or the error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculatePrice(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Options = Options
            inValue.Body.File = File
            ' Routes through the message-form Begin above, so both Begin overloads start the
            ' channel call the same way.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCalculatePrice(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCalculatePrice(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCalculatePrice
            ' Returns the whole reply message. Faults for the call are thrown from this channel
            ' call.
            Return MyBase.Channel.EndCalculatePrice(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCalculatePrice(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePrice_Response
            ' Resolves through the interface to the prefixed End member above, which is the member
            ' bound to the contract's EndCalculatePrice.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCalculatePrice(result)
            ' Unwraps Body.Response. This is the value the InvokeAsync path places in Results(0).
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Positional unpack matching CalculatePriceAsync: Authentication, Options, File at 0 to 2.
        ''' </summary>
        Private Function OnBeginCalculatePrice(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A wrong reference type in any of the three slots throws InvalidCastException here.
            ' Nothing passes through the cast unchanged.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            Dim Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options = CType(inValues(1),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options)
            ' Options and File are different types, so swapping them in the Async array fails here
            ' with InvalidCastException instead of sending a wrong request. The exception is that
            ' both slots hold Nothing.
            Dim File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File = CType(inValues(2),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            ' Delegates to the flat Begin overload, passing callback and asyncState from
            ' InvokeAsync through untouched.
            Return Me.BeginCalculatePrice(Authentication, Options, File, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the unwrapped CalculatePrice_Response as Results(0) for the completion args.
        ''' </summary>
        Private Function OnEndCalculatePrice(ByVal result As System.IAsyncResult) As Object()
            ' A fault or a missing reply body throws here, which ends the background call with an
            ' error instead of a result.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePrice_Response = Me.EndCalculatePrice(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The outcome of a background price request arrives only through this event. If no one is
        ''' subscribed, it is dropped.
        ''' </summary>
        Private Sub OnCalculatePriceCompleted(ByVal state As Object)
            ' Skips the cast and the args object entirely when no handler is attached to
            ' CalculatePriceCompleted.
            If (Not (Me.CalculatePriceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' UserState is the object given to CalculatePriceAsync. It is the only value here
                ' that tells several price requests apart.
                RaiseEvent CalculatePriceCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand without user state. It reaches the same InvokeAsync path with UserState
        ''' Nothing.
        ''' </summary>
        Public Sub CalculatePriceAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File)
            Me.CalculatePriceAsync(Authentication, Options, File, CObj(Nothing))
        End Sub
        
        ''' <summary>
        ''' Same lazy, per-instance delegate setup as the other Async methods. The fields for this
        ''' operation are separate from the fields of every other operation.
        ''' </summary>
        Public Sub CalculatePriceAsync(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal Options As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Options, ByVal File As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.File, ByVal userState As Object)
            If (Me.onBeginCalculatePriceDelegate Is Nothing) Then
                Me.onBeginCalculatePriceDelegate = AddressOf Me.OnBeginCalculatePrice
            End If
            If (Me.onEndCalculatePriceDelegate Is Nothing) Then
                Me.onEndCalculatePriceDelegate = AddressOf Me.OnEndCalculatePrice
            End If
            If (Me.onCalculatePriceCompletedDelegate Is Nothing) Then
                Me.onCalculatePriceCompletedDelegate = AddressOf Me.OnCalculatePriceCompleted
            End If
            ' Keep Authentication, Options and File in this order to match OnBeginCalculatePrice.
            MyBase.InvokeAsync(Me.onBeginCalculatePriceDelegate, New Object() {Authentication, Options, File}, Me.onEndCalculatePriceDelegate, Me.onCalculatePriceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of the short price call. It hands the request to the channel
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CalculatePriceShort(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CalculatePriceShort
            Return MyBase.Channel.CalculatePriceShort(request)
        End Function
        
        ''' <summary>
        ''' Both this overload and EndCalculatePriceShort return CalculatePriceInput_Response, the
        ''' type carried in the short reply's Body.Response. Code that consumes the reply works with
        ''' that type. The SMS and fax strings are sent exactly as given, including Nothing.
        ''' </summary>
        Public Function CalculatePriceShort(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PageWithRecipient() As Byte, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Transport As Integer, ByVal Attachments As Integer, ByVal TackAttachments As Boolean, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInput_Response
            ' A new request and body are created per call. Thirteen fields are copied in parameter
            ' order, and none is validated or defaulted.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequestBody()
            inValue.Body.Authentication = Authentication
            ' PageWithRecipient is stored as the same array reference the caller passed. A Nothing
            ' array is sent as Nothing.
            inValue.Body.PageWithRecipient = PageWithRecipient
            inValue.Body.Pages = Pages
            inValue.Body.Color = Color
            inValue.Body.Duplex = Duplex
            inValue.Body.Enveloping = Enveloping
            inValue.Body.Transport = Transport
            inValue.Body.Attachments = Attachments
            inValue.Body.TackAttachments = TackAttachments
            inValue.Body.SmsRecipient = SmsRecipient
            inValue.Body.FaxRecipient = FaxRecipient
            inValue.Body.SmsMessage = SmsMessage
            inValue.Body.PaymentForm = PaymentForm
            ' The interface cast reaches the message-form member above, which is the member that
            ' calls Channel.CalculatePriceShort.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CalculatePriceShort(inValue)
            ' Unwraps Body.Response as the CalculatePriceInput_Response type. A reply without a
            ' body throws NullReferenceException here.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Asynchronous start for callers that build the request message themselves. callback and
        ''' asyncState reach the channel as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculatePriceShort(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCalculatePriceShort
            Return MyBase.Channel.BeginCalculatePriceShort(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The request body is filled field by field in the same order as the blocking overload.
        ''' The returned IAsyncResult must go to EndCalculatePriceShort.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCalculatePriceShort(ByVal Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential, ByVal PageWithRecipient() As Byte, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Transport As Integer, ByVal Attachments As Integer, ByVal TackAttachments As Boolean, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds a new request and body for each background call, so values from an earlier
            ' short price request are never reused.
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PageWithRecipient = PageWithRecipient
            inValue.Body.Pages = Pages
            inValue.Body.Color = Color
            inValue.Body.Duplex = Duplex
            inValue.Body.Enveloping = Enveloping
            inValue.Body.Transport = Transport
            inValue.Body.Attachments = Attachments
            inValue.Body.TackAttachments = TackAttachments
            inValue.Body.SmsRecipient = SmsRecipient
            inValue.Body.FaxRecipient = FaxRecipient
            inValue.Body.SmsMessage = SmsMessage
            inValue.Body.PaymentForm = PaymentForm
            ' Routes through the message-form Begin above. The callback and state pass through
            ' unchanged.
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCalculatePriceShort(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed because the public EndCalculatePriceShort takes the same IAsyncResult and
        ''' differs only in return type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndCalculatePriceShort(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCalculatePriceShort
            ' Returns the full reply message. A fault or transport error for the call is thrown
            ' from this channel call.
            Return MyBase.Channel.EndCalculatePriceShort(result)
        End Function
        
        ''' <summary>
        ''' Collects the reply started by either BeginCalculatePriceShort overload. It throws any
        ''' error from the call and otherwise returns the unwrapped response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCalculatePriceShort(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInput_Response
            ' The interface call resolves to the prefixed End member above, which implements the
            ' contract's EndCalculatePriceShort.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceShortResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCalculatePriceShort(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the thirteen positional values that CalculatePriceShortAsync packs. Many
        ''' neighbours share a type: SmsRecipient, FaxRecipient and SmsMessage at 9 to 11 are all
        ''' strings, and Enveloping, Transport and Attachments at 5 to 7 are all integers. A reorder
        ''' on either side still compiles and runs, but quietly sends the wrong value in each field.
        ''' </summary>
        Private Function OnBeginCalculatePriceShort(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 0 must hold a Credential or Nothing. Any other object throws
            ' InvalidCastException before the request is built.
            Dim Authentication As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential = CType(inValues(0),Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Credential)
            ' The Byte() slot keeps the same array reference the caller packed. A Nothing slot
            ' stays Nothing, and any non-array object throws InvalidCastException.
            Dim PageWithRecipient() As Byte = CType(inValues(1),Byte())
            Dim Pages As Integer = CType(inValues(2),Integer)
            Dim Color As Boolean = CType(inValues(3),Boolean)
            Dim Duplex As Boolean = CType(inValues(4),Boolean)
            ' For example, with Enveloping 1, Transport 2 and Attachments 3 packed at 5, 6 and 7,
            ' swapping indices 6 and 7 here would send Transport 3 and Attachments 2 without any
            ' error.
            Dim Enveloping As Integer = CType(inValues(5),Integer)
            Dim Transport As Integer = CType(inValues(6),Integer)
            Dim Attachments As Integer = CType(inValues(7),Integer)
            ' TackAttachments at index 8 separates the integer group from the string group. A
            ' Nothing in this slot reads back as False.
            Dim TackAttachments As Boolean = CType(inValues(8),Boolean)
            ' String slots cast Nothing to Nothing, so an absent SMS or fax value stays Nothing
            ' through to the request.
            Dim SmsRecipient As String = CType(inValues(9),String)
            Dim FaxRecipient As String = CType(inValues(10),String)
            Dim SmsMessage As String = CType(inValues(11),String)
            ' PaymentForm is the last slot, at index 12. A shorter array from the caller throws
            ' IndexOutOfRangeException here or earlier.
            Dim PaymentForm As Integer = CType(inValues(12),Integer)
            ' Passes all thirteen values to the flat Begin overload in parameter order, together
            ' with callback and asyncState from InvokeAsync.
            Return Me.BeginCalculatePriceShort(Authentication, PageWithRecipient, Pages, Color, Duplex, Enveloping, Transport, Attachments, TackAttachments, SmsRecipient, FaxRecipient, SmsMessage, PaymentForm, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single result in a one-element array, the form InvokeAsync expects from an end
        ''' handler.
        ''' </summary>
        Private Function OnEndCalculatePriceShort(ByVal result As System.IAsyncResult) As Object()
            ' EndCalculatePriceShort throws any fault or missing-body error from the call.
            ' Otherwise it returns the CalculatePriceInput_Response that becomes Results(0).
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInput_Response = Me.EndCalculatePriceShort(result)
            Return New Object() {retVal}
        End Function
        
    End Class
    
End Namespace
