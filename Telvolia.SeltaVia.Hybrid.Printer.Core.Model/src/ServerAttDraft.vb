' Describes one print template offered by the server, with an id, short and long names, a
' selection flag and an output mode. DraftMode and DraftModeText read and write the same field,
' one as the enum value and one as its name, so the two forms always agree.
Imports System.Runtime.Serialization

''' <summary>
''' Data container for PrintTemplate information
''' </summary>
<DataContract()>
<Serializable()> _
Public Class ServerAttDraft
    Private _id As String = String.Empty
    Private _title As String = String.Empty
    Private _description As String = String.Empty
    Private _selected As Boolean = False
    ''' <summary>
    ''' Starts at the enum value whose underlying number is 0, whether or not the enum names such a
    ''' member.
    ''' </summary>
    Private _modus As Definitions.DraftModeEnum = CType(0, Definitions.DraftModeEnum)
    Private _modeText As String = String.Empty

    ''' <summary>
    ''' Identifier
    ''' </summary>
    <DataMember()> _
    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property
    ''' <summary>
    ''' Short name
    ''' </summary>
    <DataMember()> _
    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
        End Set
    End Property
    ''' <summary>
    ''' Long name
    ''' </summary>
    <DataMember()> _
    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
        End Set
    End Property
    ''' <summary>
    ''' Selected flag
    ''' </summary>
    <DataMember()> _
    Public Property Selected() As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal value As Boolean)
            _selected = value
        End Set
    End Property
    ''' <summary>
    ''' Flag indicating output format (doc, pdf, html...)
    ''' </summary>
    <DataMember()> _
    Public Property DraftMode() As Definitions.DraftModeEnum
        Get
            Return _modus
        End Get
        Set(ByVal Value As Definitions.DraftModeEnum)
            _modus = Value
        End Set
    End Property

    <DataMember()> _
    Public Property DraftModeText() As String
        Get
            Return _modus.ToString()
        End Get
        Set(ByVal value As String)
            ' Enum.Parse here is case-sensitive, accepts a member name or a numeric string, and
            ' throws for Nothing or an unknown name. Because this property and DraftMode are both
            ' data members writing the same field, deserialization keeps whichever value is
            ' applied last.
            _modus = CType([Enum].Parse(GetType(Definitions.DraftModeEnum), value), Definitions.DraftModeEnum)
        End Set
    End Property

    ''' <summary>
    ''' Needed because declaring the three-argument constructor removes the implicit parameterless
    ''' one.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal id As String, ByVal title As String, ByVal description As String)
        _id = id
        _title = title
        _description = description
    End Sub

End Class
