Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports System.ComponentModel
Imports System.Runtime.Serialization
''' <summary>
''' Signed-transport options and the signing service's login. Transport holds
''' SignedTransportModeEnum bits and PrintModeEnum.EMail. Changed fires only when a value really
''' differs, before it is stored; PropertyChanged fires on every assignment.
''' </summary>
<Serializable>
<DataContract>
Public Class SignTransport
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized here applies to the event's hidden delegate field. Binary serialization
    ''' therefore neither writes the subscribers nor fails on subscriber types that cannot be
    ''' serialized, and a deserialized object starts with no handlers attached.
    ''' </summary>
    <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Changed carries no arguments, and each setter below raises it before the field is assigned.
    ''' A handler that reads the property therefore still sees the old value: setting Active from
    ''' False to True raises Changed while Active still returns False.
    ''' </summary>
    <NonSerialized> Public Event Changed()

    Private _active As Boolean = False
    <DataMember>
    Public Property Active As Boolean
        Get
            Return _active
        End Get
        Set(value As Boolean)
            If _active <> value Then RaiseEvent Changed()
            _active = value
            ' Raised after the store, so here a handler reads the new value, unlike with Changed.
            ' NameOf keeps the reported name in step with the property if it is renamed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
    End Property

    Private _documentType As Integer = 0
    <DataMember>
    Public Property DocumentType As Integer
        Get
            Return _documentType
        End Get
        Set(value As Integer)
            If _documentType <> value Then RaiseEvent Changed()
            _documentType = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DocumentType)))
        End Set
    End Property

    Private _emailData As DataEnum = DataEnum.Input
    <DataMember>
    Public Property EmailData As DataEnum
        Get
            Return _emailData
        End Get
        Set(value As DataEnum)
            If _emailData <> value Then RaiseEvent Changed()
            _emailData = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(EmailData)))
        End Set
    End Property

    Private _faxData As DataEnum = DataEnum.Input
    <DataMember>
    Public Property FaxData As DataEnum
        Get
            Return _faxData
        End Get
        Set(value As DataEnum)
            If _faxData <> value Then RaiseEvent Changed()
            _faxData = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(FaxData)))
        End Set
    End Property

    Private _password As String = String.Empty
    ''' <summary>
    ''' DataContractSerializer does not run field initializers when it creates the object. If
    ''' Password is missing from the stored data, the field stays Nothing instead of String.Empty,
    ''' while members that are present go through these setters.
    ''' </summary>
    <DataMember>
    Public Property Password As String
        Get
            Return _password
        End Get
        Set(value As String)
            ' VB's <> on strings treats Nothing as equal to an empty string. Assigning Nothing
            ' while the password is empty therefore skips Changed, yet it still stores Nothing and
            ' raises PropertyChanged.
            If _password <> value Then RaiseEvent Changed()
            _password = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Password)))
        End Set
    End Property

    Private _signMethod As Integer = 0
    <DataMember>
    Public Property SignMethod As Integer
        Get
            Return _signMethod
        End Get
        Set(value As Integer)
            If _signMethod <> value Then RaiseEvent Changed()
            _signMethod = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignMethod)))
        End Set
    End Property

    Private _transport As Integer = 0
    <DataMember>
    Public Property Transport As Integer
        Get
            Return _transport
        End Get
        Set(value As Integer)
            ' The whole integer is compared, so switching on one more bit counts as a change. For
            ' example, going from 0 to the value of the EMail flag raises Changed once.
            If _transport <> value Then RaiseEvent Changed()
            _transport = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Transport)))
        End Set
    End Property

    Private _username As String = String.Empty
    <DataMember>
    Public Property Username As String
        Get
            Return _username
        End Get
        Set(value As String)
            If _username <> value Then RaiseEvent Changed()
            _username = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Username)))
        End Set
    End Property

End Class
