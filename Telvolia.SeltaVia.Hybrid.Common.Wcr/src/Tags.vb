Imports System.Runtime.Serialization

''' <summary>
''' Carries only the Active switch. As a Boolean? it has three states, so Nothing (the tag did not
''' set it) stays distinct from False (the tag switched it off).
''' </summary>
<DataContract()>
Public Class Duplicate
    <DataMember()>
    Public Property Active As Boolean?
End Class

<DataContract()>
Public Class Copies
    <DataMember()>
    Public Property Active As Boolean?
    ''' <summary>
    ''' Integer? keeps an absent count (Nothing) apart from an explicit 0. Test HasValue before
    ''' reading .Value, because .Value on Nothing throws InvalidOperationException.
    ''' </summary>
    <DataMember()>
    Public Property Count As Integer?
    ''' <summary>
    ''' Text and Color start as empty strings on an instance made with New, so string methods on
    ''' them do not throw until something assigns Nothing.
    ''' </summary>
    <DataMember()>
    Public Property Text As String = String.Empty
    <DataMember()>
    Public Property Color As String = String.Empty
    <DataMember()>
    Public Property FontSize As Integer?
End Class

<DataContract()>
Public Class Circular
    <DataMember()>
    Public Property Active As Boolean?
    ''' <summary>
    ''' Starts empty rather than Nothing: Create calls PageMark.ToString.
    ''' </summary>
    <DataMember()>
    Public Property PageMark As String = String.Empty
    ''' <summary>
    ''' Unlike PageMark, PageCount and Attachments have no initializer and stay Nothing until set,
    ''' so a reader must test HasValue first.
    ''' </summary>
    <DataMember()>
    Public Property PageCount As Integer?
    <DataMember()>
    Public Property Attachments As Boolean?
End Class

<DataContract()>
Public Class Sms
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Recipient As String = String.Empty
    <DataMember()>
    Public Property Sender As String = String.Empty
    ''' <summary>
    ''' Type is a plain Integer?, not an enum, so any number passes through without a range check.
    ''' </summary>
    <DataMember()>
    Public Property Type As Integer?
    <DataMember()>
    Public Property Message As String = String.Empty
End Class

<DataContract()>
Public Class Filing
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Path As String = String.Empty
    ''' <summary>
    ''' ProofOfDelivery and PdfA are tri-state like Active: Nothing means the tag did not mention
    ''' them.
    ''' </summary>
    <DataMember()>
    Public Property ProofOfDelivery As Boolean?
    <DataMember()>
    Public Property PdfA As Boolean?
End Class

<DataContract()>
Public Class PrintCopy
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Printer As String = String.Empty
    <DataMember()>
    Public Property ProofOfDelivery As Boolean?
    ''' <summary>
    ''' This count starts as Nothing, unlike Attachment.Copies, which starts at 1.
    ''' </summary>
    <DataMember()>
    Public Property Copies As Integer?
    <DataMember()>
    Public Property IncludeAttachments As Boolean?
End Class

<DataContract()>
Public Class Attachment
    ''' <summary>
    ''' File is the only other member; Attachment has no Active switch.
    ''' </summary>
    <DataMember()>
    Public Property File As String = String.Empty
    ''' <summary>
    ''' One copy unless the tag names at least one; Tools.HandleWcrResult reads Copies.Value.
    ''' </summary>
    <DataMember()>
    Public Property Copies As Integer? = 1
End Class

''' <summary>
''' The values start as Nothing: Tools.HandleWcrResult takes only those that are not Nothing, so a
''' tag without them keeps the current settings.
''' </summary>
<DataContract()>
Public Class PostManager
    <DataMember()>
    Public Property CostObjectType0 As String
    <DataMember()>
    Public Property CostObjectType1 As String
    <DataMember()>
    Public Property PaperFirstPage As String
    <DataMember()>
    Public Property PaperAllOtherPages As String
    <DataMember()>
    Public Property Group As String
End Class

<DataContract()>
Public Class DeMail
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Message As String = String.Empty
    <DataMember()>
    Public Property Recipient As String = String.Empty
    <DataMember()>
    Public Property Subject As String = String.Empty
    ''' <summary>
    ''' Mode is an Integer?, so an absent mode (Nothing) is distinct from 0.
    ''' </summary>
    <DataMember()>
    Public Property Mode As Integer?
    <DataMember()>
    Public Property Confidential As Boolean?
End Class

''' <summary>
''' Used for both ends of a Delivery, because Delivery.Recipient and Delivery.Sender are both of
''' this type.
''' </summary>
<DataContract()>
Public Class Recipient
    <DataMember()>
    Public Property Company As String = String.Empty
    <DataMember()>
    Public Property FirstName As String = String.Empty
    <DataMember()>
    Public Property Name As String = String.Empty
    <DataMember()>
    Public Property Street As String = String.Empty
    <DataMember()>
    Public Property Zip As String = String.Empty
    <DataMember()>
    Public Property City As String = String.Empty
    <DataMember()>
    Public Property Country As String = String.Empty
End Class

''' <summary>
''' The flags start as False, not Nothing: WcrService.ParseDelivery hands them ByRef to
''' Boolean.TryParse, which reads a Nothing flag as .Value and throws.
''' </summary>
<DataContract()>
Public Class Delivery
    <DataMember()>
    Public Property Active As Boolean? = False
    <DataMember()>
    Public Property Tracking As Boolean? = False
    <DataMember()>
    Public Property Coupon As Boolean? = False
    <DataMember()>
    Public Property RecipientList As Boolean? = False
    ''' <summary>
    ''' Recipient and Sender are created here as two separate objects for each Delivery, so editing
    ''' one address leaves the other and every other Delivery's addresses unchanged.
    ''' </summary>
    <DataMember()>
    Public Property Recipient As New Recipient
    <DataMember()>
    Public Property ReplyEnvelope As Boolean? = False
    <DataMember()>
    Public Property Sender As New Recipient
End Class
