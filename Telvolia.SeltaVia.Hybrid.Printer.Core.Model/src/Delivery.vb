' Serializable, observable delivery options: five Boolean flags (Active, Tracking, Coupon,
' RecipientList, ReplyEnvelope) plus sender and recipient addresses as AddressRecipient objects.
' Each flag setter raises Changed only when the value differs, and does so before storing it, then
' raises PropertyChanged unconditionally. The two address setters raise only PropertyChanged. This
' class does not subscribe to anything inside the address objects, so editing a field of Recipient
' or Sender raises no event here.
Imports System.ComponentModel
Imports System.Runtime.Serialization
<Serializable>
<DataContract>
Public Class Delivery
    Implements INotifyPropertyChanged

    <NonSerialized()> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    <NonSerialized()> Public Event Changed()

    Private _active As Boolean = False
    <DataMember>
    Public Property Active As Boolean
        Get
            Return _active
        End Get
        Set(value As Boolean)
            ' If they are different, raise the main changed event
            If _active <> value Then RaiseEvent Changed()
            ' Stored after Changed, so a Changed handler reading the flag still sees the previous
            ' value.
            _active = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
    End Property

    Private _tracking As Boolean = False
    <DataMember>
    Public Property Tracking As Boolean
        Get
            Return _tracking
        End Get
        Set(value As Boolean)
            ' If they are different, raise the main xchanged event
            If _tracking <> value Then RaiseEvent Changed()
            _tracking = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Tracking)))
        End Set
    End Property

    Private _coupon As Boolean = False
    <DataMember>
    Public Property Coupon As Boolean
        Get
            Return _coupon
        End Get
        Set(value As Boolean)
            ' If they are different, raise the main xchanged event
            If _coupon <> value Then RaiseEvent Changed()
            _coupon = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Coupon)))
        End Set
    End Property

    Private _recipient_list As Boolean = False
    <DataMember>
    Public Property RecipientList As Boolean
        Get
            Return _recipient_list
        End Get
        Set(value As Boolean)
            ' If they are different, raise the main xchanged event
            If _recipient_list <> value Then RaiseEvent Changed()
            _recipient_list = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(RecipientList)))
        End Set
    End Property

    Private _reply_envelope As Boolean = False
    <DataMember>
    Public Property ReplyEnvelope As Boolean
        Get
            Return _reply_envelope
        End Get
        Set(value As Boolean)
            ' If they are different, raise the main xchanged event
            If _reply_envelope <> value Then RaiseEvent Changed()
            _reply_envelope = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ReplyEnvelope)))
        End Set
    End Property

    ''' <summary>
    ''' Each new Delivery owns its own empty AddressRecipient, so Recipient is not Nothing after
    ''' construction. The setter accepts Nothing, and DataContractSerializer skips this initializer,
    ''' so a deserialized object lacking this member holds Nothing.
    ''' </summary>
    Private _recipient As AddressRecipient = New AddressRecipient()
    <DataMember>
    Public Property Recipient As AddressRecipient
        Get
            Return _recipient
        End Get
        Set(value As AddressRecipient)
            ' Replacing the whole object raises PropertyChanged but never Changed, unlike the
            ' Boolean flags.
            _recipient = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Recipient)))
        End Set
    End Property

    Private _sender As AddressRecipient = New AddressRecipient()
    <DataMember>
    Public Property Sender As AddressRecipient
        Get
            Return _sender
        End Get
        Set(value As AddressRecipient)
            ' Same rule as Recipient: assigning an address notifies bindings only, even if the
            ' same instance is assigned again.
            _sender = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Sender)))
        End Set
    End Property

End Class
