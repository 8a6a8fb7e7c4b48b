' Defines six serializable data contracts for the System.Runtime.Serialization data contract
' serializer: classes named for document data and for duplicate, e-mail, fax, filing and
' post-manager settings. Every class follows one pattern. Private optional backing fields sit
' behind public DataMember properties, and each setter stores a value and raises PropertyChanged
' only when it sees a change. An ExtensionData slot carries unrecognized members through a
' deserialize-then-serialize round trip. String and array properties detect change by reference
' identity and nullable properties by value equality, so the two kinds fire events under different
' conditions; no class refers to another or validates its values.
Namespace PrintServer
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DocumentData", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybr"& _
        "id.Common.Wcr"),  _
     System.SerializableAttribute()>  _
    Partial Public Class DocumentData1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives data members found in an incoming payload that no DataMember property of this
        ''' class claims, so that serializing the same object again writes them back out.
        ''' NonSerialized keeps it out of field-based formatting under SerializableAttribute,
        ''' because its content only means something to the data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization succeed when a stream lacks this field,
        ''' leaving it at Nothing. Every backing field below carries it, so a payload with none of
        ''' the members yields an object whose properties all read Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BatchIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CreditorIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CustomerIdField As String
        
        ''' <summary>
        ''' Nullable so that an absent date reads Nothing rather than Date.MinValue; callers must
        ''' test HasValue before reading Value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentDateField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentIdField As String
        
        ''' <summary>
        ''' The setter stores the array reference it is given without copying it, so this object and
        ''' the caller share one array instance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TagsField() As String
        
        ''' <summary>
        ''' Hidden from property grids by Browsable(False). Unlike the data properties, get and set
        ''' are plain pass-through with no change check and no event, because the serializer, not
        ''' the user, fills this slot.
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
        ''' DataMember without a Name serializes under the property name, and without an Order the
        ''' serializer writes members alphabetically. Renaming a property therefore changes its name
        ''' on the wire and may change its position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BatchId() As String
            Get
                Return Me.BatchIdField
            End Get
            Set
                ' Change is tested by reference, not by text. Assigning the same string instance
                ' twice, or Nothing twice, raises nothing. Assigning "B1" and then a separately
                ' built string that also reads "B1" counts as a change, so it stores the new
                ' instance and raises the event again.
                If (Object.ReferenceEquals(Me.BatchIdField, value) <> true) Then
                    Me.BatchIdField = value
                    ' The literal must equal the property name exactly, because subscribers match
                    ' on it; renaming the property without renaming this string leaves listeners
                    ' watching a name that never fires.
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
                ' Same reference-identity rule as BatchId: equal text held in a different string
                ' instance still raises PropertyChanged.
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
                ' Nothing to Nothing is no change; Nothing to any string, including an empty one,
                ' is a change and raises the event.
                If (Object.ReferenceEquals(Me.CustomerIdField, value) <> true) Then
                    Me.CustomerIdField = value
                    Me.RaisePropertyChanged("CustomerId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentDate() As System.Nullable(Of Date)
            Get
                Return Me.DocumentDateField
            End Get
            Set
                ' Nullable Equals compares by value, unlike the string properties. Setting the
                ' same date twice, even from two separate Date values, raises nothing. Going from
                ' Nothing to a date, from a date to Nothing, or between two different dates raises
                ' once each.
                If (Me.DocumentDateField.Equals(value) <> true) Then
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
                ' Uses the same reference-identity check as the other string properties. Two
                ' instances carrying the same identifier text both count as changes.
                If (Object.ReferenceEquals(Me.DocumentIdField, value) <> true) Then
                    Me.DocumentIdField = value
                    Me.RaisePropertyChanged("DocumentId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tags() As String()
            Get
                Return Me.TagsField
            End Get
            Set
                ' Only assigning a different array instance raises the event. Changing elements
                ' inside the current array, for example Tags(0) = "x", never notifies, and
                ' assigning the same array back after editing it raises nothing either.
                If (Object.ReferenceEquals(Me.TagsField, value) <> true) Then
                    Me.TagsField = value
                    Me.RaisePropertyChanged("Tags")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by all the setters above through RaisePropertyChanged; ExtensionData never raises
        ''' it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every data setter after the new value is stored, so a handler that reads the
        ''' property back sees the updated value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field that Visual Basic creates for the
            ' event. Copying it to a local first means a handler removed on another thread between
            ' the test and the call cannot leave a null delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the change is stored silently.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Duplicate", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybr"& _
        "id.Common.Wcr"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Duplicate1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unmatched incoming members land here, as in the other contracts in this namespace, and
        ''' are written out again on the next serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Three states: Nothing when absent, plus True or False. Nothing and False are different
        ''' values, so code testing this flag must treat the unset case on its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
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
        ''' The class is named Duplicate1, but its DataContract Name makes it appear on the wire as
        ''' "Duplicate". Renaming the class keeps the wire name, while editing that Name breaks
        ''' matching with the other side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Value equality on the nullable. Example: Nothing to False raises once, a second
                ' False raises nothing, then True raises again.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-invoke pattern as the other contracts, so concurrent unsubscription
        ''' cannot cause a null call.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Email", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _
        "ommon.Wcr"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Email
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Tri-state like the other Active flags: Nothing means the member was not supplied, and it
        ''' is not folded into False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyHtmlField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyTextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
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
        ''' Moving from False to Nothing counts as a change and raises the event, because nullable
        ''' equality treats an empty value as different from any stored one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As System.Nullable(Of Boolean)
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
        
        ''' <summary>
        ''' BodyHtml and BodyText are stored independently. Nothing requires either one, both, or
        ''' matching content, so a message may arrive with only one body set or with none.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property BodyHtml() As String
            Get
                Return Me.BodyHtmlField
            End Get
            Set
                ' Reference comparison: assigning a rebuilt HTML string with identical markup
                ' still raises PropertyChanged.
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
        
        ''' <summary>
        ''' Stored as a plain string; its format is not checked, and an empty string is kept as
        ''' given.
        ''' </summary>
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
                ' An empty string and Nothing are different references, so switching between them
                ' raises the event each time.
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
                ' Same identity test as the other string setters; only the very same instance, or
                ' Nothing over Nothing, is skipped.
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Runs synchronously on the thread that called the setter, so handlers finish before the
        ''' setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Fax", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Com"& _
        "mon.Wcr"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Fax
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing, True or False; kept apart from the Email and Duplicate Active flags, since each
        ''' contract owns its own field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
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
        ''' The nullable Equals check means a repeated True raises nothing, while True to Nothing
        ''' raises once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As System.Nullable(Of Boolean)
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
        
        ''' <summary>
        ''' Recipient and Sender below are free text with no format check; the same
        ''' reference-identity change rule applies to both.
        ''' </summary>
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
                ' A new string instance with the same text still counts as a change here.
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Invoked only from the setters of this class; the notification carries just the property
        ''' name, not the old or new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Filing", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _
        "ommon.Wcr"),  _
     System.SerializableAttribute()>  _
    Partial Public Class Filing
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stored exactly as given, with no existence, format or length check.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PathField As String
        
        ''' <summary>
        ''' PdfA and ProofOfDelivery are independent tri-state flags. Nothing is kept apart from
        ''' False, and neither value constrains the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PdfAField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProofOfDeliveryField As System.Nullable(Of Boolean)
        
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
        Public Property Active() As System.Nullable(Of Boolean)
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
        Public Property Path() As String
            Get
                Return Me.PathField
            End Get
            Set
                ' Identity comparison: setting the same path text from a different string instance
                ' raises PropertyChanged again.
                If (Object.ReferenceEquals(Me.PathField, value) <> true) Then
                    Me.PathField = value
                    Me.RaisePropertyChanged("Path")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PdfA() As System.Nullable(Of Boolean)
            Get
                Return Me.PdfAField
            End Get
            Set
                ' Value comparison on the nullable. True over True is skipped; Nothing over True
                ' raises.
                If (Me.PdfAField.Equals(value) <> true) Then
                    Me.PdfAField = value
                    Me.RaisePropertyChanged("PdfA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProofOfDelivery() As System.Nullable(Of Boolean)
            Get
                Return Me.ProofOfDeliveryField
            End Get
            Set
                ' Same nullable rule as PdfA: only an actual change among Nothing, True and False
                ' notifies.
                If (Me.ProofOfDeliveryField.Equals(value) <> true) Then
                    Me.ProofOfDeliveryField = value
                    Me.RaisePropertyChanged("ProofOfDelivery")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Handlers get this object as sender, so one handler can serve several Filing instances
        ''' and tell them apart.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PostManager", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hy"& _
        "brid.Common.Wcr"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PostManager1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' CostObjectType0 and CostObjectType1 are two separate strings with no relation enforced
        ''' between them; either, both or neither may be set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CostObjectType0Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CostObjectType1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GroupField As String
        
        ''' <summary>
        ''' The paper settings for the first page and for all other pages are held separately, and
        ''' no code here copies one into the other when one is missing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaperAllOtherPagesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaperFirstPageField As String
        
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
        ''' The wire name comes from the property name, so this member's serialized name contains
        ''' the digit just as the property does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CostObjectType0() As String
            Get
                Return Me.CostObjectType0Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CostObjectType0Field, value) <> true) Then
                    Me.CostObjectType0Field = value
                    Me.RaisePropertyChanged("CostObjectType0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CostObjectType1() As String
            Get
                Return Me.CostObjectType1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CostObjectType1Field, value) <> true) Then
                    Me.CostObjectType1Field = value
                    Me.RaisePropertyChanged("CostObjectType1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Group() As String
            Get
                Return Me.GroupField
            End Get
            Set
                ' Reference-identity test again: identical group text in a new string instance
                ' raises the event.
                If (Object.ReferenceEquals(Me.GroupField, value) <> true) Then
                    Me.GroupField = value
                    Me.RaisePropertyChanged("Group")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaperAllOtherPages() As String
            Get
                Return Me.PaperAllOtherPagesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaperAllOtherPagesField, value) <> true) Then
                    Me.PaperAllOtherPagesField = value
                    Me.RaisePropertyChanged("PaperAllOtherPages")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaperFirstPage() As String
            Get
                Return Me.PaperFirstPageField
            End Get
            Set
                ' Assigning Nothing over a set value counts as a change, and the event fires with
                ' this property's name.
                If (Object.ReferenceEquals(Me.PaperFirstPageField, value) <> true) Then
                    Me.PaperFirstPageField = value
                    Me.RaisePropertyChanged("PaperFirstPage")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same null-safe pattern used by every contract here: copy the delegate, test it, then
        ''' invoke it with this instance and the property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
