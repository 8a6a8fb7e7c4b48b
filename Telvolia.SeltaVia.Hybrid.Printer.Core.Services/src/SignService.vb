' Exposes two calls to the signing service through one shared instance: checking an account's
' credentials and reading its remaining quota. Each call creates a new client, copies the username
' and password from the settings' sign transport into the service's credential type, and closes
' the client after success or aborts it after a failure. The response's result block is then
' checked. Empty responses and service-reported errors surface as ApplicationException, connection
' and security-negotiation failures as a fixed German connection message, and anything else is
' logged and wrapped in TelvoliaException.
Imports System.ServiceModel
Imports System.ServiceModel.Security
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HttpSignService
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

Public Class SignService

    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(SignService))

    ''' <summary>
    ''' Lazy(Of T) uses thread-safe initialization by default, so concurrent first reads of Instance
    ''' still build only one SignService.
    ''' </summary>
    Private Shared _instance As New Lazy(Of SignService)(Function() New SignService())
    Public Shared ReadOnly Property Instance As SignService
        Get
            Return _instance.Value
        End Get
    End Property

    ''' <summary>
    ''' Returns True or throws; no path returns False, so callers treat a normal return as success.
    ''' </summary>
    Public Function Authenticate(settings As Settings) As Boolean
        Try
            Dim response As CheckAuth_Response
            ' Close only runs on the normal path; when the call or Close throws, the proxy is
            ' aborted and the original exception goes on to the handlers below.
            Dim proxy As httpSignSoapClient = CreateProxy()
            Try
                response = proxy.CheckAuth(CreateProxyAuthentication(New Model.Credential() With {
                    .Username = settings.SignTransport.Username,
                    .Password = settings.SignTransport.Password
                }))
                proxy.Close()
            Catch
                proxy.Abort()
                Throw
            End Try
            If response Is Nothing Then
                Throw New ApplicationException("no valid response from service")
            End If
            ' A nonzero ErrorNumber marks a service-side failure; with ErrorMessage "x" and
            ' ErrorCode 12 the exception text is "x (12)".
            If response.Result.ErrorNumber <> 0 Then
                Throw New ApplicationException(response.Result.ErrorMessage & " (" & response.Result.ErrorCode & ")")
            End If
            Return True
        Catch ex As EndpointNotFoundException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbCrLf & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As SecurityNegotiationException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbCrLf & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same client lifetime and error mapping as Authenticate, but returns the quota
    ''' figure.
    ''' </summary>
    Public Function GetContingent(settings As Settings) As Double
        Try
            Dim response As GetContingent_Response
            Dim proxy As httpSignSoapClient = CreateProxy()
            Try
                response = proxy.GetContingent(CreateProxyAuthentication(New Model.Credential() With {
                    .Username = settings.SignTransport.Username,
                    .Password = settings.SignTransport.Password
                }))
                proxy.Close()
            Catch
                proxy.Abort()
                Throw
            End Try
            If response Is Nothing Then
                Throw New ApplicationException("no valid response from service")
            End If
            If response.Result.ErrorNumber <> 0 Then
                Throw New ApplicationException(response.Result.ErrorMessage & " (" & response.Result.ErrorCode & ")")
            End If
            ' Remaining is read only after the result block shows no error, so a failed reply
            ' never yields a quota.
            Return response.Contingent.Remaining
        Catch ex As EndpointNotFoundException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbCrLf & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As SecurityNegotiationException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbCrLf & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

#Region "Setup Proxy"

    ''' <summary>
    ''' A client that has been closed or aborted cannot be opened again, which is why each call gets
    ''' a new instance; with no arguments its endpoint comes from the application configuration.
    ''' </summary>
    Private Function CreateProxy() As httpSignSoapClient
        Return New httpSignSoapClient()
    End Function

    ''' <summary>
    ''' Only the username and password are copied. The service type is separate from the model type,
    ''' so the model can change without touching the contract.
    ''' </summary>
    Private Function CreateProxyAuthentication(credential As Model.Credential) As HttpSignService.Credential
        Return New HttpSignService.Credential() With {
            .Username = credential.Username,
            .Password = credential.Password
        }
    End Function

#End Region

End Class
