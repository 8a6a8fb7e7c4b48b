Imports System.ComponentModel
Imports System.Runtime.Serialization
''' <summary>
''' Which functions the dialogs show. All start visible. Changed fires only when a value really
''' differs, before it is stored; PropertyChanged fires on every assignment.
''' </summary>
<Serializable>
<DataContract>
Public Class FunctionVisiblity
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps the subscribers out of a binary stream of this Serializable class.
    ''' </summary>
    <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Settings handles this event in PartChanged and passes it on as Changed(True), so toggling
    ''' any of the eleven visibility flags flags the price as affected.
    ''' </summary>
    <NonSerialized> Public Event Changed()

    ''' <summary>
    ''' Every backing field starts True, so a fresh instance shows all functions until a flag is
    ''' cleared.
    ''' </summary>
    Private _config As Boolean = True
    <DataMember>
    Public Property Config As Boolean
        Get
            Return _config
        End Get
        Set(value As Boolean)
            ' Worked case on a fresh instance: Config = False finds True <> False, raises Changed,
            ' stores False, then raises PropertyChanged. Setting False again raises only
            ' PropertyChanged.
            If _config <> value Then RaiseEvent Changed()
            _config = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Config)))
        End Set
    End Property

    Private _contingentPrice As Boolean = True
    <DataMember>
    Public Property ContingentPrice As Boolean
        Get
            Return _contingentPrice
        End Get
        Set(value As Boolean)
            If _contingentPrice <> value Then RaiseEvent Changed()
            _contingentPrice = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ContingentPrice)))
        End Set
    End Property

    ''' <summary>
    ''' DeMail and Email are separate flags, so hiding one leaves the other as it is.
    ''' </summary>
    Private _deMail As Boolean = True
    <DataMember>
    Public Property DeMail As Boolean
        Get
            Return _deMail
        End Get
        Set(value As Boolean)
            If _deMail <> value Then RaiseEvent Changed()
            _deMail = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DeMail)))
        End Set
    End Property

    Private _email As Boolean = True
    <DataMember>
    Public Property Email As Boolean
        Get
            Return _email
        End Get
        Set(value As Boolean)
            If _email <> value Then RaiseEvent Changed()
            _email = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Email)))
        End Set
    End Property

    ''' <summary>
    ''' Fax here is a display flag only; it is a separate object from FaxTransport.Active in
    ''' Settings, and the setter does not touch it.
    ''' </summary>
    Private _fax As Boolean = True
    <DataMember>
    Public Property Fax As Boolean
        Get
            Return _fax
        End Get
        Set(value As Boolean)
            If _fax <> value Then RaiseEvent Changed()
            _fax = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Fax)))
        End Set
    End Property

    Private _info As Boolean = True
    <DataMember>
    Public Property Info As Boolean
        Get
            Return _info
        End Get
        Set(value As Boolean)
            If _info <> value Then RaiseEvent Changed()
            _info = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Info)))
        End Set
    End Property

    ''' <summary>
    ''' PostManager is a Boolean here, while Settings holds a separate PostManager part whose
    ''' Changed is forwarded with price False.
    ''' </summary>
    Private _postManager As Boolean = True
    <DataMember>
    Public Property PostManager As Boolean
        Get
            Return _postManager
        End Get
        Set(value As Boolean)
            If _postManager <> value Then RaiseEvent Changed()
            _postManager = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(PostManager)))
        End Set
    End Property

    Private _print As Boolean = True
    <DataMember>
    Public Property Print As Boolean
        Get
            Return _print
        End Get
        Set(value As Boolean)
            If _print <> value Then RaiseEvent Changed()
            _print = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Print)))
        End Set
    End Property

    Private _sms As Boolean = True
    <DataMember>
    Public Property SMS As Boolean
        Get
            Return _sms
        End Get
        Set(value As Boolean)
            ' Changed fires before _sms is written, so a handler that reads SMS still sees the old
            ' value.
            If _sms <> value Then RaiseEvent Changed()
            _sms = value
            ' NameOf(SMS) reports "SMS" in capitals, so a binding or handler that compares
            ' property names must use that casing.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SMS)))
        End Set
    End Property

    ''' <summary>
    ''' SignEPost and Signature are independent flags, and changing one never touches the other.
    ''' </summary>
    Private _signEPost As Boolean = True
    <DataMember>
    Public Property SignEPost As Boolean
        Get
            Return _signEPost
        End Get
        Set(value As Boolean)
            If _signEPost <> value Then RaiseEvent Changed()
            _signEPost = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignEPost)))
        End Set
    End Property

    Private _signature As Boolean = True
    <DataMember>
    Public Property Signature As Boolean
        Get
            Return _signature
        End Get
        Set(value As Boolean)
            ' Like every setter here, the comparison guards only Changed; PropertyChanged is
            ' raised even when the value is unchanged.
            If _signature <> value Then RaiseEvent Changed()
            _signature = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Signature)))
        End Set
    End Property

End Class
