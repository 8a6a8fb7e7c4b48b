' Plain, non-observable record of one delivery post job entry, with no change events and no
' serialization attributes.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Public Class DeliveryPostEntry

    ''' <summary>
    ''' Each instance gets a fresh GUID string as Id and the local construction time as CreatedAt.
    ''' </summary>
    Public Property Id As String = System.Guid.NewGuid.ToString
    Public Property JobId As String
    Public Property CheckId As String
    Public Property Status As Integer
    Public Property CreatedAt As Date = Date.Now
    Public Property CompletedAt As Date?
    Public Property Type As DeliveryPostTypeEnum
    Public Property File As String
    Public Property Attachments As List(Of String) = New List(Of String)
    Public Property Letters As Integer
    Public Property ApprovedAt As Date?
    Public Property ApprovedBy As String
    Public Property Recipient As Recipient
    Public Property CheckList As Boolean
    Public Property FeedbackEnvelope As Boolean

End Class
