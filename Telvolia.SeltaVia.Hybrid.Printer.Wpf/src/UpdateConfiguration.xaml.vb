' Lets the user check for product updates: a button click runs UpdateService's availability check
' on a BackgroundWorker, and the completion handler shows either an updater dialog or a message
' box. IsBusy is raised with true when the check starts and with false when it finishes, so a host
' can show progress. Close is raised when the updater dialog reports a positive Result.
Imports System.ComponentModel
Imports System.Windows
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class UpdateConfiguration
    Implements INotifyPropertyChanged

    Public Delegate Sub IsBusyEventHandler(busy As Boolean, message As String)
    Public Shadows Event IsBusy As IsBusyEventHandler
    Public Event Close()

    Private _settings As New Settings
    ''' <summary>
    ''' Deferred so UpdateService is only constructed when a check first reads it.
    ''' </summary>
    Private _updateService As Lazy(Of UpdateService)

    Public ReadOnly Property UpdateService As UpdateService
        Get
            Return _updateService.Value
        End Get
    End Property

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Settings)))
        End Set
    End Property

    Public Overloads Sub Init(ByRef newSettings As Settings)
        Settings = newSettings
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub Button_Click_1(sender As Object, e As Windows.RoutedEventArgs)
        Dim worker As New BackgroundWorker

        AddHandler worker.DoWork, AddressOf Check
        AddHandler worker.RunWorkerCompleted, AddressOf CheckCompleted

        worker.RunWorkerAsync()
        ' Marks the routed click handled so it does not bubble to parent elements.
        e.Handled = True
    End Sub

    Private Sub Check(sender As Object, e As DoWorkEventArgs)
        ' Runs on the worker thread, so IsBusy handlers are called off the UI thread.
        RaiseEvent IsBusy(True, "Produktaktualisierungen werden gesucht.")

        Dim info As UpdateInfo = UpdateService.IsUpdateAvailable()
        ' Passed to CheckCompleted through e.Result; an exception thrown here reaches it as
        ' e.Error instead.
        e.Result = info
    End Sub

    Private Sub CheckCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        ' On error the busy state is cleared and the user is told that the check failed.
        If e.Error IsNot Nothing Then
            RaiseEvent IsBusy(False, String.Empty)
            MsgBox("Die Suche nach Aktualisierungen ist fehlgeschlagen." & vbCrLf & e.Error.Message, vbExclamation, "BriefManager - Aktualisierung")
            Return
        End If
        ' RunWorkerCompleted is raised on the thread that started the worker, here the UI thread,
        ' so dialogs can be shown directly.
        If CType(e.Result, UpdateInfo).Available Then
            Dim updateWindow As New UpdaterWindow() With {
                .Owner = Window.GetWindow(Me),
                .UpdateInfo = CType(e.Result, UpdateInfo)
                }
            updateWindow.ShowDialog()
            ' A true Result raises Close for the host before the dialog is closed.
            If updateWindow.Result Then
                RaiseEvent Close()
            End If
            updateWindow.Close()
        Else
            MsgBox("Es wurde keine Aktualisierung gefunden.", vbInformation, "BriefManager - Aktualisierung")
        End If
        RaiseEvent IsBusy(False, String.Empty)
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _updateService = New Lazy(Of UpdateService)

    End Sub

End Class
