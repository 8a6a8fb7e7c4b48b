' A startup window that shows the application version and centres itself on the primary screen.
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Windows

Public Class LoadingWindow

	Public ReadOnly Property Version
		Get
			Dim objApp As New ApplicationBase

			' The version is built as Major.Minor, with .Build added only when Build is positive.
			' For example, 2.5.0 gives "2.5" and 2.5.3 gives "2.5.3".
			Return objApp.Info.Version.Major & "." & objApp.Info.Version.Minor & IIf(objApp.Info.Version.Build > 0, "." & objApp.Info.Version.Build, "")
		End Get
	End Property

	Private Sub LoadingWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		' With a maximized width of 1920 and a window width of 400, Left becomes 960 - 200 = 760.
		Me.Left = SystemParameters.MaximizedPrimaryScreenWidth / 2 - Me.Width / 2
		Me.Top = SystemParameters.MaximizedPrimaryScreenHeight / 2 - Me.Height / 2
	End Sub
End Class
