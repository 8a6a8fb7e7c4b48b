' Runs a Windows service that hosts a WCF service at an address read from application settings.
' Main configures log4net and passes one Daemon instance to the service control manager, which
' then calls OnStart and OnStop. OnStart builds a ServiceHost around one pre-created service
' object and opens it. OnStop closes the host, or aborts it if it has faulted, and clears the
' field. The host's lifecycle events reach the handlers through the WithEvents field, and the
' handlers only write debug log lines.
Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Server.Service
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Daemon
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Shared so the static Main and all instance methods write through one logger for this type.
    ''' </summary>
    Private Shared ReadOnly _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(Daemon))

    ''' <summary>
    ''' Because the field is WithEvents, assigning a host in OnStart attaches the Handles methods
    ''' below, and setting it to Nothing in OnStop detaches them.
    ''' </summary>
    Private WithEvents _host As ServiceHost = Nothing

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Application.EnableVisualStyles()
        Application.DoEvents()
    End Sub

    'UserService overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Der Haupteinstiegspunkt für die Prozess-Hinweisung
    ''' </summary>
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        ' Loads logging settings from the application configuration file before the service is
        ' created, so OnStart's log calls go to the configured appenders.
        log4net.Config.XmlConfigurator.Configure()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ServicesToRun = New System.ServiceProcess.ServiceBase() {New Daemon()}

        ' Blocks until the service ends; from here on, control arrives only through the OnStart,
        ' OnStop and OnShutdown callbacks.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    'Hinweis: Die folgende Prozedur ist für den Windows Dienst-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Dienst-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'Daemon
        '
        Me.ServiceName = "Service1"

    End Sub
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub OnStart(ByVal args() As String)
        Try
            Console.WriteLine("Starting.")

            If _logger.IsDebugEnabled Then
                _logger.Debug("Creatin uri object")
            End If

            ' A missing or badly formed BaseAddress throws here, which the Catch below turns into
            ' a failed start.
            Dim uri As New Uri(My.Settings.BaseAddress)

            If _logger.IsDebugEnabled Then
                _logger.Debug("Creating service host")
            End If
            ' The singleton is handed in for Mono, which creates a singleton only on the first call.
            _host = New ServiceHost(New BMService(),
                                    uri)

            If _logger.IsDebugEnabled Then
                _logger.Debug("Opening service host")
            End If
            ' Starts listening on the address; binding or address errors surface here and also go
            ' to the Catch.
            _host.Open()

            If _logger.IsDebugEnabled Then
                _logger.Debug("Running")
            End If
        Catch ex As Exception
            ' The exception is logged and rethrown, so the service control manager reports a
            ' failed start instead of a running service with no listener.
            If _logger.IsFatalEnabled Then
                _logger.Fatal("Exception", ex)
            End If
            Throw
        End Try
    End Sub

    Protected Overrides Sub OnStop()
        If Not _host Is Nothing Then
            If _logger.IsDebugEnabled Then
                _logger.Debug("Closing service host")
            End If
            ' Close on a faulted communication object throws, so a faulted host is torn down with
            ' Abort instead.
            If _host.State = CommunicationState.Faulted Then
                _host.Abort()
            Else
                _host.Close()
            End If
        End If
        ' Clearing the field means a second OnStop skips the close step.
        _host = Nothing

        If _logger.IsDebugEnabled Then
            _logger.Debug("Stopped")
        End If
    End Sub

    ''' <summary>
    ''' Only logs the system shutdown notice; the host is closed only when OnStop runs.
    ''' </summary>
    Protected Overrides Sub OnShutdown()
        If _logger.IsDebugEnabled Then
            _logger.Debug("Shutdown event")
        End If
        MyBase.OnShutdown()
    End Sub

    Private Sub _host_Closed(sender As Object, e As EventArgs) Handles _host.Closed
        If _logger.IsDebugEnabled Then
            _logger.Debug("Service host closed")
        End If
    End Sub

    Private Sub _host_Faulted(sender As Object, e As EventArgs) Handles _host.Faulted
        If _logger.IsDebugEnabled Then
            _logger.Debug("Service host faulted")
        End If
    End Sub

    Private Sub _host_Opened(sender As Object, e As EventArgs) Handles _host.Opened
        If _logger.IsDebugEnabled Then
            _logger.Debug("Service host opened")
        End If
    End Sub

    Private Sub _host_UnknownMessageReceived(sender As Object, e As UnknownMessageReceivedEventArgs) Handles _host.UnknownMessageReceived
        If _logger.IsDebugEnabled Then
            _logger.Debug("Got unknown message")
        End If
    End Sub
End Class
