' Defines the serializable message shapes for a remote mail and document service. A Mail holds two
' bodies, a subject, Cc and Bcc address arrays and a Contact recipient, and a Contact in turn
' holds a MailAddress. Options holds delivery settings and a string list, and DocumentData holds
' identifiers, an optional date and two string lists. Each class keeps its state in private fields
' behind properties whose setters store a changed value and then raise PropertyChanged. Each also
' keeps an ExtensionData bag so that unknown elements survive a read and write cycle. Wire order
' comes from the Order values, not from the order of calls.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace HttpSignService
    
    ''' <summary>
    ''' Mail is the top of an object graph: its setters store the Contact and MailAddress references
    ''' they are given without copying them, so a Contact shared by two Mail objects is one instance
    ''' and an edit to it shows in both. The DataContract Name and Namespace fix the element name
    ''' and namespace the serializer writes and expects, and changing either stops it matching the
    ''' other side. DebuggerStepThrough makes the debugger step over these accessors instead of into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Mail", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class Mail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds payload elements that match no data member of this class; DataContractSerializer
        ''' fills it on read and writes its contents back on write. NonSerialized keeps it out of
        ''' the formatters driven by the Serializable attribute, so that path drops unknown data.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets the Serializable formatters accept a stream that lacks this field,
        ''' leaving it Nothing instead of failing; every field of Mail except the extension bag
        ''' carries it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HtmlBodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PlainBodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        ''' <summary>
        ''' The getters hand out the stored arrays as they are, so writing into an element of a
        ''' returned Cc or Bcc array changes this Mail without raising PropertyChanged; assign a new
        ''' array to get the event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CcField() As MailAddress
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BccField() As MailAddress
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As Contact
        
        ''' <summary>
        ''' Browsable False hides this member from property grids and designers.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The setter replaces the whole bag and raises no PropertyChanged; assigning
                ' Nothing discards any captured unknown elements, so they are not written back
                ' out.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue False makes the serializer omit this member while it is Nothing, and on
        ''' read a missing element leaves it Nothing. Members without an Order are written first in
        ''' ordinal name order, so HtmlBody, PlainBody and Subject precede Cc (Order 3), Bcc (4) and
        ''' Recipient (5).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property HtmlBody() As String
            Get
                Return Me.HtmlBodyField
            End Get
            Set
                ' Change detection is by reference, not content: assigning a different String
                ' instance with the same text counts as a change and raises PropertyChanged, while
                ' re-assigning the same instance, or Nothing over Nothing, does nothing.
                If (Object.ReferenceEquals(Me.HtmlBodyField, value) <> true) Then
                    Me.HtmlBodyField = value
                    ' The field is updated before the event fires, so a handler that reads
                    ' HtmlBody sees the new value.
                    Me.RaisePropertyChanged("HtmlBody")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property PlainBody() As String
            Get
                Return Me.PlainBodyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PlainBodyField, value) <> true) Then
                    Me.PlainBodyField = value
                    Me.RaisePropertyChanged("PlainBody")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Subject() As String
            Get
                Return Me.SubjectField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order values only need to rise; with no member of this class at 1 or 2 the gap has no
        ''' effect and Cc still follows Subject.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Cc() As MailAddress()
            Get
                Return Me.CcField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CcField, value) <> true) Then
                    Me.CcField = value
                    Me.RaisePropertyChanged("Cc")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Bcc() As MailAddress()
            Get
                Return Me.BccField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BccField, value) <> true) Then
                    Me.BccField = value
                    Me.RaisePropertyChanged("Bcc")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Recipient is the last Mail element; when it is set, Contact's own members nest inside it
        ''' in Contact's order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Recipient() As Contact
            Get
                Return Me.RecipientField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and nothing forwards a nested Contact's or
        ''' MailAddress's PropertyChanged to the Mail that holds it, so a listener must subscribe to
        ''' every object it watches.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work without
        ''' subscribers. Handlers run synchronously on the setter's thread, and an exception thrown
        ''' by a handler leaves the setter after the field already holds the new value. Protected
        ''' lets a derived class raise the event for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contact groups name, postal, phone and fax strings with one MailAddress, and Mail uses it as
    ''' Recipient. City, Fax and Phone2 have no Order and are written first in ordinal name order,
    ''' then Phone1 (Order 3) through Email (13); Phone2 therefore precedes Phone1 on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Contact", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class Contact
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Phone2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Phone1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountryField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SalutationField As String
        
        ''' <summary>
        ''' AddressField is a plain String, separate from EmailField, which holds a MailAddress
        ''' object; the two serialize as distinct Address and Email elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstnameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastnameField As String
        
        ''' <summary>
        ''' EmailField references a MailAddress; editing the object returned by Email changes this
        ''' Contact's data and raises only the MailAddress's own PropertyChanged, not Contact's.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As MailAddress
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Fax() As String
            Get
                Return Me.FaxField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxField, value) <> true) Then
                    Me.FaxField = value
                    Me.RaisePropertyChanged("Fax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Phone2() As String
            Get
                Return Me.Phone2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Phone2Field, value) <> true) Then
                    Me.Phone2Field = value
                    Me.RaisePropertyChanged("Phone2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Phone1() As String
            Get
                Return Me.Phone1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Phone1Field, value) <> true) Then
                    Me.Phone1Field = value
                    Me.RaisePropertyChanged("Phone1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Country() As String
            Get
                Return Me.CountryField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CountryField, value) <> true) Then
                    Me.CountryField = value
                    Me.RaisePropertyChanged("Country")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Title() As String
            Get
                Return Me.TitleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleField, value) <> true) Then
                    Me.TitleField = value
                    Me.RaisePropertyChanged("Title")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Salutation() As String
            Get
                Return Me.SalutationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SalutationField, value) <> true) Then
                    Me.SalutationField = value
                    Me.RaisePropertyChanged("Salutation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Zip() As String
            Get
                Return Me.ZipField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ZipField, value) <> true) Then
                    Me.ZipField = value
                    Me.RaisePropertyChanged("Zip")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property Company() As String
            Get
                Return Me.CompanyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyField, value) <> true) Then
                    Me.CompanyField = value
                    Me.RaisePropertyChanged("Company")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Firstname() As String
            Get
                Return Me.FirstnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstnameField, value) <> true) Then
                    Me.FirstnameField = value
                    Me.RaisePropertyChanged("Firstname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' An unset ContactID is left out of the output rather than sent empty, because only
        ''' Nothing is the default for String; an empty string is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property ContactID() As String
            Get
                Return Me.ContactIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactIDField, value) <> true) Then
                    Me.ContactIDField = value
                    Me.RaisePropertyChanged("ContactID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Lastname() As String
            Get
                Return Me.LastnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastnameField, value) <> true) Then
                    Me.LastnameField = value
                    Me.RaisePropertyChanged("Lastname")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing Email is omitted, whereas an Email whose DisplayName and Address are both
        ''' Nothing is still written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Email() As MailAddress
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' MailAddress pairs an optional display name with an address string and is the element type of
    ''' Mail.Cc and Mail.Bcc and the type of Contact.Email. DisplayName has no Order and is written
    ''' before Address (Order 1). Address accepts any string, empty included, and the setter stores
    ''' it as given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MailAddress", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class MailAddress
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisplayNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When DisplayName is Nothing its element is omitted, and the receiver gets an element
        ''' carrying Address alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DisplayName() As String
            Get
                Return Me.DisplayNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DisplayNameField, value) <> true) Then
                    Me.DisplayNameField = value
                    Me.RaisePropertyChanged("DisplayName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Options carries delivery settings. Its four value-typed members are marked IsRequired with
    ''' the default EmitDefaultValue, so they are always written: an unset Integer as 0 and an unset
    ''' Boolean as False. A read whose payload lacks any of them fails with a
    ''' SerializationException, so only ClientTransactionId and ParamList may be absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Options", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class Options
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-typed fields carry no OptionalField, so the Serializable formatters also expect
        ''' them in every stream, matching their required status under the data contract.
        ''' </summary>
        Private TransportField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientTransactionIdField As String
        
        Private TestModeField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParamListField As ArrayOfString2
        
        Private FeedbackField As Integer
        
        Private TimeToDeliverField As Date
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Transport has no Order and is therefore the first Options element, ahead of
        ''' ClientTransactionId (1), TestMode (2), ParamList (3), Feedback (4) and TimeToDeliver
        ''' (5). The property accepts any Integer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Transport() As Integer
            Get
                Return Me.TransportField
            End Get
            Set
                ' For value types the comparison is by value: setting Transport to 2 twice in a
                ' row raises PropertyChanged only on the first assignment.
                If (Me.TransportField.Equals(value) <> true) Then
                    Me.TransportField = value
                    Me.RaisePropertyChanged("Transport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property ClientTransactionId() As String
            Get
                Return Me.ClientTransactionIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ClientTransactionIdField, value) <> true) Then
                    Me.ClientTransactionIdField = value
                    Me.RaisePropertyChanged("ClientTransactionId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property TestMode() As Boolean
            Get
                Return Me.TestModeField
            End Get
            Set
                If (Me.TestModeField.Equals(value) <> true) Then
                    Me.TestModeField = value
                    Me.RaisePropertyChanged("TestMode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ParamList holds a reference to an ArrayOfString2, so adding items to the list already
        ''' assigned raises no PropertyChanged. Nothing omits the element, while an empty list
        ''' writes an empty ParamList element with no Parameter children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property ParamList() As ArrayOfString2
            Get
                Return Me.ParamListField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ParamListField, value) <> true) Then
                    Me.ParamListField = value
                    Me.RaisePropertyChanged("ParamList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Feedback() As Integer
            Get
                Return Me.FeedbackField
            End Get
            Set
                If (Me.FeedbackField.Equals(value) <> true) Then
                    Me.FeedbackField = value
                    Me.RaisePropertyChanged("Feedback")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TimeToDeliverField starts as Date.MinValue, a real date rather than an absent one, and
        ''' that value is sent whenever the caller never sets it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property TimeToDeliver() As Date
            Get
                Return Me.TimeToDeliverField
            End Get
            Set
                ' Date.Equals compares ticks only, so a value that matches the stored one in clock
                ' time but differs in Kind counts as equal. In that case the field keeps its old
                ' Kind and no event fires. The serializer writes the Kind along with the time, so
                ' the Kind kept here is the one sent.
                If (Me.TimeToDeliverField.Equals(value) <> true) Then
                    Me.TimeToDeliverField = value
                    Me.RaisePropertyChanged("TimeToDeliver")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' ArrayOfString2 is a List(Of String) whose serialized items are named Parameter instead of
    ''' the default item name. Items are written in list order, and a Nothing entry is written as a
    ''' nil Parameter element rather than skipped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString2", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ItemName:="Parameter")>  _
    Public Class ArrayOfString2
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    ''' <summary>
    ''' DocumentData bundles one document's identifiers, an optional date and two tag lists. Members
    ''' without an Order come first in ordinal name order, DocumentDate then DocumentId, followed by
    ''' BatchId (2), CreditorId (3), CustomerId (4), Tags (5) and PrivateTags (6).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentData", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class DocumentData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The nullable date carries no OptionalField, so the Serializable formatters require it in
        ''' the stream even though its value may be Nothing.
        ''' </summary>
        Private DocumentDateField? As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditorIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TagsField As ArrayOfString3
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrivateTagsField As ArrayOfString4
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired on a nullable member means the element is always present. Nothing is written
        ''' as a nil DocumentDate element rather than left out. An incoming payload without the
        ''' element fails, while one carrying a nil element reads back as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DocumentDate() As Date?
            Get
                Return Me.DocumentDateField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' dates. Going from Nothing to a date or back raises PropertyChanged, while
                ' re-assigning the same date does not.
                If (Me.DocumentDateField.Equals(value) <> true) Then
                    Me.DocumentDateField = value
                    Me.RaisePropertyChanged("DocumentDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DocumentId() As String
            Get
                Return Me.DocumentIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentIdField, value) <> true) Then
                    Me.DocumentIdField = value
                    Me.RaisePropertyChanged("DocumentId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property BatchId() As String
            Get
                Return Me.BatchIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BatchIdField, value) <> true) Then
                    Me.BatchIdField = value
                    Me.RaisePropertyChanged("BatchId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property CreditorId() As String
            Get
                Return Me.CreditorIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CreditorIdField, value) <> true) Then
                    Me.CreditorIdField = value
                    Me.RaisePropertyChanged("CreditorId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property CustomerId() As String
            Get
                Return Me.CustomerIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerIdField, value) <> true) Then
                    Me.CustomerIdField = value
                    Me.RaisePropertyChanged("CustomerId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Tags and PrivateTags use collection types that differ only in their item element name,
        ''' Tag versus PrivateTag. Because they are distinct classes, an ArrayOfString3 cannot be
        ''' assigned to PrivateTags even when its contents are the same.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Tags() As ArrayOfString3
            Get
                Return Me.TagsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TagsField, value) <> true) Then
                    Me.TagsField = value
                    Me.RaisePropertyChanged("Tags")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property PrivateTags() As ArrayOfString4
            Get
                Return Me.PrivateTagsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrivateTagsField, value) <> true) Then
                    Me.PrivateTagsField = value
                    Me.RaisePropertyChanged("PrivateTags")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Items serialize as Tag elements inside the Tags member in the order they were added.
    ''' Duplicates are kept, since List does no de-duplication.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString3", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ItemName:="Tag")>  _
    Public Class ArrayOfString3
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    ''' <summary>
    ''' Same shape as ArrayOfString3 but with PrivateTag item elements; the list accepts duplicates
    ''' and Nothing entries, and a Nothing entry becomes a nil PrivateTag element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString4", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ItemName:="PrivateTag")>  _
    Public Class ArrayOfString4
        Inherits System.Collections.Generic.List(Of String)
    End Class
End Namespace
