' Holds a serializable set of settings (active flag, level, mobile number, sender, recipient,
' subject, body and a confirmation flag) that binding code can observe. Every setter raises
' PropertyChanged for its property, even when the new value equals the old one. Only Active also
' raises the coarse Changed event, and only when its value actually differs. Both events are
' marked NonSerialized, so attached handlers are not written out with the object by binary
' serialization.
Imports System.ComponentModel
Imports System.Runtime.Serialization

<Serializable>
<DataContract>
Public Class DataSafe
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
            ' If they are different, raise the main xchanged event
            If _active <> value Then RaiseEvent Changed()
            ' Changed has already fired by this point, so a Changed handler that reads Active
            ' still sees the old value; when switching from False to True, the handler reads
            ' False.
            _active = value
            ' Raised unconditionally, so setting Active to its current value still notifies
            ' bindings, just without Changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
    End Property

    Private _level As Integer = 0
    <DataMember>
    Public Property Level As Integer
        Get
            Return _level
        End Get
        Set(value As Integer)
            ' Any integer is accepted, with no range enforced here, and changing Level never
            ' raises Changed.
            _level = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Level)))
        End Set
    End Property

    Private _mobile_number As String
    <DataMember>
    Public Property MobilNumber As String
        Get
            Return _mobile_number
        End Get
        Set(value As String)
            _mobile_number = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(MobilNumber)))
        End Set
    End Property

    Private _sender As String
    <DataMember>
    Public Property Sender As String
        Get
            Return _sender
        End Get
        Set(value As String)
            _sender = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Sender)))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True for a newly constructed instance; DataContractSerializer does not run field
    ''' initializers, so a deserialized instance missing this member gets False.
    ''' </summary>
    Private _confirmation As Boolean = True
    <DataMember>
    Public Property Confirmation As Boolean
        Get
            Return _confirmation
        End Get
        Set(value As Boolean)
            _confirmation = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Confirmation)))
        End Set
    End Property

    Private _recipient As String
    <DataMember>
    Public Property Recipient As String
        Get
            Return _recipient
        End Get
        Set(value As String)
            _recipient = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Recipient)))
        End Set
    End Property

    Private _subject As String
    <DataMember>
    Public Property Subject As String
        Get
            Return _subject
        End Get
        Set(value As String)
            _subject = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Subject)))
        End Set
    End Property

    Private _body As String
    <DataMember>
    Public Property Body As String
        Get
            Return _body
        End Get
        Set(value As String)
            _body = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Body)))
        End Set
    End Property

End Class
