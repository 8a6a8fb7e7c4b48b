' Holds a numeric contingent together with a Result object, both serializable. Its fields start at
' 0.0 and a fresh Result, so Result is not Nothing until a caller assigns Nothing.
Imports System

<Serializable()> _
Public Class HybridContingent
	Private _contingent As Double = 0.0
	Private _result As New Result

	Public Sub New()
	End Sub

	Public Property Contingent() As Double
		Get
			Return _contingent
		End Get
		Set(value As Double)
			_contingent = value
		End Set
	End Property

	Public Property Result() As Result
		Get
			Return _result
		End Get
		Set(value As Result)
			_result = value
		End Set
	End Property
End Class
