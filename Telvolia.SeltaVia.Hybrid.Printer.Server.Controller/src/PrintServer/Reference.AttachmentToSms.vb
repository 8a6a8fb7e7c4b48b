Option Strict On
Option Explicit On


Namespace PrintServer
    
    ''' <summary>
    ''' Copy settings for one print job. The contract Name and Namespace must match the service
    ''' exactly for elements to bind. The namespace is split over two lines and joined, so nothing
    ''' may be added at the break. The debugger steps over the accessors of this and the other
    ''' classes here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PrintCopy", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class PrintCopy
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized only affects the binary formatter path enabled by Serializable, where
        ''' these unknown members are not carried. DataContractSerializer still round-trips them
        ''' through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets the binary formatter read a stream that lacks this field, leaving it
        ''' Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Backing field for Copies. Because it is Nullable, a new object starts with Nothing
        ''' rather than 0, so an unset count is sent as a nil element and a count of zero is sent as
        ''' 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopiesField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Holds only a flag. No code in this class refers to Attachment1 or reads this value
        ''' before the object is sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IncludeAttachmentsField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' A String needs no Nullable wrapper. It starts as Nothing and, like the Nullable members,
        ''' is written as a nil element until something is assigned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrinterField As String

        ''' <summary>
        ''' The binary formatter reads and writes these private fields by name, while
        ''' DataContractSerializer goes through the DataMember properties. Renaming a field
        ''' therefore breaks existing binary streams, and renaming a property changes the wire
        ''' element; each name must be kept for its own path.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProofOfDeliveryField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Holds members the service sent that this contract does not declare, so they are written
        ''' back unchanged when the object is sent again. Replacing or clearing it drops them. The
        ''' setter raises no event and is hidden from property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' DataContractSerializer reads this getter when writing, so whatever instance it
                ' holds is sent along with the declared members.
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer calls this setter while reading and hands over the members it
                ' could not match. Nothing is accepted and means none are kept. Assigning another
                ' object's ExtensionData leaves both objects holding the same instance.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Without IsRequired, a missing element leaves the property Nothing, and Nothing is
        ''' written as a nil element. Without Order, members go on the wire in alphabetical order.
        ''' An element received out of that order is not matched to this property and ends up in
        ''' ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As System.Nullable(Of Boolean)
            Get
                ' Callers must test HasValue before reading Value, because Value on an empty
                ' Nullable throws InvalidOperationException. GetValueOrDefault returns False
                ' instead.
                Return Me.ActiveField
            End Get
            Set
                ' Nullable equality treats two empty values as equal and an empty value as unequal
                ' to any set value. Going from Nothing to False raises "Active"; setting False
                ' again over False does not.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Worked example: with 2 stored, assigning 2 compares equal and does nothing. Assigning 3
        ''' stores it and raises "Copies", and assigning Nothing afterwards compares unequal and
        ''' raises again.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Copies() As System.Nullable(Of Integer)
            Get
                ' An unset count comes back as Nothing, and only HasValue tells it apart from an
                ' explicit 0.
                Return Me.CopiesField
            End Get
            Set
                ' No range is enforced: zero or negative counts are stored and sent as given, and
                ' Nothing sends a nil element.
                If (Me.CopiesField.Equals(value) <> true) Then
                    Me.CopiesField = value
                    Me.RaisePropertyChanged("Copies")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IncludeAttachments() As System.Nullable(Of Boolean)
            Get
                Return Me.IncludeAttachmentsField
            End Get
            Set
                If (Me.IncludeAttachmentsField.Equals(value) <> true) Then
                    Me.IncludeAttachmentsField = value
                    Me.RaisePropertyChanged("IncludeAttachments")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The element is named "Printer" after the property, because DataMember sets no Name here.
        ''' Renaming the property therefore renames the element the service expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Printer() As String
            Get
                Return Me.PrinterField
            End Get
            Set
                ' Strings are compared by reference, not by content. An equal string held in a
                ' different instance still replaces the field and raises the event. Assigning
                ' Nothing over Nothing does neither.
                If (Object.ReferenceEquals(Me.PrinterField, value) <> true) Then
                    Me.PrinterField = value
                    Me.RaisePropertyChanged("Printer")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Because of alphabetical ordering, PrintCopy goes on the wire as Active, Copies,
        ''' IncludeAttachments, Printer, ProofOfDelivery, so ProofOfDelivery comes last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProofOfDelivery() As System.Nullable(Of Boolean)
            Get
                Return Me.ProofOfDeliveryField
            End Get
            Set
                If (Me.ProofOfDeliveryField.Equals(value) <> true) Then
                    Me.ProofOfDeliveryField = value
                    Me.RaisePropertyChanged("ProofOfDelivery")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The object holds a reference to every attached handler until it is detached, so a
        ''' long-lived instance keeps its subscribers reachable.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The name passed must match the property name exactly, including case. Otherwise
        ''' listeners filtering on that property never see the change, so renaming a property means
        ''' updating its string too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously after the field has been assigned, so they read the new
            ' value. An exception from a handler propagates out of the setter with the new value
            ' already stored. With no handlers attached, RaiseEvent does nothing.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Printing options for a job. The wire name is "Printing" although the class is Printing1. The
    ''' class can be renamed without affecting the service, but the Name argument cannot be changed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Printing", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class Printing1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Starts as Nothing on a new object and is filled only when DataContractSerializer meets
        ''' elements it cannot match to a DataMember.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Color is a Boolean here but an Integer in Signature1. The two share a wire name only,
        ''' and with Option Strict On their values cannot be assigned across without an explicit
        ''' conversion.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColorField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' DataContractSerializer writes a DateTime as xs:dateTime with a suffix chosen by Kind:
        ''' "Z" for Utc, the machine's offset for Local, and none for Unspecified. The instant the
        ''' service reads therefore depends on Kind as well as on ticks.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliverAtField As System.Nullable(Of Date)

        ''' <summary>
        ''' DeliverMethod, Enveloping and the other Integer settings are carried as given. This
        ''' class defines no valid set and rejects nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliverMethodField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Printing1 members go on the wire as Active, Color, DeliverAt, DeliverMethod, Duplex,
        ''' Enveloping, PaymentForm. An element arriving out of this sequence is not bound to its
        ''' property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DuplexField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnvelopingField As System.Nullable(Of Integer)

        ''' <summary>
        ''' As a Nullable Boolean, PaymentForm has three distinct states on the wire: nil, false and
        ''' true.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentFormField As System.Nullable(Of Boolean)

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
        ''' Active appears in this class and in four others, each backed by its own field. Setting
        ''' it on one object never affects another.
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
        ''' Moving this value into Signature1.Color needs an explicit conversion, and in Visual
        ''' Basic CInt(True) yields -1, not 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Color() As System.Nullable(Of Boolean)
            Get
                Return Me.ColorField
            End Get
            Set
                If (Me.ColorField.Equals(value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Carries both date and time. No code here checks that the value lies in the future or
        ''' within any range.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeliverAt() As System.Nullable(Of Date)
            Get
                Return Me.DeliverAtField
            End Get
            Set
                ' DateTime equality compares ticks only and ignores Kind. Assigning the same
                ' instant with a different Kind therefore counts as unchanged: the stored Kind
                ' stays as it was and no event is raised.
                If (Me.DeliverAtField.Equals(value) <> true) Then
                    ' Worked example: on a machine with a zero UTC offset, assigning
                    ' ToUniversalTime of a stored Local value leaves the ticks equal, so Kind
                    ' stays Local and nothing is raised. With a one-hour offset the ticks differ
                    ' by 36,000,000,000, so the Utc value is stored and "DeliverAt" is raised.
                    Me.DeliverAtField = value
                    Me.RaisePropertyChanged("DeliverAt")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Worked example: with Nothing stored, assigning 0 stores 0 and raises "DeliverMethod",
        ''' because an empty Nullable never equals a set one, not even zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeliverMethod() As System.Nullable(Of Integer)
            Get
                Return Me.DeliverMethodField
            End Get
            Set
                If (Me.DeliverMethodField.Equals(value) <> true) Then
                    Me.DeliverMethodField = value
                    Me.RaisePropertyChanged("DeliverMethod")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Duplex follows the same three-state rule as Color, so leaving it Nothing sends nil
        ''' rather than false.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Duplex() As System.Nullable(Of Boolean)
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Enveloping() As System.Nullable(Of Integer)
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

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentForm() As System.Nullable(Of Boolean)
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
        ''' Each class declares its own event and shares no base type with the others, so every
        ''' instance notifies only the handlers attached to it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each of the seven data properties calls this with its own name. The ExtensionData setter
        ''' does not call it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent calls the attached handlers one after another in the order they were
            ' added, all on the thread that ran the setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Signing settings for a document. Every numeric member is an Integer passed through
    ''' unchanged, and Nothing on any member is sent as nil, not omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Sign", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class Sign
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Like every class here, this class keeps unknown members only on the
        ''' DataContractSerializer path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' The wire order is Active, DocumentType, EmailData, FaxData, SignMethod, Transport.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DocumentTypeField As System.Nullable(Of Integer)

        ''' <summary>
        ''' EmailData and FaxData are Integers, so each holds only a number from -2,147,483,648 to
        ''' 2,147,483,647, or Nothing, and never text.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailDataField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxDataField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignMethodField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TransportField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Browsable(False) only hides the member from property grids. The property is still public
        ''' and can be read and replaced from code.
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
        ''' Worked example: with 5 stored, assigning 5 does nothing, and assigning Nothing stores
        ''' Nothing and raises "DocumentType".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DocumentType() As System.Nullable(Of Integer)
            Get
                Return Me.DocumentTypeField
            End Get
            Set
                ' Equals receives the new value boxed. An empty Nullable boxes to Nothing, which
                ' is why Nothing assigned over Nothing compares equal and raises nothing.
                If (Me.DocumentTypeField.Equals(value) <> true) Then
                    Me.DocumentTypeField = value
                    Me.RaisePropertyChanged("DocumentType")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailData() As System.Nullable(Of Integer)
            Get
                Return Me.EmailDataField
            End Get
            Set
                If (Me.EmailDataField.Equals(value) <> true) Then
                    Me.EmailDataField = value
                    Me.RaisePropertyChanged("EmailData")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FaxData() As System.Nullable(Of Integer)
            Get
                Return Me.FaxDataField
            End Get
            Set
                If (Me.FaxDataField.Equals(value) <> true) Then
                    Me.FaxDataField = value
                    Me.RaisePropertyChanged("FaxData")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignMethod() As System.Nullable(Of Integer)
            Get
                Return Me.SignMethodField
            End Get
            Set
                ' SignMethod accepts any Integer, negative values included, and passes it to the
                ' service as given.
                If (Me.SignMethodField.Equals(value) <> true) Then
                    Me.SignMethodField = value
                    Me.RaisePropertyChanged("SignMethod")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Transport() As System.Nullable(Of Integer)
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
        ''' Listeners on a Sign instance hear only Sign's properties. Signature1 and Sms objects
        ''' raise their own separate events.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Six data properties call this method: Active, DocumentType, EmailData, FaxData,
        ''' SignMethod and Transport.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Signature details. The wire name is "Signature" although the class is Signature1, so only
    ''' the Name argument ties it to the service contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Signature", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class Signature1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Here Color is an Integer, so a value such as -1 or 255 is stored and sent without
        ''' checks.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColorField As System.Nullable(Of Integer)

        ''' <summary>
        ''' The image arrives as one String. No code here checks its encoding or limits its length,
        ''' so the whole content travels in a single element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureImageField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureModeField As System.Nullable(Of Integer)

        ''' <summary>
        ''' The position is a String that this class never parses, so any text is accepted and sent
        ''' unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignaturePositionField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureTagField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureTypeField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignerField As String

        ''' <summary>
        ''' Zoom takes any Integer, zero and negative values included, and this class applies no
        ''' scaling of its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZoomField As System.Nullable(Of Integer)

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

        ''' <summary>
        ''' Worked example: with 0 stored, assigning 0 does nothing. On a fresh object, where the
        ''' field is Nothing, assigning 0 stores it and raises "Color".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Color() As System.Nullable(Of Integer)
            Get
                Return Me.ColorField
            End Get
            Set
                If (Me.ColorField.Equals(value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignatureImage() As String
            Get
                Return Me.SignatureImageField
            End Get
            Set
                ' A large string rebuilt with the same content is a different instance, so it is
                ' reassigned and announced again.
                If (Object.ReferenceEquals(Me.SignatureImageField, value) <> true) Then
                    Me.SignatureImageField = value
                    Me.RaisePropertyChanged("SignatureImage")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignatureMode() As System.Nullable(Of Integer)
            Get
                Return Me.SignatureModeField
            End Get
            Set
                If (Me.SignatureModeField.Equals(value) <> true) Then
                    Me.SignatureModeField = value
                    Me.RaisePropertyChanged("SignatureMode")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignaturePosition() As String
            Get
                Return Me.SignaturePositionField
            End Get
            Set
                ' Assigning the same string literal twice passes the same interned instance, so
                ' the second assignment is ignored. Text built at run time, for example by
                ' concatenation, is a new instance and raises "SignaturePosition" even when the
                ' text is equal.
                If (Object.ReferenceEquals(Me.SignaturePositionField, value) <> true) Then
                    Me.SignaturePositionField = value
                    Me.RaisePropertyChanged("SignaturePosition")
                End If
            End Set
        End Property

        ''' <summary>
        ''' An empty string and Nothing are different references, so switching between them always
        ''' raises the event. It also changes what is sent: Nothing goes out as a nil element and ""
        ''' as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignatureTag() As String
            Get
                Return Me.SignatureTagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SignatureTagField, value) <> true) Then
                    Me.SignatureTagField = value
                    Me.RaisePropertyChanged("SignatureTag")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignatureType() As System.Nullable(Of Integer)
            Get
                Return Me.SignatureTypeField
            End Get
            Set
                If (Me.SignatureTypeField.Equals(value) <> true) Then
                    Me.SignatureTypeField = value
                    Me.RaisePropertyChanged("SignatureType")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Ordinal ordering sends Signature1 as Active, Color, SignatureImage, SignatureMode,
        ''' SignaturePosition, SignatureTag, SignatureType, Signer, Zoom. "Signa" sorts before
        ''' "Signe", so Signer follows every Signature member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Signer() As String
            Get
                Return Me.SignerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SignerField, value) <> true) Then
                    Me.SignerField = value
                    Me.RaisePropertyChanged("Signer")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Zoom() As System.Nullable(Of Integer)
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
        ''' Handlers are invoked for every property change, including SignatureImage, so a handler
        ''' that reads the image receives the whole string each time.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Nine data properties call this, from Active through Zoom. ExtensionData does not.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Text message details. Recipient, Sender and Message are stored exactly as given, with no
    ''' trimming or format check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Sms", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class Sms
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' The message text is stored whole. No code in this class splits it or checks its length.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String

        ''' <summary>
        ''' Type is an Integer code this class never interprets. Nothing here links it to Sign or to
        ''' any other class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TypeField As System.Nullable(Of Integer)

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

        ''' <summary>
        ''' Sms goes on the wire as Active, Message, Recipient, Sender, Type.
        ''' </summary>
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
        Public Property Recipient() As String
            Get
                Return Me.RecipientField
            End Get
            Set
                ' A recipient string built at run time is a new instance each time, so assigning
                ' it repeatedly raises "Recipient" on every assignment, even when the text is the
                ' same.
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
        Public Property Type() As System.Nullable(Of Integer)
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

        ''' <summary>
        ''' Called by the five data properties Active, Message, Recipient, Sender and Type.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A file and its copy count. The wire name is "Attachment" although the class is Attachment1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Attachment", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class Attachment1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' This count belongs to one attachment. Starting as Nothing, it goes out as nil until it
        ''' is set.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopiesField As System.Nullable(Of Integer)

        ''' <summary>
        ''' File holds whatever String is given. No code here checks that it names an existing file,
        ''' and none opens or reads one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileField As String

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
        ''' Unlike the other five classes, Attachment1 has no Active member. Its wire order is
        ''' simply Copies, then File.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Copies() As System.Nullable(Of Integer)
            Get
                Return Me.CopiesField
            End Get
            Set
                ' Counted separately from PrintCopy.Copies. Nothing in either class ties the two
                ' values together.
                If (Me.CopiesField.Equals(value) <> true) Then
                    Me.CopiesField = value
                    Me.RaisePropertyChanged("Copies")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property File() As String
            Get
                Return Me.FileField
            End Get
            Set
                ' Reference comparison applies here too: a path assembled at run time is a new
                ' instance, so it is stored and raises "File" even if the text is unchanged.
                If (Object.ReferenceEquals(Me.FileField, value) <> true) Then
                    Me.FileField = value
                    Me.RaisePropertyChanged("File")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Only Copies and File call this, so a listener on Attachment1 sees just those two names.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
