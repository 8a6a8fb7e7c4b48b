' Wraps the BriefManagerSoap service contract as a WCF client for preset handling, price-list
' retrieval, job-processing status and invoice lookup, and offers each operation in up to three
' call styles. Interface implementations pass request and response message objects straight to
' MyBase.Channel. Convenience overloads build the request message from plain arguments, send it
' through a cast to BriefManagerSoap so it reaches those implementations, and return only
' Body.Response. Begin/End pairs apply the same wrapping to the IAsyncResult pattern. The XAsync
' methods give ClientBase.InvokeAsync three cached delegates: one unpacks an argument array and
' calls Begin, one boxes the End result, and one raises the matching Completed event.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Samples
Imports System.ComponentModel


Namespace HybridService
    
    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap
        
        ''' <summary>
        ''' Finishes an IsJobProcessing call started by its Begin counterpart. The cast to
        ''' BriefManagerSoap dispatches to this class's own contract implementation, which ends the
        ''' call on the channel. The reply wrapper is then reduced to Body.Response. The argument
        ''' must be the IAsyncResult from that Begin call. A reply whose Body is Nothing makes the
        ''' member access throw NullReferenceException.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndIsJobProcessing(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessing_Response
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndIsJobProcessing(result).Body.Response
        End Function
        
        ''' <summary>
        ''' Begin step that InvokeAsync calls with the array built in IsJobProcessingAsync. It must
        ''' read that array in the same order: index 0 is the Credential and index 1 is the job id.
        ''' If element 0 holds anything other than a Credential, the CType throws
        ''' InvalidCastException, so the array and this unpacking must change together.
        ''' </summary>
        Private Function OnBeginIsJobProcessing(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim jobId As String = CType(inValues(1),String)
            Return Me.BeginIsJobProcessing(Authentication, jobId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End step for InvokeAsync. The payload from EndIsJobProcessing is boxed into a
        ''' one-element array, which ClientBase hands to the completion step as e.Results, so the
        ''' response sits at index 0.
        ''' </summary>
        Private Function OnEndIsJobProcessing(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessing_Response = Me.EndIsJobProcessing(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion step. InvokeAsync calls it last and passes an InvokeAsyncCompletedEventArgs
        ''' as state, which is why the cast below holds. When no handler is attached, nothing is
        ''' raised and the outcome goes nowhere.
        ''' </summary>
        Private Sub OnIsJobProcessingCompleted(ByVal state As Object)
            ' IsJobProcessingCompletedEvent is the delegate field Visual Basic declares behind the
            ' IsJobProcessingCompleted event. It is Nothing while no handler is subscribed.
            If (Not (Me.IsJobProcessingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args. If the End step threw, ClientBase reports the exception in e.Error and
                ' Results carries no response, so handlers must check Error first.
                RaiseEvent IsJobProcessingCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.IsJobProcessingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with Nothing as user state, so a handler cannot tell this call apart
        ''' from other pending IsJobProcessing calls by e.UserState.
        ''' </summary>
        Public Overloads Sub IsJobProcessingAsync(ByVal Authentication As Credential, ByVal jobId As String)
            Me.IsJobProcessingAsync(Authentication, jobId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of IsJobProcessing that reports through the IsJobProcessingCompleted
        ''' event. userState comes back unchanged as e.UserState, which lets a handler match replies
        ''' to calls when several are in flight.
        ''' </summary>
        Public Overloads Sub IsJobProcessingAsync(ByVal Authentication As Credential, ByVal jobId As String, ByVal userState As Object)
            ' The three step delegates are created on the first call and stored in fields of this
            ' instance, and later calls reuse them. Each field must be non-Nothing before
            ' InvokeAsync reads it.
            If (Me.onBeginIsJobProcessingDelegate Is Nothing) Then
                Me.onBeginIsJobProcessingDelegate = AddressOf Me.OnBeginIsJobProcessing
            End If
            If (Me.onEndIsJobProcessingDelegate Is Nothing) Then
                Me.onEndIsJobProcessingDelegate = AddressOf Me.OnEndIsJobProcessing
            End If
            If (Me.onIsJobProcessingCompletedDelegate Is Nothing) Then
                Me.onIsJobProcessingCompletedDelegate = AddressOf Me.OnIsJobProcessingCompleted
            End If
            ' The argument array is exactly what OnBeginIsJobProcessing unpacks. For example,
            ' Credential c and job id "J7" become {c, "J7"}, which is read back as index 0 and
            ' index 1.
            MyBase.InvokeAsync(Me.onBeginIsJobProcessingDelegate, New Object() {Authentication, jobId}, Me.onEndIsJobProcessingDelegate, Me.onIsJobProcessingCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of GetPriceList under a prefixed name. It hands the request
        ''' message to the channel as is and returns the whole response message, envelope included.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetPriceList(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetPriceList
            ' MyBase.Channel is the channel that ClientBase maintains for BriefManagerSoap. This
            ' call blocks until the reply arrives or the channel throws.
            Return MyBase.Channel.GetPriceList(request)
        End Function
        
        ''' <summary>
        ''' Synchronous price-list request whose only input is the credential. A fresh request body
        ''' carries the credential in Authentication, the message goes out through the contract
        ''' member, and only the reply's Body.Response is returned.
        ''' </summary>
        Public Function GetPriceList(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceList_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequestBody()
            inValue.Body.Authentication = Authentication
            ' The cast selects the contract member, which this class implements as
            ' HybridService_BriefManagerSoap_GetPriceList. No public GetPriceList here accepts a
            ' GetPriceListRequest, so the call has to go through the interface.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetPriceList(inValue)
            ' Callers receive the payload inside the reply body, never the GetPriceListResponse
            ' wrapper.
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract side of the asynchronous price-list call. It starts the operation on the
        ''' channel with the caller's callback and state, and the returned IAsyncResult must later
        ''' be passed to an EndGetPriceList method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetPriceList(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetPriceList
            Return MyBase.Channel.BeginGetPriceList(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same request message as the synchronous overload and starts it through the
        ''' contract member. callback runs when the reply is ready, and asyncState is available on
        ''' the returned IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetPriceList(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetPriceList(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the channel call for a GetPriceList IAsyncResult and returns the full response
        ''' message. A failure that occurred while the call was running is raised here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetPriceList(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetPriceList
            Return MyBase.Channel.EndGetPriceList(result)
        End Function
        
        ''' <summary>
        ''' Unwrapping End counterpart of BeginGetPriceList. Pass it the IAsyncResult from either
        ''' Begin method and it returns the Body.Response payload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetPriceList(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceList_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetPriceList(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Unpacks the one-element array built by GetPriceListAsync. Only index 0 is read, so the
        ''' array must hold the Credential there.
        ''' </summary>
        Private Function OnBeginGetPriceList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetPriceList(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the payload for InvokeAsync, so e.Results in OnGetPriceListCompleted holds this
        ''' single value.
        ''' </summary>
        Private Function OnEndGetPriceList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceList_Response = Me.EndGetPriceList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetPriceListCompleted when the call finishes, but only if a handler is attached
        ''' at that moment. The typed event args are filled field by field from the ClientBase args.
        ''' </summary>
        Private Sub OnGetPriceListCompleted(ByVal state As Object)
            If (Not (Me.GetPriceListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPriceListCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPriceListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the price-list call with no user state.
        ''' </summary>
        Public Overloads Sub GetPriceListAsync(ByVal Authentication As Credential)
            Me.GetPriceListAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point for GetPriceList. It caches the three step delegates on first
        ''' use and passes them with {Authentication} to InvokeAsync, which calls the begin step now
        ''' and the end and completion steps when the reply arrives.
        ''' </summary>
        Public Overloads Sub GetPriceListAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetPriceListDelegate Is Nothing) Then
                Me.onBeginGetPriceListDelegate = AddressOf Me.OnBeginGetPriceList
            End If
            If (Me.onEndGetPriceListDelegate Is Nothing) Then
                Me.onEndGetPriceListDelegate = AddressOf Me.OnEndGetPriceList
            End If
            If (Me.onGetPriceListCompletedDelegate Is Nothing) Then
                Me.onGetPriceListCompletedDelegate = AddressOf Me.OnGetPriceListCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetPriceListDelegate, New Object() {Authentication}, Me.onEndGetPriceListDelegate, Me.onGetPriceListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Implements the AddPreset contract member under the contract's own name, so it overloads
        ''' the Credential/Preset version below. Overload resolution picks this one for an
        ''' AddPresetRequest argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function AddPreset(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.AddPreset
            Return MyBase.Channel.AddPreset(request)
        End Function
        
        ''' <summary>
        ''' Adds a preset synchronously. The credential and preset go into a new request body, the
        ''' message is sent through the contract member, and the reply's Body.Response is returned.
        ''' This method does no checking of its arguments.
        ''' </summary>
        Public Function AddPreset(ByVal Authentication As Credential, ByVal Preset As Preset) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPreset_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Preset = Preset
            ' Through the interface this resolves to AddPreset(request) above. A plain
            ' Me.AddPreset(inValue) would reach the same method by overload resolution.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).AddPreset(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract implementation of BeginAddPreset. It differs from the Credential/Preset
        ''' overload by parameter list and forwards the prepared message and callback to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddPreset(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginAddPreset
            Return MyBase.Channel.BeginAddPreset(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the credential and preset into an AddPresetRequest and begins the call through the
        ''' contract member. The IAsyncResult returned belongs to the channel call and must be
        ''' passed to EndAddPreset.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginAddPreset(ByVal Authentication As Credential, ByVal Preset As Preset, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Preset = Preset
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginAddPreset(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This implementation carries a prefixed name because EndAddPreset(IAsyncResult) below has
        ''' the same parameter list with a different return type, and Visual Basic cannot overload
        ''' on return type alone.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndAddPreset(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndAddPreset
            Return MyBase.Channel.EndAddPreset(result)
        End Function
        
        ''' <summary>
        ''' Ends an AddPreset started by either Begin overload and returns only the response
        ''' payload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndAddPreset(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPreset_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndAddPreset(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads index 0 as Credential and index 1 as Preset, matching the {Authentication, Preset}
        ''' array built in AddPresetAsync. A Nothing element passes through CType without error.
        ''' </summary>
        Private Function OnBeginAddPreset(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim Preset As Preset = CType(inValues(1),Preset)
            Return Me.BeginAddPreset(Authentication, Preset, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the AddPreset_Response in the single-slot array that becomes e.Results.
        ''' </summary>
        Private Function OnEndAddPreset(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPreset_Response = Me.EndAddPreset(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Last step of AddPresetAsync. InvokeAsync calls it after OnEndAddPreset has returned or
        ''' thrown.
        ''' </summary>
        Private Sub OnAddPresetCompleted(ByVal state As Object)
            If (Not (Me.AddPresetCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' A failed call still raises the event, with e.Error set, so every AddPresetAsync
                ' call that finishes reaches the handlers attached at that time.
                RaiseEvent AddPresetCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.AddPresetCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts AddPreset without user state.
        ''' </summary>
        Public Overloads Sub AddPresetAsync(ByVal Authentication As Credential, ByVal Preset As Preset)
            Me.AddPresetAsync(Authentication, Preset, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates each delegate only when its field is still Nothing, which in practice means on
        ''' the first AddPresetAsync call on this instance.
        ''' </summary>
        Public Overloads Sub AddPresetAsync(ByVal Authentication As Credential, ByVal Preset As Preset, ByVal userState As Object)
            If (Me.onBeginAddPresetDelegate Is Nothing) Then
                Me.onBeginAddPresetDelegate = AddressOf Me.OnBeginAddPreset
            End If
            If (Me.onEndAddPresetDelegate Is Nothing) Then
                Me.onEndAddPresetDelegate = AddressOf Me.OnEndAddPreset
            End If
            If (Me.onAddPresetCompletedDelegate Is Nothing) Then
                Me.onAddPresetCompletedDelegate = AddressOf Me.OnAddPresetCompleted
            End If
            ' For example, AddPresetAsync(c, p, 5) gives OnBeginAddPreset the array {c, p}, and
            ' the completion handler sees UserState 5.
            MyBase.InvokeAsync(Me.onBeginAddPresetDelegate, New Object() {Authentication, Preset}, Me.onEndAddPresetDelegate, Me.onAddPresetCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of DeletePreset. It forwards the request message to the channel,
        ''' and an overload taking a credential and an id follows.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DeletePreset(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.DeletePreset
            Return MyBase.Channel.DeletePreset(request)
        End Function
        
        ''' <summary>
        ''' Deletes by id synchronously. The id string goes into Body.PresetId next to the
        ''' credential, and the DeletePreset_Response payload from the reply body is returned.
        ''' </summary>
        Public Function DeletePreset(ByVal Authentication As Credential, ByVal PresetId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePreset_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PresetId = PresetId
            ' Dispatches through the interface to DeletePreset(request), which performs the actual
            ' channel call.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).DeletePreset(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Starts the DeletePreset channel call with a ready-made request message. The IAsyncResult
        ''' it returns is what HybridService_BriefManagerSoap_EndDeletePreset expects.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeletePreset(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginDeletePreset
            Return MyBase.Channel.BeginDeletePreset(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Asynchronous delete by id. It builds the request exactly as the synchronous overload
        ''' does, then begins it through the contract member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDeletePreset(ByVal Authentication As Credential, ByVal PresetId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PresetId = PresetId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginDeletePreset(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The prefix keeps this contract End method apart from EndDeletePreset(IAsyncResult),
        ''' which takes the same argument but returns the unwrapped payload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndDeletePreset(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndDeletePreset
            Return MyBase.Channel.EndDeletePreset(result)
        End Function
        
        ''' <summary>
        ''' Returns the DeletePreset_Response inside the reply body. A reply without a body throws
        ''' NullReferenceException here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDeletePreset(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePreset_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndDeletePreset(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' The credential is element 0 and the id is element 1, the order DeletePresetAsync builds.
        ''' CType to String converts element 1 rather than requiring that it already be a String.
        ''' </summary>
        Private Function OnBeginDeletePreset(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim PresetId As String = CType(inValues(1),String)
            Return Me.BeginDeletePreset(Authentication, PresetId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the delete result for the completion step.
        ''' </summary>
        Private Function OnEndDeletePreset(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePreset_Response = Me.EndDeletePreset(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises DeletePresetCompleted if anyone is subscribed, turning the ClientBase completion
        ''' args into DeletePresetCompletedEventArgs.
        ''' </summary>
        Private Sub OnDeletePresetCompleted(ByVal state As Object)
            If (Not (Me.DeletePresetCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent DeletePresetCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.DeletePresetCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the delete with Nothing as user state.
        ''' </summary>
        Public Overloads Sub DeletePresetAsync(ByVal Authentication As Credential, ByVal PresetId As String)
            Me.DeletePresetAsync(Authentication, PresetId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking delete by id that reports through DeletePresetCompleted. The step delegates
        ''' are cached here on first use.
        ''' </summary>
        Public Overloads Sub DeletePresetAsync(ByVal Authentication As Credential, ByVal PresetId As String, ByVal userState As Object)
            If (Me.onBeginDeletePresetDelegate Is Nothing) Then
                Me.onBeginDeletePresetDelegate = AddressOf Me.OnBeginDeletePreset
            End If
            If (Me.onEndDeletePresetDelegate Is Nothing) Then
                Me.onEndDeletePresetDelegate = AddressOf Me.OnEndDeletePreset
            End If
            If (Me.onDeletePresetCompletedDelegate Is Nothing) Then
                Me.onDeletePresetCompletedDelegate = AddressOf Me.OnDeletePresetCompleted
            End If
            ' {Authentication, PresetId} must keep this order for OnBeginDeletePreset to unpack
            ' it.
            MyBase.InvokeAsync(Me.onBeginDeletePresetDelegate, New Object() {Authentication, PresetId}, Me.onEndDeletePresetDelegate, Me.onDeletePresetCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of GetPresets under a prefixed name. It sends the request
        ''' message and returns the whole response wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_GetPresets(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetPresets
            Return MyBase.Channel.GetPresets(request)
        End Function
        
        ''' <summary>
        ''' Requests the preset list with the credential as the only input and returns the
        ''' GetPresets_Response taken from the reply body.
        ''' </summary>
        Public Function GetPresets(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresets_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequestBody()
            inValue.Body.Authentication = Authentication
            ' The request reaches the channel through HybridService_BriefManagerSoap_GetPresets,
            ' selected by the interface cast.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetPresets(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract Begin method for GetPresets. It passes message, callback and state straight
        ''' through to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_BeginGetPresets(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetPresets
            Return MyBase.Channel.BeginGetPresets(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the credential in a GetPresetsRequest and starts it through the contract member.
        ''' Pair the result with EndGetPresets.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetPresets(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetPresets(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a GetPresets channel call and returns the full response message. Its prefixed name
        ''' avoids a clash with EndGetPresets(IAsyncResult), which has the same parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetPresets(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetPresets
            Return MyBase.Channel.EndGetPresets(result)
        End Function
        
        ''' <summary>
        ''' Returns the payload of a finished GetPresets call, given the IAsyncResult from either
        ''' Begin method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetPresets(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresets_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetPresets(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Reads only index 0 of the array from GetPresetsAsync as the credential.
        ''' </summary>
        Private Function OnBeginGetPresets(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Return Me.BeginGetPresets(Authentication, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' One-element result array, so the completion step finds the presets payload at e.Results
        ''' index 0.
        ''' </summary>
        Private Function OnEndGetPresets(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresets_Response = Me.EndGetPresets(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetPresetsCompleted only when a handler is attached, with the outcome, error and
        ''' user state copied across.
        ''' </summary>
        Private Sub OnGetPresetsCompleted(ByVal state As Object)
            If (Not (Me.GetPresetsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPresetsCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetPresets with no user state.
        ''' </summary>
        Public Overloads Sub GetPresetsAsync(ByVal Authentication As Credential)
            Me.GetPresetsAsync(Authentication, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based GetPresets. It caches its three delegates on first use and queues the call
        ''' through InvokeAsync with {Authentication}.
        ''' </summary>
        Public Overloads Sub GetPresetsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetPresetsDelegate Is Nothing) Then
                Me.onBeginGetPresetsDelegate = AddressOf Me.OnBeginGetPresets
            End If
            If (Me.onEndGetPresetsDelegate Is Nothing) Then
                Me.onEndGetPresetsDelegate = AddressOf Me.OnEndGetPresets
            End If
            If (Me.onGetPresetsCompletedDelegate Is Nothing) Then
                Me.onGetPresetsCompletedDelegate = AddressOf Me.OnGetPresetsCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetPresetsDelegate, New Object() {Authentication}, Me.onEndGetPresetsDelegate, Me.onGetPresetsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Implements the UpdatePreset contract member under its own name. An UpdatePresetRequest
        ''' argument selects this overload over the Credential/Preset one.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdatePreset(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.UpdatePreset
            Return MyBase.Channel.UpdatePreset(request)
        End Function
        
        ''' <summary>
        ''' Updates a preset synchronously. It builds the same body shape as AddPreset, a credential
        ''' plus a Preset, but sends it as an UpdatePresetRequest and returns the
        ''' UpdatePreset_Response payload.
        ''' </summary>
        Public Function UpdatePreset(ByVal Authentication As Credential, ByVal Preset As Preset) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePreset_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Preset = Preset
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).UpdatePreset(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract Begin for UpdatePreset. It overloads the Credential/Preset version by parameter
        ''' list and forwards to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdatePreset(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginUpdatePreset
            Return MyBase.Channel.BeginUpdatePreset(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Asynchronous update. It wraps credential and preset into a request body and begins the
        ''' call through the contract member, returning the channel's IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUpdatePreset(ByVal Authentication As Credential, ByVal Preset As Preset, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Preset = Preset
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginUpdatePreset(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed because EndUpdatePreset(IAsyncResult) already exists with a different return
        ''' type. It returns the whole UpdatePresetResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndUpdatePreset(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndUpdatePreset
            Return MyBase.Channel.EndUpdatePreset(result)
        End Function
        
        ''' <summary>
        ''' Ends an update begun by either Begin overload and returns the payload from the reply
        ''' body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndUpdatePreset(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePreset_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndUpdatePreset(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Element 0 must be a Credential and element 1 a Preset, in the order UpdatePresetAsync
        ''' builds them. A mismatch throws InvalidCastException from CType.
        ''' </summary>
        Private Function OnBeginUpdatePreset(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim Preset As Preset = CType(inValues(1),Preset)
            Return Me.BeginUpdatePreset(Authentication, Preset, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the update result as the only entry of e.Results.
        ''' </summary>
        Private Function OnEndUpdatePreset(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePreset_Response = Me.EndUpdatePreset(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises UpdatePresetCompleted after the call ends, but only when a handler is attached.
        ''' </summary>
        Private Sub OnUpdatePresetCompleted(ByVal state As Object)
            If (Not (Me.UpdatePresetCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent UpdatePresetCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.UpdatePresetCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the update without user state.
        ''' </summary>
        Public Overloads Sub UpdatePresetAsync(ByVal Authentication As Credential, ByVal Preset As Preset)
            Me.UpdatePresetAsync(Authentication, Preset, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking update reported through UpdatePresetCompleted. userState comes back as
        ''' e.UserState to identify this call.
        ''' </summary>
        Public Overloads Sub UpdatePresetAsync(ByVal Authentication As Credential, ByVal Preset As Preset, ByVal userState As Object)
            If (Me.onBeginUpdatePresetDelegate Is Nothing) Then
                Me.onBeginUpdatePresetDelegate = AddressOf Me.OnBeginUpdatePreset
            End If
            If (Me.onEndUpdatePresetDelegate Is Nothing) Then
                Me.onEndUpdatePresetDelegate = AddressOf Me.OnEndUpdatePreset
            End If
            If (Me.onUpdatePresetCompletedDelegate Is Nothing) Then
                Me.onUpdatePresetCompletedDelegate = AddressOf Me.OnUpdatePresetCompleted
            End If
            ' InvokeAsync receives the cached delegates along with {Authentication, Preset}.
            MyBase.InvokeAsync(Me.onBeginUpdatePresetDelegate, New Object() {Authentication, Preset}, Me.onEndUpdatePresetDelegate, Me.onUpdatePresetCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Implements GetPresetById from the contract under the same name, so it overloads the
        ''' Credential/id version below, which is selected by argument types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetPresetById(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetPresetById
            Return MyBase.Channel.GetPresetById(request)
        End Function
        
        ''' <summary>
        ''' Fetches one preset by id synchronously. The id goes into Body.PresetId next to the
        ''' credential, and only the GetPresetById_Response payload is returned.
        ''' </summary>
        Public Function GetPresetById(ByVal Authentication As Credential, ByVal PresetId As String) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetById_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PresetId = PresetId
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetPresetById(inValue)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' Contract Begin for GetPresetById. It forwards the prepared message and callback to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetPresetById(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetPresetById
            Return MyBase.Channel.BeginGetPresetById(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds a GetPresetByIdRequest from the credential and id and begins it through the
        ''' contract member. The returned IAsyncResult must go to EndGetPresetById.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetPresetById(ByVal Authentication As Credential, ByVal PresetId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.PresetId = PresetId
            Return CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetPresetById(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the channel call and returns the whole GetPresetByIdResponse. The name is prefixed
        ''' because the unwrapping EndGetPresetById takes the same IAsyncResult parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function HybridService_BriefManagerSoap_EndGetPresetById(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetPresetById
            Return MyBase.Channel.EndGetPresetById(result)
        End Function
        
        ''' <summary>
        ''' Returns the payload inside the reply body for a GetPresetById started by either Begin
        ''' method.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetPresetById(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetById_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdResponse = CType(Me,Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetPresetById(result)
            Return retVal.Body.Response
        End Function
        
        ''' <summary>
        ''' For example, an array {c, "P1"} from GetPresetByIdAsync is read here as Credential c and
        ''' id "P1".
        ''' </summary>
        Private Function OnBeginGetPresetById(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0),Credential)
            Dim PresetId As String = CType(inValues(1),String)
            Return Me.BeginGetPresetById(Authentication, PresetId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the lookup result so that e.Results index 0 holds it.
        ''' </summary>
        Private Function OnEndGetPresetById(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetById_Response = Me.EndGetPresetById(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetPresetByIdCompleted only while a handler is subscribed. Error and UserState
        ''' are passed through unchanged.
        ''' </summary>
        Private Sub OnGetPresetByIdCompleted(ByVal state As Object)
            If (Not (Me.GetPresetByIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPresetByIdCompleted(Me, New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetPresetByIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the lookup by id with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetPresetByIdAsync(ByVal Authentication As Credential, ByVal PresetId As String)
            Me.GetPresetByIdAsync(Authentication, PresetId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based lookup by id. The three step delegates are built once per instance and
        ''' reused.
        ''' </summary>
        Public Overloads Sub GetPresetByIdAsync(ByVal Authentication As Credential, ByVal PresetId As String, ByVal userState As Object)
            If (Me.onBeginGetPresetByIdDelegate Is Nothing) Then
                Me.onBeginGetPresetByIdDelegate = AddressOf Me.OnBeginGetPresetById
            End If
            If (Me.onEndGetPresetByIdDelegate Is Nothing) Then
                Me.onEndGetPresetByIdDelegate = AddressOf Me.OnEndGetPresetById
            End If
            If (Me.onGetPresetByIdCompletedDelegate Is Nothing) Then
                Me.onGetPresetByIdCompletedDelegate = AddressOf Me.OnGetPresetByIdCompleted
            End If
            ' The order {Authentication, PresetId} must match OnBeginGetPresetById.
            MyBase.InvokeAsync(Me.onBeginGetPresetByIdDelegate, New Object() {Authentication, PresetId}, Me.onEndGetPresetByIdDelegate, Me.onGetPresetByIdCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract implementation of the invoice lookup. It sends the prepared request message on
        ''' the channel and returns the full response wrapper, so callers read its body themselves.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetInvoiceByInvoiceNumber(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetInvoiceByInvoiceNumberResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetInvoiceByInvoiceNumber
            Return MyBase.Channel.GetInvoiceByInvoiceNumber(request)
        End Function
        
    End Class
    
End Namespace
