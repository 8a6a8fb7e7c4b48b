Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model


''' <summary>
''' Declares the WCF operations BMService exposes to clients: submitting and listing print jobs,
''' overall or per user; disabling, enabling, resetting and deleting a job by its GUID string;
''' pausing and resuming sending; collecting notifications, which the service removes once returned;
''' and reading, saving and reloading server settings. Each member carries OperationContract, so it
''' is callable through the service endpoint.
''' </summary>
<ServiceContract()>
Public Interface IBMService

#Region "Public Methods"


    <OperationContract()>
    Function GetNotifyEntries() As List(Of NotifyElement)

    <OperationContract()>
    Function GetNotifyEntriesByUsername(username As String) As List(Of NotifyElement)

    <OperationContract()>
    Function AddPrintJob(job As PrintJob) As Boolean

    <OperationContract()>
    Function GetPrintQueueEntries() As List(Of PrintJob)

    <OperationContract()>
    Function GetPrintQueueEntriesByUsername(username As String) As List(Of PrintJob)

    <OperationContract()>
    Sub PauseSending()

    <OperationContract()>
    Sub ResumeSending()

    <OperationContract()>
    Function IsSending() As Boolean

    <OperationContract()>
    Function DeletePrintJob(jobId As String) As Boolean

    <OperationContract()>
    Function DisablePrintJob(jobId As String) As Boolean

    <OperationContract()>
    Function EnablePrintJob(jobId As String) As Boolean

    <OperationContract()>
    Function ResetPrintJob(jobId As String) As Boolean

    <OperationContract()>
    Function SaveQueue() As Boolean

    <OperationContract()>
    Function PriorityIncrease(jobId As String) As Boolean

    <OperationContract()>
    Function PriorityDecrease(jobId As String) As Boolean


    <OperationContract()>
    Sub ReloadSettings()

    <OperationContract()>
    Function SaveSettings(settings As ServerSettings) As Boolean

    <OperationContract()>
    Function GetSettings() As ServerSettings


#End Region
End Interface
