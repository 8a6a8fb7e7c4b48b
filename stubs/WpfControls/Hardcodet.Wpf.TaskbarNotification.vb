' Stand-in for Hardcodet's WPF tray icon (Hardcodet.Wpf.TaskbarNotification): 003 only imports the namespace, so it holds just TaskbarIcon, which shows nothing.
Namespace Hardcodet.Wpf.TaskbarNotification

    Public Class TaskbarIcon
        Inherits FrameworkElement
    End Class

End Namespace
