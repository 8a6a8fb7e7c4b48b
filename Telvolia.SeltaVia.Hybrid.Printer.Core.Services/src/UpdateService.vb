Imports System.IO
Imports System.Net
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

''' <summary>
''' Checks the update server for a newer version and downloads it. The server is addressed by
''' My.Settings.UpdateUrl and answers two plain GET requests below it: "UpdateInfo.xml", an
''' UpdateInfo as XmlService writes it (Version, Required, Release, Size; UTF-8), and
''' "Setup.exe", the setup of that version.
''' </summary>
Public Class UpdateService

    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(UpdateService))

    Private Const INFOFILE As String = "UpdateInfo.xml"

    Private Const SETUPFILE As String = "Setup.exe"

    Public Event Progress(percentage As Integer, received As Long, total As Long)

    ''' <summary>
    ''' Carries the path of the downloaded setup when it is to be installed, and an empty string
    ''' when it was only saved to a folder or the download failed.
    ''' </summary>
    Public Event Complete(updateScript As String)

    ''' <summary>
    ''' Takes the user settings of the previous version over, once, on the first start after an
    ''' update: a new version starts with UpgradeRequired at its default True.
    ''' </summary>
    Public Sub Upgrade()
        Try
            If My.Settings.UpgradeRequired Then
                My.Settings.Upgrade()
                My.Settings.UpgradeRequired = False
                My.Settings.Save()
            End If
        Catch ex As Exception
            If _logger.IsErrorEnabled Then _logger.Error("Exception", ex)
        End Try
    End Sub

    ''' <summary>
    ''' An update is available when the server's version is above this assembly's version. A
    ''' failed request reaches the caller.
    ''' </summary>
    Public Function IsUpdateAvailable() As UpdateInfo
        Using client As New WebClient
            Dim info = CType(XmlService.XMLDeSerialize(Of UpdateInfo)(client.DownloadString(My.Settings.UpdateUrl & INFOFILE)), UpdateInfo)
            Dim current = GetType(UpdateService).Assembly.GetName().Version
            info.Current = current.ToString()
            info.Available = New Version(info.Version) > current
            Return info
        End Using
    End Function

    ''' <summary>
    ''' Starts the download and returns at once. To install, the setup goes to the temp folder;
    ''' otherwise it is saved to folder. Progress and Complete are raised on the caller's
    ''' synchronization context when it has one.
    ''' </summary>
    Public Sub DownloadUpdate(install As Boolean, folder As String)
        Dim file = Path.Combine(If(install, Path.GetTempPath(), folder), SETUPFILE)
        Dim client As New WebClient
        AddHandler client.DownloadProgressChanged, Sub(sender, e) RaiseEvent Progress(e.ProgressPercentage, e.BytesReceived, e.TotalBytesToReceive)
        AddHandler client.DownloadFileCompleted,
            Sub(sender, e)
                client.Dispose()
                If e.Error IsNot Nothing AndAlso _logger.IsErrorEnabled Then _logger.Error("Exception while downloading update", e.Error)
                RaiseEvent Complete(If(install AndAlso e.Error Is Nothing, file, String.Empty))
            End Sub
        client.DownloadFileAsync(New Uri(My.Settings.UpdateUrl & SETUPFILE), file)
    End Sub

End Class
