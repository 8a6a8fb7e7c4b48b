''' <summary>
''' Describes one achievement entry decoded from a Definitions.ArchivementActionEnum value. It takes
''' the points, a group number and a required archive count from the digits of the enum's numeric
''' value. The remaining properties (Count, Archived, ArchiveDate) start at zero, False or the
''' default Date and are only changed by callers. DisplayMessage joins the message with the points
''' for display. Message defaults to the enum member's name.
''' </summary>
Public Class Archivement
    Public Property Action() As Definitions.ArchivementActionEnum
        Get
            Return _Action
        End Get
        Set(value As Definitions.ArchivementActionEnum)
            _Action = value
        End Set
    End Property
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(value As String)
            _Message = value
        End Set
    End Property
    Public Property Points() As Long
        Get
            Return _Points
        End Get
        Set(value As Long)
            _Points = value
        End Set
    End Property
    Public Property Count() As Long
        Get
            Return _Count
        End Get
        Set(value As Long)
            _Count = value
        End Set
    End Property
    Public Property ArchiveCount() As Long
        Get
            Return _ArchiveCount
        End Get
        Set(value As Long)
            _ArchiveCount = value
        End Set
    End Property
    Public Property Archived() As Boolean
        Get
            Return _Archived
        End Get
        Set(value As Boolean)
            _Archived = value
        End Set
    End Property
    Public Property ArchiveDate() As Date
        Get
            Return _ArchiveDate
        End Get
        Set(value As Date)
            _ArchiveDate = value
        End Set
    End Property
    Public Property Group As Long
        Get
            Return _Group
        End Get
        Set(value As Long)
            _Group = value
        End Set
    End Property
    ''' <summary>
    ''' Builds its text on each read, so it reflects later changes to Message or Points.
    ''' </summary>
    Public ReadOnly Property DisplayMessage()
        Get
            Return Message & vbNewLine & "Punkte: " & Points
        End Get
    End Property
    Public Sub New()
        Me.Message = String.Empty
        Me.Points = 0
        Me.Count = 0
        Me.ArchiveCount = 0
        Me.Archived = False
        ' Assigning Nothing to a Date gives Date.MinValue, not a missing value.
        Me.ArchiveDate = Nothing
        Me.Group = 0
    End Sub
    Public Sub New(action As Definitions.ArchivementActionEnum)
        Me.Message = String.Empty
        Me.Points = 0
        Me.Count = 0
        Me.ArchiveCount = 0
        Me.Archived = False
        Me.ArchiveDate = Nothing
        Me.Group = 0
        Me.Action = action
        Me.Message = action.ToString
        ' Decodes the digits of the enum value: the first four become Group, the last three become
        ' Points, and the digits in between become ArchiveCount. For example, 10010050025 gives
        ' Group 1001, Points 25 and ArchiveCount 50.
        Dim tmp As String = CLng(action).ToString
        Me.Group = CLng(tmp.Substring(0, 4))
        Me.Points = CLng(tmp.Substring(tmp.Length - 3, 3))
        ' The value needs at least eight digits. With fewer, either a Substring call gets a
        ' negative length or CLng gets an empty string, and the constructor throws.
        tmp = tmp.Substring(4)
        tmp = tmp.Substring(0, tmp.Length - 3)
        Me.ArchiveCount = CLng(tmp)
    End Sub
    Private _Action As Definitions.ArchivementActionEnum
    Private _Message As String
    Private _Points As Long
    Private _Count As Long
    Private _ArchiveCount As Long
    Private _Archived As Boolean
    Private _ArchiveDate As Date
    Private _Group As Long
End Class
