' Declares six data contract classes, DataSafe, DeMail, Delivery, DocumentData, Duplicate and
' EmailRecipient, which DataContractSerializer turns into XML and back when they are exchanged
' with a service. Each class keeps its values in private fields and exposes them through
' properties. Each setter compares the new value with the stored one and raises PropertyChanged
' only when they differ, so UI bindings or other listeners see real changes only. Elements in
' incoming XML that a class does not know are kept in ExtensionData and written out again on the
' next serialization. The classes do not call one another and need no call order; Delivery only
' nests AddressRecipient values, and EmailRecipient holds a DataEnum.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization


Namespace PrintServer
    
    ''' <summary>
    ''' The Name and Namespace in DataContractAttribute fix the XML element name and namespace, and
    ''' both must match the service's contract exactly or the serializer will not map incoming
    ''' elements to this class. The namespace literal is split with &amp; only to wrap the line; the
    ''' two pieces form one string, so any edit must keep them joined without added spaces.
    ''' DebuggerStepThrough makes the debugger skip these property bodies, so breakpoints inside
    ''' them are passed over when stepping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DataSafe", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _
        "nter.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class DataSafe
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this field out of binary serialization under SerializableAttribute.
        ''' DataContractSerializer fills it through IExtensibleDataObject with any elements it read
        ''' but could not match to a data member.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field and
        ''' leave it at its default, False, instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConfirmationField As Boolean
        
        ''' <summary>
        ''' LevelField starts at 0, and it stays 0 when the incoming XML has no Level element,
        ''' because the data member is not marked as required.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LevelField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobilNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        ''' <summary>
        ''' The setter assigns directly and raises no PropertyChanged event. The serializer uses
        ''' this property both to store unknown elements on read and to emit them again on write, so
        ''' a read-modify-write round trip does not drop data that this contract does not describe.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMemberAttribute with no arguments names the XML element after the property and does
        ''' not require it. With no Order given, the serializer writes members in alphabetical
        ''' order, which is the order in which these properties are declared.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Boolean.Equals compares values, so the event fires only on a real flip: with
                ' Active False, setting True raises "Active" once, and setting True again does
                ' nothing.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                ' String properties compare with ReferenceEquals, which tests object identity and
                ' not text. Two separate String instances both holding "abc" count as different,
                ' so assigning the second still raises "Body". Assigning Nothing while the field
                ' is already Nothing raises nothing, because ReferenceEquals(Nothing, Nothing) is
                ' True.
                If (Object.ReferenceEquals(Me.BodyField, value) <> true) Then
                    Me.BodyField = value
                    Me.RaisePropertyChanged("Body")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Confirmation() As Boolean
            Get
                Return Me.ConfirmationField
            End Get
            Set
                If (Me.ConfirmationField.Equals(value) <> true) Then
                    Me.ConfirmationField = value
                    Me.RaisePropertyChanged("Confirmation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Level() As Integer
            Get
                Return Me.LevelField
            End Get
            Set
                ' Integer.Equals compares the numbers: with Level 0, setting 5 stores it and
                ' raises "Level", while a second assignment of 5 is ignored.
                If (Me.LevelField.Equals(value) <> true) Then
                    Me.LevelField = value
                    Me.RaisePropertyChanged("Level")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The property name becomes the XML element name, so MobilNumber must keep this exact
        ''' spelling; renaming it would stop the value being read from or written to the existing
        ''' contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property MobilNumber() As String
            Get
                Return Me.MobilNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MobilNumberField, value) <> true) Then
                    Me.MobilNumberField = value
                    Me.RaisePropertyChanged("MobilNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Recipient() As String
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' In Visual Basic, declaring this event creates a hidden delegate field named
        ''' PropertyChangedEvent. RaisePropertyChanged reads that field directly, because RaiseEvent
        ''' is not used.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can also raise notifications. The name passed in must
        ''' match the property name exactly, since listeners such as data bindings look up the
        ''' property by this string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first, so a handler removed on another thread
            ' between the null check and the call cannot leave a Nothing delegate to invoke.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread, after the field has been
                ' updated. An exception thrown by a handler propagates out of the property setter,
                ' but the new value remains stored.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The contract namespace is the same as for DataSafe, and only Name differs. Classes that
    ''' share one XML namespace must each keep a distinct Name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeMail", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _
        "nter.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class DeMail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        ''' <summary>
        ''' ConfidentialField defaults to False. A message arrives flagged only when the XML carries
        ''' the element with the value true.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConfidentialField As Boolean
        
        ''' <summary>
        ''' MessageField is Nothing until set or read from XML. Consumers must handle Nothing,
        ''' because no default text is supplied here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        ''' <summary>
        ''' ExtensionData here belongs to each DeMail instance, so unknown elements are kept per
        ''' object and are not shared between instances.
        ''' </summary>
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
        Public Property Confidential() As Boolean
            Get
                Return Me.ConfidentialField
            End Get
            Set
                ' Assigning the current value is a no-op with no event. Assigning the opposite
                ' value both stores it and notifies, for example False to True raises
                ' "Confidential".
                If (Me.ConfidentialField.Equals(value) <> true) Then
                    Me.ConfidentialField = value
                    Me.RaisePropertyChanged("Confidential")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Mode() As Integer
            Get
                Return Me.ModeField
            End Get
            Set
                ' Mode is a plain Integer with no range check in this setter; any value, including
                ' a negative one, is stored and raises "Mode" when it differs from the current
                ' one.
                If (Me.ModeField.Equals(value) <> true) Then
                    Me.ModeField = value
                    Me.RaisePropertyChanged("Mode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Recipient() As String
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Listeners attach here with AddHandler. The DeMail event is separate from the events of
        ''' the other classes in this file, so each object notifies only its own subscribers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' When nothing has subscribed, the hidden field is Nothing and the call is skipped, so
            ' setters work normally on objects that have no listeners.
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Delivery combines Boolean switches with two nested AddressRecipient members. The serializer
    ''' writes each nested value as a child element under the same contract namespace rules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Delivery", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _
        "nter.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class Delivery
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CouponField As Boolean
        
        ''' <summary>
        ''' RecipientField starts as Nothing and stays Nothing when the XML has no Recipient
        ''' element. Code reading Recipient must check for Nothing before using its members.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As AddressRecipient
        
        ''' <summary>
        ''' RecipientListField is an independent Boolean and is separate from RecipientField; the
        ''' setters do not keep the two consistent with each other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientListField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReplyEnvelopeField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As AddressRecipient
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingField As Boolean
        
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
        Public Property Coupon() As Boolean
            Get
                Return Me.CouponField
            End Get
            Set
                If (Me.CouponField.Equals(value) <> true) Then
                    Me.CouponField = value
                    Me.RaisePropertyChanged("Coupon")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Recipient() As AddressRecipient
            Get
                Return Me.RecipientField
            End Get
            Set
                ' The comparison uses ReferenceEquals on the assigned value, so the event depends
                ' on whether the same object is assigned again and not on its contents. Changing
                ' members inside the current AddressRecipient raises no "Recipient" event on
                ' Delivery.
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecipientList() As Boolean
            Get
                Return Me.RecipientListField
            End Get
            Set
                If (Me.RecipientListField.Equals(value) <> true) Then
                    Me.RecipientListField = value
                    Me.RaisePropertyChanged("RecipientList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReplyEnvelope() As Boolean
            Get
                Return Me.ReplyEnvelopeField
            End Get
            Set
                If (Me.ReplyEnvelopeField.Equals(value) <> true) Then
                    Me.ReplyEnvelopeField = value
                    Me.RaisePropertyChanged("ReplyEnvelope")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Sender() As AddressRecipient
            Get
                Return Me.SenderField
            End Get
            Set
                ' Sender follows the same identity check as Recipient; assigning a different
                ' AddressRecipient with identical contents still raises "Sender".
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tracking() As Boolean
            Get
                Return Me.TrackingField
            End Get
            Set
                ' Tracking, Coupon and ReplyEnvelope each notify under their own name only.
                ' Setting several of them at once raises one event per flag that actually changed.
                If (Me.TrackingField.Equals(value) <> true) Then
                    Me.TrackingField = value
                    Me.RaisePropertyChanged("Tracking")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers receive the Delivery instance as sender, and the property name in
        ''' PropertyChangedEventArgs identifies which of the seven members changed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' No lock is taken here, so handlers added or removed concurrently may or may not see
            ' an event that is raised at the same moment.
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' DocumentData carries only String members, so every value in it is text as it appears in the
    ''' XML, with no conversion to numbers or dates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentData", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pr"& _
        "inter.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class DocumentData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditorIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerIdField As String
        
        ''' <summary>
        ''' DocumentDateField is a String, so the date is never parsed or checked here. Any text,
        ''' including an empty string, is stored and serialized exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIdField As String
        
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchId() As String
            Get
                Return Me.BatchIdField
            End Get
            Set
                ' Setting BatchId to an empty string while the field is Nothing raises "BatchId",
                ' because Nothing and an empty string are different references.
                If (Object.ReferenceEquals(Me.BatchIdField, value) <> true) Then
                    Me.BatchIdField = value
                    Me.RaisePropertyChanged("BatchId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CreditorId() As String
            Get
                Return Me.CreditorIdField
            End Get
            Set
                ' CreditorId and CustomerId are separate fields. Assigning one never changes or
                ' notifies the other.
                If (Object.ReferenceEquals(Me.CreditorIdField, value) <> true) Then
                    Me.CreditorIdField = value
                    Me.RaisePropertyChanged("CreditorId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentDate() As String
            Get
                Return Me.DocumentDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DocumentDateField, value) <> true) Then
                    Me.DocumentDateField = value
                    Me.RaisePropertyChanged("DocumentDate")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentId() As String
            Get
                Return Me.DocumentIdField
            End Get
            Set
                ' A freshly built string with the same characters as the stored DocumentId still
                ' counts as a change here and raises "DocumentId".
                If (Object.ReferenceEquals(Me.DocumentIdField, value) <> true) Then
                    Me.DocumentIdField = value
                    Me.RaisePropertyChanged("DocumentId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Binding frameworks subscribe here to refresh displayed values. Because the setters
        ''' filter out assignments of the identical reference or value, repeated writes do not
        ''' trigger redundant refreshes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' A new PropertyChangedEventArgs is created on each raise, so every handler call
                ' receives its own argument object.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Duplicate has a single data member, Active, besides ExtensionData. Its XML form is therefore
    ''' one optional Boolean element plus any preserved unknown elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Duplicate", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Pri"& _
        "nter.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class Duplicate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ActiveField defaults to False, so an incoming Duplicate element with no Active child is
        ''' read as inactive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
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
                ' Only a change from False to True, or from True to False, stores the value and
                ' raises "Active"; other assignments leave the object untouched.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name argument is passed through unchanged; a misspelled name reaches listeners as
        ''' is, and no check here confirms that such a property exists.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The namespace literal is split at a different point than in the other classes, but once
    ''' joined it is the same string. The contract therefore places EmailRecipient in the same XML
    ''' namespace as its siblings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EmailRecipient", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybri"& _
        "d.Printer.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class EmailRecipient
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyHtmlField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyTextField As String
        
        ''' <summary>
        ''' DataField holds a DataEnum value and starts at that enum's zero value. It also keeps
        ''' that value when the XML omits Data.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As DataEnum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BodyHtml() As String
            Get
                Return Me.BodyHtmlField
            End Get
            Set
                ' BodyHtml and BodyText are stored separately, and neither setter touches the
                ' other field, so a caller that changes one body form must update the other itself
                ' if both are used.
                If (Object.ReferenceEquals(Me.BodyHtmlField, value) <> true) Then
                    Me.BodyHtmlField = value
                    Me.RaisePropertyChanged("BodyHtml")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BodyText() As String
            Get
                Return Me.BodyTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BodyTextField, value) <> true) Then
                    Me.BodyTextField = value
                    Me.RaisePropertyChanged("BodyText")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Data() As DataEnum
            Get
                Return Me.DataField
            End Get
            Set
                ' Calling Equals on an enum compares its type and underlying value. Reassigning
                ' the same DataEnum member raises nothing, while switching to another member
                ' stores it and raises "Data".
                If (Me.DataField.Equals(value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                ' Description follows the identity comparison, so assigning an equal but separate
                ' string raises "Description" again.
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Recipient() As String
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Send() As Boolean
            Get
                Return Me.SendField
            End Get
            Set
                ' Send and Active are separate flags, and each is stored and notified on its own;
                ' this setter does not check one flag against the other.
                If (Me.SendField.Equals(value) <> true) Then
                    Me.SendField = value
                    Me.RaisePropertyChanged("Send")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Subject() As String
            Get
                Return Me.SubjectField
            End Get
            Set
                ' Subject raises its event under the name "Subject", which matches the XML element
                ' name. A listener can therefore use one name for both the binding and the
                ' serialized member.
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical to the helper in the other classes but declared separately. It can only raise
        ''' events of an EmailRecipient, because the hidden PropertyChangedEvent field it reads
        ''' belongs to this class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Passing Me as sender lets a handler that listens to several EmailRecipient
                ' objects tell which instance changed.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
