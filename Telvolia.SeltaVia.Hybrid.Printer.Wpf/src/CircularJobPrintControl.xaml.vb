' Code-behind for a WPF view that exposes a Settings object to bindings and flags the page count
' control and the txtWcr text when they are filled inconsistently. Assigning Settings through the
' property, Init or InitThreaded notifies bindings. A Changed event from the current Settings
' re-announces CanDuplicateCheck. ErrorBrush reads IsInError, and that getter raises a change for
' ErrorBrush whenever its cached result flips.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Windows.Media

Partial Public Class CircularJobPrintView
	Implements INotifyPropertyChanged

	''' <summary>
	''' Because the field is WithEvents, assigning a new Settings moves the Changed handler to the
	''' new object.
	''' </summary>
	Private WithEvents _settings As New Settings
	Private _inError As Boolean = False

	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Public Property Settings As Settings
		Get
			Return _settings
		End Get
		Set(value As Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	''' <summary>
	''' InitThreaded has the single Object parameter of a WaitCallback, so the same assignment can
	''' run from a thread-pool callback.
	''' </summary>
	Public Sub Init(ByRef settings As Settings)
		Me.Settings = settings
	End Sub

	Public Sub InitThreaded(state As Object)
		Me.Settings = state
	End Sub

	Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub

	Public ReadOnly Property HasAttachments As Boolean
		Get
			Return Settings.TempAttachments.Count > 0
		End Get
	End Property

	Public ReadOnly Property CanDuplicateCheck As Boolean
		Get
			' For example, PaymentForm False with Attachments True and TackAttachments True
			' returns False. Only when neither condition holds does it return True.
			If Settings.Printing.PaymentForm OrElse (Settings.Circular.Attachments AndAlso Settings.Printing.TackAttachments) Then Return False
			Return True
		End Get
	End Property

	Public ReadOnly Property IsInError As Boolean
		Get
			Dim breturn As Boolean = False
			Try
				' The controls can be Nothing before InitializeComponent has built them. In that
				' case no error is reported.
				If txtPages Is Nothing OrElse txtWcr Is Nothing Then
					breturn = False
					Exit Try
				End If

				' An error occurs when both fields are filled or both are empty, so exactly one
				' must be set. "A1" with 3 pages is an error, blank with 0 is an error, and blank
				' with 3 is valid.
				If Not String.IsNullOrWhiteSpace(txtWcr.Text) AndAlso txtPages.Value > 0 Then
					breturn = True
					Exit Try
				End If

				If String.IsNullOrWhiteSpace(txtWcr.Text) AndAlso txtPages.Value = 0 Then
					breturn = True
					Exit Try
				End If

			Catch ex As Exception
			Finally
				' The cached _inError value limits notifications to real state changes.
				If _inError <> breturn Then
					_inError = breturn
					RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ErrorBrush"))
				End If
			End Try
			Return breturn
		End Get
	End Property

	Public ReadOnly Property ErrorBrush As Brush
		Get
			If IsInError = True Then
				Return New SolidColorBrush(Color.FromRgb(255, 0, 0))
			Else
				Return New SolidColorBrush(Color.FromRgb(0, 0, 0))
			End If
		End Get
	End Property

	Private Sub _settings_Changed() Handles _settings.Changed
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CanDuplicateCheck"))
	End Sub

End Class
