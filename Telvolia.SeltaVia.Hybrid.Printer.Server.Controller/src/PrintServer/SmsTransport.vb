' Carries the settings of one SMS transport as a data contract: an active flag, message, recipient
' and sender strings, and an integer type code. Properties wrap optional private fields, and each
' setter raises PropertyChanged only when the stored value changes. Unrecognised incoming members
' are preserved in ExtensionData for the return trip. No value is validated, so an empty or
' Nothing recipient is stored as given.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Namespace PrintServer
<System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="SmsTransport", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.P" &
    "rinter.Core.Model"),
 System.SerializableAttribute()>
Partial Public Class SmsTransport
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, INotifyPropertyChanged

    ''' <summary>
    ''' Excluded from Serializable formatting; only the data contract serializer fills and reads it,
    ''' through ExtensionData.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets older Serializable streams without this field load, leaving False here,
    ''' Nothing for the strings and 0 for TypeField.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private MessageField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private RecipientField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SenderField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private TypeField As Integer

    ''' <summary>
    ''' Keeps incoming members that no property matches and writes them back on the next
    ''' serialization, so they are not lost.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set(value As Boolean)
            ' Compared by value: re-setting the current flag raises no event.
            If (Me.ActiveField.Equals(value) <> True) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Message() As String
        Get
            Return Me.MessageField
        End Get
        Set(value As String)
            ' Reference comparison on strings: the same text held in a new string instance still
            ' raises the event, while Nothing over Nothing does not.
            If (Object.ReferenceEquals(Me.MessageField, value) <> True) Then
                Me.MessageField = value
                Me.RaisePropertyChanged("Message")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Recipient() As String
        Get
            Return Me.RecipientField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.RecipientField, value) <> True) Then
                Me.RecipientField = value
                Me.RaisePropertyChanged("Recipient")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Sender() As String
        Get
            Return Me.SenderField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.SenderField, value) <> True) Then
                Me.SenderField = value
                Me.RaisePropertyChanged("Sender")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The member goes on the wire under the name "Type"; the integer code is stored without any
    ''' range check, and an absent value reads as 0.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Type() As Integer
        Get
            Return Me.TypeField
        End Get
        Set(value As Integer)
            If (Me.TypeField.Equals(value) <> True) Then
                Me.TypeField = value
                Me.RaisePropertyChanged("Type")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised once for each stored change, carrying the property name.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Harmless with no subscribers, because RaiseEvent skips the call when the handler list is
    ''' empty.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
