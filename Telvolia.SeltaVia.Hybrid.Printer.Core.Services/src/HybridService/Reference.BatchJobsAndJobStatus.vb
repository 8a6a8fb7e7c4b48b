' Defines the data contracts the hybrid service exchanges for batch jobs and job status. These are
' a reply to creating a batch job, a job status reply, a job id lookup by client transaction id,
' and the nested job type, job status and advertising fee types. The data contract serializer
' reads and writes these classes through their DataMember properties, using each attribute's
' order, required and omit rules. The Serializable attribute and the field attributes serve
' formatter-based serialization, which works on the private fields instead. Each class keeps
' unknown incoming elements in ExtensionData and raises PropertyChanged from its setters.
' GetJobstatus_Response nests a JobType and a JobStatus instance, so a status reply is read as one
' object graph.
Namespace HybridService
    
    ''' <summary>
    ''' Pairs a title with a Price object. Both members are optional, and because EmitDefaultValue
    ''' is false, a member left as Nothing is left out of the XML entirely. DebuggerStepThrough
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AdvertisingPriceProcessingFee", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class AdvertisingPriceProcessingFee
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of formatter-based serialization, so elements
        ''' preserved from a data contract read are not carried through such a formatter and come
        ''' back as Nothing.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' the field Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As Price
        
        ''' <summary>
        ''' Holds elements from incoming XML that match no DataMember here. The serializer fills it
        ''' on read and writes its contents back on write, so a newer reply survives a read and
        ''' re-send. Browsable(false) hides it from property grids.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Title() As String
            Get
                Return Me.TitleField
            End Get
            Set
                ' ReferenceEquals compares identity, not content. Assigning the same string
                ' instance raises no event, but an equal string built separately, such as a second
                ' "Fee" read from XML, is stored and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.TitleField, value) <> true) Then
                    Me.TitleField = value
                    ' Raised after the field is assigned, so a handler that reads Title sees the
                    ' new value.
                    Me.RaisePropertyChanged("Title")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Title has no Order and so sorts ahead of all ordered members, which makes the written
        ''' sequence Title then Price.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Price() As Price
            Get
                Return Me.PriceField
            End Get
            Set
                ' Price is compared by reference like Title, so a different Price instance with
                ' the same content still counts as a change.
                If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' In Visual Basic, RaiseEvent with no subscribers does nothing, so setters may call this
        ''' before any handler is attached. Handlers run synchronously on the thread that calls the
        ''' setter, before the setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to a batch job creation. Result and JobId are optional references, while Contingent,
    ''' Price and PriceVAT are required doubles. By their Order values the elements are written as
    ''' Result, JobId, Contingent, Price, PriceVAT.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateBatchJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class CreateBatchJob_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String
        
        ''' <summary>
        ''' No OptionalField here, so a formatter stream that lacks this field fails to deserialize,
        ''' much as IsRequired on the Contingent property makes a missing XML element fail.
        ''' </summary>
        Private ContingentField As Double
        
        Private PriceField As Double
        
        Private PriceVATField As Double
        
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
        ''' Result has no Order, so it sorts before JobId at Order 1 and is written first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                ' Compared by reference, so a JobId string read fresh from XML replaces the stored
                ' one and raises PropertyChanged even when the text is equal.
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired means deserialization fails when the Contingent element is missing. It also
        ''' means the element is written even at its default, so an unset Contingent goes out as 0
        ''' rather than being omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Contingent() As Double
            Get
                Return Me.ContingentField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises one
                ' event. The = operator would instead find NaN unequal to itself and keep
                ' signalling.
                If (Me.ContingentField.Equals(value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Price() As Double
            Get
                Return Me.PriceField
            End Get
            Set
                ' Exact comparison: with 12.5 stored, assigning 12.5 raises nothing, while
                ' 12.50001 replaces it and raises PropertyChanged.
                If (Me.PriceField.Equals(value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PriceVAT is stored independently of Price, and nothing in this class derives one from
        ''' the other or checks that they agree.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property PriceVAT() As Double
            Get
                Return Me.PriceVATField
            End Get
            Set
                If (Me.PriceVATField.Equals(value) <> true) Then
                    Me.PriceVATField = value
                    Me.RaisePropertyChanged("PriceVAT")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to a job status query. Result carries no Order and is written first, followed by
    ''' JobType through TrackingId at Orders 1 to 10. Reference members are optional and omitted
    ''' when Nothing. CreatedAt, ModifiedAt, Price, TimeToDeliver and TestMode are required, so a
    ''' reply missing any of them fails to deserialize.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetJobstatus_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetJobstatus_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' Holds a nested JobType object rather than a code, so reading the job's code goes through
        ''' JobType.Code and needs a null check when the element was absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobTypeField As JobType
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReferenceIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusField As JobStatus
        
        ''' <summary>
        ''' Date fields carry no OptionalField, so a formatter stream that lacks them fails to load.
        ''' A Date that was never assigned holds Date.MinValue.
        ''' </summary>
        Private CreatedAtField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientTransactionIdField As String
        
        Private ModifiedAtField As Date
        
        Private PriceField As Double
        
        Private TimeToDeliverField As Date
        
        Private TestModeField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingIdField As String
        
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
        
        ''' <summary>
        ''' JobType is a class, so ReferenceEquals below compares instances. A new JobType with the
        ''' same Code and Description is still stored and reported as a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property JobType() As JobType
            Get
                Return Me.JobTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobTypeField, value) <> true) Then
                    Me.JobTypeField = value
                    Me.RaisePropertyChanged("JobType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property ReferenceId() As String
            Get
                Return Me.ReferenceIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReferenceIdField, value) <> true) Then
                    Me.ReferenceIdField = value
                    Me.RaisePropertyChanged("ReferenceId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Status is a nested JobStatus object. Like JobType, it is replaced and reported whenever
        ''' a different instance is assigned, regardless of its content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Status() As JobStatus
            Get
                Return Me.StatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so a reply without CreatedAt fails to deserialize. A value that was never
        ''' assigned is written as Date.MinValue rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property CreatedAt() As Date
            Get
                Return Me.CreatedAtField
            End Get
            Set
                ' Date.Equals compares ticks only and ignores Kind. Assigning the same instant
                ' marked Utc over a stored Local value therefore raises no event and keeps the old
                ' Kind.
                If (Me.CreatedAtField.Equals(value) <> true) Then
                    Me.CreatedAtField = value
                    Me.RaisePropertyChanged("CreatedAt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Optional and omitted when Nothing. Its Order of 5 places it between CreatedAt and
        ''' ModifiedAt in the written XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ModifiedAt() As Date
            Get
                Return Me.ModifiedAtField
            End Get
            Set
                ' Same tick-only comparison as CreatedAt, so a ModifiedAt that differs only in
                ' Kind is ignored.
                If (Me.ModifiedAtField.Equals(value) <> true) Then
                    Me.ModifiedAtField = value
                    Me.RaisePropertyChanged("ModifiedAt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This Price is a plain Double, unlike the Price object on AdvertisingPriceProcessingFee.
        ''' It is required, so an unset value is written as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Price() As Double
            Get
                Return Me.PriceField
            End Get
            Set
                If (Me.PriceField.Equals(value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TimeToDeliver is a required Date, so it is written even when unset, going out as
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property TimeToDeliver() As Date
            Get
                Return Me.TimeToDeliverField
            End Get
            Set
                If (Me.TimeToDeliverField.Equals(value) <> true) Then
                    Me.TimeToDeliverField = value
                    Me.RaisePropertyChanged("TimeToDeliver")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property TestMode() As Boolean
            Get
                Return Me.TestModeField
            End Get
            Set
                ' Boolean.Equals means only a real flip between False and True raises
                ' PropertyChanged. Because the member is required, False is written explicitly
                ' rather than omitted.
                If (Me.TestModeField.Equals(value) <> true) Then
                    Me.TestModeField = value
                    Me.RaisePropertyChanged("TestMode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 10 makes TrackingId the last element. As an optional string, it is absent from the
        ''' XML when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property TrackingId() As String
            Get
                Return Me.TrackingIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TrackingIdField, value) <> true) Then
                    Me.TrackingIdField = value
                    Me.RaisePropertyChanged("TrackingId")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A numeric Code plus an optional Description. Neither member has an Order, so they are
    ''' written alphabetically, Code then Description. Code is required, so a JobType element
    ''' without it fails to deserialize, and a Code of 0 is written rather than omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="JobType", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class JobType
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Without OptionalField, a formatter stream lacking CodeField fails to load, while
        ''' DescriptionField below may be absent.
        ''' </summary>
        Private CodeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Code() As Integer
            Get
                Return Me.CodeField
            End Get
            Set
                ' Integer comparison by value, so reassigning the same code raises nothing.
                If (Me.CodeField.Equals(value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' StatusCode and StatusNumber carry no Order, so the serializer places them first in
    ''' alphabetical order, StatusCode then StatusNumber. StatusMessage follows at Order 2. The
    ''' first two are required and the message is optional.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="JobStatus", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class JobStatus
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private StatusCodeField As JobStatusEnum
        
        ''' <summary>
        ''' Held separately from StatusCodeField. The two are filled independently from the XML.
        ''' </summary>
        Private StatusNumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private StatusMessageField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property StatusCode() As JobStatusEnum
            Get
                Return Me.StatusCodeField
            End Get
            Set
                If (Me.StatusCodeField.Equals(value) <> true) Then
                    Me.StatusCodeField = value
                    Me.RaisePropertyChanged("StatusCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required like StatusCode. The two values are set independently, and nothing in this
        ''' class keeps them consistent with each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property StatusNumber() As Integer
            Get
                Return Me.StatusNumberField
            End Get
            Set
                If (Me.StatusNumberField.Equals(value) <> true) Then
                    Me.StatusNumberField = value
                    Me.RaisePropertyChanged("StatusNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No member uses Order 1 here, but gaps in Order values are allowed, so StatusMessage
        ''' still sorts after both unordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property StatusMessage() As String
            Get
                Return Me.StatusMessageField
            End Get
            Set
                ' Compared by reference, so a message string equal in text but from a new read
                ' still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.StatusMessageField, value) <> true) Then
                    Me.StatusMessageField = value
                    Me.RaisePropertyChanged("StatusMessage")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to a lookup of a job id by client transaction id. Both members are optional, so a
    ''' reply carrying neither element deserializes to an object whose Result and JobId are Nothing.
    ''' Callers must check for that before using the id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetJobIdFromClientTransactionId_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetJobIdFromClientTransactionId_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String
        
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
        ''' Result has no Order and is written before JobId at Order 1, the same layout as in
        ''' CreateBatchJob_Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                ' A reference comparison, so assigning Nothing over a stored id counts as a change
                ' and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as the other classes. Each setter calls this with its property's name after
        ''' storing the value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
