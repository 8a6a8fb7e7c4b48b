' Data contract classes that carry print-server messages across a WCF boundary: a notification
' record, a job parameter that holds a channel, a source file path and a Settings object, and the
' large Settings record itself. DataContractSerializer reads and writes each class through its
' DataMember properties, matching element names against the shared contract namespace. Incoming
' elements that map to no member are kept in ExtensionData, so sending a received object back does
' not drop them. Every public setter except ExtensionData stores a value only when it differs from
' the current one, and then raises PropertyChanged so bound views can refresh. ThreadedParam
' refers to its Settings object by reference, and no class listens for changes inside the objects
' it holds.
Namespace PrintServer
    
    ''' <summary>
    ''' The contract Name and Namespace identify this type on the wire, not the VB class name or
    ''' namespace. The namespace is one URI that is split across lines only by string concatenation,
    ''' and it must match the peer's contract exactly, otherwise members deserialize as missing.
    ''' DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NotifyElement", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _ 
        "nter.Core.Model")>  _
    Public Class NotifyElement
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the elements the serializer found in incoming XML but could not map to a member,
        ''' so returning the object re-emits them. NonSerialized keeps this field out of the
        ''' formatter-based serialization that the Serializable attribute enables, so only the
        ''' backing fields below travel that way.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter deserialization succeed when a stream lacks this field, and
        ''' the field then keeps the default value of its type. Every backing field in this document
        ''' carries the same attribute for the same reason.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IconField As ToolTipIcon
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' The field stays 0 when the Time element is absent, so a receiver cannot tell an omitted
        ''' Time from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TimeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids. It is not a DataMember, so it
        ''' has no element of its own; the serializer fills it and reads it back through
        ''' IExtensibleDataObject. Unlike the other setters, its setter raises no change event.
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
        ''' DataMember sits on the property, not on the field, so the serializer calls this getter
        ''' and setter. No Name is given, so the element is named Icon; renaming the property
        ''' changes the wire name and breaks compatibility with the peer.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Icon() As ToolTipIcon
            Get
                Return Me.IconField
            End Get
            Set
                ' Compares by value, so assigning the value already held does nothing. Listeners
                ' therefore get exactly one event for each real change.
                If (Me.IconField.Equals(value) <> true) Then
                    Me.IconField = value
                    Me.RaisePropertyChanged("Icon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                ' Strings are compared by reference, not by content. A different String instance
                ' with the same text is still stored and still raises the event. Assigning Nothing
                ' over Nothing does nothing, because ReferenceEquals treats two Nothing references
                ' as equal.
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Time() As Integer
            Get
                Return Me.TimeField
            End Get
            Set
                ' Integer equality. For example, setting 5 while the field holds 5 raises nothing,
                ' and setting 6 raises one PropertyChanged named Time.
                If (Me.TimeField.Equals(value) <> true) Then
                    Me.TimeField = value
                    Me.RaisePropertyChanged("Time")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                ' This Username is independent of the Username in Settings; nothing in these
                ' classes copies one into the other.
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised synchronously on whatever thread runs the setter, and nothing here locks or
        ''' marshals. Instances the serializer builds start with no handlers, so the setters it
        ''' calls during deserialization notify no one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Passes the property name as a literal string, so a renamed property whose literal stays
        ''' unchanged would notify under its old name. RaiseEvent does nothing when no handler is
        ''' subscribed. The method is Protected, so derived types can notify through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' KnownType registers PrintJob with the serializer whenever ThreadedParam is part of a graph.
    ''' A PrintJob therefore appearing where the declared type is different is accepted, marked by
    ''' xsi:type, instead of being rejected as an unexpected type. Removing the attribute makes such
    ''' graphs fail to serialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ThreadedParam", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _ 
        "nter.Core.Model"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(PrintJob))>  _
    Public Class ThreadedParam
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stays at the enum's default value when the Channel element is missing from the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ChannelField As PrintModeEnum
        
        ''' <summary>
        ''' Holds a reference to a Settings object, not a copy. Every holder of that reference sees
        ''' edits made through any one of them, and ThreadedParam raises no event for those edits.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SettingsField As Settings
        
        ''' <summary>
        ''' The path is stored exactly as given; this class checks neither its existence nor its
        ''' format.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SourceFileField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Channel() As PrintModeEnum
            Get
                Return Me.ChannelField
            End Get
            Set
                ' Value comparison, so reassigning the current mode raises nothing.
                If (Me.ChannelField.Equals(value) <> true) Then
                    Me.ChannelField = value
                    Me.RaisePropertyChanged("Channel")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Replacing the Settings object raises Settings once. Changing a member inside the current
        ''' Settings raises only that object's own PropertyChanged, which this class does not
        ''' forward.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Settings() As Settings
            Get
                Return Me.SettingsField
            End Get
            Set
                ' Reference test, so a new Settings instance with identical contents still counts
                ' as a change and notifies.
                If (Object.ReferenceEquals(Me.SettingsField, value) <> true) Then
                    Me.SettingsField = value
                    Me.RaisePropertyChanged("Settings")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SourceFile() As String
            Get
                Return Me.SourceFileField
            End Get
            Set
                ' Same reference rule as the other string setters: equal text held in a new
                ' instance still triggers SourceFile.
                If (Object.ReferenceEquals(Me.SourceFileField, value) <> true) Then
                    Me.SourceFileField = value
                    Me.RaisePropertyChanged("SourceFile")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A flat record of per-job options sent in one message. Every member is optional on the wire,
    ''' so when a peer omits an element, Booleans stay False and strings, arrays and nested objects
    ''' stay Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Settings", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _ 
        "nter.Core.Model")>  _
    Public Class Settings
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps the unknown elements that a peer with a larger Settings contract sends, so passing
        ''' a received Settings back does not lose them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Defaults to False when the element is absent, the same as every Boolean field in this
        ''' class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccessField As Boolean
        
        ''' <summary>
        ''' The string is held and sent as received; this class neither transforms nor hides it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AccessKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApproveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArchiveField As Archive
        
        ''' <summary>
        ''' Attachments and Drafts use the same element type, ServerAttDraft, but they are separate
        ''' arrays and separate elements on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachmentsField() As ServerAttDraft
        
        ''' <summary>
        ''' The local arrays, AttachmentsLocal and DraftsLocal, have their own element types and are
        ''' serialized separately from the server-side arrays.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachmentsLocalField() As LocalAttachment
        
        ''' <summary>
        ''' The nested Credential object is stored by reference, and the same is true of every other
        ''' contract-typed field in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AuthenticationField As Credential
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CheckForUpdatesField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CircularField As CircularJobOptions
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopiesField As Copies
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopyPrinterField As Printer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataSafeField As DataSafe
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeMailField As DeMail
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeleteSourceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliveryField As Delivery
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentDataField As DocumentData
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DraftsField() As ServerAttDraft
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DraftsLocalField() As LocalDraft
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DuplicateField As Duplicate
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailRecipientField As EmailRecipient
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailTransportField As EmailTransport
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxTransportField As FaxTransport
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FeedbackField As FeedbackEnum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilenameField As String
        
        ''' <summary>
        ''' The wire element takes its name from the property FunctionVisibility, not from this
        ''' field or from its type.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FunctionVisibilityField As FunctionVisiblity
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IgnoreConsolidatedConsignmentField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsOptimizeEnabledField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostManagerField As PostManager
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PresetNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrinterNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrintingField As Printing
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowOverviewField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowPreviewField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ShowSettingsField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignTransportField As SignTransport
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureField As Signature
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SmsTransportField As SmsTransport
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SmtpField As Smtp
        
        ''' <summary>
        ''' A third attachment collection, with element type Attachment. It has no link in this code
        ''' to Attachments or AttachmentsLocal.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TempAttachmentsField() As Attachment
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TestmodeField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UseDefaultSettingsField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        ''' <summary>
        ''' The element is named WcrResult after the property, even though its type is Result.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WcrResultField As Result
        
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
        ''' Same value-compare pattern as ThreadedParam.Channel: only a real flip between True and
        ''' False raises Access.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Access() As Boolean
            Get
                Return Me.AccessField
            End Get
            Set
                If (Me.AccessField.Equals(value) <> true) Then
                    Me.AccessField = value
                    Me.RaisePropertyChanged("Access")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AccessKey() As String
            Get
                Return Me.AccessKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccessKeyField, value) <> true) Then
                    Me.AccessKeyField = value
                    Me.RaisePropertyChanged("AccessKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Archive() As Archive
            Get
                Return Me.ArchiveField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArchiveField, value) <> true) Then
                    Me.ArchiveField = value
                    Me.RaisePropertyChanged("Archive")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Replacing the array raises Attachments. Writing into its elements does not, because the
        ''' setter only sees the array reference. A Nothing array and an empty array are distinct
        ''' values here, and each is serialized as it is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Attachments() As ServerAttDraft()
            Get
                Return Me.AttachmentsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AttachmentsField, value) <> true) Then
                    Me.AttachmentsField = value
                    Me.RaisePropertyChanged("Attachments")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AttachmentsLocal() As LocalAttachment()
            Get
                Return Me.AttachmentsLocalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AttachmentsLocalField, value) <> true) Then
                    Me.AttachmentsLocalField = value
                    Me.RaisePropertyChanged("AttachmentsLocal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Authentication() As Credential
            Get
                Return Me.AuthenticationField
            End Get
            Set
                ' Replacing the Credential raises Authentication. Changes inside the Credential
                ' object are not seen by this class.
                If (Object.ReferenceEquals(Me.AuthenticationField, value) <> true) Then
                    Me.AuthenticationField = value
                    Me.RaisePropertyChanged("Authentication")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CheckForUpdates() As Boolean
            Get
                Return Me.CheckForUpdatesField
            End Get
            Set
                If (Me.CheckForUpdatesField.Equals(value) <> true) Then
                    Me.CheckForUpdatesField = value
                    Me.RaisePropertyChanged("CheckForUpdates")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Circular() As CircularJobOptions
            Get
                Return Me.CircularField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CircularField, value) <> true) Then
                    Me.CircularField = value
                    Me.RaisePropertyChanged("Circular")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CopyPrinter() As Printer
            Get
                Return Me.CopyPrinterField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CopyPrinterField, value) <> true) Then
                    Me.CopyPrinterField = value
                    Me.RaisePropertyChanged("CopyPrinter")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DataSafe() As DataSafe
            Get
                Return Me.DataSafeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataSafeField, value) <> true) Then
                    Me.DataSafeField = value
                    Me.RaisePropertyChanged("DataSafe")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order given, DataContractSerializer writes members in ordinal name order, so
        ''' DeMail comes before DeleteSource, because uppercase M sorts before lowercase l. Giving
        ''' any member an Order would change the sequence the peer expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeleteSource() As Boolean
            Get
                Return Me.DeleteSourceField
            End Get
            Set
                ' A plain flag. This class does not act on it; it only stores the value and
                ' notifies when it changes.
                If (Me.DeleteSourceField.Equals(value) <> true) Then
                    Me.DeleteSourceField = value
                    Me.RaisePropertyChanged("DeleteSource")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Drafts() As ServerAttDraft()
            Get
                Return Me.DraftsField
            End Get
            Set
                ' Like Attachments, only a new array reference raises Drafts; editing elements in
                ' place is silent.
                If (Object.ReferenceEquals(Me.DraftsField, value) <> true) Then
                    Me.DraftsField = value
                    Me.RaisePropertyChanged("Drafts")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DraftsLocal() As LocalDraft()
            Get
                Return Me.DraftsLocalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DraftsLocalField, value) <> true) Then
                    Me.DraftsLocalField = value
                    Me.RaisePropertyChanged("DraftsLocal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailRecipient() As EmailRecipient
            Get
                Return Me.EmailRecipientField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailRecipientField, value) <> true) Then
                    Me.EmailRecipientField = value
                    Me.RaisePropertyChanged("EmailRecipient")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailTransport() As EmailTransport
            Get
                Return Me.EmailTransportField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailTransportField, value) <> true) Then
                    Me.EmailTransportField = value
                    Me.RaisePropertyChanged("EmailTransport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FaxTransport() As FaxTransport
            Get
                Return Me.FaxTransportField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FaxTransportField, value) <> true) Then
                    Me.FaxTransportField = value
                    Me.RaisePropertyChanged("FaxTransport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Feedback() As FeedbackEnum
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Filename() As String
            Get
                Return Me.FilenameField
            End Get
            Set
                ' Filename is stored separately from ThreadedParam.SourceFile; nothing here keeps
                ' the two in step.
                If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FunctionVisibility() As FunctionVisiblity
            Get
                Return Me.FunctionVisibilityField
            End Get
            Set
                ' The nested object is compared by reference, so assigning a freshly built object
                ' with the same flags still notifies.
                If (Object.ReferenceEquals(Me.FunctionVisibilityField, value) <> true) Then
                    Me.FunctionVisibilityField = value
                    Me.RaisePropertyChanged("FunctionVisibility")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsOptimizeEnabled() As Boolean
            Get
                Return Me.IsOptimizeEnabledField
            End Get
            Set
                If (Me.IsOptimizeEnabledField.Equals(value) <> true) Then
                    Me.IsOptimizeEnabledField = value
                    Me.RaisePropertyChanged("IsOptimizeEnabled")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PostManager() As PostManager
            Get
                Return Me.PostManagerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PostManagerField, value) <> true) Then
                    Me.PostManagerField = value
                    Me.RaisePropertyChanged("PostManager")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PresetName() As String
            Get
                Return Me.PresetNameField
            End Get
            Set
                ' PresetName and PrinterName are independent strings. Setting one neither looks up
                ' nor changes the other.
                If (Object.ReferenceEquals(Me.PresetNameField, value) <> true) Then
                    Me.PresetNameField = value
                    Me.RaisePropertyChanged("PresetName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PrinterName() As String
            Get
                Return Me.PrinterNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrinterNameField, value) <> true) Then
                    Me.PrinterNameField = value
                    Me.RaisePropertyChanged("PrinterName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Printing() As Printing
            Get
                Return Me.PrintingField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PrintingField, value) <> true) Then
                    Me.PrintingField = value
                    Me.RaisePropertyChanged("Printing")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowOverview() As Boolean
            Get
                Return Me.ShowOverviewField
            End Get
            Set
                If (Me.ShowOverviewField.Equals(value) <> true) Then
                    Me.ShowOverviewField = value
                    Me.RaisePropertyChanged("ShowOverview")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowPreview() As Boolean
            Get
                Return Me.ShowPreviewField
            End Get
            Set
                If (Me.ShowPreviewField.Equals(value) <> true) Then
                    Me.ShowPreviewField = value
                    Me.RaisePropertyChanged("ShowPreview")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ShowSettings() As Boolean
            Get
                Return Me.ShowSettingsField
            End Get
            Set
                If (Me.ShowSettingsField.Equals(value) <> true) Then
                    Me.ShowSettingsField = value
                    Me.RaisePropertyChanged("ShowSettings")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignTransport() As SignTransport
            Get
                Return Me.SignTransportField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SignTransportField, value) <> true) Then
                    Me.SignTransportField = value
                    Me.RaisePropertyChanged("SignTransport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Signature() As Signature
            Get
                Return Me.SignatureField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SignatureField, value) <> true) Then
                    Me.SignatureField = value
                    Me.RaisePropertyChanged("Signature")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SmsTransport() As SmsTransport
            Get
                Return Me.SmsTransportField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SmsTransportField, value) <> true) Then
                    Me.SmsTransportField = value
                    Me.RaisePropertyChanged("SmsTransport")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Smtp() As Smtp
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TempAttachments() As Attachment()
            Get
                Return Me.TempAttachmentsField
            End Get
            Set
                ' Same array rule as Attachments and Drafts: only a new Attachment array raises
                ' TempAttachments.
                If (Object.ReferenceEquals(Me.TempAttachmentsField, value) <> true) Then
                    Me.TempAttachmentsField = value
                    Me.RaisePropertyChanged("TempAttachments")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UseDefaultSettings() As Boolean
            Get
                Return Me.UseDefaultSettingsField
            End Get
            Set
                ' Stored on its own. Setting it True neither resets nor clears any other member in
                ' this class.
                If (Me.UseDefaultSettingsField.Equals(value) <> true) Then
                    Me.UseDefaultSettingsField = value
                    Me.RaisePropertyChanged("UseDefaultSettings")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                ' Independent of NotifyElement.Username. Each class keeps its own field and raises
                ' its own event.
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WcrResult() As Result
            Get
                Return Me.WcrResultField
            End Get
            Set
                ' Reference comparison on the nested Result, so repeatedly assigning the same
                ' instance raises WcrResult only once.
                If (Object.ReferenceEquals(Me.WcrResultField, value) <> true) Then
                    Me.WcrResultField = value
                    Me.RaisePropertyChanged("WcrResult")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each of the three classes declares its own event, so a handler attached to a
        ''' ThreadedParam never hears changes made inside its Settings.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The same notify helper as in the other two classes. It is called only from setters whose
        ''' new value differs from the stored one, and never from the ExtensionData setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
