Option Strict On
Option Explicit On

Namespace HybridService
    
    ''' <summary>
    ''' Completed-event arguments of the operations whose classes Reference.CompletedEventArgs.vb and
    ''' Reference.InvoiceAndPresetCompletedEventArgs.vb lack, in the same form: Result rethrows a
    ''' failed or cancelled call, else casts results(0).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckAuthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the caller's own array, not a copy, so changes the caller makes to it after
        ''' construction change what Result returns. Only element 0 is ever read; any further
        ''' elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Hands the error, the cancellation flag and the caller state to AsyncCompletedEventArgs,
        ''' which exposes them as Error, Cancelled and UserState. The results array is stored as
        ''' given, so a Nothing or empty array is accepted here and only fails later, when Result
        ''' indexes it.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CheckAuth_Response
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set, and an InvalidOperationException when Cancelled is true. Because
                ' it runs before the array is touched, a failed call never reaches the index or
                ' the cast. Handlers should test Error and Cancelled first if they do not want the
                ' exception.
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict, CType from Object gives Nothing for a Nothing element and
                ' throws InvalidCastException for an element of another type. Nothing is cached,
                ' so every read of Result repeats both the check and the cast.
                Return CType(Me.results(0),CheckAuth_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Built the same way as CheckAuthCompletedEventArgs, but Result is typed
    ''' CreateOcrJob_Response. A handler that reads Result while Error is set gets the wrapped
    ''' exception, not a Nothing reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateOcrJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateOcrJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateOcrJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is typed CreateJob_Response, a reply type not named after this operation. The reply's
    ''' type alone therefore does not show which call completed; this arguments class does.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateSafeTransferJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result casts element 0 to CreateSms_Response. As in each class in this file, the array kept
    ''' by the constructor is the caller's own, so later edits to it reach Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateSms_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateSms_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result casts to DisableConsolidatedConsignment_Response. The cast checks the runtime type,
    ''' so an instance of a class derived from it also passes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class DisableConsolidatedConsignmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DisableConsolidatedConsignment_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DisableConsolidatedConsignment_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' EnableConsolidatedConsignment_Response adds no members to BaseResponse. Result therefore
    ''' gives the caller only the reply's Result outcome, with anything else the reply carried left
    ''' in its ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class EnableConsolidatedConsignmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As EnableConsolidatedConsignment_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EnableConsolidatedConsignment_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The reply's Countries is a single ArrayOfString object. Because that member is omitted on
    ''' the wire while Nothing, a successful reply lacking it still yields a reply whose Countries
    ''' is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAllowedFaxCountriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAllowedFaxCountries_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAllowedFaxCountries_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The reply carries Countries as an array of CountryCode. Check Error and Cancelled before
    ''' reading Result, then test Countries for Nothing, since an omitted element reads back as
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAllowedSmsCountriesAndCodesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAllowedSmsCountriesAndCodes_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAllowedSmsCountriesAndCodes_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' GetConsolidatedConsignments_Response declares nothing beyond BaseResponse. Any content
    ''' besides the Result outcome is reachable only through the reply's ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetConsolidatedConsignmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetConsolidatedConsignments_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetConsolidatedConsignments_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Reading Result twice on a cancelled or failed call throws twice, because the check runs on
    ''' every read. Store the returned reply once, after Error and Cancelled have been checked.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetNotificationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetNotifications_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetNotifications_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this class's constructor and Result, as in
    ''' the other classes here. Stepping into Result from a handler lands back in the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetSignatureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetSignature_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetSignature_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Differs from GetSignatureCompletedEventArgs only in the reply type it casts to,
    ''' GetSignatures_Response. Handing a reply of the other type to this class makes Result throw
    ''' InvalidCastException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetSignaturesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetSignatures_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetSignatures_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' GetSignedFiles_Response declares nothing beyond BaseResponse. Whatever the reply carries
    ''' besides Result lands in its ExtensionData, with no typed member to read it from.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetSignedFilesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetSignedFiles_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetSignedFiles_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result casts to PreviewCopie_Response. The userState passed to the constructor comes back as
    ''' UserState, letting a handler match this completion to the call that started it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PreviewCopieCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PreviewCopie_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PreviewCopie_Response)
            End Get
        End Property
    End Class
    
End Namespace
