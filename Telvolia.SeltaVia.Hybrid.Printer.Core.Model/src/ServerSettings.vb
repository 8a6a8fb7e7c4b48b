' Holds server configuration values whose defaults come from property initializers. Only
' AutoUpdate raises PropertyChanged, so bindings are notified about that setting alone and miss
' edits to every other property.
Imports System.ComponentModel

Public Class ServerSettings
    Implements INotifyPropertyChanged

    Public Property MaxThreads As Integer = 2
    Public Property PrintInterval As Integer = 1000
    Public Property NotifyInterval As Integer = 2000
    Public Property NotifyHideInterval As Integer = 5000
    Public Property LoggingLevel As Integer = 0
    Public Property LoggingPath As String = ""
    Public Property MaxRetries As Integer = 3
    Public Property ToolTipTime As Integer = 500
    Public Property CleanComplete As Integer = 24
    Public Property CleanFailure As Integer = 48
    Public Property WorkStart As Date = New Date(1900, 1, 1, 0, 0, 0)
    Public Property WorkEnd As Date = New Date(1900, 1, 1, 23, 59, 59)
    Public Property ShowBallonTips As Boolean = True
    Public Property Port As Integer = 55888
    Public Property Hostname As String = "localhost"

    Private _autoUpdate As Boolean = True
    Public Property AutoUpdate As Boolean
        Get
            Return _autoUpdate
        End Get
        Set(value As Boolean)
            ' The value is stored and PropertyChanged is raised, with the name taken from NameOf,
            ' even when the new value equals the old one, so every assignment notifies listeners.
            _autoUpdate = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(AutoUpdate)))
        End Set
    End Property


    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
End Class
