' Serializable draft entry holding a file name, an active flag and a DraftModeEnum mode. The mode
' is exposed twice to DataContract serialization, as the enum itself and as its name through
' DraftModeText.
Imports System
Imports System.Runtime.Serialization
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

''' <summary>
''' Local draft item.
''' </summary>
<Serializable(), DataContract()> Public Class LocalDraft

	''' <summary>
	''' Mode defaults to DraftModeEnum.Never when no mode is passed in.
	''' </summary>
	Private _draftMode As DraftModeEnum = DraftModeEnum.Never
	Private _file As String = String.Empty
	Private _active As Boolean = False

	Public Sub New()
	End Sub

	Public Sub New(ByVal file As String, ByVal active As Boolean)
		_file = file
		_active = active
	End Sub

	Public Sub New(ByVal file As String, ByVal active As Boolean, ByVal mode As Integer)
		Me.New(file, active)
		' CType does not check that the integer is a defined member. An undefined value is stored
		' as it is, and DraftModeText then returns its digits.
		_draftMode = CType(mode, DraftModeEnum)
	End Sub

	''' <summary>
	''' This and DraftMode both read and write _draftMode. During deserialization, whichever member
	''' is applied last decides the mode.
	''' </summary>
	<DataMember()> Public Property DraftModeText() As String
		Get
			Return _draftMode.ToString()
		End Get
		Set(ByVal value As String)
			' Enum.Parse is case-sensitive here and also accepts numeric strings. It throws on
			' Nothing, on an empty string or on an unknown name.
			_draftMode = CType([Enum].Parse(GetType(DraftModeEnum), value), DraftModeEnum)
		End Set
	End Property

	<DataMember()> Public Property DraftMode() As DraftModeEnum
		Get
			Return _draftMode
		End Get
		Set(ByVal Value As DraftModeEnum)
			_draftMode = Value
		End Set
	End Property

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
