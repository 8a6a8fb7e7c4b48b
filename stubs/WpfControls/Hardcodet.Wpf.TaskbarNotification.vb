' Stand-in for Hardcodet's WPF tray icon (Hardcodet.Wpf.TaskbarNotification): TaskbarIcon with the members WatcherWindow.xaml sets; it shows nothing.
Namespace Hardcodet.Wpf.TaskbarNotification

    Public Class TaskbarIcon
        Inherits FrameworkElement

        Public Property IconSource As ImageSource
        Public Property ToolTipText As String
    End Class

End Namespace
