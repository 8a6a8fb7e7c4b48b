' A dialog that passes the shared settings on to its embedded mycred control and tells the caller,
' through DialogResult, whether the user confirmed or cancelled. The Loaded handler only sets the
' window icon.
Imports System.IO
Imports System.Windows
Imports System.Windows.Media.Imaging

Public Class ImportAuthWindow

	Private Sub ImportAuthWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		Try
			' The icon is read from an embedded application resource with OnLoad caching, so the
			' bitmap is fully decoded before the stream closes. Any exception is caught and the
			' default icon stays.
			Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
				Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
				stream.Dispose()
			End Using
		Catch ex As Exception

		End Try
	End Sub

	Public Sub Init(ByRef settings As Core.Model.Settings)
		' Settings are handed straight to mycred.Init; this window keeps no reference of its own.
		Me.mycred.Init(settings)
	End Sub

	Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
		' False makes ShowDialog return False for cancel; the other button sets True for confirm.
		Me.DialogResult = False

		Me.Close()
	End Sub

	Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
		Me.DialogResult = True

		Me.Close()
	End Sub
End Class
