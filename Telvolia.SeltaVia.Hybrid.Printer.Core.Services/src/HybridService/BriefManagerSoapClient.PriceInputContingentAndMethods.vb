Namespace HybridService

    Partial Public Class BriefManagerSoapClient
        Inherits System.ServiceModel.ClientBase(Of Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap)
        Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap

        ''' <summary>
        ''' Completion callback handed to InvokeAsync for CalculatePriceShort; ClientBase posts it
        ''' through the AsyncOperation captured when the call started, so from a UI thread the event
        ''' is raised on that thread rather than on the thread that received the reply.
        ''' </summary>
        Private Sub OnCalculatePriceShortCompleted(ByVal state As Object)
            ' In VB the hidden CalculatePriceShortCompletedEvent field is Nothing while no handler
            ' is attached; then the result and any error are dropped without notice, so callers
            ' that need to see failures must subscribe before starting the call.
            If (Not (Me.CalculatePriceShortCompletedEvent) Is Nothing) Then
                ' The state is the InvokeAsyncCompletedEventArgs built by ClientBase: Results
                ' holds the Object array returned by the end delegate, and Error is set instead
                ' when the begin or end step threw.
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                ' Me is passed as sender so one handler can serve several client instances, and
                ' UserState carries the caller's token from the Async overload through to the
                ' handler unchanged.
                RaiseEvent CalculatePriceShortCompleted(Me, New CalculatePriceShortCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Convenience overload that starts the call with userState Nothing, so handlers cannot
        ''' tell overlapping calls apart by UserState.
        ''' </summary>
        Public Overloads Sub CalculatePriceShortAsync(ByVal Authentication As Credential, ByVal PageWithRecipient() As Byte, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Transport As Integer, ByVal Attachments As Integer, ByVal TackAttachments As Boolean, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer)
            Me.CalculatePriceShortAsync(Authentication, PageWithRecipient, Pages, Color, Duplex, Enveloping, Transport, Attachments, TackAttachments, SmsRecipient, FaxRecipient, SmsMessage, PaymentForm, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based entry point: it returns at once and the outcome, success or failure, arrives
        ''' only through the CalculatePriceShortCompleted event.
        ''' </summary>
        Public Overloads Sub CalculatePriceShortAsync(ByVal Authentication As Credential, ByVal PageWithRecipient() As Byte, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Transport As Integer, ByVal Attachments As Integer, ByVal TackAttachments As Boolean, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer, ByVal userState As Object)
            ' Each of the three delegates is created on first use and kept in an instance field,
            ' so later calls on this client reuse the same delegate objects instead of allocating
            ' new ones.
            If (Me.onBeginCalculatePriceShortDelegate Is Nothing) Then
                Me.onBeginCalculatePriceShortDelegate = AddressOf Me.OnBeginCalculatePriceShort
            End If
            If (Me.onEndCalculatePriceShortDelegate Is Nothing) Then
                Me.onEndCalculatePriceShortDelegate = AddressOf Me.OnEndCalculatePriceShort
            End If
            If (Me.onCalculatePriceShortCompletedDelegate Is Nothing) Then
                Me.onCalculatePriceShortCompletedDelegate = AddressOf Me.OnCalculatePriceShortCompleted
            End If
            ' The 13 arguments are boxed into an Object array whose positions the begin delegate
            ' reads back by index, so adding, removing or reordering a value here needs the same
            ' change on the reading side.
            MyBase.InvokeAsync(Me.onBeginCalculatePriceShortDelegate, New Object() {Authentication, PageWithRecipient, Pages, Color, Duplex, Enveloping, Transport, Attachments, TackAttachments, SmsRecipient, FaxRecipient, SmsMessage, PaymentForm}, Me.onEndCalculatePriceShortDelegate, Me.onCalculatePriceShortCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Contract member taking the whole message; EditorBrowsable Advanced hides it from
        ''' IntelliSense under default settings so callers normally see the flat-argument overload.
        ''' The channel serialises the request, sends it and blocks until a reply or fault arrives,
        ''' and any exception it throws propagates unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function CalculatePriceDataSafe(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CalculatePriceDataSafe
            Return MyBase.Channel.CalculatePriceDataSafe(request)
        End Function

        ''' <summary>
        ''' Flat-argument overload: builds the request message, sends it synchronously and returns
        ''' only CalculatePriceDataSafeResult from the reply Body, keeping the SOAP message wrapper
        ''' types out of the caller's hands.
        ''' </summary>
        Public Function CalculatePriceDataSafe(ByVal Authentication As Credential, ByVal Level As Integer, ByVal Files As Integer, ByVal Size As Integer) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePrice_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequest()
            ' Every argument is stored on Body rather than on the message object, so a Body
            ' instance is attached before any field is set.
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Level = Level
            inValue.Body.Files = Files
            inValue.Body.Size = Size
            ' Casting Me to BriefManagerSoap routes the call to the contract implementation, the
            ' message overload above, rather than back into this flat overload.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CalculatePriceDataSafe(inValue)
            ' Relies on the reply carrying a Body; if it is Nothing this member access throws
            ' NullReferenceException.
            Return retVal.Body.CalculatePriceDataSafeResult
        End Function

        ''' <summary>
        ''' Message-form start of the Begin/End pair; the returned IAsyncResult must later be given
        ''' to an EndCalculatePriceDataSafe member of this same client, and callback, when not
        ''' Nothing, runs once the reply is ready.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCalculatePriceDataSafe(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCalculatePriceDataSafe
            Return MyBase.Channel.BeginCalculatePriceDataSafe(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same request as the synchronous overload and starts the exchange without
        ''' waiting; asyncState comes back as AsyncState on the returned IAsyncResult so the
        ''' callback can recover its context.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCalculatePriceDataSafe(ByVal Authentication As Credential, ByVal Level As Integer, ByVal Files As Integer, ByVal Size As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Level = Level
            inValue.Body.Files = Files
            inValue.Body.Size = Size
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCalculatePriceDataSafe(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Contract End member under a prefixed name, leaving the plain EndCalculatePriceDataSafe
        ''' name free for the overload that returns the unwrapped result; the Implements clause, not
        ''' the name, binds it to the contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_EndCalculatePriceDataSafe(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCalculatePriceDataSafe
            Return MyBase.Channel.EndCalculatePriceDataSafe(result)
        End Function

        ''' <summary>
        ''' Completes a call started by either BeginCalculatePriceDataSafe overload; it blocks if
        ''' the reply has not yet arrived, and errors from the exchange surface when this is called.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndCalculatePriceDataSafe(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePrice_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceDataSafeResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCalculatePriceDataSafe(result)
            Return retVal.Body.CalculatePriceDataSafeResult
        End Function

        ''' <summary>
        ''' Begin delegate for InvokeAsync: reads the boxed values back by position, index 0
        ''' Authentication through index 3 Size, matching the array built in
        ''' CalculatePriceDataSafeAsync.
        ''' </summary>
        Private Function OnBeginCalculatePriceDataSafe(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0), Credential)
            ' CType from Object follows VB conversion rules, not a strict unbox, so a misplaced
            ' value may convert silently instead of failing: a boxed True at this index would
            ' arrive as Level = -1.
            Dim Level As System.Int32 = CType(inValues(1), System.Int32)
            Dim Files As System.Int32 = CType(inValues(2), System.Int32)
            Dim Size As System.Int32 = CType(inValues(3), System.Int32)
            Return Me.BeginCalculatePriceDataSafe(Authentication, Level, Files, Size, callback, asyncState)
        End Function

        ''' <summary>
        ''' End delegate: InvokeAsync expects an Object array, so the single unwrapped result goes
        ''' at index 0 and becomes Results(0) in the completion callback.
        ''' </summary>
        Private Function OnEndCalculatePriceDataSafe(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePrice_Response = Me.EndCalculatePriceDataSafe(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises CalculatePriceDataSafeCompleted with the one-element Results array produced by
        ''' OnEndCalculatePriceDataSafe, following the same guarded pattern as the
        ''' CalculatePriceShort callback.
        ''' </summary>
        Private Sub OnCalculatePriceDataSafeCompleted(ByVal state As Object)
            If (Not (Me.CalculatePriceDataSafeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CalculatePriceDataSafeCompleted(Me, New CalculatePriceDataSafeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Starts the call with userState Nothing.
        ''' </summary>
        Public Overloads Sub CalculatePriceDataSafeAsync(ByVal Authentication As Credential, ByVal Level As Integer, ByVal Files As Integer, ByVal Size As Integer)
            Me.CalculatePriceDataSafeAsync(Authentication, Level, Files, Size, Nothing)
        End Sub

        ''' <summary>
        ''' Returns before the request is sent; userState is handed back unchanged as UserState in
        ''' the CalculatePriceDataSafeCompleted event args.
        ''' </summary>
        Public Overloads Sub CalculatePriceDataSafeAsync(ByVal Authentication As Credential, ByVal Level As Integer, ByVal Files As Integer, ByVal Size As Integer, ByVal userState As Object)
            If (Me.onBeginCalculatePriceDataSafeDelegate Is Nothing) Then
                Me.onBeginCalculatePriceDataSafeDelegate = AddressOf Me.OnBeginCalculatePriceDataSafe
            End If
            If (Me.onEndCalculatePriceDataSafeDelegate Is Nothing) Then
                Me.onEndCalculatePriceDataSafeDelegate = AddressOf Me.OnEndCalculatePriceDataSafe
            End If
            If (Me.onCalculatePriceDataSafeCompletedDelegate Is Nothing) Then
                Me.onCalculatePriceDataSafeCompletedDelegate = AddressOf Me.OnCalculatePriceDataSafeCompleted
            End If
            ' Array order Authentication, Level, Files, Size must match the indexes read in
            ' OnBeginCalculatePriceDataSafe.
            MyBase.InvokeAsync(Me.onBeginCalculatePriceDataSafeDelegate, New Object() {Authentication, Level, Files, Size}, Me.onEndCalculatePriceDataSafeDelegate, Me.onCalculatePriceDataSafeCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message-form contract member for CalculatePriceInput, forwarding the request to the
        ''' channel and blocking until the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function CalculatePriceInput(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.CalculatePriceInput
            Return MyBase.Channel.CalculatePriceInput(request)
        End Function

        ''' <summary>
        ''' Unlike CalculatePriceShort this overload takes Postage and has no page bytes, attachment
        ''' count or TackAttachments; the reply's Response field is what it returns.
        ''' </summary>
        Public Function CalculatePriceInput(ByVal Authentication As Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Postage As Integer, ByVal Transport As Integer, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInput_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Pages = Pages
            inValue.Body.Color = Color
            inValue.Body.Duplex = Duplex
            inValue.Body.Enveloping = Enveloping
            ' Postage, like every integer here, is copied without any range check, so out-of-range
            ' values reach the service unchanged.
            inValue.Body.Postage = Postage
            inValue.Body.Transport = Transport
            ' Strings are assigned as given, without trimming or null checks, so Nothing is passed
            ' on as Nothing.
            inValue.Body.SmsRecipient = SmsRecipient
            inValue.Body.FaxRecipient = FaxRecipient
            inValue.Body.SmsMessage = SmsMessage
            inValue.Body.PaymentForm = PaymentForm
            ' Goes through the interface cast to the message overload, so the blocking send
            ' happens inside CalculatePriceInput(request).
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).CalculatePriceInput(inValue)
            ' Here the reply field is named Response, not CalculatePriceInputResult as in the
            ' DataSafe pair; a change to the reply type must be mirrored both here and in
            ' EndCalculatePriceInput.
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Message-form Begin member; its IAsyncResult pairs only with an EndCalculatePriceInput
        ''' member of this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCalculatePriceInput(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginCalculatePriceInput
            Return MyBase.Channel.BeginCalculatePriceInput(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Starts CalculatePriceInput without blocking; it fills the request exactly as the
        ''' synchronous overload does, so any change to the field list belongs in both places.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCalculatePriceInput(ByVal Authentication As Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Postage As Integer, ByVal Transport As Integer, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputRequestBody()
            inValue.Body.Authentication = Authentication
            inValue.Body.Pages = Pages
            inValue.Body.Color = Color
            inValue.Body.Duplex = Duplex
            inValue.Body.Enveloping = Enveloping
            inValue.Body.Postage = Postage
            inValue.Body.Transport = Transport
            inValue.Body.SmsRecipient = SmsRecipient
            inValue.Body.FaxRecipient = FaxRecipient
            inValue.Body.SmsMessage = SmsMessage
            inValue.Body.PaymentForm = PaymentForm
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginCalculatePriceInput(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Contract End member kept under a prefixed name; EndCalculatePriceInput below reaches it
        ''' through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_EndCalculatePriceInput(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndCalculatePriceInput
            Return MyBase.Channel.EndCalculatePriceInput(result)
        End Function

        ''' <summary>
        ''' Finishes the exchange, blocking if the reply is still pending, and unwraps
        ''' Body.Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndCalculatePriceInput(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInput_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInputResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndCalculatePriceInput(result)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Unpacks eleven positional values in the order CalculatePriceInputAsync boxes them: 0
        ''' Authentication, 1 Pages, 2 Color, 3 Duplex, 4 Enveloping, 5 Postage, 6 Transport, 7
        ''' SmsRecipient, 8 FaxRecipient, 9 SmsMessage, 10 PaymentForm.
        ''' </summary>
        Private Function OnBeginCalculatePriceInput(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0), Credential)
            Dim Pages As System.Int32 = CType(inValues(1), System.Int32)
            ' VB conversion also applies to Boolean: a boxed Integer 0 here would give False and
            ' any other integer True, so swapping Color with an integer neighbour would not raise
            ' an error.
            Dim Color As System.Boolean = CType(inValues(2), System.Boolean)
            Dim Duplex As System.Boolean = CType(inValues(3), System.Boolean)
            Dim Enveloping As System.Int32 = CType(inValues(4), System.Int32)
            Dim Postage As System.Int32 = CType(inValues(5), System.Int32)
            Dim Transport As System.Int32 = CType(inValues(6), System.Int32)
            ' A Nothing element stays Nothing through CType to String, so absent recipients pass
            ' through to the request unchanged.
            Dim SmsRecipient As System.String = CType(inValues(7), System.String)
            Dim FaxRecipient As System.String = CType(inValues(8), System.String)
            Dim SmsMessage As System.String = CType(inValues(9), System.String)
            ' Index 10 is the last element; an array shorter than eleven entries throws
            ' IndexOutOfRangeException here, which ClientBase reports through Error.
            Dim PaymentForm As System.Int32 = CType(inValues(10), System.Int32)
            Return Me.BeginCalculatePriceInput(Authentication, Pages, Color, Duplex, Enveloping, Postage, Transport, SmsRecipient, FaxRecipient, SmsMessage, PaymentForm, callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the unwrapped CalculatePriceInput_Response for InvokeAsync; an exception from
        ''' EndCalculatePriceInput is caught by ClientBase and reported through Error in the
        ''' completed args rather than thrown to the Async caller.
        ''' </summary>
        Private Function OnEndCalculatePriceInput(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.CalculatePriceInput_Response = Me.EndCalculatePriceInput(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises CalculatePriceInputCompleted only when a handler is attached; Cancelled in the
        ''' args is whatever ClientBase reports, as nothing shown here cancels a call.
        ''' </summary>
        Private Sub OnCalculatePriceInputCompleted(ByVal state As Object)
            If (Not (Me.CalculatePriceInputCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent CalculatePriceInputCompleted(Me, New CalculatePriceInputCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Omits userState, so UserState in the event args is Nothing.
        ''' </summary>
        Public Overloads Sub CalculatePriceInputAsync(ByVal Authentication As Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Postage As Integer, ByVal Transport As Integer, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer)
            Me.CalculatePriceInputAsync(Authentication, Pages, Color, Duplex, Enveloping, Postage, Transport, SmsRecipient, FaxRecipient, SmsMessage, PaymentForm, Nothing)
        End Sub

        ''' <summary>
        ''' Non-blocking counterpart of the flat CalculatePriceInput overload; the same eleven
        ''' values travel through InvokeAsync and OnBeginCalculatePriceInput to
        ''' BeginCalculatePriceInput.
        ''' </summary>
        Public Overloads Sub CalculatePriceInputAsync(ByVal Authentication As Credential, ByVal Pages As Integer, ByVal Color As Boolean, ByVal Duplex As Boolean, ByVal Enveloping As Integer, ByVal Postage As Integer, ByVal Transport As Integer, ByVal SmsRecipient As String, ByVal FaxRecipient As String, ByVal SmsMessage As String, ByVal PaymentForm As Integer, ByVal userState As Object)
            If (Me.onBeginCalculatePriceInputDelegate Is Nothing) Then
                Me.onBeginCalculatePriceInputDelegate = AddressOf Me.OnBeginCalculatePriceInput
            End If
            If (Me.onEndCalculatePriceInputDelegate Is Nothing) Then
                Me.onEndCalculatePriceInputDelegate = AddressOf Me.OnEndCalculatePriceInput
            End If
            If (Me.onCalculatePriceInputCompletedDelegate Is Nothing) Then
                Me.onCalculatePriceInputCompletedDelegate = AddressOf Me.OnCalculatePriceInputCompleted
            End If
            ' Eleven values boxed in a fixed order; OnBeginCalculatePriceInput relies on Postage
            ' at index 5 and PaymentForm at index 10.
            MyBase.InvokeAsync(Me.onBeginCalculatePriceInputDelegate, New Object() {Authentication, Pages, Color, Duplex, Enveloping, Postage, Transport, SmsRecipient, FaxRecipient, SmsMessage, PaymentForm}, Me.onEndCalculatePriceInputDelegate, Me.onCalculatePriceInputCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Contract member implemented under a prefixed name, so code holding a BriefManagerSoap
        ''' reference calls it as GetContingent, while on the class it is visible only by this name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_GetContingent(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetContingent
            Return MyBase.Channel.GetContingent(request)
        End Function

        ''' <summary>
        ''' Needs only Authentication; the request body has no other field, and the Response field
        ''' of the reply Body is returned.
        ''' </summary>
        Public Function GetContingent(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingent_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequestBody()
            inValue.Body.Authentication = Authentication
            ' The interface cast reaches the prefixed member above, because the class has no
            ' GetContingent that takes a request message.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetContingent(inValue)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Prefixed Begin member for the contract; callers on the class use BeginGetContingent with
        ''' a Credential instead.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_BeginGetContingent(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetContingent
            Return MyBase.Channel.BeginGetContingent(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the one-field request and starts it without waiting; unlike the flat synchronous
        ''' GetContingent it is also marked Advanced and so hidden from IntelliSense by default.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetContingent(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetContingent(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Prefixed End member returning the raw reply message; EndGetContingent calls it through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_EndGetContingent(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetContingent
            Return MyBase.Channel.EndGetContingent(result)
        End Function

        ''' <summary>
        ''' Blocks until the GetContingent reply is available, then unwraps Body.Response; the
        ''' IAsyncResult must come from a BeginGetContingent call on this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetContingent(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingent_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingentResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetContingent(result)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Only index 0 is read, matching the single-element array that GetContingentAsync builds.
        ''' </summary>
        Private Function OnBeginGetContingent(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0), Credential)
            Return Me.BeginGetContingent(Authentication, callback, asyncState)
        End Function

        ''' <summary>
        ''' Places the GetContingent_Response at index 0 of the result array handed to InvokeAsync.
        ''' </summary>
        Private Function OnEndGetContingent(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetContingent_Response = Me.EndGetContingent(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Dispatches the completion as GetContingentCompleted; without a subscriber the outcome is
        ''' discarded.
        ''' </summary>
        Private Sub OnGetContingentCompleted(ByVal state As Object)
            If (Not (Me.GetContingentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetContingentCompleted(Me, New GetContingentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Starts GetContingent with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetContingentAsync(ByVal Authentication As Credential)
            Me.GetContingentAsync(Authentication, Nothing)
        End Sub

        ''' <summary>
        ''' Non-blocking query whose result is delivered only through GetContingentCompleted.
        ''' </summary>
        Public Overloads Sub GetContingentAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetContingentDelegate Is Nothing) Then
                Me.onBeginGetContingentDelegate = AddressOf Me.OnBeginGetContingent
            End If
            If (Me.onEndGetContingentDelegate Is Nothing) Then
                Me.onEndGetContingentDelegate = AddressOf Me.OnEndGetContingent
            End If
            If (Me.onGetContingentCompletedDelegate Is Nothing) Then
                Me.onGetContingentCompletedDelegate = AddressOf Me.OnGetContingentCompleted
            End If
            ' Authentication is the only boxed value, read back at index 0 by
            ' OnBeginGetContingent.
            MyBase.InvokeAsync(Me.onBeginGetContingentDelegate, New Object() {Authentication}, Me.onEndGetContingentDelegate, Me.onGetContingentCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Contract member for GetAvailableEnvelopingMethods under a prefixed name; it forwards the
        ''' request to the channel and blocks.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_GetAvailableEnvelopingMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAvailableEnvelopingMethods
            Return MyBase.Channel.GetAvailableEnvelopingMethods(request)
        End Function

        ''' <summary>
        ''' Sends Authentication alone and returns the reply Body's Response field as
        ''' GetAvailableEnvelopingMethods_Response.
        ''' </summary>
        Public Function GetAvailableEnvelopingMethods(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethods_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            ' The cast resolves to the prefixed contract member, the only
            ' GetAvailableEnvelopingMethods that accepts a request message.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAvailableEnvelopingMethods(inValue)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Prefixed Begin member; the class-facing BeginGetAvailableEnvelopingMethods builds the
        ''' request and calls it through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_BeginGetAvailableEnvelopingMethods(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAvailableEnvelopingMethods
            Return MyBase.Channel.BeginGetAvailableEnvelopingMethods(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Starts the enveloping-methods query without blocking, passing callback and asyncState
        ''' straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetAvailableEnvelopingMethods(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAvailableEnvelopingMethods(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Prefixed End member returning the full reply message to the unwrapping overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_EndGetAvailableEnvelopingMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAvailableEnvelopingMethods
            Return MyBase.Channel.EndGetAvailableEnvelopingMethods(result)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from a BeginGetAvailableEnvelopingMethods call on this
        ''' client; blocks until the reply is there, then returns Body.Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetAvailableEnvelopingMethods(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethods_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethodsResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAvailableEnvelopingMethods(result)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Reads Authentication from index 0, the only element GetAvailableEnvelopingMethodsAsync
        ''' boxes.
        ''' </summary>
        Private Function OnBeginGetAvailableEnvelopingMethods(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0), Credential)
            Return Me.BeginGetAvailableEnvelopingMethods(Authentication, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the unwrapped response as the single Results element seen by the completion
        ''' callback.
        ''' </summary>
        Private Function OnEndGetAvailableEnvelopingMethods(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailableEnvelopingMethods_Response = Me.EndGetAvailableEnvelopingMethods(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetAvailableEnvelopingMethodsCompleted with Me as sender when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnGetAvailableEnvelopingMethodsCompleted(ByVal state As Object)
            If (Not (Me.GetAvailableEnvelopingMethodsCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of BriefManagerSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAvailableEnvelopingMethodsCompleted(Me, New GetAvailableEnvelopingMethodsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Starts the query with userState Nothing.
        ''' </summary>
        Public Overloads Sub GetAvailableEnvelopingMethodsAsync(ByVal Authentication As Credential)
            Me.GetAvailableEnvelopingMethodsAsync(Authentication, Nothing)
        End Sub

        ''' <summary>
        ''' Returns immediately; the outcome arrives through GetAvailableEnvelopingMethodsCompleted,
        ''' with userState echoed as UserState.
        ''' </summary>
        Public Overloads Sub GetAvailableEnvelopingMethodsAsync(ByVal Authentication As Credential, ByVal userState As Object)
            If (Me.onBeginGetAvailableEnvelopingMethodsDelegate Is Nothing) Then
                Me.onBeginGetAvailableEnvelopingMethodsDelegate = AddressOf Me.OnBeginGetAvailableEnvelopingMethods
            End If
            If (Me.onEndGetAvailableEnvelopingMethodsDelegate Is Nothing) Then
                Me.onEndGetAvailableEnvelopingMethodsDelegate = AddressOf Me.OnEndGetAvailableEnvelopingMethods
            End If
            If (Me.onGetAvailableEnvelopingMethodsCompletedDelegate Is Nothing) Then
                Me.onGetAvailableEnvelopingMethodsCompletedDelegate = AddressOf Me.OnGetAvailableEnvelopingMethodsCompleted
            End If
            ' The single-element array must stay aligned with index 0 in
            ' OnBeginGetAvailableEnvelopingMethods.
            MyBase.InvokeAsync(Me.onBeginGetAvailableEnvelopingMethodsDelegate, New Object() {Authentication}, Me.onEndGetAvailableEnvelopingMethodsDelegate, Me.onGetAvailableEnvelopingMethodsCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Contract member for GetAvailablePaperMethodes under a prefixed name; forwards to the
        ''' channel and blocks for the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_GetAvailablePaperMethodes(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequest) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.GetAvailablePaperMethodes
            Return MyBase.Channel.GetAvailablePaperMethodes(request)
        End Function

        ''' <summary>
        ''' The return type is spelled GetAvailablePaperMethods_Response while the request and reply
        ''' message types use Methodes; both spellings have to be used as they stand for the code to
        ''' compile against these types.
        ''' </summary>
        Public Function GetAvailablePaperMethodes(ByVal Authentication As Credential) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethods_Response
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequestBody()
            inValue.Body.Authentication = Authentication
            ' The interface cast reaches the prefixed member above, which sends the request over
            ' the channel.
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).GetAvailablePaperMethodes(inValue)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Prefixed Begin member called by BeginGetAvailablePaperMethodes through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_BeginGetAvailablePaperMethodes(ByVal request As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.BeginGetAvailablePaperMethodes
            Return MyBase.Channel.BeginGetAvailablePaperMethodes(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the Authentication-only request and starts it without waiting for the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetAvailablePaperMethodes(ByVal Authentication As Credential, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequest = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequest()
            inValue.Body = New Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesRequestBody()
            inValue.Body.Authentication = Authentication
            Return CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).BeginGetAvailablePaperMethodes(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Prefixed End member returning the raw GetAvailablePaperMethodesResponse message.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function HybridService_BriefManagerSoap_EndGetAvailablePaperMethodes(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesResponse Implements Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap.EndGetAvailablePaperMethodes
            Return MyBase.Channel.EndGetAvailablePaperMethodes(result)
        End Function

        ''' <summary>
        ''' Completes the paper-methods query, blocking if needed, and unwraps Body.Response into
        ''' GetAvailablePaperMethods_Response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetAvailablePaperMethodes(ByVal result As System.IAsyncResult) As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethods_Response
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethodesResponse = CType(Me, Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.BriefManagerSoap).EndGetAvailablePaperMethodes(result)
            Return retVal.Body.Response
        End Function

        ''' <summary>
        ''' Begin delegate in the same shape as the other Authentication-only operations: index 0
        ''' holds the Credential.
        ''' </summary>
        Private Function OnBeginGetAvailablePaperMethodes(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Authentication As Credential = CType(inValues(0), Credential)
            Return Me.BeginGetAvailablePaperMethodes(Authentication, callback, asyncState)
        End Function

        ''' <summary>
        ''' End delegate wrapping the paper-methods result in a one-element Object array, the shape
        ''' InvokeAsync passes on as Results.
        ''' </summary>
        Private Function OnEndGetAvailablePaperMethodes(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.GetAvailablePaperMethods_Response = Me.EndGetAvailablePaperMethodes(result)
            Return New Object() {retVal}
        End Function

    End Class

End Namespace
