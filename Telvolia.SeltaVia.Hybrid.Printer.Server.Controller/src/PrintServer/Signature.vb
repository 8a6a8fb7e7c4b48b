' Describes one signature to be placed on a document: an active flag, integer color, mode, type
' and zoom codes, raw Data and Image byte arrays, and strings for the image, position, tag and
' signer. Private optional fields sit behind public DataMember properties that the serializer
' uses, and each setter raises PropertyChanged only when the stored value changes. ExtensionData
' carries unrecognised incoming members back out on the next serialization. Byte arrays are held
' by reference, so a caller that edits an array after assigning it changes the stored content
' without any event being raised.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Namespace PrintServer
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.P" &
    "rinter.Core.Model", Name:="Signature"),
 System.SerializableAttribute()>
Partial Public Class Signature
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps this out of Serializable formatting; the data contract serializer uses
    ''' it only through the ExtensionData property.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    ''' <summary>
    ''' Plain Integer with no range or format enforced; when the member is absent from incoming data
    ''' it reads as 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ColorField As Integer

    ''' <summary>
    ''' When this member is missing from incoming data the field stays Nothing, so readers of Data
    ''' and Image must allow for Nothing as well as an empty array.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private DataField() As Byte

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ImageField() As Byte

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignatureImageField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignatureModeField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignaturePositionField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignatureTagField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignatureTypeField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignerField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ZoomField As Integer

    ''' <summary>
    ''' Holds members from incoming data that match none of the properties below and writes them
    ''' back out, so a round trip through this class does not drop them.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' Property names double as member names on the wire, so renaming a property changes what the
    ''' other side must send and expects to receive.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set(value As Boolean)
            If (Me.ActiveField.Equals(value) <> True) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Color() As Integer
        Get
            Return Me.ColorField
        End Get
        Set(value As Integer)
            ' Value comparison on Integer: repeating the current color raises nothing.
            If (Me.ColorField.Equals(value) <> True) Then
                Me.ColorField = value
                Me.RaisePropertyChanged("Color")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Data() As Byte()
        Get
            Return Me.DataField
        End Get
        Set(value As Byte())
            ' Compared by reference, so a new array with identical bytes still raises the event.
            ' Writing into the array returned by the getter changes the stored bytes and raises no
            ' event at all.
            If (Object.ReferenceEquals(Me.DataField, value) <> True) Then
                Me.DataField = value
                Me.RaisePropertyChanged("Data")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Image() As Byte()
        Get
            Return Me.ImageField
        End Get
        Set(value As Byte())
            ' Same reference rule as Data: Nothing over Nothing is no change, while any other new
            ' array instance is.
            If (Object.ReferenceEquals(Me.ImageField, value) <> True) Then
                Me.ImageField = value
                Me.RaisePropertyChanged("Image")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SignatureImage() As String
        Get
            Return Me.SignatureImageField
        End Get
        Set(value As String)
            ' Strings are compared by instance, so an equal text held in a different string object
            ' counts as a change.
            If (Object.ReferenceEquals(Me.SignatureImageField, value) <> True) Then
                Me.SignatureImageField = value
                Me.RaisePropertyChanged("SignatureImage")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SignatureMode() As Integer
        Get
            Return Me.SignatureModeField
        End Get
        Set(value As Integer)
            If (Me.SignatureModeField.Equals(value) <> True) Then
                Me.SignatureModeField = value
                Me.RaisePropertyChanged("SignatureMode")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SignaturePosition() As String
        Get
            Return Me.SignaturePositionField
        End Get
        Set(value As String)
            ' Free-form string; no position format is checked before storing.
            If (Object.ReferenceEquals(Me.SignaturePositionField, value) <> True) Then
                Me.SignaturePositionField = value
                Me.RaisePropertyChanged("SignaturePosition")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SignatureTag() As String
        Get
            Return Me.SignatureTagField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.SignatureTagField, value) <> True) Then
                Me.SignatureTagField = value
                Me.RaisePropertyChanged("SignatureTag")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SignatureType() As Integer
        Get
            Return Me.SignatureTypeField
        End Get
        Set(value As Integer)
            If (Me.SignatureTypeField.Equals(value) <> True) Then
                Me.SignatureTypeField = value
                Me.RaisePropertyChanged("SignatureType")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Signer() As String
        Get
            Return Me.SignerField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.SignerField, value) <> True) Then
                Me.SignerField = value
                Me.RaisePropertyChanged("Signer")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Zoom() As Integer
        Get
            Return Me.ZoomField
        End Get
        Set(value As Integer)
            ' For example, with Zoom at 100, setting 100 raises nothing, while setting 150 stores
            ' it and raises one event named "Zoom".
            If (Me.ZoomField.Equals(value) <> True) Then
                Me.ZoomField = value
                Me.RaisePropertyChanged("Zoom")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised once per stored change. Handlers attached after creation or deserialization see only
    ''' later changes.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent is a no-op when nothing is subscribed, so every setter can call this
    ''' unconditionally.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
