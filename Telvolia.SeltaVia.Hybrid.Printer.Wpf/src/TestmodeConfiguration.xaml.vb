' Carries the Settings object for the test mode configuration view and raises PropertyChanged when
' that object is replaced.
Imports System.ComponentModel

Partial Public Class TestmodeConfigurationView
    Implements INotifyPropertyChanged

    Private _settings As Core.Model.Settings = New Core.Model.Settings

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' Assigning through the property raises the "Settings" notification so that bound controls
    ''' refresh.
    ''' </summary>
    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
    End Sub

End Class
