' Compact variant of the circular job view that validates PageMark and PageCount stored in
' Settings.Circular rather than control values. It skips validation while the circular job is
' inactive. Any Changed event from Settings re-announces ErrorBrush, so bindings evaluate
' IsInError again.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Windows
Imports System.Windows.Media

Partial Public Class CircularJobPrintSmallView
	Implements INotifyPropertyChanged

	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Private WithEvents _settings As New Settings
	Private _inError As Boolean = False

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

	Public ReadOnly Property IsInError As Boolean
		Get
			Dim breturn As Boolean = False
			Try
				' An inactive circular job never counts as an error, whatever its fields hold.
				If Not Settings.Circular.Active Then
					Exit Try
				End If

				' The controls are still required to exist, even though the values come from
				' Settings.
				If txtPages Is Nothing OrElse txtWcr Is Nothing Then
					breturn = False
					Exit Try
				End If

				' The rule is the same as in the full view: exactly one of mark and count must be
				' set. A mark "B" with count 2 is an error, and a blank mark with count 2 is
				' valid.
				If Not String.IsNullOrWhiteSpace(Settings.Circular.PageMark) AndAlso Settings.Circular.PageCount > 0 Then
					breturn = True
					Exit Try
				End If

				If String.IsNullOrWhiteSpace(Settings.Circular.PageMark) AndAlso Settings.Circular.PageCount = 0 Then
					breturn = True
					Exit Try
				End If

			Catch ex As Exception
			Finally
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
				' The non-error state uses gray instead of black.
				Return New SolidColorBrush(Color.FromRgb(108, 110, 112))
			End If
		End Get
	End Property

	Private Sub CheckBox_Unchecked(sender As Object, e As RoutedEventArgs)
		' A count of 0 with a blank mark is the both-empty case, which IsInError flags while
		' Circular.Active is True.
		Settings.Circular.PageCount = 0
		Settings.Circular.PageMark = ""
	End Sub

	Private Sub CheckBox_Checked(sender As Object, e As RoutedEventArgs)
	End Sub

	Private Sub _settings_Changed() Handles _settings.Changed
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("ErrorBrush"))
	End Sub

End Class
