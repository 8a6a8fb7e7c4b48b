' Serializable attachment entry that pairs a file name with an active flag. It is exposed to
' DataContract serialization through Filename and Active.
Imports System
Imports System.Runtime.Serialization

<Serializable(), DataContract()> Public Class LocalAttachment

	Private _file As String = String.Empty
	Private _active As Boolean = False

	Public Sub New()
		' do nothing
	End Sub

	''' <summary>
	''' Sets both fields in one step. The parameterless constructor leaves an empty name and False.
	''' </summary>
	Public Sub New(ByVal file As String, ByVal active As Boolean)
		_file = file
		_active = active
	End Sub

	<DataMember()> Public Property Filename() As String
		Get
			Return _file
		End Get
		Set(ByVal Value As String)
			_file = Value
		End Set
	End Property

	<DataMember()> Public Property Active() As Boolean
		Get
			Return _active
		End Get
		Set(ByVal Value As Boolean)
			_active = Value
		End Set
	End Property

End Class
