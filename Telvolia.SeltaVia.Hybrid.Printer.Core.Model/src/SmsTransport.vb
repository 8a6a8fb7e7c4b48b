''' <summary>
''' Holds the settings of one SMS message, which are an active flag, recipient, sender, integer type
''' and message text, and serializes them through its DataMember properties. Each setter raises
''' Changed only when the new value differs from the stored one, then stores the value, then raises
''' PropertyChanged on every assignment. The two events therefore behave differently when the same
''' value is assigned again.
''' </summary>
<Serializable, System.Runtime.Serialization.DataContract>
Public Class SmsTransport
    Implements System.ComponentModel.INotifyPropertyChanged

    <NonSerialized> Public Event Changed()

    Private _active As Boolean = False
    <System.Runtime.Serialization.DataMember>
    Public Property Active As Boolean
        Get
            Return _active
        End Get
        Set(value As Boolean)
            If _active <> value Then
                RaiseEvent Changed()
            End If

            _active = value

            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Active"))
        End Set
    End Property

    Private _recipient As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property Recipient As String
        Get
            Return _recipient
        End Get
        Set(value As String)
            ' VB compares Nothing and an empty string as equal here, so replacing an empty
            ' Recipient with Nothing raises no Changed. The same holds for Sender and Message.
            If _recipient <> value Then
                RaiseEvent Changed()
            End If

            _recipient = value

            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Recipient"))
        End Set
    End Property

    Private _sender As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property Sender As String
        Get
            Return _sender
        End Get
        Set(value As String)
            If _sender <> value Then
                RaiseEvent Changed()
            End If

            _sender = value

            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Sender"))
        End Set
    End Property

    ''' <summary>
    ''' Starts at 1, unlike the zero integer defaults in the other model classes. The setter
    ''' compares numerically, so assigning 1 to a new instance raises only PropertyChanged.
    ''' </summary>
    Private _type As Integer = 1
    <System.Runtime.Serialization.DataMember>
    Public Property Type As Integer
        Get
            Return _type
        End Get
        Set(value As Integer)
            If _type <> value Then
                RaiseEvent Changed()
            End If

            _type = value

            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Type"))
        End Set
    End Property

    Private _message As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property Message As String
        Get
            Return _message
        End Get
        Set(value As String)
            If _message <> value Then
                RaiseEvent Changed()
            End If

            _message = value

            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Message"))
        End Set
    End Property

    <NonSerialized>
    Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
