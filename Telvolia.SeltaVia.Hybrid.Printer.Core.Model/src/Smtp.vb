' Holds SMTP connection and addressing settings as an object that serializes both as a data
' contract and in binary, and notifies listeners of edits. Every property setter follows one
' pattern: compare with the stored value, raise the parameterless Changed event only when it
' differs, store the value, then raise PropertyChanged unconditionally. Changed therefore signals
' real edits, while PropertyChanged fires on every assignment, even when the same value is set
' again. Handlers of Changed still see the old value, because the event is raised before the field
' is written.
Imports System.ComponentModel
Imports System.Runtime.Serialization

<Serializable>
<DataContract>
Public Class Smtp
    Implements INotifyPropertyChanged

    Private _host As String = String.Empty
    Private _user As String = String.Empty
    Private _pass As String = String.Empty
    ''' <summary>
    ''' Defaults to 25, the well-known plain SMTP port.
    ''' </summary>
    Private _port As Integer = 25
    Private _replyTo As String = String.Empty
    Private _returnTo As String = String.Empty
    Private _sender As String = String.Empty
    Private _ssl As Boolean = False
    Private _tls As Boolean = False
    Private _active As Boolean = False

    ''' <summary>
    ''' NonSerialized keeps event subscribers out of binary serialization. Changed carries no
    ''' arguments, so its handlers cannot tell which property was edited.
    ''' </summary>
    <NonSerialized> Public Event Changed()
    <NonSerialized>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    <DataMember>
    Public Property Hostname As String
        Get
            Return _host
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so replacing ""
            ' with Nothing raises no Changed event.
            If _host <> value Then
                RaiseEvent Changed()
            End If
            _host = value
            ' Raised even when the value did not change, so bindings refresh on every assignment.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Hostname)))
        End Set
    End Property

    <DataMember>
    Public Property Username As String
        Get
            Return _user
        End Get
        Set(value As String)
            If _user <> value Then
                RaiseEvent Changed()
            End If
            _user = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Username)))
        End Set
    End Property


    <DataMember>
    Public Property Password As String
        Get
            Return _pass
        End Get
        Set(value As String)
            If _pass <> value Then
                RaiseEvent Changed()
            End If
            _pass = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Password)))
        End Set
    End Property

    <DataMember>
    Public Property Port As Integer
        Get
            Return _port
        End Get
        Set(value As Integer)
            ' The port is stored as given with no range check, so 0 or a negative number is kept.
            If _port <> value Then
                RaiseEvent Changed()
            End If
            _port = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Port)))
        End Set
    End Property

    <DataMember>
    Public Property ReplyTo As String
        Get
            Return _replyTo
        End Get
        Set(value As String)
            If _replyTo <> value Then
                RaiseEvent Changed()
            End If
            _replyTo = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ReplyTo)))
        End Set
    End Property

    <DataMember>
    Public Property ReturnTo As String
        Get
            Return _returnTo
        End Get
        Set(value As String)
            If _returnTo <> value Then
                RaiseEvent Changed()
            End If
            _returnTo = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ReturnTo)))
        End Set
    End Property

    <DataMember>
    Public Property Sender As String
        Get
            Return _sender
        End Get
        Set(value As String)
            If _sender <> value Then
                RaiseEvent Changed()
            End If
            _sender = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Sender)))
        End Set
    End Property

    <DataMember>
    Public Property Ssl As Boolean
        Get
            Return _ssl
        End Get
        Set(value As Boolean)
            ' Ssl and Tls are independent flags; setting one never clears the other, so both can
            ' be true at once.
            If _ssl <> value Then
                RaiseEvent Changed()
            End If
            _ssl = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Ssl)))
        End Set
    End Property

    <DataMember>
    Public Property Tls As Boolean
        Get
            Return _tls
        End Get
        Set(value As Boolean)
            If _tls <> value Then
                RaiseEvent Changed()
            End If
            _tls = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Tls)))
        End Set
    End Property

    <DataMember>
    Public Property Active As Boolean
        Get
            Return _active
        End Get
        Set(value As Boolean)
            If _active <> value Then
                RaiseEvent Changed()
            End If
            _active = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
    End Property

End Class
