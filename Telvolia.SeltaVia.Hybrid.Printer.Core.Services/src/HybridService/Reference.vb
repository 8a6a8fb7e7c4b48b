Option Strict On
Option Explicit On


Namespace HybridService
    
    ''' <summary>
    ''' Data contract for the job sent to the hybrid mail service. The contract name and namespace
    ''' must match the service's exactly, or the serializer does not recognize the elements. Members
    ''' without an Order are written first, then the rest in ascending Order, so SignMethod leads.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="File", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class File
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept out of [Serializable] formatting. Under DataContractSerializer it holds elements
        ''' this contract does not define, so they survive a read followed by a write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Starts at 0. Because SignMethod is required and keeps the default EmitDefaultValue, a
        ''' File sent without ever setting it writes 0 for this element rather than leaving it out,
        ''' so the receiver cannot tell an unset value from an explicit 0.
        ''' </summary>
        Private SignMethodField As Integer
        
        ''' <summary>
        ''' No Integer field in this class is range-checked. Any number assigned, negative included,
        ''' is stored and sent as is, so checks on allowed values belong in the code that fills the
        ''' File.
        ''' </summary>
        Private SignDocumentTypeField As Integer
        
        ''' <summary>
        ''' Third element on the wire: SignMethod has no Order and leads, SignDocumentType has Order
        ''' 1, and this member has Order 2.
        ''' </summary>
        Private DeliverByField As Integer
        
        ''' <summary>
        ''' OptionalField only lets the [Serializable] formatters read streams that lack this field.
        ''' What the data contract writes and requires is set by the DataMember attributes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilenameField As String
        
        ''' <summary>
        ''' The setter keeps the caller's array, not a copy. Writing into that array after assigning
        ''' it changes what the next serialization sends, and raises no PropertyChanged because the
        ''' reference did not change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BytesField() As Byte
        
        ''' <summary>
        ''' Byte arrays are written as base64 text, which makes them a third larger: 3,000 bytes
        ''' become 4,000 characters. Setting both this and Bytes writes both, since nothing here
        ''' makes them exclusive.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompressedBytesField() As Byte
        
        ''' <summary>
        ''' Required value type, so a new File sends ConvertTo as 0 until something assigns it.
        ''' </summary>
        Private ConvertToField As Integer
        
        ''' <summary>
        ''' A new File sends Color, Duplex, Borderless and HeavyPaper as false unless they are set,
        ''' because all four Boolean members are required.
        ''' </summary>
        Private ColorField As Boolean
        
        Private DuplexField As Boolean
        
        Private EnvelopingField As Integer
        
        ''' <summary>
        ''' File keeps only the reference. Later changes to the held Signature's properties raise
        ''' that Signature's own PropertyChanged, not this File's, because File attaches no handler
        ''' to it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureField As Signature
        
        ''' <summary>
        ''' Nothing by default, so a new File leaves NotePaper out. Once an instance is assigned,
        ''' its element is written with at least the required Weight inside it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotePaperField As NotePaper
        
        Private BorderlessField As Boolean
        
        Private HeavyPaperField As Boolean
        
        Private PaymentFormField As Integer
        
        ''' <summary>
        ''' Adding, removing or replacing items in the held list raises nothing on File. Only
        ''' assigning a different list object passes the ReferenceEquals check in the setter and
        ''' raises the event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachmentsField As ArrayOfJobAttachment
        
        ''' <summary>
        ''' Hidden from property grids. The serializer fills it with unknown elements on read and
        ''' writes them back out.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing discards unknown elements kept from an earlier read, so the
                ' next write sends only the members declared in this class. Copying this value
                ' from one File to another carries those elements along.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired means reading throws a SerializationException if the element is missing, and
        ''' the value is always written, even when it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property SignMethod() As Integer
            Get
                Return Me.SignMethodField
            End Get
            Set
                ' Value-type members raise PropertyChanged only on a real change, so setting the
                ' same number twice raises one event.
                If (Me.SignMethodField.Equals(value) <> true) Then
                    ' The field is set before the event is raised, so handlers that read
                    ' SignMethod already see the new value.
                    Me.SignMethodField = value
                    ' The text must match the property name exactly. Listeners that filter on
                    ' PropertyName would miss the change if the property were renamed and this
                    ' string left as it was.
                    Me.RaisePropertyChanged("SignMethod")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Orders 1 to 15 run without gaps, so the wire sequence follows the listing below. A new
        ''' member needs an Order that keeps the sequence the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property SignDocumentType() As Integer
            Get
                Return Me.SignDocumentTypeField
            End Get
            Set
                ' During a read the serializer sets data members through these setters, so this
                ' check and RaiseEvent run then too. The object is new and has no handlers
                ' attached yet, so no listener sees changes made while reading.
                If (Me.SignDocumentTypeField.Equals(value) <> true) Then
                    Me.SignDocumentTypeField = value
                    Me.RaisePropertyChanged("SignDocumentType")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Example: DeliverBy holds 2. Assigning 2 again makes Equals return True and raises
        ''' nothing, while assigning 3 stores 3 and raises one event named DeliverBy.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property DeliverBy() As Integer
            Get
                Return Me.DeliverByField
            End Get
            Set
                If (Me.DeliverByField.Equals(value) <> true) Then
                    Me.DeliverByField = value
                    Me.RaisePropertyChanged("DeliverBy")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' With EmitDefaultValue false, Nothing leaves the element out, but an empty string is
        ''' still written. HybridJob sends an empty string when a cover sheet is attached.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Filename() As String
            Get
                ' Returns Nothing until set. A File read from a message without this element also
                ' returns Nothing here, not an empty string, because the setter is never called
                ' for a missing element.
                Return Me.FilenameField
            End Get
            Set
                ' Reference types are compared by identity. A new string with the same text, or a
                ' new array with the same bytes, still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Bytes and CompressedBytes are two carriers for the file content. Both are optional and
        ''' left out when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Bytes() As Byte()
            Get
                ' Returns the stored array itself, so a caller that modifies the returned bytes
                ' modifies this File's content directly.
                Return Me.BytesField
            End Get
            Set
                ' Assigning Nothing when the field already holds Nothing raises nothing, because
                ' ReferenceEquals of two Nothing values is True.
                If (Object.ReferenceEquals(Me.BytesField, value) <> true) Then
                    Me.BytesField = value
                    Me.RaisePropertyChanged("Bytes")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 places it directly after Bytes and before the required ConvertTo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property CompressedBytes() As Byte()
            Get
                Return Me.CompressedBytesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompressedBytesField, value) <> true) Then
                    Me.CompressedBytesField = value
                    Me.RaisePropertyChanged("CompressedBytes")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No DataMember Name is given, so the element takes the property's name. Renaming
        ''' ConvertTo in code renames the XML element as well, and the service would no longer match
        ''' it. The same holds for every data member in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property ConvertTo() As Integer
            Get
                Return Me.ConvertToField
            End Get
            Set
                If (Me.ConvertToField.Equals(value) <> true) Then
                    Me.ConvertToField = value
                    Me.RaisePropertyChanged("ConvertTo")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Booleans here are required, so False is written rather than left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=7)>  _
        Public Property Color() As Boolean
            Get
                Return Me.ColorField
            End Get
            Set
                ' Boolean.Equals compares values, so assigning False over False raises nothing.
                If (Me.ColorField.Equals(value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property Duplex() As Boolean
            Get
                Return Me.DuplexField
            End Get
            Set
                If (Me.DuplexField.Equals(value) <> true) Then
                    Me.DuplexField = value
                    Me.RaisePropertyChanged("Duplex")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 places Enveloping between Duplex and Signature. When Signature and NotePaper are
        ''' both Nothing, the next element written after it is Borderless.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=9)>  _
        Public Property Enveloping() As Integer
            Get
                Return Me.EnvelopingField
            End Get
            Set
                If (Me.EnvelopingField.Equals(value) <> true) Then
                    Me.EnvelopingField = value
                    Me.RaisePropertyChanged("Enveloping")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Left out when Nothing. SetWebServiceProperties always assigns a new Signature, so this
        ''' element is present even when the order has no signature.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Signature() As Signature
            Get
                Return Me.SignatureField
            End Get
            Set
                ' Assigning the very same Signature instance again raises nothing, even if its
                ' contents changed in the meantime.
                If (Object.ReferenceEquals(Me.SignatureField, value) <> true) Then
                    Me.SignatureField = value
                    Me.RaisePropertyChanged("Signature")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property NotePaper() As NotePaper
            Get
                Return Me.NotePaperField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NotePaperField, value) <> true) Then
                    Me.NotePaperField = value
                    Me.RaisePropertyChanged("NotePaper")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The Orders after this one run from 13 to 15. Adding a member between NotePaper and
        ''' Borderless would mean shifting those numbers to keep the sequence.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property Borderless() As Boolean
            Get
                Return Me.BorderlessField
            End Get
            Set
                If (Me.BorderlessField.Equals(value) <> true) Then
                    Me.BorderlessField = value
                    Me.RaisePropertyChanged("Borderless")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property HeavyPaper() As Boolean
            Get
                Return Me.HeavyPaperField
            End Get
            Set
                If (Me.HeavyPaperField.Equals(value) <> true) Then
                    Me.HeavyPaperField = value
                    Me.RaisePropertyChanged("HeavyPaper")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PaymentForm is the last required member, and only Attachments may follow it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property PaymentForm() As Integer
            Get
                Return Me.PaymentFormField
            End Get
            Set
                If (Me.PaymentFormField.Equals(value) <> true) Then
                    Me.PaymentFormField = value
                    Me.RaisePropertyChanged("PaymentForm")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Item elements are named Attachment. An empty list is still written, and only Nothing is
        ''' left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property Attachments() As ArrayOfJobAttachment
            Get
                ' Example of the wire sequence for a File with only its required members set:
                ' SignMethod, SignDocumentType, DeliverBy, ConvertTo, Color, Duplex, Enveloping,
                ' Borderless, HeavyPaper, PaymentForm. That is ten elements, with all six optional
                ' members left out.
                Return Me.AttachmentsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AttachmentsField, value) <> true) Then
                    Me.AttachmentsField = value
                    Me.RaisePropertyChanged("Attachments")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by the data member setters on change. ExtensionData never raises it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the event for members it adds. The name is
        ''' passed through unchecked, and a wrong name reaches listeners exactly as given.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. Handlers run synchronously
            ' before the setter returns. An exception thrown by one of them propagates to the
            ' setter's caller after the field already holds the new value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Signature data for the job. Type and Zoom are required and always written. Every other
    ''' member is left out when Nothing. Image and Data each have a compressed counterpart.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Signature", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class Signature
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Because of NonSerialized, a [Serializable] round trip comes back with this field set to
        ''' Nothing, so unknown elements kept from a data contract read are lost on that path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Type has no Order and comes first. A member added later without an Order would join it
        ''' in that leading group and be placed alphabetically among its members, ahead of Position.
        ''' </summary>
        Private TypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PositionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TagField As String
        
        ''' <summary>
        ''' Zoom starts at 0, and no check here rejects 0 or negative numbers; whatever is assigned
        ''' is sent.
        ''' </summary>
        Private ZoomField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' Image (Order 5) and CompressedImage (Order 7) have Data at Order 6 between them, so the
        ''' two forms of the image are not adjacent on the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImageField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompressedImageField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompressedDataField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ImageSignatureField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' A Signature built in code holds Nothing here, so only its declared members are
                ' written. One read from a message keeps any undeclared elements and writes them
                ' back out.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has no Order, so it is written before Position, which has Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Type() As Integer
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
        
        ''' <summary>
        ''' Example: a Signature with Type 1, Position set, Tag Nothing and Zoom 100 writes Type,
        ''' Position, Zoom and then any set byte or name members. Tag is skipped between Position
        ''' and Zoom.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Position() As String
            Get
                Return Me.PositionField
            End Get
            Set
                ' Clearing Position to Nothing removes the element from the next write, because
                ' EmitDefaultValue is false. An empty string keeps the element, written empty.
                If (Object.ReferenceEquals(Me.PositionField, value) <> true) Then
                    Me.PositionField = value
                    Me.RaisePropertyChanged("Position")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Tag() As String
            Get
                Return Me.TagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TagField, value) <> true) Then
                    Me.TagField = value
                    Me.RaisePropertyChanged("Tag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required member between optional ones. Reading fails without Zoom even when Position,
        ''' Tag and the byte members are all absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Zoom() As Integer
            Get
                Return Me.ZoomField
            End Get
            Set
                If (Me.ZoomField.Equals(value) <> true) Then
                    Me.ZoomField = value
                    Me.RaisePropertyChanged("Zoom")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Shares its element name with NotePaper.Name without clashing, because each element sits
        ''' inside its own parent element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written as base64 text when set: a 300-byte image becomes 400 characters. The getter
        ''' returns the stored array, not a copy.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Image() As Byte()
            Get
                Return Me.ImageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ImageField, value) <> true) Then
                    Me.ImageField = value
                    Me.RaisePropertyChanged("Image")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Data() As Byte()
            Get
                Return Me.DataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DataField, value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing ties CompressedImage to Image, or CompressedData to Data. Any mix of the four
        ''' may be set, and each one that is not Nothing is written separately.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property CompressedImage() As Byte()
            Get
                Return Me.CompressedImageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompressedImageField, value) <> true) Then
                    Me.CompressedImageField = value
                    Me.RaisePropertyChanged("CompressedImage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property CompressedData() As Byte()
            Get
                Return Me.CompressedDataField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompressedDataField, value) <> true) Then
                    Me.CompressedDataField = value
                    Me.RaisePropertyChanged("CompressedData")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Highest Order in this contract. A new member given Order 10 or above would be written
        ''' after ImageSignature.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property ImageSignature() As String
            Get
                Return Me.ImageSignatureField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ImageSignatureField, value) <> true) Then
                    Me.ImageSignatureField = value
                    Me.RaisePropertyChanged("ImageSignature")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each contract class declares its own event. A File holding this Signature does not
        ''' forward it, so listeners must attach here directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Paper settings for the job. Name may be left out, while Weight is required and written even
    ''' when 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="NotePaper", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class NotePaper
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        ''' <summary>
        ''' No range check: 0 and negative numbers are stored and sent as given.
        ''' </summary>
        Private WeightField As Integer
        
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
        ''' Neither member has an Order, so they are written alphabetically: Name before Weight.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A NotePaper element with Name but no Weight fails to read with a SerializationException,
        ''' and that failure stops the read of the File containing it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Weight() As Integer
            Get
                Return Me.WeightField
            End Get
            Set
                If (Me.WeightField.Equals(value) <> true) Then
                    Me.WeightField = value
                    Me.RaisePropertyChanged("Weight")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Written as a list whose item elements are named Attachment rather than after the class. In
    ''' code it behaves like any generic List.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfJobAttachment", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", ItemName:="Attachment")>  _
    Public Class ArrayOfJobAttachment
        Inherits System.Collections.Generic.List(Of JobAttachment)
    End Class
    
    ''' <summary>
    ''' One attachment of a job. HybridJob also uses Title as the file name in the local work
    ''' directory that it deletes after sending. Method and Count are required.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="JobAttachment", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class JobAttachment
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Title has no Order, so it is written first, ahead of Attachment at Order 1.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        ''' <summary>
        ''' Kept by reference, like File.Bytes. Nothing leaves the element out, but an empty array
        ''' is not the default value and is written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachmentField() As Byte
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompressedAttachmentField() As Byte
        
        Private MethodField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ServerSideAttachmentField As String
        
        Private CountField As Integer
        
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
        ''' HybridJob treats an empty title as no attachment. Nothing leaves the element out, and an
        ''' empty string writes it empty.
        ''' </summary>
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
        
        ''' <summary>
        ''' Example for one attachment with Title set, Attachment set and Method 2: the elements go
        ''' Title, Attachment, Method, Count. CompressedAttachment and ServerSideAttachment are
        ''' skipped while they are Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Attachment() As Byte()
            Get
                Return Me.AttachmentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AttachmentField, value) <> true) Then
                    Me.AttachmentField = value
                    Me.RaisePropertyChanged("Attachment")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Attachment and CompressedAttachment carry the content in two forms. ResetJobAttachment
        ''' clears both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property CompressedAttachment() As Byte()
            Get
                Return Me.CompressedAttachmentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompressedAttachmentField, value) <> true) Then
                    Me.CompressedAttachmentField = value
                    Me.RaisePropertyChanged("CompressedAttachment")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required, so an attachment without a Method element cannot be read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Method() As Integer
            Get
                Return Me.MethodField
            End Get
            Set
                If (Me.MethodField.Equals(value) <> true) Then
                    Me.MethodField = value
                    Me.RaisePropertyChanged("Method")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 4 places it between the required Method and Count, so the smallest attachment on
        ''' the wire is just Method followed by Count.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property ServerSideAttachment() As String
            Get
                Return Me.ServerSideAttachmentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ServerSideAttachmentField, value) <> true) Then
                    Me.ServerSideAttachmentField = value
                    Me.RaisePropertyChanged("ServerSideAttachment")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required and written even when 0, which is the value ResetJobAttachment sets.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Count() As Integer
            Get
                Return Me.CountField
            End Get
            Set
                If (Me.CountField.Equals(value) <> true) Then
                    Me.CountField = value
                    Me.RaisePropertyChanged("Count")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ArrayOfJobAttachment is a plain List and raises no events on add or remove. Only the
        ''' attachments' own property changes are reported, and only to handlers attached to each
        ''' item.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Extra copies of a job. Count and Text have no Order and are written first, alphabetically.
    ''' Color (Order 2) and FontSize (Order 3) follow. The serializer allows the gap at Order 1.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Copies", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/")>  _
    Public Class Copies
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Count starts at 0, and no check here keeps it positive.
        ''' </summary>
        Private CountField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextField As String
        
        ''' <summary>
        ''' Text here, unlike the Boolean Color of File.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColorField As String
        
        ''' <summary>
        ''' Required even though the Color before it is optional. A Copies element with FontSize and
        ''' no Color reads fine, while one without FontSize fails.
        ''' </summary>
        Private FontSizeField As Integer
        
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
        ''' Required and written even when 0. Text after it may be left out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Count() As Integer
            Get
                Return Me.CountField
            End Get
            Set
                If (Me.CountField.Equals(value) <> true) Then
                    Me.CountField = value
                    Me.RaisePropertyChanged("Count")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Alphabetical order places Text after Count. Renaming either property could swap the two
        ''' elements on the wire, not only change their names.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Text() As String
            Get
                Return Me.TextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TextField, value) <> true) Then
                    Me.TextField = value
                    Me.RaisePropertyChanged("Text")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Example: Count 2, Color set, FontSize 12 and Text Nothing write Count, Color, FontSize,
        ''' in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Color() As String
            Get
                Return Me.ColorField
            End Get
            Set
                ' Compared by reference like the other strings. Assigning Nothing leaves the
                ' element out of the next write.
                If (Object.ReferenceEquals(Me.ColorField, value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property FontSize() As Integer
            Get
                Return Me.FontSizeField
            End Get
            Set
                If (Me.FontSizeField.Equals(value) <> true) Then
                    Me.FontSizeField = value
                    Me.RaisePropertyChanged("FontSize")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
