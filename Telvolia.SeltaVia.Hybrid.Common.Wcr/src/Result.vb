' Defines the serializable settings object that travels with a processed document. Result holds
' one instance of each option group, covering printing, signing, email, fax, document metadata and
' further delivery channels. It also holds flags, a filename, and lists of copy addresses and
' attachments. Result's property initializers create every nested group, so a Result built with
' New has no null group. Most option values are nullable, so a setting can be absent rather than
' false or zero.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' String members start as String.Empty only when built with New. DataContractSerializer does not
''' run initializers, so a member missing from incoming data stays Nothing.
''' </summary>
<DataContract()>
Public Class Signature
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property SignatureMode As Integer?
    <DataMember()>
    Public Property SignatureType As Integer?
    <DataMember()>
    Public Property SignaturePosition As String = String.Empty
    <DataMember()>
    Public Property SignatureTag As String = String.Empty
    <DataMember()>
    Public Property SignatureImage As String = String.Empty
    <DataMember()>
    Public Property Signer As String = String.Empty
    <DataMember()>
    Public Property Color As Integer?
    <DataMember()>
    Public Property Zoom As Integer?
End Class

<DataContract()>
Public Class DocumentData
    <DataMember()>
    Public Property DocumentId As String = String.Empty
    <DataMember()>
    Public Property DocumentDate As Date?
    <DataMember()>
    Public Property BatchId As String = String.Empty
    <DataMember()>
    Public Property CreditorId As String = String.Empty
    <DataMember()>
    Public Property CustomerId As String = String.Empty
    ''' <summary>
    ''' Tags starts as an empty list for New-built instances. Without an XmlElement attribute,
    ''' XmlSerializer writes it inside a Tags wrapper element with one child per entry.
    ''' </summary>
    <DataMember()>
    Public Property Tags As New List(Of String)
End Class

<DataContract()>
Public Class Email
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Subject As String = String.Empty
    <DataMember()>
    Public Property BodyHtml As String = String.Empty
    <DataMember()>
    Public Property BodyText As String = String.Empty
    <DataMember()>
    Public Property Recipient As String = String.Empty
    <DataMember()>
    Public Property Sender As String = String.Empty
End Class

<DataContract()>
Public Class Fax
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Recipient As String = String.Empty
    <DataMember()>
    Public Property Sender As String = String.Empty
End Class

<DataContract()>
Public Class Printing
    ''' <summary>
    ''' Unlike the Active flags of the other groups in this file, this one starts as True. A new
    ''' Result therefore asks for printing unless a caller clears or nulls it.
    ''' </summary>
    <DataMember()>
    Public Property Active As Boolean? = True
    <DataMember()>
    Public Property Color As Boolean?
    <DataMember()>
    Public Property Duplex As Boolean?
    <DataMember()>
    Public Property Enveloping As Integer?
    <DataMember()>
    Public Property DeliverAt As Date?
    <DataMember()>
    Public Property DeliverMethod As Integer?
    <DataMember()>
    Public Property PaymentForm As Boolean?
End Class

<DataContract(), Serializable()>
Public Class Result
    ''' <summary>
    ''' XmlSerializer writes each property under its Wcr-prefixed element name in the Common.Wcr
    ''' namespace, while the data contract uses the property name. Renaming either side stops
    ''' existing serialized data from mapping back onto these properties.
    ''' </summary>
    <XmlElement(ElementName:="WcrTestmode", Namespace:="Common.Wcr"), DataMember()>
    Public Property Testmode As Boolean?
    <XmlElement(ElementName:="WcrPrinting", Namespace:="Common.Wcr"), DataMember()>
    Public Property Printing As New Printing
    <XmlElement(ElementName:="WcrSign", Namespace:="Common.Wcr"), DataMember()>
    Public Property Sign As New Sign
    <XmlElement(ElementName:="WcrDuplicate", Namespace:="Common.Wcr"), DataMember()>
    Public Property Duplicate As New Duplicate
    <XmlElement(ElementName:="WcrCopies", Namespace:="Common.Wcr"), DataMember()>
    Public Property Copies As New Copies
    <XmlElement(ElementName:="WcrCircular", Namespace:="Common.Wcr"), DataMember()>
    Public Property Circular As New Circular
    <XmlElement(ElementName:="WcrDocumentData", Namespace:="Common.Wcr"), DataMember()>
    Public Property DocumentData As New DocumentData
    <XmlElement(ElementName:="WcrEmail", Namespace:="Common.Wcr"), DataMember()>
    Public Property Email As New Email
    <XmlElement(ElementName:="WcrFax", Namespace:="Common.Wcr"), DataMember()>
    Public Property Fax As New Fax
    <XmlElement(ElementName:="WcrSms", Namespace:="Common.Wcr"), DataMember()>
    Public Property Sms As New Sms
    <XmlElement(ElementName:="WcrFiling", Namespace:="Common.Wcr"), DataMember()>
    Public Property Filing As New Filing
    <XmlElement(ElementName:="WcrPrintCopy", Namespace:="Common.Wcr"), DataMember()>
    Public Property PrintCopy As New PrintCopy
    ''' <summary>
    ''' The element name is spelled as shown and differs from the property name. Because XmlElement
    ''' sits on a list, XmlSerializer writes each address as its own repeated element with no
    ''' wrapper.
    ''' </summary>
    <XmlElement(ElementName:="WcrCopyEmailAddressess", Namespace:="Common.Wcr"), DataMember()>
    Public Property CopyEmailAddresses As New List(Of String)
    <XmlElement(ElementName:="WcrAttachments", Namespace:="Common.Wcr"), DataMember()>
    Public Property Attachments As New List(Of Attachment)
    <XmlElement(ElementName:="WcrSignature", Namespace:="Common.Wcr"), DataMember()>
    Public Property Signature As New Signature
    <XmlElement(ElementName:="WcrFilename", Namespace:="Common.Wcr"), DataMember()>
    Public Property Filename As String = String.Empty
    <XmlElement(ElementName:="WcrTackAttachments", Namespace:="Common.Wcr"), DataMember()>
    Public Property TackAttachments As Boolean?
    <XmlElement(ElementName:="WcrIgnoreConsolidatedConsignment", Namespace:="Common.Wcr"), DataMember()>
    Public Property IgnoreConsolidatedConsignment As Boolean?
    <XmlElement(ElementName:="WcrApprove", Namespace:="Common.Wcr"), DataMember()>
    Public Property Approve As Boolean?
    <XmlElement(ElementName:="WcrOptimize", Namespace:="Common.Wcr"), DataMember()>
    Public Property Optimize As Boolean?
    <XmlElement(ElementName:="WcrPostManager", Namespace:="Common.Wcr"), DataMember()>
    Public Property PostManager As New PostManager
    <XmlElement(ElementName:="WcrDeMail", Namespace:="Common.Wcr"), DataMember()>
    Public Property DeMail As New DeMail
    <XmlElement(ElementName:="WcrDelivery", Namespace:="Common.Wcr"), DataMember()>
    Public Property Delivery As New Delivery

    ''' <summary>
    ''' Returns an empty string whatever the contents, so logging or concatenating a Result shows
    ''' none of its values.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Empty
    End Function
End Class

''' <summary>
''' Every member is nullable and starts as null, so a new Sign carries no settings until a caller
''' assigns them.
''' </summary>
<DataContract()>
Public Class Sign
    <DataMember()>
    Public Property Active As Boolean?
    <DataMember()>
    Public Property Transport As Integer?
    <DataMember()>
    Public Property EmailData As Integer?
    <DataMember()>
    Public Property FaxData As Integer?
    <DataMember()>
    Public Property DocumentType As Integer?
    <DataMember()>
    Public Property SignMethod As Integer?
End Class
