' Acts as a WCF client proxy for the print-queue service contract: every contract method passes
' its arguments unchanged to the channel that ClientBase opens and returns the service's answer.
' The constructors only choose how that channel is set up: from the default endpoint in the
' application configuration, from a named endpoint, from a named endpoint with a different
' address, or from an explicit binding and address. No state is kept beyond what ClientBase itself
' holds.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Namespace BMServer

<System.Diagnostics.DebuggerStepThroughAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
Public Class BMServiceClient
    Inherits System.ServiceModel.ClientBase(Of Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.BMServer.IBMService)
    Implements Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.BMServer.IBMService

    ''' <summary>
    ''' Uses the one client endpoint for this contract that is found in the application
    ''' configuration.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' The address string replaces the one in the named endpoint configuration, while the binding
    ''' and behaviours still come from the configuration.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Needs no configuration file entry, because both the binding and the address are given in
    ''' code.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' Each call is one round trip to the service, and communication faults from the channel reach
    ''' the caller as exceptions rather than as a False result.
    ''' </summary>
    Public Function GetNotifyEntries() As Telvolia.SeltaVia.Hybrid.Printer.Core.Model.NotifyElement() Implements Printer.Core.Services.BMServer.IBMService.GetNotifyEntries
        Return MyBase.Channel.GetNotifyEntries()
    End Function

    Public Function AddPrintJob(job As Model.PrintJob) As Boolean Implements Printer.Core.Services.BMServer.IBMService.AddPrintJob
        Return MyBase.Channel.AddPrintJob(job)
    End Function

    Public Function GetPrintQueueEntries() As PrintJob() Implements BMServer.IBMService.GetPrintQueueEntries
        Return MyBase.Channel.GetPrintQueueEntries()
    End Function

    Public Sub PauseSending() Implements BMServer.IBMService.PauseSending
        MyBase.Channel.PauseSending()
    End Sub

    Public Sub ResumeSending() Implements BMServer.IBMService.ResumeSending
        MyBase.Channel.ResumeSending()
    End Sub

    Public Function IsSending() As Boolean Implements BMServer.IBMService.IsSending
        Return MyBase.Channel.IsSending()
    End Function

    ''' <summary>
    ''' The Boolean answers of the jobId operations come from the service, and this proxy does not
    ''' check the id.
    ''' </summary>
    Public Function DisablePrintJob(jobId As String) As Boolean Implements BMServer.IBMService.DisablePrintJob
        Return MyBase.Channel.DisablePrintJob(jobId)
    End Function

    Public Function EnablePrintJob(jobId As String) As Boolean Implements BMServer.IBMService.EnablePrintJob
        Return MyBase.Channel.EnablePrintJob(jobId)
    End Function

    Public Function ResetPrintJob(jobId As String) As Boolean Implements BMServer.IBMService.ResetPrintJob
        Return MyBase.Channel.ResetPrintJob(jobId)
    End Function

    Public Function SaveQueue() As Boolean Implements BMServer.IBMService.SaveQueue
        Return MyBase.Channel.SaveQueue()
    End Function

    Public Function PriorityIncrease(jobId As String) As Boolean Implements BMServer.IBMService.PriorityIncrease
        Return MyBase.Channel.PriorityIncrease(jobId)
    End Function


    Public Function PriorityDecrease(jobId As String) As Boolean Implements BMServer.IBMService.PriorityDecrease
        Return MyBase.Channel.PriorityDecrease(jobId)
    End Function
End Class

End Namespace
