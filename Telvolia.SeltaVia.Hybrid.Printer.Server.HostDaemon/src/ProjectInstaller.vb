' Lets the framework's installation tools register the service to run as LocalSystem and start
' automatically. Before installing, it tries to stop and uninstall any existing service under the
' same name, so a reinstall replaces the old registration. Failures in that step are logged and
' swallowed, so installation carries on. The other event handlers are empty.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.ServiceProcess
Imports System.Security.Principal
Imports System.Windows.Forms

''' <summary>
''' Marks this installer for discovery by the installation tools when they load the assembly.
''' </summary>
<RunInstaller(True)>
Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    Private Shared ReadOnly _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(ProjectInstaller))

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'Installer overrides dispose to clean up the component list.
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

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceProcessInstaller1 = New System.ServiceProcess.ServiceProcessInstaller()
        Me.ServiceInstaller1 = New System.ServiceProcess.ServiceInstaller()
        '
        'ServiceProcessInstaller1
        '
        Me.ServiceProcessInstaller1.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.ServiceProcessInstaller1.Password = Nothing
        Me.ServiceProcessInstaller1.Username = Nothing
        '
        'ServiceInstaller1
        '
        Me.ServiceInstaller1.Description = "Verarbeitet die Druckaufträge des BriefManagers"
        Me.ServiceInstaller1.DisplayName = "TELVOLIA post - BriefManager Server"
        Me.ServiceInstaller1.ServiceName = "BMServer"
        Me.ServiceInstaller1.StartType = System.ServiceProcess.ServiceStartMode.Automatic
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ServiceProcessInstaller1, Me.ServiceInstaller1})

    End Sub

    Friend WithEvents ServiceProcessInstaller1 As System.ServiceProcess.ServiceProcessInstaller
    Friend WithEvents ServiceInstaller1 As System.ServiceProcess.ServiceInstaller

    Private Sub ProjectInstaller_BeforeInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.BeforeInstall
        Try
            _logger.Info("Checking for installed BMServer")
            ' The ServiceController constructor does not check that the service exists. If it does
            ' not, reading Status below throws InvalidOperationException, which the Catch logs
            ' before the install goes on.
            Using sctl As ServiceController = New ServiceController("BMServer")

                If Not sctl Is Nothing Then
                    _logger.Info("BMServer is installed")

                    ' Waits with no timeout until the running service has stopped, because it
                    ' cannot be removed cleanly while it runs.
                    If (sctl.Status <> ServiceControllerStatus.Stopped) Then
                        _logger.Info("Stopping BMServer...")
                        sctl.Stop()
                        sctl.WaitForStatus(ServiceControllerStatus.Stopped)
                    End If

                    _logger.Info("Uninstalling BMServer before install")
                    ' Removes the existing registration so the install that follows does not
                    ' collide with it.
                    Uninstall(Nothing)
                End If
            End Using
        Catch ex As Exception
            ' Every failure here, including a service that was never installed, is only logged, so
            ' the install continues.
            _logger.Error("Exception", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the three below do nothing; they only keep the event wiring.
    ''' </summary>
    Private Sub ServiceInstaller1_BeforeInstall(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceInstaller1.BeforeInstall
    End Sub

    Private Sub ServiceProcessInstaller1_BeforeInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceProcessInstaller1.BeforeInstall
    End Sub

    Private Sub ServiceInstaller1_Committed(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceInstaller1.Committed
    End Sub

    Private Sub ProjectInstaller_Committed(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committed
    End Sub
End Class
