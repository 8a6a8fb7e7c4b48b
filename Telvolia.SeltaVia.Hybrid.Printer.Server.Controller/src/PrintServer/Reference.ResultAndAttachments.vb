' Declares five serializable data classes (Result, ServerAttDraft, LocalAttachment, LocalDraft and
' Attachment) that are exchanged as WCF data contracts under the PrintServer namespace. Each class
' keeps every value in a private backing field behind a DataMember property. Each setter assigns
' the field and raises PropertyChanged only when the incoming value differs from the stored one:
' value-typed members are compared with Equals, reference-typed ones with Object.ReferenceEquals.
' Elements received but not mapped to any property are parked in ExtensionData, so they survive a
' read-then-write round trip. No class calls another's methods; Result only refers to other
' contract types through its fields, so all state is per instance and the only ordering is
' assign-then-notify inside each setter.
Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Runtime.Serialization

Namespace PrintServer
	
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Result", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Co"& _ 
    "mmon.Wcr"),  _
 System.SerializableAttribute()>  _
Partial Public Class Result
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Receives members the DataContractSerializer read but could not match to any property of
    ''' Result, and hands them back when the object is written out again. NonSerialized leaves it
    ''' out of any binary serialization driven by the Serializable attribute, so only the data
    ''' contract path preserves unknown members.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Nullable so that three states can be carried: True, False and not supplied. OptionalField
    ''' lets an older binary stream that lacks this field still deserialize, leaving Nothing here.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ApproveField As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Typed Attachment1, not the Attachment class declared later in this file. The array reference
    ''' is the tracked value, so replacing or editing an element in place raises no PropertyChanged.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AttachmentsField() As Attachment1
    
    ''' <summary>
    ''' This object-typed field, like the others below it, stays Nothing until it is assigned or
    ''' received. The setters never create instances, so code reading these properties must check
    ''' for Nothing before dereferencing.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CircularField As Circular
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CopiesField As Copies1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CopyEmailAddressesField() As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DeMailField As DeMail1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DeliveryField As Delivery1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DocumentDataField As DocumentData1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DuplicateField As Duplicate1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private EmailField As Email
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FaxField As Fax
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FilenameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FilingField As Filing
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IgnoreConsolidatedConsignmentField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private OptimizeField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PostManagerField As PostManager1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PrintCopyField As PrintCopy
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PrintingField As Printing1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SignField As Sign
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SignatureField As Signature1
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SmsField As Sms
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TackAttachmentsField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TestmodeField As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Unlike the data member properties, this setter assigns directly and raises no
    ''' PropertyChanged. The serializer sets it while reading, and listeners never hear about it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No Name is given, so the wire element is named after the property. No Order is given either,
    ''' so the data contract serializer writes the members alphabetically, which matches the
    ''' declaration order in this class.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Approve() As System.Nullable(Of Boolean)
        Get
            Return Me.ApproveField
        End Get
        Set
            ' Nullable(Of Boolean).Equals returns True when both sides are Nothing or both hold
            ' the same value. Setting Nothing over Nothing, or True over True, therefore raises
            ' nothing, while going from Nothing to False counts as a change and raises the event.
            If (Me.ApproveField.Equals(value) <> true) Then
                Me.ApproveField = value
                ' The field is assigned before notifying, so a handler that reads Approve sees the
                ' new value rather than the old one.
                Me.RaisePropertyChanged("Approve")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Attachments() As Attachment1()
        Get
            Return Me.AttachmentsField
        End Get
        Set
            ' ReferenceEquals compares identity only. A new array with identical contents still
            ' counts as a change and raises the event, while assigning Nothing over Nothing does
            ' not.
            If (Object.ReferenceEquals(Me.AttachmentsField, value) <> true) Then
                Me.AttachmentsField = value
                Me.RaisePropertyChanged("Attachments")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Circular() As Circular
        Get
            Return Me.CircularField
        End Get
        Set
            ' Same identity test as above. Mutating the existing Circular instance's own members
            ' is invisible to this class and raises no "Circular" notification.
            If (Object.ReferenceEquals(Me.CircularField, value) <> true) Then
                Me.CircularField = value
                Me.RaisePropertyChanged("Circular")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Copies() As Copies1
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
    Public Property CopyEmailAddresses() As String()
        Get
            Return Me.CopyEmailAddressesField
        End Get
        Set
            ' Adding or changing an address inside the current array does not notify; only
            ' assigning a different array reference does.
            If (Object.ReferenceEquals(Me.CopyEmailAddressesField, value) <> true) Then
                Me.CopyEmailAddressesField = value
                Me.RaisePropertyChanged("CopyEmailAddresses")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DeMail() As DeMail1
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
    Public Property Delivery() As Delivery1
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
    Public Property DocumentData() As DocumentData1
        Get
            Return Me.DocumentDataField
        End Get
        Set
            ' Same identity rule: an equal but distinct DocumentData1 instance is treated as a
            ' change.
            If (Object.ReferenceEquals(Me.DocumentDataField, value) <> true) Then
                Me.DocumentDataField = value
                Me.RaisePropertyChanged("DocumentData")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Duplicate() As Duplicate1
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Filename() As String
        Get
            Return Me.FilenameField
        End Get
        Set
            ' Strings are compared by reference, not by text. Two distinct String instances
            ' holding the same characters count as different, so "Filename" can be raised even
            ' though the visible value is unchanged.
            If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                Me.FilenameField = value
                Me.RaisePropertyChanged("Filename")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Filing() As Filing
        Get
            Return Me.FilingField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FilingField, value) <> true) Then
                Me.FilingField = value
                Me.RaisePropertyChanged("Filing")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property IgnoreConsolidatedConsignment() As System.Nullable(Of Boolean)
        Get
            Return Me.IgnoreConsolidatedConsignmentField
        End Get
        Set
            ' Example: with the stored value Nothing, setting True makes Equals return False, so
            ' the field becomes True and "IgnoreConsolidatedConsignment" is raised. Setting True a
            ' second time returns True from Equals and raises nothing.
            If (Me.IgnoreConsolidatedConsignmentField.Equals(value) <> true) Then
                Me.IgnoreConsolidatedConsignmentField = value
                Me.RaisePropertyChanged("IgnoreConsolidatedConsignment")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Optimize() As System.Nullable(Of Boolean)
        Get
            Return Me.OptimizeField
        End Get
        Set
            ' Nullable comparison, as in Approve: resetting Optimize from False to Nothing counts
            ' as a change and notifies.
            If (Me.OptimizeField.Equals(value) <> true) Then
                Me.OptimizeField = value
                Me.RaisePropertyChanged("Optimize")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PostManager() As PostManager1
        Get
            Return Me.PostManagerField
        End Get
        Set
            ' Replacing the PostManager1 reference notifies listeners; changing values inside the
            ' existing instance does not.
            If (Object.ReferenceEquals(Me.PostManagerField, value) <> true) Then
                Me.PostManagerField = value
                Me.RaisePropertyChanged("PostManager")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PrintCopy() As PrintCopy
        Get
            Return Me.PrintCopyField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PrintCopyField, value) <> true) Then
                Me.PrintCopyField = value
                Me.RaisePropertyChanged("PrintCopy")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Printing() As Printing1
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
    Public Property Sign() As Sign
        Get
            Return Me.SignField
        End Get
        Set
            ' Sign and Signature are independent members with separate fields and separate
            ' notifications. Setting one never touches the other.
            If (Object.ReferenceEquals(Me.SignField, value) <> true) Then
                Me.SignField = value
                Me.RaisePropertyChanged("Sign")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Signature() As Signature1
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
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property TackAttachments() As System.Nullable(Of Boolean)
        Get
            Return Me.TackAttachmentsField
        End Get
        Set
            ' Nullable comparison: only a real change among Nothing, True and False raises
            ' "TackAttachments".
            If (Me.TackAttachmentsField.Equals(value) <> true) Then
                Me.TackAttachmentsField = value
                Me.RaisePropertyChanged("TackAttachments")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Testmode() As System.Nullable(Of Boolean)
        Get
            Return Me.TestmodeField
        End Get
        Set
            ' Same three-state check. A Testmode value that was never received stays Nothing,
            ' which is distinct from an explicit False.
            If (Me.TestmodeField.Equals(value) <> true) Then
                Me.TestmodeField = value
                Me.RaisePropertyChanged("Testmode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The instance holds a reference to each subscribed handler's target, keeping those targets
    ''' reachable for as long as this object is.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Every data member setter calls this after updating its field, passing the property name as a
    ''' string literal. Renaming a property without updating its literal leaves listeners watching a
    ''' name that is never raised. Being Protected, it is also callable from derived classes.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' VB's RaiseEvent does nothing when no handler is attached, so no null check is needed.
        ' Handlers run synchronously on the setter's thread, and an exception thrown by a handler
        ' propagates out of the property setter after the field has already changed.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ServerAttDraft", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pr"& _ 
    "inter.Core.Model"),  _
 System.SerializableAttribute()>  _
Partial Public Class ServerAttDraft
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' ServerAttDraft shares its contract namespace with the three classes below it but not with
    ''' Result. The serializer matches types by Name and Namespace, so changing either one stops
    ''' exchange with peers that use the existing contract.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DescriptionField As String
    
    ''' <summary>
    ''' Nothing in this class ties this field to DraftModeTextField. Setting DraftMode leaves
    ''' DraftModeText as it was, so callers must keep the two consistent themselves.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DraftModeField As DraftModeEnum
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DraftModeTextField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IdField As String
    
    ''' <summary>
    ''' A plain Boolean cannot express "not supplied": a message without this element deserializes
    ''' as False.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SelectedField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleField As String
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me.DescriptionField
        End Get
        Set
            ' Identity comparison on strings: any new String instance, even one with equal text,
            ' raises "Description".
            If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                Me.DescriptionField = value
                Me.RaisePropertyChanged("Description")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DraftMode() As DraftModeEnum
        Get
            Return Me.DraftModeField
        End Get
        Set
            ' Change detection uses DraftModeEnum's own Equals on the stored value, then assigns
            ' and notifies. Re-setting the current value raises nothing.
            If (Me.DraftModeField.Equals(value) <> true) Then
                Me.DraftModeField = value
                Me.RaisePropertyChanged("DraftMode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DraftModeText() As String
        Get
            Return Me.DraftModeTextField
        End Get
        Set
            If (Object.ReferenceEquals(Me.DraftModeTextField, value) <> true) Then
                Me.DraftModeTextField = value
                Me.RaisePropertyChanged("DraftModeText")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.IdField
        End Get
        Set
            ' Id is compared by reference like the other strings. Nothing in this class checks it
            ' for emptiness or uniqueness.
            If (Object.ReferenceEquals(Me.IdField, value) <> true) Then
                Me.IdField = value
                Me.RaisePropertyChanged("Id")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Selected() As Boolean
        Get
            Return Me.SelectedField
        End Get
        Set
            ' Example: with Selected False, setting True makes Equals return False, so the field
            ' updates and "Selected" is raised. Setting True again is ignored.
            If (Me.SelectedField.Equals(value) <> true) Then
                Me.SelectedField = value
                Me.RaisePropertyChanged("Selected")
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="LocalAttachment", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pr"& _ 
    "inter.Core.Model"),  _
 System.SerializableAttribute()>  _
Partial Public Class LocalAttachment
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' LocalAttachment is the smallest contract here, with two members plus extension data; its
    ''' Filename and Active follow the same notify-on-change pattern as the other classes.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Absent in an incoming message means False, since a plain Boolean has no unset state.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FilenameField As String
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            ' Boolean Equals compares values, so only a real flip between True and False raises
            ' "Active".
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Filename() As String
        Get
            Return Me.FilenameField
        End Get
        Set
            ' Reference comparison: clearing Filename to Nothing from a non-Nothing value
            ' notifies, and a Nothing-to-Nothing assignment does not.
            If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                Me.FilenameField = value
                Me.RaisePropertyChanged("Filename")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="LocalDraft", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pr"& _ 
    "inter.Core.Model"),  _
 System.SerializableAttribute()>  _
Partial Public Class LocalDraft
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' LocalDraft pairs an Active flag and a Filename with the same DraftMode and DraftModeText
    ''' members that ServerAttDraft carries. No conversion between the two classes exists here.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' As in ServerAttDraft, DraftMode and DraftModeText are stored and notified separately;
    ''' updating one does not refresh the other.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DraftModeField As DraftModeEnum
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DraftModeTextField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FilenameField As String
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DraftMode() As DraftModeEnum
        Get
            Return Me.DraftModeField
        End Get
        Set
            ' Value comparison through DraftModeEnum's Equals, so assigning the current mode
            ' raises nothing.
            If (Me.DraftModeField.Equals(value) <> true) Then
                Me.DraftModeField = value
                Me.RaisePropertyChanged("DraftMode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DraftModeText() As String
        Get
            Return Me.DraftModeTextField
        End Get
        Set
            ' Identity comparison on the text; equal text in a new String instance still raises
            ' "DraftModeText".
            If (Object.ReferenceEquals(Me.DraftModeTextField, value) <> true) Then
                Me.DraftModeTextField = value
                Me.RaisePropertyChanged("DraftModeText")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Filename() As String
        Get
            Return Me.FilenameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                Me.FilenameField = value
                Me.RaisePropertyChanged("Filename")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Attachment", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pr"& _ 
    "inter.Core.Model"),  _
 System.SerializableAttribute()>  _
Partial Public Class Attachment
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Attachment mixes content (Bytes), a file reference (File) and integer counts. Every member
    ''' is optional on the wire, so any combination of them may arrive unset.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Holds raw content as one array. The getter returns the stored reference itself, so a caller
    ''' that modifies the returned bytes changes this object's data without any notification.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private BytesField() As Byte
    
    ''' <summary>
    ''' A plain Integer: a missing element deserializes as 0. No setter in this class checks the
    ''' range, so zero or negative values are accepted as given.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CopiesField As Integer
    
    ''' <summary>
    ''' Absent means False. This class only stores the flag and raises the change; nothing here acts
    ''' on it.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DeleteSourceField As Boolean
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private FileField As String
    
    ''' <summary>
    ''' Like Copies, stored unchecked and defaulting to 0 when not received.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PagesField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PostManagerIdField As String
    
    ''' <summary>
    ''' Stored as a bare Integer with no enumeration or range applied in this class.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TypeField As Integer
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Bytes() As Byte()
        Get
            Return Me.BytesField
        End Get
        Set
            ' Identity check: passing the same array back after editing it raises nothing, while
            ' assigning a copy with identical bytes raises "Bytes".
            If (Object.ReferenceEquals(Me.BytesField, value) <> true) Then
                Me.BytesField = value
                Me.RaisePropertyChanged("Bytes")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Copies() As Integer
        Get
            Return Me.CopiesField
        End Get
        Set
            ' Example: with Copies at 0, setting 2 makes Equals return False, so the field becomes
            ' 2 and "Copies" is raised. Setting 2 again raises nothing.
            If (Me.CopiesField.Equals(value) <> true) Then
                Me.CopiesField = value
                Me.RaisePropertyChanged("Copies")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DeleteSource() As Boolean
        Get
            Return Me.DeleteSourceField
        End Get
        Set
            If (Me.DeleteSourceField.Equals(value) <> true) Then
                Me.DeleteSourceField = value
                Me.RaisePropertyChanged("DeleteSource")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property File() As String
        Get
            Return Me.FileField
        End Get
        Set
            ' Compared by reference, so a rebuilt path string with the same text still counts as a
            ' change.
            If (Object.ReferenceEquals(Me.FileField, value) <> true) Then
                Me.FileField = value
                Me.RaisePropertyChanged("File")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Pages() As Integer
        Get
            Return Me.PagesField
        End Get
        Set
            If (Me.PagesField.Equals(value) <> true) Then
                ' Integer value comparison, so only a different page count raises "Pages".
                Me.PagesField = value
                Me.RaisePropertyChanged("Pages")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property PostManagerId() As String
        Get
            Return Me.PostManagerIdField
        End Get
        Set
            If (Object.ReferenceEquals(Me.PostManagerIdField, value) <> true) Then
                Me.PostManagerIdField = value
                Me.RaisePropertyChanged("PostManagerId")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The brackets escape the VB keyword Type. The wire member name and the name passed to
    ''' RaisePropertyChanged are both plain "Type".
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property [Type]() As Integer
        Get
            Return Me.TypeField
        End Get
        Set
            If (Me.TypeField.Equals(value) <> true) Then
                Me.TypeField = value
                Me.RaisePropertyChanged("Type")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' As in the other classes, RaiseEvent with no subscribers is a no-op, and handlers run
        ' inline before the setter returns.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
