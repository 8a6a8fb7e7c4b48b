' Wraps the outcome of each asynchronous service call so that code receiving a completion can read
' it as one strongly typed value. Every class here derives from AsyncCompletedEventArgs and keeps
' the raw Object array of returned values. Data enters through the constructor, which passes the
' error, the cancellation flag and the caller state to the base class and stores the array.
' Control leaves through the Result getter, which first calls RaiseExceptionIfNecessary and only
' then casts element 0. Because of that order, Error and Cancelled can be read freely, but reading
' Result on a failed or cancelled completion throws instead of returning. Several classes share a
' response type, so one piece of consuming code can serve more than one operation.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model


Namespace HybridService
    
    ''' <summary>
    ''' Holds the completion of the CreateJob call. Every class below repeats this exact shape with
    ''' a different Result type, so any change to the pattern has to be made in each of them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw values the call returned. Result reads only element 0 and ignores any
        ''' further elements.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Visual Basic requires the base constructor call to come first. The base class keeps
            ' exception, cancelled and userState and exposes them as Error, Cancelled and
            ' UserState.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored without being copied, so if its creator later changes
            ' the same array, Result sees the change.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateJob_Response
            Get
                ' Throws TargetInvocationException, with the stored exception as InnerException,
                ' when an exception was given. Otherwise it throws InvalidOperationException when
                ' cancelled is True. The error is checked first, so exception = a TimeoutException
                ' together with cancelled = True yields the TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On rules out an implicit narrowing from Object, which is why an
                ' explicit conversion is needed here. A Nothing array gives
                ' NullReferenceException, an empty one gives IndexOutOfRangeException, and an
                ' element not of the declared type gives InvalidCastException.
                Return CType(Me.results(0),CreateJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the completion of CreateAdvertisingJob and matches the class above in every respect
    ''' except the Result type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateAdvertisingJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateAdvertisingJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Worked case: results = {resp}, exception = Nothing and cancelled = False pass
                ' the check and return resp. With results = {resp, x}, x is never looked at.
                Return CType(Me.results(0),CreateAdvertisingJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Code that wants to avoid an exception can test the inherited Error and Cancelled first,
    ''' because those only return stored values while Result throws on either.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateBatchJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateBatchJob_Response
            Get
                ' The check runs on every read, not just once, so each access of Result on a
                ' failed completion throws again.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateBatchJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The Result type of this class is spelled GetJobstatus_Response, with a lowercase s, and must
    ''' be written that way wherever it is named.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetJobStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is private and has no setter, so this constructor is the only place in the
            ' class that assigns it.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetJobstatus_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetJobstatus_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetJobIdFromClientTransactionIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed through untouched and comes back as UserState. That lets the
        ''' receiver match this completion to the call that started it when several of these calls
        ''' are outstanding.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetJobIdFromClientTransactionId_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetJobIdFromClientTransactionId_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PreviewDocumentFirstPageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PreviewDocumentFirstPage_Response
            Get
                ' With cancelled = True and exception = Nothing, this throws
                ' InvalidOperationException and the cast below never runs. A results array of
                ' Nothing therefore causes no NullReferenceException in that case.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PreviewDocumentFirstPage_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Both this class and GetDocumentRecipientCompletedEventArgs below mention a document
    ''' recipient in their names, but their Result types differ, so the two are not interchangeable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PreviewDocumentRecipientCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' No argument is checked here. A Nothing exception means success only because
            ' RaiseExceptionIfNecessary later tests it against Nothing.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PreviewDocumentRecipient_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PreviewDocumentRecipient_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetDocumentRecipientCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetDocumentRecipient_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' The check above looks only at the error and cancel state, not at the array. With
                ' exception = Nothing, cancelled = False and results = {}, this index throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),GetDocumentRecipient_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalculateAdvertisingJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Arguments go to the base class in the order exception, cancelled, userState. That
            ' differs from this constructor's own parameter order, where results comes first.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CalculateAdvertisingJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CalculateAdvertisingJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' CalculateAdvertisingJobInput_Response is its own type, separate from the one returned by the
    ''' class above, so the two Results cannot be swapped.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalculateAdvertisingJobInputCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CalculateAdvertisingJobInput_Response
            Get
                ' Because the exception is wrapped, code around Result that catches the original
                ' exception type must instead catch TargetInvocationException and inspect
                ' InnerException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CalculateAdvertisingJobInput_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' CalculatePriceDataSafeCompletedEventArgs further down returns the same
    ''' CalculatePrice_Response, so one piece of code can consume the Result of either.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalculatePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to be a CalculatePrice_Response. The constructor does not verify
        ''' this, so a mismatch surfaces only when Result is first read.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CalculatePrice_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CalculatePrice_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Despite the Short in the class name, Result is a CalculatePriceInput_Response, the same type
    ''' that CalculatePriceInputCompletedEventArgs returns.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalculatePriceShortCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CalculatePriceInput_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast target is CalculatePriceInput_Response, so an element 0 not of that
                ' type makes this throw InvalidCastException, even on a successful call.
                Return CType(Me.results(0),CalculatePriceInput_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Only the class itself tells this completion apart from CalculatePriceCompletedEventArgs,
    ''' because both Results are CalculatePrice_Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalculatePriceDataSafeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Whatever array is given is kept, Nothing included. A Nothing array fails only later,
            ' in Result, and only when neither an error nor a cancellation was recorded.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CalculatePrice_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CalculatePrice_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This class shares CalculatePriceInput_Response with CalculatePriceShortCompletedEventArgs
    ''' above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CalculatePriceInputCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CalculatePriceInput_Response
            Get
                ' Exceptions raised here or by the cast below propagate straight out of the
                ' property getter to whoever read Result. Nothing in this class catches them.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CalculatePriceInput_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetContingentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Because the reference is kept, the array stays reachable for as long as this object
            ' does.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetContingent_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetContingent_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAvailableEnvelopingMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAvailableEnvelopingMethods_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Trace for success: results = {m}, with m a
                ' GetAvailableEnvelopingMethods_Response, exception = Nothing and cancelled =
                ' False. The check passes and m is returned as is.
                Return CType(Me.results(0),GetAvailableEnvelopingMethods_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The class name ends in Methodes while its Result type is GetAvailablePaperMethods_Response,
    ''' so a text search for one spelling misses the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAvailablePaperMethodesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The parameters mirror the other classes exactly, so the same four values can be passed
        ''' to the constructor of any of them.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAvailablePaperMethods_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAvailablePaperMethods_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAvailableConvertMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAvailableConvertMethods_Response
            Get
                ' Checking before indexing means that, whenever an exception was recorded, the
                ' failure is reported through it rather than as a cast or index error from the
                ' results array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAvailableConvertMethods_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetSupportedFileFormatsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Declared as Object() because the constructor receives the returned values untyped.
        ''' Result restores the static type.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetSupportedFileFormats_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetSupportedFileFormats_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAvailableDeliverByMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAvailableDeliverByMethods_Response
            Get
                ' Cancellation alone, with no error, turns this into InvalidOperationException.
                ' Error is then Nothing, so handling based on InnerException does not apply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAvailableDeliverByMethods_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The plural GetAttachments has its own response type, GetAttachments_Response. The singular
    ''' GetAttachment further down is a separate class with a separate type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAttachmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not handed to the base class. Only this field keeps it, so Result is
            ' the single way back to the returned values.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAttachments_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAttachments_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetUserGroupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Nothing is cached: each read repeats the check and the cast, and returns the same
        ''' element 0 as long as the array is unchanged.
        ''' </summary>
        Public ReadOnly Property Result() As GetUserGroups_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetUserGroups_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetUsersInGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' When exception is not Nothing, the results array may hold anything, since Result throws
        ''' before touching it.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetUsersInGroup_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetUsersInGroup_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetCostObjectsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetCostObjects_Response
            Get
                ' Example: exception = a FaultException and cancelled = False. The check throws
                ' TargetInvocationException, whose InnerException is that FaultException, and the
                ' cast below is skipped.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetCostObjects_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAttachmentPreviewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' cancelled = True without an exception is stored like any other state. It only
            ' becomes an error when Result is read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAttachmentPreview_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAttachmentPreview_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateCircularJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateCircularJob_Response
            Get
                ' Every Result getter in this file starts with this call, so none of them can hand
                ' back element 0 from a failed or cancelled completion.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateCircularJob_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CreateSerialJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 of this array is read, so a results array with a single element is enough.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CreateSerialJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CreateSerialJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The singular class returns GetAttachment_Response, not the GetAttachments_Response of the
    ''' plural class above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAttachment_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' With exception = Nothing, cancelled = False and results = {att}, the read
                ' returns att. With exception set as well, the array is never reached.
                Return CType(Me.results(0),GetAttachment_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' As with the paper class, the name says Methodes but the Result type is
    ''' GetAvailableAttachmentMethods_Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAvailableAttachmentMethodesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Construction only stores the four arguments. No work on the returned values happens
        ''' until Result is read.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAvailableAttachmentMethods_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAvailableAttachmentMethods_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' GetJobsList_Response is a different type from the GetJobs_Response shared by three classes
    ''' below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetJobsListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetJobsList_Response
            Get
                ' When both exception and cancelled are set, the caller sees only the
                ' TargetInvocationException, because the error test comes first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetJobsList_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' GetJobsByReferenceId and GetJobsToApprove return the same GetJobs_Response, so code reading
    ''' Result can be shared among the three.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetJobsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetJobs_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Because these three classes differ only in class type, check which of them was
                ' received before assuming which query produced a given GetJobs_Response.
                Return CType(Me.results(0),GetJobs_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetJobsByReferenceIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetJobs_Response
            Get
                ' On success this returns the GetJobs_Response at index 0, exactly as the GetJobs
                ' class would for the same array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetJobs_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetAvailableJobStatusMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' An array shared with another completion object would be read by both, since neither
            ' keeps a copy.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetAvailableJobStatusMethods_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetAvailableJobStatusMethods_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ApproveJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApproveJob_Response
            Get
                ' A TargetInvocationException from here carries the original failure in
                ' InnerException. Unwrap it to see why the approval call failed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApproveJob_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The cancelled flag says whether the asynchronous call was cancelled, not whether the job
    ''' was. When True, it makes Result throw instead of returning the CancelJob_Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CancelJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CancelJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' With exception = Nothing and cancelled = False, element 0 is returned even if
                ' the response itself reports that nothing was cancelled. This getter does not
                ' look inside it.
                Return CType(Me.results(0),CancelJob_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckRecipientForDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CheckRecipientForDelivery_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Under Option Strict On, an explicit conversion such as this CType is required to
                ' turn the Object element into the response type.
                Return CType(Me.results(0),CheckRecipientForDelivery_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This is the third class whose Result is GetJobs_Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetJobsToApproveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetJobs_Response
            Get
                ' Same behavior as the GetJobs getter: the check first, then element 0 cast to
                ' GetJobs_Response.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetJobs_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' As with CancelJob, cancelled describes the asynchronous call, not the scheduled job.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CancelScheduledJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CancelScheduledJob_Response
            Get
                ' A cancelled call raises InvalidOperationException here, which is a different
                ' exception type from the TargetInvocationException raised for a recorded error.
                ' Catch both when reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CancelScheduledJob_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CountProcessedJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CountProcessedJob_Response
            Get
                ' The count lives inside CountProcessedJob_Response. This class performs no
                ' arithmetic and only hands that object back.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CountProcessedJob_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class DeleteJobCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing the array now and reading it later delays any cast failure until the first
            ' Result access, away from where the object was built.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DeleteJob_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DeleteJob_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class IsJobProcessingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IsJobProcessing_Response
            Get
                ' Whatever element 0 holds is only reachable after the error and cancel state has
                ' been checked, so it cannot be read from a failed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IsJobProcessing_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetPriceListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetPriceList_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {list} with exception = Nothing passes the check and returns
                ' list. With results = Nothing, this line throws NullReferenceException.
                Return CType(Me.results(0),GetPriceList_Response)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' AddPreset, DeletePreset and GetPresets each have their own response type, so no Result here
    ''' is shared with another class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class AddPresetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AddPreset_Response
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: exception = Nothing, cancelled = True and results = {r}. The check
                ' throws InvalidOperationException, so r is never returned even though it is
                ' present.
                Return CType(Me.results(0),AddPreset_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class DeletePresetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing the array is the constructor's last step. The base constructor has already
            ' recorded exception, cancelled and userState before this runs.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DeletePreset_Response
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DeletePreset_Response)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetPresetsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GetPresets_Response
            Get
                ' Like every getter in this file, this reads index 0 only after the check passes,
                ' so it throws on a failed or cancelled completion rather than returning stale or
                ' missing data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GetPresets_Response)
            End Get
        End Property
    End Class
    
End Namespace
