' Holds a replaceable Settings object for data binding and raises PropertyChanged whenever it is
' swapped, so bound controls refresh.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class TestmodePrintControl
    Implements INotifyPropertyChanged
    Private _settings As New Settings


    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Settings)))
        End Set
    End Property

    Public Overloads Sub Init(ByRef newSettings As Settings)
        ' Assigns through the property, not the field, so PropertyChanged is raised.
        Settings = newSettings
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
