' A dialog that gives the shared settings to its embedded myPostManager control and reports
' confirm or cancel through DialogResult. Its Loaded handler only loads the window icon.
Imports System.IO
Imports System.Windows
Imports System.Windows.Media.Imaging

Public Class ImportPostManagerWindow
	Public Sub Init(ByRef settings As Core.Model.Settings)
		' This window stores nothing itself; all settings handling happens inside myPostManager.
		Me.myPostManager.Init(settings)
	End Sub

	Private Sub ImportPostManagerWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		Try
			' OnLoad caching decodes the whole icon while the stream is still open; a failure is
			' caught and leaves the default icon.
			Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
				Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
				stream.Dispose()
			End Using
		Catch ex As Exception

		End Try
	End Sub

	Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
		' ShowDialog returns False here and True from the other button.
		Me.DialogResult = False

		Me.Close()
	End Sub

	Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
		Me.DialogResult = True

		Me.Close()
	End Sub
End Class
