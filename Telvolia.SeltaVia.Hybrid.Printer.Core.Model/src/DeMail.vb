' Serializable, observable mail settings: active flag, recipient, subject, message, mode and
' confidential flag. Every setter raises PropertyChanged unconditionally. Active, Recipient, Mode
' and Confidential also raise Changed when the value differs, before the field is written, so
' Changed handlers see the old value. Subject and Message never raise Changed.
Imports System.ComponentModel
Imports System.Runtime.Serialization
<Serializable>
<DataContract>
Public Class DeMail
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
            _active = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
    End Property

    Private _recipient As String
    <DataMember>
    Public Property Recipient As String
        Get
            Return _recipient
        End Get
        Set(value As String)
            ' If they are different, raise the main xchanged event
            If _recipient <> value Then RaiseEvent Changed()
            ' VB string comparison treats Nothing and an empty string as equal, so changing
            ' Recipient from Nothing to "" raises no Changed, though PropertyChanged still fires.
            _recipient = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Recipient)))
        End Set
    End Property

    ''' <summary>
    ''' Subject starts as an empty string while Message and Recipient start as Nothing, so readers
    ''' of Message must allow for Nothing.
    ''' </summary>
    Private _subject As String = String.Empty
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

    Private _message As String
    <DataMember>
    Public Property Message As String
        Get
            Return _message
        End Get
        Set(value As String)
            _message = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Message)))
        End Set
    End Property

    Private _mode As Integer = 0
    <DataMember>
    Public Property Mode As Integer
        Get
            Return _mode
        End Get
        Set(value As Integer)
            ' If they are different, raise the main xchanged event
            If _mode <> value Then RaiseEvent Changed()
            ' Mode is an unvalidated integer: any value is stored, and only a different value
            ' raises Changed.
            _mode = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Mode)))
        End Set
    End Property

    Private _confidential As Boolean = False
    <DataMember>
    Public Property Confidential As Boolean
        Get
            Return _confidential
        End Get
        Set(value As Boolean)
            ' If they are different, raise the main xchanged event
            If _confidential <> value Then RaiseEvent Changed()
            _confidential = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Confidential)))
        End Set
    End Property

End Class
