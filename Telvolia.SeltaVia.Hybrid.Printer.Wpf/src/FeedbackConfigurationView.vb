' Holds the Settings object that the feedback configuration view binds to, and raises
' PropertyChanged each time that object is replaced so bindings on Settings read it again.
Imports System.ComponentModel

Partial Public Class FeedbackConfigurationView
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _settings As Core.Model.Settings = New Core.Model.Settings

    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(ByRef settings As Core.Model.Settings)
        ' Assigns through the property so that the change notification fires.
        Me.Settings = settings
    End Sub

End Class
