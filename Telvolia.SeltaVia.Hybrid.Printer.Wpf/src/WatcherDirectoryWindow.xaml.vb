' Provides a dialog for editing one Watcher entry, which pairs a folder with a preset name. A
' caller can hand in an entry with SetWatcher before showing the dialog; otherwise Loaded creates
' an empty one. The browse button writes the chosen folder into that entry, and Presets lists
' names from the shared PresetService instance. The OK command is enabled only when Folder and
' Preset are both non-blank. Running it sets DialogResult, and the caller then reads the entry
' back with GetWatcher.
Imports System.IO
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Media.Animation
Imports System.Windows.Controls
Imports log4net
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class WatcherDirectoryWindow
    Inherits Window
    Implements INotifyPropertyChanged

    Private _presetService As PresetService

    Private _watcherEntry As Watcher
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Public Property WatcherEntry As Watcher
        Set(value As Watcher)
            _watcherEntry = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("WatcherEntry"))
        End Set
        Get
            Return _watcherEntry
        End Get
    End Property

    ''' <summary>
    ''' The window keeps the same object the caller passed in, so edits made in the dialog change
    ''' the caller's instance directly.
    ''' </summary>
    Public Sub SetWatcher(ByRef watcher As Watcher)
        WatcherEntry = watcher
    End Sub

    Public Function GetWatcher() As Watcher
        Return WatcherEntry
    End Function

    Private Sub WatcherDirectoryWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            Using iconStream = System.Windows.Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Icon = Media.Imaging.BitmapFrame.Create(iconStream, Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, Media.Imaging.BitmapCacheOption.OnLoad)
                iconStream.Dispose()
            End Using
        Catch ex As Exception
        End Try

        ' Runs after the constructor, so SetWatcher must be called before the window is shown, or
        ' its entry will be replaced.
        If WatcherEntry Is Nothing Then
            WatcherEntry = New Watcher
        End If
    End Sub

    Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)


        ' The dialog starts at the entry's current folder if one is set; cancelling leaves Folder
        ' unchanged.
        Dim fbd As New System.Windows.Forms.FolderBrowserDialog

        If Not String.IsNullOrWhiteSpace(watcherEntry.Folder) Then
            fbd.SelectedPath = watcherEntry.Folder
        End If

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then

            watcherEntry.Folder = fbd.SelectedPath

        End If

    End Sub

    Public ReadOnly Property Presets As List(Of String)
        Get
            ' Returns Nothing when no service is set, and queries the service again on each read.
            Return _presetService?.GetPresetNames()
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        _presetService = PresetService.Instance
        ' Tells bindings to read Presets again now that the service field is set.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Presets"))

    End Sub

    Private Sub CommandOkEntry_CanExecute(sender As Object, e As Input.CanExecuteRoutedEventArgs)
        ' WPF re-evaluates this as input changes, which keeps the OK button disabled until both
        ' Folder and Preset are filled.
        e.CanExecute = WatcherEntry IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(WatcherEntry.Folder) AndAlso Not String.IsNullOrWhiteSpace(WatcherEntry.Preset)
        e.Handled = True
    End Sub

    Private Sub CommandOkEntry_Executed(sender As Object, e As Input.ExecutedRoutedEventArgs)
        ' For a window opened with ShowDialog, setting DialogResult closes it and makes ShowDialog
        ' return True.
        Me.DialogResult = True
        e.Handled = True
    End Sub
End Class
