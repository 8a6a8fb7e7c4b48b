' Holds the connection and addressing settings for one SMTP mail server as a data contract: an
' active flag, host name, port, credentials, sender, reply-to and return-to addresses, and
' separate Ssl and Tls flags. Each public DataMember property wraps an optional private field that
' the serializer reads and writes through the property. Setters raise PropertyChanged only when
' the stored value changes. Unknown incoming members are kept in ExtensionData and written back
' out. No combination is enforced: both Ssl and Tls may be True together, and any Port value is
' stored as given.
Imports System.ComponentModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Namespace PrintServer
<System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="Smtp", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.P" &
    "rinter.Core.Model"),
 System.SerializableAttribute()>
Partial Public Class Smtp
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps extension data out of Serializable formatting; only the ExtensionData
    ''' property exposes it to the data contract serializer.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets a Serializable stream without this field load; Boolean fields then read
    ''' False, strings Nothing and Port 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ActiveField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private HostnameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private PasswordField As String

    ''' <summary>
    ''' Plain Integer, so 0, negative values and numbers above 65535 are all accepted here; an
    ''' absent port reads as 0.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private PortField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ReplyToField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ReturnToField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SenderField As String

    ''' <summary>
    ''' Independent of Tls; each flag is stored and reported on its own.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SslField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private TlsField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private UsernameField As String

    ''' <summary>
    ''' Collects incoming members that no property here matches and emits them again on
    ''' serialization, so settings added by a newer peer are kept.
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
    ''' Member names come from the property names, and with no Order given, members are written
    ''' alphabetically, which matches the declaration order below.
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
    Public Property Hostname() As String
        Get
            Return Me.HostnameField
        End Get
        Set(value As String)
            ' Compared by string instance, not text: assigning a new string equal to the current
            ' host name still raises PropertyChanged.
            If (Object.ReferenceEquals(Me.HostnameField, value) <> True) Then
                Me.HostnameField = value
                Me.RaisePropertyChanged("Hostname")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Password() As String
        Get
            Return Me.PasswordField
        End Get
        Set(value As String)
            ' Same reference rule as the other strings; the value is kept exactly as assigned,
            ' with no trimming or checks.
            If (Object.ReferenceEquals(Me.PasswordField, value) <> True) Then
                Me.PasswordField = value
                Me.RaisePropertyChanged("Password")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Port() As Integer
        Get
            Return Me.PortField
        End Get
        Set(value As Integer)
            ' For example, with Port at 25, setting 25 raises nothing, while setting 587 stores it
            ' and raises one event named "Port".
            If (Me.PortField.Equals(value) <> True) Then
                Me.PortField = value
                Me.RaisePropertyChanged("Port")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ReplyTo() As String
        Get
            Return Me.ReplyToField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.ReplyToField, value) <> True) Then
                Me.ReplyToField = value
                Me.RaisePropertyChanged("ReplyTo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ReturnTo() As String
        Get
            Return Me.ReturnToField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.ReturnToField, value) <> True) Then
                Me.ReturnToField = value
                Me.RaisePropertyChanged("ReturnTo")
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

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Ssl() As Boolean
        Get
            Return Me.SslField
        End Get
        Set(value As Boolean)
            ' Value comparison on Boolean: repeating the current flag raises no event.
            If (Me.SslField.Equals(value) <> True) Then
                Me.SslField = value
                Me.RaisePropertyChanged("Ssl")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property Tls() As Boolean
        Get
            Return Me.TlsField
        End Get
        Set(value As Boolean)
            If (Me.TlsField.Equals(value) <> True) Then
                Me.TlsField = value
                Me.RaisePropertyChanged("Tls")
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
    ''' Raised once for each stored change. Handlers attached after creation or deserialization see
    ''' only later changes.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters call this without a
    ''' subscriber check; it is Protected so derived classes can raise it too.
    ''' </summary>
    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
