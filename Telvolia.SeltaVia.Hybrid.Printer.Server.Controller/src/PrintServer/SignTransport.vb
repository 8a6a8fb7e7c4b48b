' Holds one signing-and-delivery configuration record as a data contract: an active flag, three
' integer codes, email and fax settings of type DataEnum, and a user name and password. Each
' public property wraps a private field, and the serializer reads and writes through those
' properties. Every setter stores the new value and raises PropertyChanged only when it differs
' from the stored one. Unknown elements received from the other side are kept in ExtensionData, so
' they go back out unchanged when the object is serialized again. Nothing here checks ranges, so
' any Integer and any string, including Nothing, is accepted.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Namespace PrintServer
<System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="SignTransport", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.P" &
    "rinter.Core.Model"),
 System.SerializableAttribute()>
Partial Public Class SignTransport
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, INotifyPropertyChanged

    ''' <summary>
    ''' Marked NonSerialized, so the runtime Serializable formatter skips it; the data contract
    ''' serializer reaches this data only through the ExtensionData property.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a Serializable stream that lacks this field still load; the field then
    ''' keeps its default, here False, or 0 for the Integer fields below.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private DocumentTypeField As Integer

    ''' <summary>
    ''' The setter compares values of this type with Equals, so that type's own equality decides
    ''' whether a change is reported.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private EmailDataField As DataEnum

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private FaxDataField As DataEnum

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private PasswordField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SignMethodField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private TransportField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private UsernameField As String

    ''' <summary>
    ''' The data contract serializer fills this with incoming members that match no DataMember here
    ''' and writes them back on the next serialization, so extra data survives a round trip through
    ''' this class.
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
    ''' With no Name or Order given, the member is named after the property, and members are written
    ''' in alphabetical order, which matches the order the properties are declared in.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set(value As Boolean)
            ' Compared by value: setting True over True raises no event, and True over False
            ' raises exactly one event named "Active".
            If (Me.ActiveField.Equals(value) <> True) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property DocumentType() As Integer
        Get
            Return Me.DocumentTypeField
        End Get
        Set(value As Integer)
            If (Me.DocumentTypeField.Equals(value) <> True) Then
                Me.DocumentTypeField = value
                Me.RaisePropertyChanged("DocumentType")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property EmailData() As DataEnum
        Get
            Return Me.EmailDataField
        End Get
        Set(value As DataEnum)
            If (Me.EmailDataField.Equals(value) <> True) Then
                Me.EmailDataField = value
                Me.RaisePropertyChanged("EmailData")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property FaxData() As DataEnum
        Get
            Return Me.FaxDataField
        End Get
        Set(value As DataEnum)
            If (Me.FaxDataField.Equals(value) <> True) Then
                Me.FaxDataField = value
                Me.RaisePropertyChanged("FaxData")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Password() As String
        Get
            Return Me.PasswordField
        End Get
        Set(value As String)
            ' Compared by reference, not by text. A different string instance with the same
            ' characters still raises PropertyChanged, while assigning Nothing over Nothing does
            ' not.
            If (Object.ReferenceEquals(Me.PasswordField, value) <> True) Then
                Me.PasswordField = value
                Me.RaisePropertyChanged("Password")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SignMethod() As Integer
        Get
            Return Me.SignMethodField
        End Get
        Set(value As Integer)
            If (Me.SignMethodField.Equals(value) <> True) Then
                Me.SignMethodField = value
                Me.RaisePropertyChanged("SignMethod")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Transport() As Integer
        Get
            Return Me.TransportField
        End Get
        Set(value As Integer)
            If (Me.TransportField.Equals(value) <> True) Then
                Me.TransportField = value
                Me.RaisePropertyChanged("Transport")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Username() As String
        Get
            Return Me.UsernameField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.UsernameField, value) <> True) Then
                Me.UsernameField = value
                Me.RaisePropertyChanged("Username")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised once for each actual change, carrying the property name. Handlers attached after an
    ''' object is built or deserialized see only later changes.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters can call this without
    ''' checking for subscribers. It is Protected so a derived class can report changes the same
    ''' way.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
