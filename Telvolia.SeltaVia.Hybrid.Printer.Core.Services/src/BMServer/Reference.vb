' Declares the client-side contract for a remote print-queue service reached through WCF. A proxy
' or ChannelFactory built on IBMService sends each call as a SOAP message, and the message's
' Action string selects the operation on the server. The operations read notification entries and
' queued PrintJob entries, add a job, pause and resume sending, save the queue, and change single
' jobs by id. ToolTipIcon gives the serializer a local type for enum values the service sends
' under the Windows Forms data-contract namespace.
Option Strict On
Option Explicit On

Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System


Namespace BMServer
    
    ''' <summary>
    ''' ConfigurationName is the name that a client endpoint's contract attribute in the application
    ''' configuration must use for WCF to find its settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BMServer.IBMService")>  _
    Public Interface IBMService
        
        ''' <summary>
        ''' Action and ReplyAction must equal those in the service's own contract. If either
        ''' differs, the server cannot dispatch the request or the client rejects the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetNotifyEntries", ReplyAction:="http://tempuri.org/IBMService/GetNotifyEntriesResponse")>  _
        Function GetNotifyEntries() As NotifyElement()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/AddPrintJob", ReplyAction:="http://tempuri.org/IBMService/AddPrintJobResponse")>  _
        Function AddPrintJob(ByVal job As PrintJob) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/GetPrintQueueEntries", ReplyAction:="http://tempuri.org/IBMService/GetPrintQueueEntriesResponse")>  _
        Function GetPrintQueueEntries() As PrintJob()
        
        ''' <summary>
        ''' IsOneWay is not set, so even these Sub operations wait for a reply message, and a
        ''' server-side fault surfaces at the caller as an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/PauseSending", ReplyAction:="http://tempuri.org/IBMService/PauseSendingResponse")>  _
        Sub PauseSending()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/ResumeSending", ReplyAction:="http://tempuri.org/IBMService/ResumeSendingResponse")>  _
        Sub ResumeSending()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/IsSending", ReplyAction:="http://tempuri.org/IBMService/IsSendingResponse")>  _
        Function IsSending() As Boolean
        
        ''' <summary>
        ''' The job operations name a job only by its string id and send no PrintJob back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/DisablePrintJob", ReplyAction:="http://tempuri.org/IBMService/DisablePrintJobResponse")>  _
        Function DisablePrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/EnablePrintJob", ReplyAction:="http://tempuri.org/IBMService/EnablePrintJobResponse")>  _
        Function EnablePrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/ResetPrintJob", ReplyAction:="http://tempuri.org/IBMService/ResetPrintJobResponse")>  _
        Function ResetPrintJob(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/SaveQueue", ReplyAction:="http://tempuri.org/IBMService/SaveQueueResponse")>  _
        Function SaveQueue() As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/PriorityIncrease", ReplyAction:="http://tempuri.org/IBMService/PriorityIncreaseResponse")>  _
        Function PriorityIncrease(ByVal jobId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBMService/PriorityDecrease", ReplyAction:="http://tempuri.org/IBMService/PriorityDecreaseResponse")>  _
        Function PriorityDecrease(ByVal jobId As String) As Boolean
    End Interface
    
    ''' <summary>
    ''' Name and Namespace make this enum the same data contract as
    ''' System.Windows.Forms.ToolTipIcon, so the client can read such values without referencing
    ''' Windows Forms.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ToolTipIcon", [Namespace]:="http://schemas.datacontract.org/2004/07/System.Windows.Forms")>  _
    Public Enum ToolTipIcon
        
        ''' <summary>
        ''' Members are serialized by name, not number, so renaming one breaks reading that value
        ''' from the service even if its number stays the same.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        None = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Info = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Warning = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        [Error] = 3
    End Enum
End Namespace
