' Backs a print-settings panel as a bindable source: it holds the current Settings object and a
' view mode, and it exposes visibility values derived from that mode for the XAML to bind to.
' Setting ViewMode raises change notices for the mode and for both derived visibilities, so the
' bindings refresh together. A Changed event from the held Settings re-announces CanDuplex.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

Public Class PrintSettingsControl
	Implements System.ComponentModel.INotifyPropertyChanged

	''' <summary>
	''' WithEvents means that assigning a new Settings through the property moves the Changed
	''' handler below onto the new object.
	''' </summary>
	Private WithEvents _settings As New Core.Model.Settings
	Private _viewMode As ViewModeEnum = ViewModeEnum.Standard

	Public Property Settings As Core.Model.Settings
		Get
			Return _settings
		End Get
		Set(value As Core.Model.Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	Public ReadOnly Property CanDuplex As Boolean
		Get
			Return True
		End Get
	End Property

	Public ReadOnly Property EnvelopeVisibility As Windows.Visibility
		Get
			' Hidden, not Collapsed, so the envelope area keeps its layout space in Certified or
			' any other mode.
			If ViewMode = ViewModeEnum.Standard Or ViewMode = ViewModeEnum.Advanced Then
				Return Windows.Visibility.Visible
			End If
			Return Windows.Visibility.Hidden
		End Get
	End Property

	Public ReadOnly Property CertifiedVisibility As Windows.Visibility
		Get
			If ViewMode = ViewModeEnum.Certified Then
				Return Windows.Visibility.Visible
			End If
			Return Windows.Visibility.Hidden
		End Get
	End Property

	Public Property ViewMode As ViewModeEnum
		Get
			Return _viewMode
		End Get
		Set(value As ViewModeEnum)
			' An equal value raises nothing, so setting the same mode again triggers no refresh.
			If _viewMode <> value Then
				_viewMode = value
				RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("ViewMode"))
				RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("CertifiedVisibility"))
				RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("EnvelopeVisibility"))
			End If
		End Set
	End Property


	Public Sub Init(settings As Core.Model.Settings)
		Me.Settings = settings
	End Sub

	''' <summary>
	''' The signature fits a thread-pool callback that takes an Object; the state must be a Settings
	''' or DirectCast throws.
	''' </summary>
	Public Sub InitThreaded(state As Object)
		Me.Settings = DirectCast(state, Core.Model.Settings)
	End Sub

	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

	End Sub

	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	Private Sub _settings_Changed() Handles _settings.Changed
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("CanDuplex"))
	End Sub
End Class
