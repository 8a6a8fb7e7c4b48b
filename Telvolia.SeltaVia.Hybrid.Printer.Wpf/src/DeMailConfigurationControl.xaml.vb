Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Partial Public Class DeMailConfigurationView
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Starts as a fresh Settings object, so bindings have something to read before Init is called.
    ''' </summary>
    Private _settings As New Settings

    ''' <summary>
    ''' Raised only from the Settings setter.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Assigns through the Settings property rather than the field, so the change notification
    ''' fires; the ByRef parameter is never reassigned here.
    ''' </summary>
    Public Sub Init(ByRef settings As Settings)
        Me.Settings = settings
    End Sub

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(ByVal value As Settings)
            ' Raising "Settings" makes bindings through this property re-read after Init swaps in
            ' another object.
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property


End Class
