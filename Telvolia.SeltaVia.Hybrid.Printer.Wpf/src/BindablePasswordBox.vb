''' <summary>
''' A PasswordBox whose password can be bound: the box is the Child, and PasswordProperty and the
''' box's Password are kept equal in both directions.
''' </summary>
Public Class BindablePasswordBox
	Inherits Decorator

	Public Shared ReadOnly PasswordProperty As DependencyProperty = DependencyProperty.Register("Password", GetType(String), GetType(BindablePasswordBox), New FrameworkPropertyMetadata(String.Empty, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnPasswordPropertyChanged))

	' Set while the box's text is written to PasswordProperty, so the change is not written back.
	Private _isUpdating As Boolean

	Public Sub New()
		Dim box As New PasswordBox
		AddHandler box.PasswordChanged, AddressOf PasswordBox_PasswordChanged
		Child = box
	End Sub

	Public Property Password As String
		Get
			Return GetValue(PasswordProperty)
		End Get
		Set(value As String)
			SetValue(PasswordProperty, value)
		End Set
	End Property

	Private Sub PasswordBox_PasswordChanged(sender As Object, e As RoutedEventArgs)
		_isUpdating = True
		Password = CType(Child, PasswordBox).Password
		_isUpdating = False
	End Sub

	Private Shared Sub OnPasswordPropertyChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
		Dim bindable As BindablePasswordBox = d
		If Not bindable._isUpdating Then
			CType(bindable.Child, PasswordBox).Password = If(e.NewValue, String.Empty)
		End If
	End Sub
End Class
