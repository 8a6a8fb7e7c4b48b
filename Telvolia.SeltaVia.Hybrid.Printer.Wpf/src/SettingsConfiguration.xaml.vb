' User control that carries the Settings object for the settings configuration page and tells
' bindings through PropertyChanged when that object is replaced.
Imports System.ComponentModel
Imports System.Windows.Controls

Partial Public Class SettingsConfiguration
    Inherits UserControl
    Implements INotifyPropertyChanged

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

    ''' <summary>
    ''' Assigns through the property rather than the field so that the "Settings" notification is
    ''' raised.
    ''' </summary>
    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
