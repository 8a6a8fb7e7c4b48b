' A modal text prompt where the caller sets Question, shows the window, and reads Result once
' DialogResult is True. Result and the derived TextNotEmpty raise change notifications, so
' bindings can follow whether usable text was entered. The text box keeps Result current while the
' user types.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging

Public Class InputBoxWindow
	Inherits Window
	Implements INotifyPropertyChanged

	Private _question As String = String.Empty
	Private _result As String = String.Empty

	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Public Property Question As String
		Get
			Return _question
		End Get
		Set
			_question = Value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Question"))
		End Set
	End Property

	Public Property Result As String
		Get
			Return _result
		End Get
		Set
			_result = Value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Result"))
			' TextNotEmpty is derived from Result, so its notification must follow every change of
			' Result.
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TextNotEmpty"))
		End Set
	End Property

	Public ReadOnly Property TextNotEmpty As Boolean
		Get
			' Text made only of whitespace, such as three spaces, counts as empty.
			Return Not String.IsNullOrWhiteSpace(Me.Result)
		End Get
	End Property

	Private Sub ClickOk(sender As Object, e As RoutedEventArgs)
		Me.DialogResult = True
	End Sub

	Private Sub ClickCancel(sender As Object, e As RoutedEventArgs)
		Me.DialogResult = False
	End Sub

	Private Sub TextBox_TextChanged_1(sender As Object, e As TextChangedEventArgs)
		' This writes the backing field directly instead of going through the setter. While
		' typing, only TextNotEmpty is announced, not Result.
		_result = sender.Text
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TextNotEmpty"))
		e.Handled = True
	End Sub

	Private Sub InputBox_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		' Focus goes to the text box first so the user can type at once.
		Me.TextboxResult.Focus()

		Try
			Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
				Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
				stream.Dispose()
			End Using
		Catch ex As Exception

		End Try
	End Sub

End Class
