' Carries the outcome of five asynchronous service operations, covering presets and invoices, to
' their completion handlers. Each class passes the error, the cancellation flag and the caller
' state to AsyncCompletedEventArgs, and keeps the raw results array it is given. Reading Result
' first lets the base class throw if the call failed or was cancelled. Only after that does it
' cast element zero to the operation's response type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel

Namespace HybridService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class UpdatePresetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array exactly as it was passed in; only element zero is ever read, and only by
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is checked here, so a Nothing or empty array only shows up later, when Result is
        ''' read after a successful call.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UpdatePreset_Response
            Get
                ' Throws a TargetInvocationException wrapping the stored exception when one was
                ' supplied, or otherwise an InvalidOperationException when cancelled, so a failed
                ' call never reaches the cast below.
                Me.RaiseExceptionIfNecessary
                ' If results is Nothing, this raises NullReferenceException, and an empty array
                ' raises IndexOutOfRangeException. A Nothing element returns Nothing, and an
                ' element of another type raises InvalidCastException.
                Return CType(Me.results(0),UpdatePreset_Response)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetPresetByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetPresetById_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Follows the same guard-then-cast order as UpdatePresetCompletedEventArgs,
                ' reading element zero as GetPresetById_Response.
                Return CType(Me.results(0),GetPresetById_Response)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetInvoiceByInvoiceNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetInvoice_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Shares GetInvoice_Response with GetInvoiceByJobIdCompletedEventArgs, so handlers
                ' for both lookups can treat the result the same way.
                Return CType(Me.results(0),GetInvoice_Response)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetInvoiceByJobIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetInvoice_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Uses the same response type as the invoice-number lookup; only the event class
                ' differs.
                Return CType(Me.results(0),GetInvoice_Response)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetInvoicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GetInvoices_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element zero to GetInvoices_Response, a type separate from the
                ' single-invoice GetInvoice_Response.
                Return CType(Me.results(0),GetInvoices_Response)
            End Get
        End Property
    End Class
    
End Namespace
