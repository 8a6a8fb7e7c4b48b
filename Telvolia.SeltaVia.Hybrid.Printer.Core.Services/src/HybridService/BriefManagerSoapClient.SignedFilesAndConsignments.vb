' Calls three SOAP operations over a WCF channel: fetching signed files for a job, and enabling or
' disabling a consolidated consignment. It also forwards the request for consolidated
' consignments. Each of the three operations comes in three calling styles, and all of them end at
' MyBase.Channel: a blocking call, a Begin/End pair, and an event-based ...Async method. The
' overloads that take plain arguments put those arguments into a new request Body, call the
' message-level member through the BriefManagerSoap interface, and return only Body.Response from
' the reply. The ...Async methods give OnBegin, OnEnd and OnCompleted callbacks to
' ClientBase.InvokeAsync, which runs them in that order and raises the matching Completed event.
' The callback delegates are kept in fields that are filled on first use and shared by later calls
' on the same client.
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Message-level form: the caller builds the whole GetSignedFilesRequest wrapper, and it
        ''' goes unchanged to the channel for serialization. The Advanced browsable state hides it
        ''' from default IntelliSense lists, so callers normally see the argument overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetSignedFiles(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignedFilesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignedFilesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetSignedFiles
            Return MyBase.Channel.GetSignedFiles(request)
        End Function
        
        ''' <summary>
        ''' Blocking convenience overload: it holds the calling thread for the whole round trip and
        ''' hands back only the inner response, not the wrapper.
        ''' </summary>
        Public Function GetSignedFiles(Authentication As Credential, JobId As String, Compressed As Boolean) As GetSignedFiles_Response
            Dim inValue As GetSignedFilesRequest = New GetSignedFilesRequest()
            ' A new body is attached on every call, so no argument values carry over from an
            ' earlier request.
            inValue.Body = New GetSignedFilesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            inValue.Body.Compressed = Compressed
            ' Going through the BriefManagerSoap interface reaches whatever implements
            ' GetSignedFiles, here the message-level method above, which forwards to
            ' MyBase.Channel.
            Dim retVal As GetSignedFilesResponse = CType(Me, BriefManagerSoap).GetSignedFiles(inValue)
            ' Only the inner Response returns to the caller. A reply with no Body makes this line
            ' throw NullReferenceException rather than return Nothing.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts the operation without blocking. The returned IAsyncResult must later go to the
        ''' matching End method; callback runs when the reply arrives, and asyncState comes back as
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSignedFiles(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignedFilesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetSignedFiles
            Return MyBase.Channel.BeginGetSignedFiles(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same request as the blocking overload and starts it through the interface.
        ''' Finish it with EndGetSignedFiles(result) below, which unwraps Body.Response to match
        ''' these plain arguments.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetSignedFiles(Authentication As Credential, JobId As String, Compressed As Boolean, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Dim inValue As GetSignedFilesRequest = New GetSignedFilesRequest()
            inValue.Body = New GetSignedFilesRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.JobId = JobId
            inValue.Body.Compressed = Compressed
            Return CType(Me, BriefManagerSoap).BeginGetSignedFiles(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface implementation of EndGetSignedFiles under another name. VB cannot have two
        ''' EndGetSignedFiles(IAsyncResult) members that differ only in return type, so this one,
        ''' which returns the wrapper, is reached through a BriefManagerSoap cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetSignedFiles(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetSignedFilesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetSignedFiles
            Return MyBase.Channel.EndGetSignedFiles(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetSignedFiles(ByVal result As System.IAsyncResult) As GetSignedFiles_Response
            ' The cast is required: without it, EndGetSignedFiles(result) would bind to this very
            ' method and recurse without end.
            Dim retVal As GetSignedFilesResponse = CType(Me, BriefManagerSoap).EndGetSignedFiles(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Begin callback for InvokeAsync. It reads arguments by position, so inValues must hold
        ''' Authentication, JobId and Compressed in the order GetSignedFilesAsync packs them.
        ''' Changing the order in only one place would throw InvalidCastException or pass the wrong
        ''' values.
        ''' </summary>
        Private Function OnBeginGetSignedFiles(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim JobId As String = CType(inValues(1),String)
            ' Compressed arrives boxed as Object. GetSignedFilesAsync always boxes a real Boolean
            ' parameter, so the value here is never Nothing.
            Dim Compressed As Boolean = CType(inValues(2),Boolean)
            Return Me.BeginGetSignedFiles(Authentication, JobId, Compressed, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End callback for InvokeAsync: it finishes the call and wraps the single response in a
        ''' one-element array, so the result sits at index 0 of e.Results in the completion step. If
        ''' the service call failed, EndGetSignedFiles throws here, and ClientBase passes that
        ''' exception on as e.Error.
        ''' </summary>
        Private Function OnEndGetSignedFiles(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As GetSignedFiles_Response = Me.EndGetSignedFiles(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnGetSignedFilesCompleted(ByVal state As Object)
            ' GetSignedFilesCompletedEvent is the backing delegate of the GetSignedFilesCompleted
            ' event. With no handler attached it is Nothing, and the result is dropped without
            ' building event arguments.
            If (Not (Me.GetSignedFilesCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs built by ClientBase. Its Results,
                ' Error, Cancelled and UserState are passed on to the typed event arguments.
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetSignedFilesCompleted(Me, New GetSignedFilesCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with userState Nothing. The four-argument overload lets a handler tell
        ''' concurrent calls apart by e.UserState.
        ''' </summary>
        Public Overloads Sub GetSignedFilesAsync(Authentication As Credential, JobId As String, Compressed As Boolean)
            Me.GetSignedFilesAsync(Authentication, JobId, Compressed, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the outcome, including a service fault carried in Error, reaches the
        ''' caller only through the GetSignedFilesCompleted event.
        ''' </summary>
        Public Overloads Sub GetSignedFilesAsync(Authentication As Credential, JobId As String, Compressed As Boolean, userState As Object)
            ' The three delegates are created on the first call and stored in fields, so later
            ' calls on this client reuse the same delegate objects.
            If (Me.onBeginGetSignedFilesDelegate Is Nothing) Then
                Me.onBeginGetSignedFilesDelegate = AddressOf Me.OnBeginGetSignedFiles
            End If
            If (Me.onEndGetSignedFilesDelegate Is Nothing) Then
                Me.onEndGetSignedFilesDelegate = AddressOf Me.OnEndGetSignedFiles
            End If
            If (Me.onGetSignedFilesCompletedDelegate Is Nothing) Then
                Me.onGetSignedFilesCompletedDelegate = AddressOf Me.OnGetSignedFilesCompleted
            End If
            ' InvokeAsync runs OnBeginGetSignedFiles with this array, then OnEndGetSignedFiles
            ' when the reply arrives, then OnGetSignedFilesCompleted. This array order is the
            ' order OnBeginGetSignedFiles reads.
            MyBase.InvokeAsync(Me.onBeginGetSignedFilesDelegate, New Object() {Authentication, JobId, Compressed}, Me.onEndGetSignedFilesDelegate, Me.onGetSignedFilesCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level DisableConsolidatedConsignment: the caller-built request wrapper goes
        ''' straight to the channel, following the same pattern as GetSignedFiles.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DisableConsolidatedConsignment(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DisableConsolidatedConsignmentRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DisableConsolidatedConsignmentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.DisableConsolidatedConsignment
            Return MyBase.Channel.DisableConsolidatedConsignment(request)
        End Function
        
        ''' <summary>
        ''' Blocking overload taking only the credential and the consolidated consignment id. It
        ''' builds the wrapper, sends it through the interface and returns Body.Response, which
        ''' throws if the reply has no Body.
        ''' </summary>
        Public Function DisableConsolidatedConsignment(Authentication As Credential, ConsolidatedConsignmentId As String) As DisableConsolidatedConsignment_Response
            Dim inValue As DisableConsolidatedConsignmentRequest = New DisableConsolidatedConsignmentRequest()
            inValue.Body = New DisableConsolidatedConsignmentRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ConsolidatedConsignmentId = ConsolidatedConsignmentId
            Dim retVal As DisableConsolidatedConsignmentResponse = CType(Me, BriefManagerSoap).DisableConsolidatedConsignment(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts the call on the channel and returns the IAsyncResult needed by the matching End
        ''' method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDisableConsolidatedConsignment(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DisableConsolidatedConsignmentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginDisableConsolidatedConsignment
            Return MyBase.Channel.BeginDisableConsolidatedConsignment(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the two-field request and starts it. Finish it with
        ''' EndDisableConsolidatedConsignment, passing the same IAsyncResult this method returns.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDisableConsolidatedConsignment(Authentication As Credential, ConsolidatedConsignmentId As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Dim inValue As DisableConsolidatedConsignmentRequest = New DisableConsolidatedConsignmentRequest()
            inValue.Body = New DisableConsolidatedConsignmentRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ConsolidatedConsignmentId = ConsolidatedConsignmentId
            Return CType(Me, BriefManagerSoap).BeginDisableConsolidatedConsignment(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface implementation that returns the full response wrapper. It carries a prefixed
        ''' name because the unwrapping EndDisableConsolidatedConsignment below has the same
        ''' parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndDisableConsolidatedConsignment(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DisableConsolidatedConsignmentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndDisableConsolidatedConsignment
            Return MyBase.Channel.EndDisableConsolidatedConsignment(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDisableConsolidatedConsignment(ByVal result As System.IAsyncResult) As DisableConsolidatedConsignment_Response
            ' Without the interface cast, this call would bind to the method it sits in and
            ' recurse.
            Dim retVal As DisableConsolidatedConsignmentResponse = CType(Me, BriefManagerSoap).EndDisableConsolidatedConsignment(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Two arguments only: inValues(0) is the credential and inValues(1) the consignment id,
        ''' matching the array built in DisableConsolidatedConsignmentAsync.
        ''' </summary>
        Private Function OnBeginDisableConsolidatedConsignment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim ConsolidatedConsignmentId As String = CType(inValues(1),String)
            Return Me.BeginDisableConsolidatedConsignment(Authentication, ConsolidatedConsignmentId, callback, asyncState)
        End Function
        
        Private Function OnEndDisableConsolidatedConsignment(ByVal result As System.IAsyncResult) As Object()
            ' One-element array, so the completion step finds the response at index 0 of
            ' e.Results.
            Dim retVal As DisableConsolidatedConsignment_Response = Me.EndDisableConsolidatedConsignment(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnDisableConsolidatedConsignmentCompleted(ByVal state As Object)
            ' With no handler attached, no event arguments are built and the response is
            ' discarded.
            If (Not (Me.DisableConsolidatedConsignmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent DisableConsolidatedConsignmentCompleted(Me, New DisableConsolidatedConsignmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses userState Nothing, so handlers cannot tell this call apart from others by
        ''' UserState.
        ''' </summary>
        Public Overloads Sub DisableConsolidatedConsignmentAsync(Authentication As Credential, ConsolidatedConsignmentId As String)
            Me.DisableConsolidatedConsignmentAsync(Authentication, ConsolidatedConsignmentId, Nothing)
        End Sub
        
        Public Overloads Sub DisableConsolidatedConsignmentAsync(Authentication As Credential, ConsolidatedConsignmentId As String, userState As Object)
            ' Delegates are cached per client on first use, as in GetSignedFilesAsync.
            If (Me.onBeginDisableConsolidatedConsignmentDelegate Is Nothing) Then
                Me.onBeginDisableConsolidatedConsignmentDelegate = AddressOf Me.OnBeginDisableConsolidatedConsignment
            End If
            If (Me.onEndDisableConsolidatedConsignmentDelegate Is Nothing) Then
                Me.onEndDisableConsolidatedConsignmentDelegate = AddressOf Me.OnEndDisableConsolidatedConsignment
            End If
            If (Me.onDisableConsolidatedConsignmentCompletedDelegate Is Nothing) Then
                Me.onDisableConsolidatedConsignmentCompletedDelegate = AddressOf Me.OnDisableConsolidatedConsignmentCompleted
            End If
            ' The array order {Authentication, ConsolidatedConsignmentId} must match the positions
            ' OnBeginDisableConsolidatedConsignment reads.
            MyBase.InvokeAsync(Me.onBeginDisableConsolidatedConsignmentDelegate, New Object() {Authentication, ConsolidatedConsignmentId}, Me.onEndDisableConsolidatedConsignmentDelegate, Me.onDisableConsolidatedConsignmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level EnableConsolidatedConsignment: it mirrors the disable operation and
        ''' forwards the caller-built wrapper unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EnableConsolidatedConsignment(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.EnableConsolidatedConsignmentRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.EnableConsolidatedConsignmentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EnableConsolidatedConsignment
            Return MyBase.Channel.EnableConsolidatedConsignment(request)
        End Function
        
        ''' <summary>
        ''' Blocking overload: it fills a new body with the credential and consignment id and
        ''' returns only Body.Response of the reply.
        ''' </summary>
        Public Function EnableConsolidatedConsignment(Authentication As Credential, ConsolidatedConsignmentId As String) As EnableConsolidatedConsignment_Response
            Dim inValue As EnableConsolidatedConsignmentRequest = New EnableConsolidatedConsignmentRequest()
            inValue.Body = New EnableConsolidatedConsignmentRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ConsolidatedConsignmentId = ConsolidatedConsignmentId
            ' Routed through the interface so it reaches the message-level implementation above,
            ' which calls the channel.
            Dim retVal As EnableConsolidatedConsignmentResponse = CType(Me, BriefManagerSoap).EnableConsolidatedConsignment(inValue)
            Return retVal.Body.Response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginEnableConsolidatedConsignment(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.EnableConsolidatedConsignmentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginEnableConsolidatedConsignment
            Return MyBase.Channel.BeginEnableConsolidatedConsignment(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. Pair it with EndEnableConsolidatedConsignment on the
        ''' returned IAsyncResult to get the unwrapped response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginEnableConsolidatedConsignment(Authentication As Credential, ConsolidatedConsignmentId As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Dim inValue As EnableConsolidatedConsignmentRequest = New EnableConsolidatedConsignmentRequest()
            inValue.Body = New EnableConsolidatedConsignmentRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.ConsolidatedConsignmentId = ConsolidatedConsignmentId
            Return CType(Me, BriefManagerSoap).BeginEnableConsolidatedConsignment(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Renamed interface implementation returning the wrapper, needed because the unwrapping
        ''' End method below has the same signature apart from its return type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndEnableConsolidatedConsignment(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.EnableConsolidatedConsignmentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndEnableConsolidatedConsignment
            Return MyBase.Channel.EndEnableConsolidatedConsignment(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndEnableConsolidatedConsignment(ByVal result As System.IAsyncResult) As EnableConsolidatedConsignment_Response
            ' The interface cast avoids binding back to this method, which would recurse forever.
            Dim retVal As EnableConsolidatedConsignmentResponse = CType(Me, BriefManagerSoap).EndEnableConsolidatedConsignment(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads the credential from inValues(0) and the id from inValues(1), in the order
        ''' EnableConsolidatedConsignmentAsync packs them.
        ''' </summary>
        Private Function OnBeginEnableConsolidatedConsignment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim ConsolidatedConsignmentId As String = CType(inValues(1),String)
            Return Me.BeginEnableConsolidatedConsignment(Authentication, ConsolidatedConsignmentId, callback, asyncState)
        End Function
        
        Private Function OnEndEnableConsolidatedConsignment(ByVal result As System.IAsyncResult) As Object()
            ' Any fault raised while ending the call surfaces here, and ClientBase then reports it
            ' as e.Error to the completion step.
            Dim retVal As EnableConsolidatedConsignment_Response = Me.EndEnableConsolidatedConsignment(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnEnableConsolidatedConsignmentCompleted(ByVal state As Object)
            ' Raises EnableConsolidatedConsignmentCompleted only when a handler is attached;
            ' otherwise the response is discarded.
            If (Not (Me.EnableConsolidatedConsignmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent EnableConsolidatedConsignmentCompleted(Me, New EnableConsolidatedConsignmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorter overload that passes userState Nothing.
        ''' </summary>
        Public Overloads Sub EnableConsolidatedConsignmentAsync(Authentication As Credential, ConsolidatedConsignmentId As String)
            Me.EnableConsolidatedConsignmentAsync(Authentication, ConsolidatedConsignmentId, Nothing)
        End Sub
        
        Public Overloads Sub EnableConsolidatedConsignmentAsync(Authentication As Credential, ConsolidatedConsignmentId As String, userState As Object)
            ' Delegates are created once per client and reused by every later call.
            If (Me.onBeginEnableConsolidatedConsignmentDelegate Is Nothing) Then
                Me.onBeginEnableConsolidatedConsignmentDelegate = AddressOf Me.OnBeginEnableConsolidatedConsignment
            End If
            If (Me.onEndEnableConsolidatedConsignmentDelegate Is Nothing) Then
                Me.onEndEnableConsolidatedConsignmentDelegate = AddressOf Me.OnEndEnableConsolidatedConsignment
            End If
            If (Me.onEnableConsolidatedConsignmentCompletedDelegate Is Nothing) Then
                Me.onEnableConsolidatedConsignmentCompletedDelegate = AddressOf Me.OnEnableConsolidatedConsignmentCompleted
            End If
            ' ClientBase chains begin, end and completion. The argument array must keep the order
            ' the begin callback reads.
            MyBase.InvokeAsync(Me.onBeginEnableConsolidatedConsignmentDelegate, New Object() {Authentication, ConsolidatedConsignmentId}, Me.onEndEnableConsolidatedConsignmentDelegate, Me.onEnableConsolidatedConsignmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-level GetConsolidatedConsignments. Its public name has the
        ''' HybridService_BriefManagerSoap_ prefix, so callers reach it by casting the client to
        ''' BriefManagerSoap and calling GetConsolidatedConsignments.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetConsolidatedConsignments(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetConsolidatedConsignmentsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetConsolidatedConsignmentsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetConsolidatedConsignments
            ' The request is forwarded unchanged, and the full response wrapper comes back without
            ' any Body unwrapping.
            Return MyBase.Channel.GetConsolidatedConsignments(request)
        End Function
    End Class
    
End Namespace
