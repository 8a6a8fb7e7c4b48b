' Holds the data contracts for one service: a Delivery with option flags and two Recipient address
' blocks, document identifiers, DeMail settings, an OcrRegion rectangle in pixels and inches, and
' two string lists with fixed item names. Each class stores values in private backing fields and
' exposes them through properties. Each setter raises PropertyChanged only when the stored value
' actually changes. ExtensionData carries unknown elements read from a newer contract so that they
' are written back when the object is serialized again. The DataMember attributes set the wire
' layout: IsRequired members must be present on read, EmitDefaultValue=False members are left out
' on write while Nothing, and Order plus alphabetical ranking fixes element order.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace HybridService

	''' <summary>
	''' DebuggerStepThrough makes the debugger step over these trivial accessors instead of into
	''' them, so stepping through caller code stays on the caller.
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<DataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="Delivery")>
	Public Class Delivery
		Inherits Object
		Implements INotifyPropertyChanged, IExtensibleDataObject

		''' <summary>
		''' NonSerialized keeps the extension data out of [Serializable] runtime serialization. Only
		''' the data contract serializer round-trips it, so a runtime-serialized copy of a Delivery
		''' drops any unknown elements it carried.
		''' </summary>
		<NonSerialized>
		Private extensionDataField As ExtensionDataObject

		''' <summary>
		''' The Boolean fields have no OptionalField, unlike the two Recipient fields below, so
		''' runtime deserialization tolerates a missing Recipient or Sender but not a missing flag.
		''' </summary>
		Private ActiveField As Boolean

		Private CouponField As Boolean

		Private ReplyEnvelopeField As Boolean

		Private RecipientListField As Boolean

		Private TrackingField As Boolean

		''' <summary>
		''' OptionalField lets [Serializable] deserialization accept a stream that lacks this field,
		''' leaving it Nothing instead of failing.
		''' </summary>
		<OptionalField>
		Private RecipientField As Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient

		<OptionalField>
		Private SenderField As Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient

		''' <summary>
		''' On read, the data contract serializer stores here any elements it does not recognise. On
		''' write, it emits them again, so unknown data survives a read-modify-write cycle.
		''' </summary>
		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property

#Region "INotifyPropertyChanged"

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		''' <summary>
		''' RaiseEvent does nothing when no handler is attached, so no null check is needed. It is
		''' Protected so a derived class can raise the event for its own properties. Callers pass
		''' the property name as a literal, so renaming a property means changing this string too.
		''' </summary>
		Protected Sub RaisePropertyChanged(propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub

#End Region

		''' <summary>
		''' Active, Coupon and ReplyEnvelope have no Order, so they are written first in
		''' alphabetical order. The other members follow by Order: RecipientList (3), Tracking (4),
		''' Recipient (5), Sender (6).
		''' </summary>
		<DataMember(IsRequired:=True)>
		Public Property Active() As Boolean
			Get
				Return Me.ActiveField
			End Get
			Set(value As Boolean)
				' Equals compares the Boolean by value, so setting True on a field that already
				' holds True neither reassigns nor raises an event. Only a real flip notifies
				' listeners.
				If Not Me.ActiveField.Equals(value) Then
					Me.ActiveField = value
					Me.RaisePropertyChanged("Active")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True)>
		Public Property Coupon() As Boolean
			Get
				Return Me.CouponField
			End Get
			Set(value As Boolean)
				If Not Me.CouponField.Equals(value) Then
					Me.CouponField = value
					Me.RaisePropertyChanged("Coupon")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True)>
		Public Property ReplyEnvelope() As Boolean
			Get
				Return Me.ReplyEnvelopeField
			End Get
			Set(value As Boolean)
				If Not Me.ReplyEnvelopeField.Equals(value) Then
					Me.ReplyEnvelopeField = value
					Me.RaisePropertyChanged("ReplyEnvelope")
				End If
			End Set
		End Property

		''' <summary>
		''' IsRequired makes deserialization throw a SerializationException when this element is
		''' absent. A message must therefore state every flag explicitly, even when it is False.
		''' </summary>
		<DataMember(IsRequired:=True, Order:=3)>
		Public Property RecipientList() As Boolean
			Get
				Return Me.RecipientListField
			End Get
			Set(value As Boolean)
				If Not Me.RecipientListField.Equals(value) Then
					Me.RecipientListField = value
					Me.RaisePropertyChanged("RecipientList")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=4)>
		Public Property Tracking() As Boolean
			Get
				Return Me.TrackingField
			End Get
			Set(value As Boolean)
				If Not Me.TrackingField.Equals(value) Then
					Me.TrackingField = value
					Me.RaisePropertyChanged("Tracking")
				End If
			End Set
		End Property

		''' <summary>
		''' With EmitDefaultValue=False and no IsRequired, a Nothing Recipient is omitted on write,
		''' and a message without it deserializes with Recipient left Nothing.
		''' </summary>
		<DataMember(EmitDefaultValue:=False, Order:=5)>
		Public Property Recipient() As Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient
			Get
				Return Me.RecipientField
			End Get
			Set(value As Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient)
				' ReferenceEquals compares identity, not contents. Assigning a different Recipient
				' instance with identical values still raises PropertyChanged, while reassigning
				' the same instance does not.
				If Not Object.ReferenceEquals(Me.RecipientField, value) Then
					Me.RecipientField = value
					Me.RaisePropertyChanged("Recipient")
				End If
			End Set
		End Property

		''' <summary>
		''' Sender uses the same Recipient type as Recipient, so both address blocks share one
		''' element layout and the same optional-field rules.
		''' </summary>
		<DataMember(EmitDefaultValue:=False, Order:=6)>
		Public Property Sender() As Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient
			Get
				Return Me.SenderField
			End Get
			Set(value As Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService.Recipient)
				If Not Object.ReferenceEquals(Me.SenderField, value) Then
					Me.SenderField = value
					Me.RaisePropertyChanged("Sender")
				End If
			End Set
		End Property

	End Class

	''' <summary>
	''' A collection contract that writes a List(Of String) as an ArrayOfString1 element with one
	''' Parameter element per item. For example, a list holding two strings serializes as two
	''' Parameter children in list order.
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<CollectionDataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="ArrayOfString1", ItemName:="Parameter")>
	Public Class ArrayOfString1
		Inherits List(Of String)
	End Class

	''' <summary>
	''' An address block in which every member is an optional string, omitted on write while
	''' Nothing. Salutation and Title carry no Order, so they come first alphabetically, followed by
	''' Company (2) through Mobil (11).
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<DataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="Recipient")>
	Public Class Recipient
		Inherits Object
		Implements INotifyPropertyChanged, IExtensibleDataObject

		''' <summary>
		''' Like Delivery's extension data, this is excluded from runtime serialization by
		''' NonSerialized and survives only data contract round trips.
		''' </summary>
		<NonSerialized>
		Private extensionDataField As ExtensionDataObject

		<OptionalField>
		Private SalutationField As String

		<OptionalField>
		Private TitleField As String

		<OptionalField>
		Private CompanyField As String

		<OptionalField>
		Private NameField As String

		<OptionalField>
		Private FirstNameField As String

		<OptionalField>
		Private AddressField As String

		<OptionalField>
		Private ZipField As String

		<OptionalField>
		Private CityField As String

		<OptionalField>
		Private CountryField As String

		<OptionalField>
		Private EmailField As String

		<OptionalField>
		Private TelephoneField As String

		<OptionalField>
		Private MobilField As String

		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property


#Region "INotifyPropertyChanged"

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		Protected Sub RaisePropertyChanged(propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub

#End Region

		<DataMember(EmitDefaultValue:=False)>
		Public Property Salutation() As String
			Get
				Return Me.SalutationField
			End Get
			Set(value As String)
				' For strings, ReferenceEquals means a value with the same text but built at
				' runtime, for example by concatenation, is a different instance and raises
				' PropertyChanged. Assigning Nothing over Nothing raises nothing.
				If Not Object.ReferenceEquals(Me.SalutationField, value) Then
					Me.SalutationField = value
					Me.RaisePropertyChanged("Salutation")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False)>
		Public Property Title() As String
			Get
				Return Me.TitleField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.TitleField, value) Then
					Me.TitleField = value
					Me.RaisePropertyChanged("Title")
				End If
			End Set
		End Property

		''' <summary>
		''' Order values start at 2 here, but only their relative ranking matters for element order,
		''' not gaps in the numbering.
		''' </summary>
		<DataMember(EmitDefaultValue:=False, Order:=2)>
		Public Property Company() As String
			Get
				Return Me.CompanyField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.CompanyField, value) Then
					Me.CompanyField = value
					Me.RaisePropertyChanged("Company")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=3)>
		Public Property Name() As String
			Get
				Return Me.NameField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.NameField, value) Then
					Me.NameField = value
					Me.RaisePropertyChanged("Name")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=4)>
		Public Property FirstName() As String
			Get
				Return Me.FirstNameField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.FirstNameField, value) Then
					Me.FirstNameField = value
					Me.RaisePropertyChanged("FirstName")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=5)>
		Public Property Address() As String
			Get
				Return Me.AddressField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.AddressField, value) Then
					Me.AddressField = value
					Me.RaisePropertyChanged("Address")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=6)>
		Public Property Zip() As String
			Get
				Return Me.ZipField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.ZipField, value) Then
					Me.ZipField = value
					Me.RaisePropertyChanged("Zip")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=7)>
		Public Property City() As String
			Get
				Return Me.CityField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.CityField, value) Then
					Me.CityField = value
					Me.RaisePropertyChanged("City")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=8)>
		Public Property Country() As String
			Get
				Return Me.CountryField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.CountryField, value) Then
					Me.CountryField = value
					Me.RaisePropertyChanged("Country")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=9)>
		Public Property Email() As String
			Get
				Return Me.EmailField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.EmailField, value) Then
					Me.EmailField = value
					Me.RaisePropertyChanged("Email")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=10)>
		Public Property Telephone() As String
			Get
				Return Me.TelephoneField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.TelephoneField, value) Then
					Me.TelephoneField = value
					Me.RaisePropertyChanged("Telephone")
				End If
			End Set
		End Property

		''' <summary>
		''' Mobil has the highest Order, 11, so it is always the last element written when present.
		''' </summary>
		<DataMember(EmitDefaultValue:=False, Order:=11)>
		Public Property Mobil() As String
			Get
				Return Me.MobilField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.MobilField, value) Then
					Me.MobilField = value
					Me.RaisePropertyChanged("Mobil")
				End If
			End Set
		End Property

	End Class

	''' <summary>
	''' Document identifiers, all stored as optional strings. DocumentId has no Order and is written
	''' first, then DocumentDate (1) through DataIdentifier (5).
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<DataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="DocumentData")>
	Public Class DocumentData
		Inherits Object
		Implements INotifyPropertyChanged, IExtensibleDataObject

		<NonSerialized>
		Private extensionDataField As ExtensionDataObject

		<OptionalField>
		Private DocumentIdField As String

		<OptionalField>
		Private DocumentDateField As String

		<OptionalField>
		Private BatchIdField As String

		<OptionalField>
		Private CreditorIdField As String

		<OptionalField>
		Private CustomerIdField As String

		<OptionalField>
		Private DataIdentifierField As String

		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property


#Region "INotifyPropertyChanged"

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		Protected Sub RaisePropertyChanged(propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub

#End Region

		<DataMember(EmitDefaultValue:=False)>
		Public Property DocumentId() As String
			Get
				Return Me.DocumentIdField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.DocumentIdField, value) Then
					Me.DocumentIdField = value
					Me.RaisePropertyChanged("DocumentId")
				End If
			End Set
		End Property

		''' <summary>
		''' DocumentDate is a plain string that the setter neither parses nor validates. It is
		''' stored and sent exactly as given, and any date format is left to the caller.
		''' </summary>
		<DataMember(EmitDefaultValue:=False, Order:=1)>
		Public Property DocumentDate() As String
			Get
				Return Me.DocumentDateField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.DocumentDateField, value) Then
					Me.DocumentDateField = value
					Me.RaisePropertyChanged("DocumentDate")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=2)>
		Public Property BatchId() As String
			Get
				Return Me.BatchIdField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.BatchIdField, value) Then
					Me.BatchIdField = value
					Me.RaisePropertyChanged("BatchId")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=3)>
		Public Property CreditorId() As String
			Get
				Return Me.CreditorIdField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.CreditorIdField, value) Then
					Me.CreditorIdField = value
					Me.RaisePropertyChanged("CreditorId")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=4)>
		Public Property CustomerId() As String
			Get
				Return Me.CustomerIdField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.CustomerIdField, value) Then
					Me.CustomerIdField = value
					Me.RaisePropertyChanged("CustomerId")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=5)>
		Public Property DataIdentifier() As String
			Get
				Return Me.DataIdentifierField
			End Get
			Set(value As String)
				' Identity comparison again applies, so setting an equal but separately built
				' identifier string still notifies listeners.
				If Not Object.ReferenceEquals(Me.DataIdentifierField, value) Then
					Me.DataIdentifierField = value
					Me.RaisePropertyChanged("DataIdentifier")
				End If
			End Set
		End Property

	End Class

	''' <summary>
	''' DeMail mixes one required Boolean with optional strings. Personal, Recipient and Subject
	''' have no Order and are written alphabetically in that sequence, followed by Message (3).
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<DataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="DeMail")>
	Public Class DeMail
		Inherits Object
		Implements INotifyPropertyChanged, IExtensibleDataObject

		<NonSerialized>
		Private extensionDataField As ExtensionDataObject

		''' <summary>
		''' Personal is not marked OptionalField, so runtime deserialization of a stream lacking it
		''' fails, and data contract reads require it through IsRequired.
		''' </summary>
		Private PersonalField As Boolean

		<OptionalField>
		Private RecipientField As String

		<OptionalField>
		Private SubjectField As String

		<OptionalField>
		Private MessageField As String

		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property


#Region "INotifyPropertyChanged"

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		Protected Sub RaisePropertyChanged(propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub

#End Region

		<DataMember(IsRequired:=True)>
		Public Property Personal() As Boolean
			Get
				Return Me.PersonalField
			End Get
			Set(value As Boolean)
				If Not Me.PersonalField.Equals(value) Then
					Me.PersonalField = value
					Me.RaisePropertyChanged("Personal")
				End If
			End Set
		End Property

		''' <summary>
		''' Unlike Delivery.Recipient, this Recipient is a single string, not an address block. Code
		''' mapping between the two types must convert explicitly.
		''' </summary>
		<DataMember(EmitDefaultValue:=False)>
		Public Property Recipient() As String
			Get
				Return Me.RecipientField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.RecipientField, value) Then
					Me.RecipientField = value
					Me.RaisePropertyChanged("Recipient")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False)>
		Public Property Subject() As String
			Get
				Return Me.SubjectField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.SubjectField, value) Then
					Me.SubjectField = value
					Me.RaisePropertyChanged("Subject")
				End If
			End Set
		End Property

		<DataMember(EmitDefaultValue:=False, Order:=3)>
		Public Property Message() As String
			Get
				Return Me.MessageField
			End Get
			Set(value As String)
				If Not Object.ReferenceEquals(Me.MessageField, value) Then
					Me.MessageField = value
					Me.RaisePropertyChanged("Message")
				End If
			End Set
		End Property

	End Class

	''' <summary>
	''' A rectangle given both in whole pixels and in inches, plus a Dpi value. All nine members are
	''' IsRequired, so a message missing any of them fails to deserialize. The setters store each
	''' value as given and do not derive inches from pixels or the other way round.
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<DataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="OcrRegion")>
	Public Class OcrRegion
		Inherits Object
		Implements INotifyPropertyChanged, IExtensibleDataObject

		<NonSerialized>
		Private extensionDataField As ExtensionDataObject

		''' <summary>
		''' None of these value fields is OptionalField, so runtime deserialization also needs every
		''' one of them.
		''' </summary>
		Private TopField As Integer

		Private LeftField As Integer

		Private WidthField As Integer

		Private HeightField As Integer

		Private TopInchesField As Single

		Private LeftInchesField As Single

		Private WidthInchesField As Single

		Private HeightInchesField As Single

		Private DpiField As Integer

		Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
			Get
				Return Me.extensionDataField
			End Get
			Set(value As ExtensionDataObject)
				Me.extensionDataField = value
			End Set
		End Property


#Region "INotifyPropertyChanged"

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		Protected Sub RaisePropertyChanged(propertyName As String)
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End Sub

#End Region

		''' <summary>
		''' Top has no Order and comes first. The elements then follow as Left, Width, Height,
		''' TopInches, LeftInches, WidthInches, HeightInches and Dpi, by Order 1 to 8.
		''' </summary>
		<DataMember(IsRequired:=True)>
		Public Property Top() As Integer
			Get
				Return Me.TopField
			End Get
			Set(value As Integer)
				If Not Me.TopField.Equals(value) Then
					Me.TopField = value
					Me.RaisePropertyChanged("Top")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=1)>
		Public Property Left() As Integer
			Get
				Return Me.LeftField
			End Get
			Set(value As Integer)
				If Not Me.LeftField.Equals(value) Then
					Me.LeftField = value
					Me.RaisePropertyChanged("Left")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=2)>
		Public Property Width() As Integer
			Get
				Return Me.WidthField
			End Get
			Set(value As Integer)
				If Not Me.WidthField.Equals(value) Then
					Me.WidthField = value
					Me.RaisePropertyChanged("Width")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=3)>
		Public Property Height() As Integer
			Get
				Return Me.HeightField
			End Get
			Set(value As Integer)
				If Not Me.HeightField.Equals(value) Then
					Me.HeightField = value
					Me.RaisePropertyChanged("Height")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=4)>
		Public Property TopInches() As Single
			Get
				Return Me.TopInchesField
			End Get
			Set(value As Single)
				' Single.Equals treats NaN as equal to NaN, so assigning NaN twice raises only one
				' event. It also treats 0 and -0 as equal, so assigning -0 over 0 neither raises
				' an event nor stores the new sign.
				If Not Me.TopInchesField.Equals(value) Then
					Me.TopInchesField = value
					Me.RaisePropertyChanged("TopInches")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=5)>
		Public Property LeftInches() As Single
			Get
				Return Me.LeftInchesField
			End Get
			Set(value As Single)
				If Not Me.LeftInchesField.Equals(value) Then
					Me.LeftInchesField = value
					Me.RaisePropertyChanged("LeftInches")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=6)>
		Public Property WidthInches() As Single
			Get
				Return Me.WidthInchesField
			End Get
			Set(value As Single)
				If Not Me.WidthInchesField.Equals(value) Then
					Me.WidthInchesField = value
					Me.RaisePropertyChanged("WidthInches")
				End If
			End Set
		End Property

		<DataMember(IsRequired:=True, Order:=7)>
		Public Property HeightInches() As Single
			Get
				Return Me.HeightInchesField
			End Get
			Set(value As Single)
				If Not Me.HeightInchesField.Equals(value) Then
					Me.HeightInchesField = value
					Me.RaisePropertyChanged("HeightInches")
				End If
			End Set
		End Property

		''' <summary>
		''' Dpi is an Integer kept apart from the inch fields. Its Order of 8 places it last on the
		''' wire.
		''' </summary>
		<DataMember(IsRequired:=True, Order:=8)>
		Public Property Dpi() As Integer
			Get
				Return Me.DpiField
			End Get
			Set(value As Integer)
				If Not Me.DpiField.Equals(value) Then
					Me.DpiField = value
					Me.RaisePropertyChanged("Dpi")
				End If
			End Set
		End Property

	End Class

	''' <summary>
	''' Same shape as ArrayOfString1 but with items written as CopyEmailAddress elements. A
	''' collection contract fixes a single item name, so each element name needs its own class.
	''' </summary>
	<Serializable>
	<DebuggerStepThrough>
	<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
	<CollectionDataContract([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="ArrayOfString2", ItemName:="CopyEmailAddress")>
	Public Class ArrayOfString2
		Inherits List(Of String)
	End Class


End Namespace
