' Declares the data-contract types that carry the service's job-creation replies: SMS, generic,
' OCR and advertising job responses, plus the SafeTransferOptions request type and the Ocr text
' pair. DataContractSerializer fills them from, and writes them to, XML elements in one fixed
' contract namespace, and the element order follows each member's Order value. Every class keeps
' unknown incoming elements in ExtensionData so that a read-modify-write round trip does not drop
' them. Every property setter compares the new value with the stored one and raises
' PropertyChanged only on a change, through a per-class RaisePropertyChanged helper. Nested values
' link the types: responses hold Result, Ocr or AdvertisingPrice objects, and SafeTransferOptions
' holds an ArrayOfString.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization

Namespace HybridService
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateSms_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Partial Public Class CreateSms_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ExtensionDataObject cannot be written by the binary formatter that the Serializable
        ''' attribute allows, so it is excluded there; data-contract serialization still round-trips
        ''' it through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a binary stream that lacks this field still deserialize, leaving it
        ''' Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String
        
        ''' <summary>
        ''' The three Double fields carry no OptionalField, so a binary stream must contain them;
        ''' their data-contract counterparts are also marked IsRequired below.
        ''' </summary>
        Private ContingentField As Double
        
        Private PriceField As Double
        
        Private PriceVATField As Double
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids. The setter raises no PropertyChanged
        ''' because the serializer, not the UI, is the intended writer of this value.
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
        ''' With no Order given, Result sorts ahead of every member that has an explicit Order, so
        ''' it is the first element written. EmitDefaultValue:=false omits the element entirely
        ''' while the value is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                ' Reference comparison means assigning the same Result instance again is a no-op,
                ' while an equal but distinct instance still replaces the field and raises the
                ' event.
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=1 places JobId right after Result. A Nothing value is left out of the XML, and
        ''' when reading, a missing element simply leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when the Contingent
        ''' element is absent. Because EmitDefaultValue stays true, a value of 0.0 is still written
        ''' out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Contingent() As Double
            Get
                Return Me.ContingentField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so setting NaN while the field already
                ' holds NaN raises no event; 0.0 and -0.0 also compare equal and keep the stored
                ' sign.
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
                If (Me.PriceField.Equals(value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' VB backs this event with the hidden PropertyChangedEvent field that RaisePropertyChanged
        ''' reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each setter calls this after storing the new value, so handlers observe the updated
        ''' property when they read it back.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate first means a handler detached on another thread between the
            ' check and the call cannot turn the invocation into a null dereference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SafeTransferOptions", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Partial Public Class SafeTransferOptions
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Level is a plain Integer with no OptionalField, so it defaults to 0 and must appear in
        ''' any binary stream.
        ''' </summary>
        Private LevelField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MobilNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        ''' <summary>
        ''' These Booleans default to False and, being required data members, are always written,
        ''' even when False.
        ''' </summary>
        Private TestmodeField As Boolean
        
        Private ApproveField As Boolean
        
        Private ConfirmationField As Boolean
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue, and that value is what gets serialized, because the
        ''' member is required and its default is emitted.
        ''' </summary>
        Private TimeToDeliverField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ParamListField As ArrayOfString
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ClientTransactionIdField As String
        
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
        ''' Level, MobilNumber, Recipient and Subject all lack an Order, so they are written first,
        ''' alphabetically: Level, MobilNumber, Recipient, Subject. Body (Order 4) and later members
        ''' follow. Level must be present when reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Level() As Integer
            Get
                Return Me.LevelField
            End Get
            Set
                If (Me.LevelField.Equals(value) <> true) Then
                    Me.LevelField = value
                    Me.RaisePropertyChanged("Level")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other unordered string members, MobilNumber is omitted from the XML while
        ''' Nothing and stays Nothing when the element is missing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property MobilNumber() As String
            Get
                Return Me.MobilNumberField
            End Get
            Set
                ' String comparison here is by reference. Assigning "123" built at runtime over a
                ' stored "123" from another instance still raises PropertyChanged, even though the
                ' text is equal.
                If (Object.ReferenceEquals(Me.MobilNumberField, value) <> true) Then
                    Me.MobilNumberField = value
                    Me.RaisePropertyChanged("MobilNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Recipient sorts between MobilNumber and Subject among the unordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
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
        ''' Order values here start at 4, but that only sorts Body after the four unordered members;
        ''' no gap elements are emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BodyField, value) <> true) Then
                    Me.BodyField = value
                    Me.RaisePropertyChanged("Body")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Sender follows Body (Order 5) and is omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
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
        
        ''' <summary>
        ''' Required: a reply or request lacking the Testmode element fails deserialization instead
        ''' of defaulting to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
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
        ''' Approve and Confirmation follow Testmode at Orders 7 and 8 and are likewise required and
        ''' always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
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
        
        ''' <summary>
        ''' Required with Order 9, so TimeToDeliver comes after the three Booleans and must be
        ''' present on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property TimeToDeliver() As Date
            Get
                Return Me.TimeToDeliverField
            End Get
            Set
                ' Date.Equals compares ticks only. Assigning a value with the same ticks but a
                ' different DateTimeKind raises no event and keeps the old Kind in the field.
                If (Me.TimeToDeliverField.Equals(value) <> true) Then
                    Me.TimeToDeliverField = value
                    Me.RaisePropertyChanged("TimeToDeliver")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ParamList holds an ArrayOfString object. Only replacing that object counts as a change
        ''' here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property ParamList() As ArrayOfString
            Get
                Return Me.ParamListField
            End Get
            Set
                ' Changing items inside the existing ArrayOfString does not pass through this
                ' setter, so no PropertyChanged is raised for such edits.
                If (Object.ReferenceEquals(Me.ParamListField, value) <> true) Then
                    Me.ParamListField = value
                    Me.RaisePropertyChanged("ParamList")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 11 makes ClientTransactionId the last element; it is omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same copy-then-check invocation as in the other classes, raising PropertyChanged for
        ''' SafeTransferOptions.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Partial Public Class CreateJob_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CreateJob_Response repeats the CreateSms_Response layout field for field: extension
        ''' data, Result, JobId, then three required Doubles.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField keeps older binary streams without Result readable.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String
        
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
        ''' Result has no Order and is therefore written first, ahead of JobId at Order 1.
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
        
        ''' <summary>
        ''' JobId is written second and omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Contingent, Price and PriceVAT use Orders 2 to 4 and are required, so a reply missing
        ''' any one of them fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Contingent() As Double
            Get
                Return Me.ContingentField
            End Get
            Set
                ' Double.Equals decides change, so a repeated NaN or a switch between 0.0 and -0.0
                ' raises no event.
                If (Me.ContingentField.Equals(value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required with Order 3, so Price is written even when it is 0.0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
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
        ''' Required with Order 4, so PriceVAT is the last element of this contract.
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

        ''' <summary>
        ''' Raises PropertyChanged for CreateJob_Response through a local copy of the event
        ''' delegate.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateOcrJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Partial Public Class CreateOcrJob_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Both reference fields are optional in binary streams and default to Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' OcrField holds the nested Ocr object that carries the recognised text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OcrField As Ocr
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String
        
        ''' <summary>
        ''' These Doubles match the job-response layout but shift one Order later because of the
        ''' inserted Ocr member.
        ''' </summary>
        Private ContingentField As Double
        
        Private PriceField As Double
        
        Private PriceVATField As Double
        
        ''' <summary>
        ''' Same extension-data passthrough as in the other responses.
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
        ''' Ocr takes Order 1, so JobId, Contingent, Price and PriceVAT sit at Orders 2 to 5 here
        ''' rather than 1 to 4 as in CreateJob_Response.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Ocr() As Ocr
            Get
                Return Me.OcrField
            End Get
            Set
                ' Only assigning a different Ocr object raises the event; changing RawText on the
                ' held Ocr raises that object's own PropertyChanged instead.
                If (Object.ReferenceEquals(Me.OcrField, value) <> true) Then
                    Me.OcrField = value
                    Me.RaisePropertyChanged("Ocr")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' JobId comes third in this contract and is omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required: a reply without Contingent fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Contingent() As Double
            Get
                Return Me.ContingentField
            End Get
            Set
                If (Me.ContingentField.Equals(value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required Price at Order 4, written even when zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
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
        ''' PriceVAT closes the sequence at Order 5 and is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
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

        ''' <summary>
        ''' Raises PropertyChanged for CreateOcrJob_Response, copying the delegate before the null
        ''' check.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Ocr", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Partial Public Class Ocr
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The Ocr contract has only two optional strings besides extension data, so an empty
        ''' element deserializes to an object whose properties are both Nothing.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RawTextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FormattedTextField As String
        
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
        ''' RawText has no Order and so precedes FormattedText. It is omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property RawText() As String
            Get
                Return Me.RawTextField
            End Get
            Set
                ' Reference comparison: equal text held in a different string instance still
                ' counts as a change.
                If (Object.ReferenceEquals(Me.RawTextField, value) <> true) Then
                    Me.RawTextField = value
                    Me.RaisePropertyChanged("RawText")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 places FormattedText after RawText; it is also omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property FormattedText() As String
            Get
                Return Me.FormattedTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FormattedTextField, value) <> true) Then
                    Me.FormattedTextField = value
                    Me.RaisePropertyChanged("FormattedText")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanged for Ocr, guarding against a concurrently detached handler with a
        ''' local copy.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
        
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateAdvertisingJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Partial Public Class CreateAdvertisingJob_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unlike the other responses, this one carries no Price or PriceVAT; the price data
        ''' travels in the nested Calculation object instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String
        
        ''' <summary>
        ''' Contingent is Decimal here, not Double as in the other responses, so it keeps exact
        ''' decimal digits through serialization.
        ''' </summary>
        Private ContingentField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CalculationField As AdvertisingPrice
        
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
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required with Order 2; a Decimal of 0 is still written because the default is emitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Contingent() As Decimal
            Get
                Return Me.ContingentField
            End Get
            Set
                ' Decimal.Equals ignores scale: 1.0 equals 1.00, so assigning 1.00 over a stored
                ' 1.0 raises no event and the field keeps the 1.0 representation.
                If (Me.ContingentField.Equals(value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Calculation is last at Order 3 and is omitted while Nothing, so readers must allow for a
        ''' missing price breakdown.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Calculation() As AdvertisingPrice
            Get
                Return Me.CalculationField
            End Get
            Set
                ' Only replacing the AdvertisingPrice object raises the event; edits made inside
                ' it do not pass through this setter.
                If (Object.ReferenceEquals(Me.CalculationField, value) <> true) Then
                    Me.CalculationField = value
                    Me.RaisePropertyChanged("Calculation")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raises PropertyChanged for CreateAdvertisingJob_Response, reading the event's backing
        ''' delegate once into a local.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If

        End Sub
        
    End Class
    
End Namespace
