''' <summary>
''' Wraps a single EmailPlaceHolder, created with the instance and replaceable through the
''' EmailAddress property.
''' </summary>
Public Class Placeholder
	Private _emailPlaceHolder As New EmailPlaceHolder

	Public Sub New()
	End Sub

	Public Property EmailAddress() As EmailPlaceHolder
		Get
			Return _emailPlaceHolder
		End Get
		Set(value As EmailPlaceHolder)
			_emailPlaceHolder = value
		End Set
	End Property
End Class
