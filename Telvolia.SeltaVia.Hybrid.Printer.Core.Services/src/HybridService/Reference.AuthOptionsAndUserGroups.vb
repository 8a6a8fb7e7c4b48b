' Defines data contract classes for a hybrid service: a preview response that carries image bytes,
' an authentication check response with a list of UserGroup entries, and a large Options record
' with its nested SignCredentials. The DataContractSerializer writes each class into the XML
' namespace named on its DataContract attribute. Each class keeps unrecognized incoming elements
' in ExtensionData, so they survive a read-modify-write round trip. Every data member setter
' raises PropertyChanged when its new value differs from the old one. Nested objects are held by
' reference, so a change inside a nested object raises only that object's event and not its
' parent's.
Option Strict On
Option Explicit On


Namespace HybridService
    
    ''' <summary>
    ''' The DataContract Name and Namespace, not the VB class name, decide the XML element names, so
    ''' the class can be renamed only if Name stays the same. Serializable together with the
    ''' OptionalField and NonSerialized field attributes also lets the runtime's formatter-based
    ''' serialization handle the class. DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PreviewCopie_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class PreviewCopie_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of formatter-based serialization, so unknown
        ''' elements are carried only through the data contract path and are lost in a formatter
        ''' stream.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, and the
        ''' field is left as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' The DataContractSerializer writes a Byte array as base64 text inside a single element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PreviewImageField() As Byte
        
        ''' <summary>
        ''' The class does not tie this array to PreviewImage, so either one, both or neither may be
        ''' set, and a reader must check each for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PreviewImageCompressedField() As Byte
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids. The serializer fills it while
        ''' reading and writes it back out while writing, and unlike the data members, its setter
        ''' raises no PropertyChanged.
        ''' </summary>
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
        ''' Result has no Order, so it is written before PreviewImage (Order 1) and
        ''' PreviewImageCompressed (Order 2). The serializer emits members without an Order first,
        ''' then the rest by ascending Order, sorting alphabetically within each group. With
        ''' EmitDefaultValue false, a Nothing value leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                ' Reference types are compared with ReferenceEquals. Assigning the same instance,
                ' or Nothing over Nothing, raises no event, but assigning a different object with
                ' equal contents does raise one.
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property PreviewImage() As Byte()
            Get
                ' The getter hands out the stored array itself. Writing into its elements changes
                ' this object's data without raising PropertyChanged.
                Return Me.PreviewImageField
            End Get
            Set
                ' Assigning a new three-byte array with the same bytes as the current one raises
                ' the event, while writing a new value into element 0 of the current array raises
                ' none.
                If (Object.ReferenceEquals(Me.PreviewImageField, value) <> true) Then
                    Me.PreviewImageField = value
                    Me.RaisePropertyChanged("PreviewImage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property PreviewImageCompressed() As Byte()
            Get
                ' This returns the stored array itself, so in-place edits are just as silent as
                ' for PreviewImage.
                Return Me.PreviewImageCompressedField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PreviewImageCompressedField, value) <> true) Then
                    Me.PreviewImageCompressedField = value
                    Me.RaisePropertyChanged("PreviewImageCompressed")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so no null check is needed.
        ''' Handlers run synchronously on the setter's thread and already see the new field value.
        ''' The method is Protected so derived classes can raise the event for their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same attribute pattern as PreviewCopie_Response. Only the data contract Name differs, and it
    ''' must match the element name the service uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CheckAuth_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class CheckAuth_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Unlike the fields marked OptionalField, this one and IsAccountAdministratorField must be
        ''' present in a formatter stream for it to deserialize.
        ''' </summary>
        Private FlagsField As Long
        
        Private IsAccountAdministratorField As Boolean
        
        ''' <summary>
        ''' A Nothing array and a zero-length array are different states. Nothing leaves the element
        ''' out, while an empty array is written as an empty collection element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserGroupsField() As UserGroup
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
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
        ''' IsRequired means Flags is always written, even when it is 0. An incoming message with no
        ''' Flags element makes deserialization throw a SerializationException. The meaning of
        ''' individual bits is not defined in this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Flags() As Long
            Get
                Return Me.FlagsField
            End Get
            Set
                ' Value types are compared with Equals. Setting Flags from 5 to 5 raises nothing,
                ' and setting it from 5 to 6 raises one PropertyChanged.
                If (Me.FlagsField.Equals(value) <> true) Then
                    Me.FlagsField = value
                    Me.RaisePropertyChanged("Flags")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because the member is required, False is written out explicitly rather than omitted, and
        ''' a reply that lacks the element fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property IsAccountAdministrator() As Boolean
            Get
                Return Me.IsAccountAdministratorField
            End Get
            Set
                If (Me.IsAccountAdministratorField.Equals(value) <> true) Then
                    Me.IsAccountAdministratorField = value
                    Me.RaisePropertyChanged("IsAccountAdministrator")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Callers that loop over UserGroups must check for Nothing first. An absent element
        ''' deserializes to Nothing, and an empty element deserializes to a zero-length array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property UserGroups() As UserGroup()
            Get
                Return Me.UserGroupsField
            End Get
            Set
                ' Replacing or editing entries inside the current array does not pass through this
                ' setter, so no event is raised for it.
                If (Object.ReferenceEquals(Me.UserGroupsField, value) <> true) Then
                    Me.UserGroupsField = value
                    Me.RaisePropertyChanged("UserGroups")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Here Result carries Order 3, so it follows the unordered members Flags,
        ''' IsAccountAdministrator and UserGroups, which are written alphabetically. The serializer
        ''' expects elements in this sequence, so an element arriving out of sequence is not bound
        ''' to its property.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' UserGroup entries appear only inside CheckAuth_Response.UserGroups, and each one follows the
    ''' same notification and extension data pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserGroup", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class UserGroup
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Both string fields are optional in a formatter stream and stay Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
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
        ''' Id and Title have no Order, so they are written alphabetically: Id before Title. A
        ''' Nothing value is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Id() As String
            Get
                Return Me.IdField
            End Get
            Set
                ' Strings are also compared by reference here. A string built at runtime with the
                ' same text as the current value is usually a different instance and still raises
                ' the event.
                If (Object.ReferenceEquals(Me.IdField, value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Options is the largest contract in this namespace. It bundles scalar settings with optional
    ''' nested objects, and the serializer writes them in the order set by the Order values below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Options", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Options
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ParamListField, SignCredentialsField and TimeToDeliverField carry no Order, so they are
        ''' the first three elements written.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParamListField As ArrayOfString1
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignCredentialsField As SignCredentials
        
        ''' <summary>
        ''' TimeToDeliverField is a value type with no OptionalField, so it always exists. If it is
        ''' never assigned, it holds Date.MinValue.
        ''' </summary>
        Private TimeToDeliverField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientTransactionIdField As String
        
        Private TestmodeField As Boolean
        
        ''' <summary>
        ''' Feedback, Transport and Paper are plain Integer codes. No setter checks the range, so
        ''' any Integer is stored and sent.
        ''' </summary>
        Private FeedbackField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FeedbackRecipientsField As FeedbackRecipients
        
        Private TransportField As Integer
        
        Private PaperField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As Email
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SmtpField As SmtpRelay
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DuplicateField As Duplicate
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As Fax
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SmsField As Sms
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentDataField As DocumentData
        
        Private TackAttachmentsField As Boolean
        
        Private ApproveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApproveByField As ArrayOfString
        
        Private IgnoreConsolidatedConsignmentField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeMailField As DeMail
        
        ''' <summary>
        ''' The order of the OcrRegion entries in this array is kept as-is when serialized.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OcrField() As OcrRegion
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopiesField As Copies
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliveryField As Delivery
        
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
        ''' ParamList, SignCredentials and TimeToDeliver have no Order and are written
        ''' alphabetically in that sequence, followed by Order 3 through 22. Order values 1 and 2
        ''' are unused, and the gap has no effect because only the relative order counts.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property ParamList() As ArrayOfString1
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
        
        ''' <summary>
        ''' The SignCredentials object is held by reference, so changing its Username afterwards
        ''' raises an event only on that object, not here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property SignCredentials() As SignCredentials
            Get
                Return Me.SignCredentialsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SignCredentialsField, value) <> true) Then
                    Me.SignCredentialsField = value
                    Me.RaisePropertyChanged("SignCredentials")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because this member is required and is a value type, it is always emitted. If it was
        ''' never set, Date.MinValue is sent. The Kind of the assigned Date decides whether a time
        ''' zone marker or offset is written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TimeToDeliver() As Date
            Get
                Return Me.TimeToDeliverField
            End Get
            Set
                ' Date.Equals compares ticks and ignores Kind. Assigning the same instant with a
                ' different Kind therefore raises no event and keeps the old Kind.
                If (Me.TimeToDeliverField.Equals(value) <> true) Then
                    Me.TimeToDeliverField = value
                    Me.RaisePropertyChanged("TimeToDeliver")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 places ClientTransactionId right after TimeToDeliver. When it is Nothing, the
        ''' element is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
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
        
        ''' <summary>
        ''' Testmode is required, so False is written explicitly rather than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Testmode() As Boolean
            Get
                Return Me.TestmodeField
            End Get
            Set
                If (Me.TestmodeField.Equals(value) <> true) Then
                    Me.TestmodeField = value
                    Me.RaisePropertyChanged("Testmode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Feedback is required, so a default of 0 is sent whenever the caller never assigns it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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
        ''' With EmitDefaultValue false, FeedbackRecipients is omitted when Nothing. Nothing here
        ''' ties it to the Feedback value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property FeedbackRecipients() As FeedbackRecipients
            Get
                Return Me.FeedbackRecipientsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FeedbackRecipientsField, value) <> true) Then
                    Me.FeedbackRecipientsField = value
                    Me.RaisePropertyChanged("FeedbackRecipients")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Transport is always written. This class does not check it against which of Email, Smtp,
        ''' Fax, Sms or DeMail is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Transport() As Integer
            Get
                Return Me.TransportField
            End Get
            Set
                If (Me.TransportField.Equals(value) <> true) Then
                    Me.TransportField = value
                    Me.RaisePropertyChanged("Transport")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Paper is always written, including 0 when the caller never assigns it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Paper() As Integer
            Get
                Return Me.PaperField
            End Get
            Set
                If (Me.PaperField.Equals(value) <> true) Then
                    Me.PaperField = value
                    Me.RaisePropertyChanged("Paper")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Email and the channel members after it are each omitted when Nothing, and the class does
        ''' not check any combination of them against each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property Email() As Email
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Smtp() As SmtpRelay
            Get
                Return Me.SmtpField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SmtpField, value) <> true) Then
                    Me.SmtpField = value
                    Me.RaisePropertyChanged("Smtp")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Duplicate follows the same pattern: it is omitted when Nothing and notifies only on a
        ''' change of reference.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property Duplicate() As Duplicate
            Get
                Return Me.DuplicateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DuplicateField, value) <> true) Then
                    Me.DuplicateField = value
                    Me.RaisePropertyChanged("Duplicate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property Fax() As Fax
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Sms() As Sms
            Get
                Return Me.SmsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SmsField, value) <> true) Then
                    Me.SmsField = value
                    Me.RaisePropertyChanged("Sms")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DocumentData is written at Order 14, between Sms and TackAttachments.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property DocumentData() As DocumentData
            Get
                Return Me.DocumentDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentDataField, value) <> true) Then
                    Me.DocumentDataField = value
                    Me.RaisePropertyChanged("DocumentData")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TackAttachments is required, so it is written even when False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property TackAttachments() As Boolean
            Get
                Return Me.TackAttachmentsField
            End Get
            Set
                If (Me.TackAttachmentsField.Equals(value) <> true) Then
                    Me.TackAttachmentsField = value
                    Me.RaisePropertyChanged("TackAttachments")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Approve and ApproveBy are independent. The class does not require ApproveBy to be set
        ''' when Approve is True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property Approve() As Boolean
            Get
                Return Me.ApproveField
            End Get
            Set
                If (Me.ApproveField.Equals(value) <> true) Then
                    Me.ApproveField = value
                    Me.RaisePropertyChanged("Approve")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ApproveBy is omitted when Nothing, which is the case unless a caller assigns it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public Property ApproveBy() As ArrayOfString
            Get
                Return Me.ApproveByField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ApproveByField, value) <> true) Then
                    Me.ApproveByField = value
                    Me.RaisePropertyChanged("ApproveBy")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IgnoreConsolidatedConsignment is always written because it is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property IgnoreConsolidatedConsignment() As Boolean
            Get
                Return Me.IgnoreConsolidatedConsignmentField
            End Get
            Set
                If (Me.IgnoreConsolidatedConsignmentField.Equals(value) <> true) Then
                    Me.IgnoreConsolidatedConsignmentField = value
                    Me.RaisePropertyChanged("IgnoreConsolidatedConsignment")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DeMail is written at Order 19, after IgnoreConsolidatedConsignment.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public Property DeMail() As DeMail
            Get
                Return Me.DeMailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DeMailField, value) <> true) Then
                    Me.DeMailField = value
                    Me.RaisePropertyChanged("DeMail")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing array leaves out the Ocr element, and an empty array writes an empty one.
        ''' Editing entries in place raises no event.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public Property Ocr() As OcrRegion()
            Get
                Return Me.OcrField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OcrField, value) <> true) Then
                    Me.OcrField = value
                    Me.RaisePropertyChanged("Ocr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Copies is omitted when Nothing and written at Order 21.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public Property Copies() As Copies
            Get
                Return Me.CopiesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CopiesField, value) <> true) Then
                    Me.CopiesField = value
                    Me.RaisePropertyChanged("Copies")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Delivery has the highest Order, 22, so it is the last element written for Options.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=22)>  _
        Public Property Delivery() As Delivery
            Get
                Return Me.DeliveryField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DeliveryField, value) <> true) Then
                    Me.DeliveryField = value
                    Me.RaisePropertyChanged("Delivery")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Setters call this after storing the value. Handlers run synchronously, and nothing
        ''' happens when there are no subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' SignCredentials is the contract that Options.SignCredentials carries. It follows the same
    ''' attribute pattern as the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignCredentials", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class SignCredentials
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The password text is stored and written into the XML as given, with no transformation in
        ''' this class. When it is Nothing, the element is omitted.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        ''' <summary>
        ''' UseWebSettingsField has no OptionalField, so it must be present in a formatter stream.
        ''' </summary>
        Private UseWebSettingsField As Boolean
        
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
        ''' Password and Username have no Order and are written alphabetically: Password first, then
        ''' Username, then UseWebSettings at Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UseWebSettings is required, so False is sent explicitly. Setting it to True does not
        ''' clear Username or Password.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property UseWebSettings() As Boolean
            Get
                Return Me.UseWebSettingsField
            End Get
            Set
                ' The Boolean is compared with Equals, so assigning True over True raises no
                ' event.
                If (Me.UseWebSettingsField.Equals(value) <> true) Then
                    Me.UseWebSettingsField = value
                    Me.RaisePropertyChanged("UseWebSettings")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaisePropertyChanged here works the same way as in the other classes: it is a
        ''' synchronous RaiseEvent that does nothing when there are no handlers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
