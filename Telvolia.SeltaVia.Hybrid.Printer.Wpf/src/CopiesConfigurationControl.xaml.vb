' Code-behind for the copies configuration view, which only holds a Settings instance for
' bindings. Assigning it directly, through Init or through InitThreaded raises PropertyChanged for
' Settings.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Partial Public Class CopiesConfigurationView
	Implements INotifyPropertyChanged

	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Private WithEvents _settings As New Settings

	Public Property Settings As Settings
		Get
			Return _settings
		End Get
		Set(value As Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	Public Sub Init(ByRef settings As Settings)
		Me.Settings = settings
	End Sub

	Public Sub InitThreaded(state As Object)
		Me.Settings = state
	End Sub

	Public Sub New()
		InitializeComponent()
	End Sub

End Class
