' Shows an update window that downloads an update through a lazily created UpdateService and
' exposes its progress as bindable properties. The constructor subscribes to the service's
' Complete and Progress events. One button asks for confirmation and then starts an in-place
' download; the other asks for a target folder and downloads there. Each Progress event refreshes
' Percent, Total and Received. Complete may start the returned script, records the outcome in
' Result and closes the window.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Media.Animation
Imports System.IO
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports log4net

Public Class UpdaterWindow
    Inherits Window
    Implements INotifyPropertyChanged

    Private Shared _logger As ILog = LogManager.GetLogger(GetType(ConfigurationDialog))

    ''' <summary>
    ''' The Lazy uses UpdateService's parameterless constructor; it creates the instance the first
    ''' time Value is read.
    ''' </summary>
    Private _updateService As Lazy(Of UpdateService)

    Public ReadOnly Property UpdateService As UpdateService
        Get
            Return _updateService.Value
        End Get
    End Property

    Private _updateInfo As UpdateInfo
    ''' <summary>
    ''' Each setter raises PropertyChanged with its own property name so bindings refresh; there is
    ''' no equality check, so every assignment notifies, even with an unchanged value.
    ''' </summary>
    Public Property UpdateInfo As UpdateInfo
        Set(value As UpdateInfo)
            _updateInfo = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("UpdateInfo"))
        End Set
        Get
            Return _updateInfo
        End Get
    End Property

    Private _update As Boolean = False
    ''' <summary>
    ''' Starts False, and both buttons set it True before starting a download.
    ''' </summary>
    Public Property Update As Boolean
        Set(value As Boolean)
            _update = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Update"))
        End Set
        Get
            Return _update
        End Get
    End Property

    Private _receivedBytes As String
    ''' <summary>
    ''' Holds text formatted by Tools.ReadableSize, not a raw byte count; the same holds for Total.
    ''' </summary>
    Public Property Received As String
        Set(value As String)
            _receivedBytes = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Received"))
        End Set
        Get
            Return _receivedBytes
        End Get
    End Property

    Private _total As String
    Public Property Total As String
        Set(value As String)
            _total = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Total"))
        End Set
        Get
            Return _total
        End Get
    End Property

    Private _percent As Integer
    Public Property Percent As Integer
        Set(value As Integer)
            _percent = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Percent"))
        End Set
        Get
            Return _percent
        End Get
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub UpdaterWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' BitmapCacheOption.OnLoad reads the whole image before the stream closes; any failure
            ' is swallowed and leaves the default window icon.
            Using iconStream = System.Windows.Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Icon = Media.Imaging.BitmapFrame.Create(iconStream, Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, Media.Imaging.BitmapCacheOption.OnLoad)
                iconStream.Dispose()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _updateService = New Lazy(Of UpdateService)
        ' Reading UpdateService here forces the Lazy to create its instance, so both handlers
        ' attach to the same instance the buttons use later.
        AddHandler UpdateService.Complete, AddressOf _updateService_Complete
        AddHandler UpdateService.Progress, AddressOf _updateService_Progress

    End Sub


    Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)

        ' If the user declines, the method returns before Update is set or a download starts.
        If MsgBox($"Der BriefManager wird geschlossen und alle Spooler-Einträge gelöscht.{Environment.NewLine}Möchten Sie fortfahren?", vbYesNo + vbQuestion, "BriefManager - Aktualisieren") = MsgBoxResult.No Then
            Exit Sub
        End If

        Update = True
        ' Passes True with an empty path, unlike the folder button, which passes False and the
        ' chosen folder.
        UpdateService.DownloadUpdate(True, "")

    End Sub

    ''' <summary>
    ''' Callers can read this after the window closes to learn whether an update script was started.
    ''' </summary>
    Public Property Result As Boolean = False


    Private Sub _updateService_Complete(updateScript As String)

        If Not String.IsNullOrWhiteSpace(updateScript) Then
            ' If Process.Start throws, Result keeps its previous value and the window stays open,
            ' because Close is never reached.
            System.Diagnostics.Process.Start(updateScript)
            Result = True
        Else
            Result = False
        End If

        Me.Close()

    End Sub

    Private Sub _updateService_Progress(percentage As Integer, received As Long, total As Long)

        Percent = percentage
        Me.Total = Tools.ReadableSize(total)
        Me.Received = Tools.ReadableSize(received)

    End Sub

    Private Sub Button_Click_2(sender As Object, e As RoutedEventArgs)

        ' This is set before the folder dialog opens, so it stays True even when the user cancels
        ' and no download starts.
        Update = True

        ' The dialog opens on the desktop folder, and the Using block disposes it on every path.
        Using fbd As New System.Windows.Forms.FolderBrowserDialog
            fbd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then

                UpdateService.DownloadUpdate(False, fbd.SelectedPath)

            End If

        End Using

    End Sub
End Class
