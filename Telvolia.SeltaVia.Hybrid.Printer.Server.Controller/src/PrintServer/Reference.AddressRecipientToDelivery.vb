' Holds data-contract classes for print-job settings and address data that DataContractSerializer
' reads and writes through their DataMember properties. Each class keeps incoming members it does
' not recognise in an ExtensionDataObject, so they survive a read-then-write round trip. Each data
' property setter stores a new value and then raises PropertyChanged, but only when the value
' counts as changed. String and object members count a change by reference identity, while
' Nullable members compare by value, and that choice decides when notifications fire. The classes
' share no state; Delivery1 is the only one that holds other objects, two of type Recipient.
Namespace PrintServer
    
    ''' <summary>
    ''' Name and address fields of a recipient, all optional strings. The contract name is
    ''' AddressRecipient, and the namespace literal is split over two lines with &amp; _, so only
    ''' the joined text is what the serializer writes and matches on.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AddressRecipient", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hy"& _ 
        "brid.Printer.Core.Model")>  _
    Public Class AddressRecipient
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML members that arrived during deserialization but match no DataMember here, so
        ''' writing the object again puts them back out. NonSerialized only affects formatter-style
        ''' serialization such as BinaryFormatter; DataContractSerializer goes by DataMember
        ''' attributes alone.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this field
        ''' without failing. For the data contract, the DataMember on the Address property is what
        ''' is read and written, and an absent element leaves the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountryField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ZipField As String
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids. The setter stores whatever it is given,
        ''' including Nothing, and unlike the data properties below it raises no PropertyChanged;
        ''' the serializer assigns it while reading and reads it back while writing.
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
        ''' DataMember with no Name or Order: the element name is the property name, and the
        ''' serializer writes this class's members alphabetically (Address, City, Company, Country,
        ''' FirstName, Name, Zip), which here matches declaration order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                ' The test is reference identity, not string equality. Suppose the field holds the
                ' literal "abc" and a second instance is built at run time from "ab" & "c":
                ' assigning it still stores it and raises PropertyChanged. Assigning the very same
                ' instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    ' The field is written before the event fires, so a handler that reads Address
                    ' already sees the new value.
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' FirstName and Name are separate members; nothing here combines or cross-checks them, so
        ''' either may be set without the other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        ''' Zip is a string, so no format or length check happens on assignment, and leading zeros
        ''' are kept exactly as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Handlers receive this instance and the member name; the ExtensionData setter never
        ''' raises this event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every data setter in this class, and Protected so a derived class can raise
        ''' the same event for its own members. RaiseEvent does nothing when no handler is attached,
        ''' so setting properties before anyone subscribes is silent.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built per raise, carrying the literal name passed
            ' in; listeners such as data binding map the notification to a property only by that
            ' exact name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Wraps a single optional Email string under contract name CopyEmailAddress, in the same
    ''' Core.Model namespace as AddressRecipient.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CopyEmailAddress", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hy"& _ 
        "brid.Printer.Core.Model")>  _
    Public Class CopyEmailAddress
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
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
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                ' As with the address fields, a different String instance holding the same text
                ' counts as a change and raises PropertyChanged.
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
    ''' Contract name Circular, in the Common.Wcr namespace unlike the two classes above. Its flags
    ''' and page count are Nullable, so an absent element, read as Nothing, can be told apart from
    ''' an explicit False or 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Circular", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybri"& _ 
        "d.Common.Wcr")>  _
    Public Class Circular
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing means no value was received or set. When written out, Nothing becomes a nil
        ''' element rather than being omitted, since EmitDefaultValue keeps its default of True.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachmentsField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' No range check exists for PageCount: zero or negative counts are stored and serialized
        ''' as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PageCountField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PageMarkField As String
        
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
                ' Nullable(Of Boolean).Equals compares by value: the argument is boxed, an empty
                ' Nullable boxes to Nothing, and two empty values count as equal. So True to True
                ' or Nothing to Nothing raises no event, while True to False, True to Nothing or
                ' Nothing to False each store the value and notify.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Attachments() As System.Nullable(Of Boolean)
            Get
                Return Me.AttachmentsField
            End Get
            Set
                If (Me.AttachmentsField.Equals(value) <> true) Then
                    Me.AttachmentsField = value
                    Me.RaisePropertyChanged("Attachments")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PageCount() As System.Nullable(Of Integer)
            Get
                Return Me.PageCountField
            End Get
            Set
                ' Worked case: with PageCount holding 3, assigning 3 leaves the field alone and
                ' raises nothing. Assigning 4 stores 4 and raises PropertyChanged("PageCount")
                ' once, and assigning Nothing afterwards raises it again because 4 and an empty
                ' value differ.
                If (Me.PageCountField.Equals(value) <> true) Then
                    Me.PageCountField = value
                    Me.RaisePropertyChanged("PageCount")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PageMark is the only string member of this class and the only one whose change test is
        ''' by reference instead of by value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PageMark() As String
            Get
                Return Me.PageMarkField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PageMarkField, value) <> true) Then
                    Me.PageMarkField = value
                    Me.RaisePropertyChanged("PageMark")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The class name Copies1 differs from the contract name Copies; the XML depends only on the
    ''' Name argument, so renaming the class leaves the wire format unchanged.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Copies", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.C"& _ 
        "ommon.Wcr")>  _
    Public Class Copies1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColorField As String
        
        ''' <summary>
        ''' Count and FontSize are optional integers with no bounds; 0 and negative values pass
        ''' through their setters unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FontSizeField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TextField As String
        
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
        ''' Active also exists in Circular, DeMail1 and Delivery1 as a separate member on each type;
        ''' setting one never touches another or raises their events.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Color() As String
            Get
                Return Me.ColorField
            End Get
            Set
                ' Color is free text with no parsing or validation here, and because of the
                ' reference test, an equal string obtained from elsewhere still raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.ColorField, value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Count() As System.Nullable(Of Integer)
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FontSize() As System.Nullable(Of Integer)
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
        
        ''' <summary>
        ''' Text stores the exact instance given, and the getter returns that same reference.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract name DeMail, exposed as DeMail1. It mixes Nullable flags (Active, Confidential), a
    ''' Nullable integer Mode and three strings, and each kind keeps its own change test: value
    ''' equality for the Nullable members, reference identity for the strings.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeMail", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybri"& _ 
        "d.Common.Wcr")>  _
    Public Class DeMail1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConfidentialField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        ''' <summary>
        ''' Mode accepts any Integer or Nothing with no restriction, and it is serialized as stored.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModeField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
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
        Public Property Confidential() As System.Nullable(Of Boolean)
            Get
                Return Me.ConfidentialField
            End Get
            Set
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
        Public Property Mode() As System.Nullable(Of Integer)
            Get
                Return Me.ModeField
            End Get
            Set
                ' With Mode holding Nothing, assigning 0 counts as a change, because an empty
                ' Nullable never equals one holding 0.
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
                ' Recipient here is a plain string, unlike the Recipient-typed members of
                ' Delivery1.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract name Delivery, exposed as Delivery1. Besides five Nullable Boolean flags it holds
    ''' two members of type Recipient, and these are serialized along with the flags as members of
    ''' the Delivery contract.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Delivery", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybri"& _ 
        "d.Common.Wcr")>  _
    Public Class Delivery1
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CouponField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Recipient and Sender share the type Recipient. Both setters compare with
        ''' Object.ReferenceEquals, so only assigning a different object counts as a change, and
        ''' edits made inside an object already held here raise no PropertyChanged on this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As Recipient
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientListField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReplyEnvelopeField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As Recipient
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TrackingField As System.Nullable(Of Boolean)
        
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
        Public Property Coupon() As System.Nullable(Of Boolean)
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
        Public Property Recipient() As Recipient
            Get
                Return Me.RecipientField
            End Get
            Set
                ' Assigning Nothing clears the member; when written out it appears as a nil
                ' element, and an absent element on reading leaves it Nothing, so callers reading
                ' Recipient must allow for that.
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RecipientList() As System.Nullable(Of Boolean)
            Get
                Return Me.RecipientListField
            End Get
            Set
                ' RecipientList is a Nullable Boolean flag, not a collection, and it uses the same
                ' value-based change test as the other Nullable members.
                If (Me.RecipientListField.Equals(value) <> true) Then
                    Me.RecipientListField = value
                    Me.RaisePropertyChanged("RecipientList")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ReplyEnvelope() As System.Nullable(Of Boolean)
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
        Public Property Sender() As Recipient
            Get
                Return Me.SenderField
            End Get
            Set
                ' Sender and Recipient may be given the same object. Each setter checks only its
                ' own field, so doing that raises one event per property.
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Tracking() As System.Nullable(Of Boolean)
            Get
                Return Me.TrackingField
            End Get
            Set
                If (Me.TrackingField.Equals(value) <> true) Then
                    Me.TrackingField = value
                    Me.RaisePropertyChanged("Tracking")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged event and raiser and derives only from
        ''' Object, so a handler must subscribe on every instance it wants to observe.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only after the field has been written, by every data setter in this class;
        ''' ExtensionData does not call it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
