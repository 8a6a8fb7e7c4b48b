' Code-behind for a WPF control that exposes a settings object for binding; Init or the setter
' swaps it and raises PropertyChanged so bound elements re-read it.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class FunctionVisibilityUserControl
    Implements INotifyPropertyChanged

    Private _settings As New Core.Model.Settings


    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            ' The name passed must match the property name, or bindings to Settings will not
            ' refresh.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


End Class
