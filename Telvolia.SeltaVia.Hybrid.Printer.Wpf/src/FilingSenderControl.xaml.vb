' Code-behind for a WPF control that binds to a shared settings object, lists installed printers
' and lets the user pick the archive folder. Init or the Settings setter swaps the object and
' raises PropertyChanged so bindings re-read it; until then a default instance is used.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports Telvolia.SeltaVia.Hybrid.Printer.Core


Public Class FilingSenderUserControl
    Implements INotifyPropertyChanged

    Public Delegate Sub IsBusyEventHandler(busy As Boolean, message As String)

    Public Event IsBusy As IsBusyEventHandler

    Private _settings As New Core.Model.Settings

    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(settings As Core.Model.Settings)
        Me.Settings = settings
    End Sub

    Public ReadOnly Property Printers As List(Of String)
        Get
            ' Queried again on every read, so each binding refresh gets the current printer list.
            Return Services.Tools.GetPrinters()
        End Get
    End Property


    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub SelectFolderClick(sender As Object, e As RoutedEventArgs)
            Using fbd As System.Windows.Forms.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
                ' Opens the dialog at the stored folder only when one is set; a blank path keeps
                ' the dialog's default.
                If Not String.IsNullOrWhiteSpace(Settings.Archive.Path) Then
                    fbd.SelectedPath = Settings.Archive.Path
                End If
                ' The folder is written into the settings object in place; cancelling leaves the
                ' stored path unchanged.
                If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Settings.Archive.Path = fbd.SelectedPath
                End If
                fbd.Dispose()
            End Using
    End Sub

End Class
