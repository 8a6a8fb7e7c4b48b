' A logon panel exposes LoginSuccess and LoginError; its button raises LoginSuccess directly, and
' nothing here raises LoginError.
Partial Public Class SimpleLogonUserControl
	Public Event LoginSuccess()
	Public Event LoginError(ByVal message As String)
	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub Hyperlink_RequestNavigate(ByVal sender As Object, ByVal e As System.Windows.Navigation.RequestNavigateEventArgs)
	End Sub

	Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
		RaiseEvent LoginSuccess()
	End Sub
End Class
