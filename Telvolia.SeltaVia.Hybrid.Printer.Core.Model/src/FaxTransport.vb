Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports System.ComponentModel
Imports System.Runtime.Serialization
''' <summary>
''' Fax sending options. Changed fires only when a value really differs, before it is stored;
''' PropertyChanged fires on every assignment.
''' </summary>
<Serializable>
<DataContract>
Public Class FaxTransport
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps the handler delegates out of the binary form of this Serializable class.
    ''' </summary>
    <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Settings handles this event in PartChanged and passes it on as Changed(True), so every real
    ''' change here counts as price-relevant.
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
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
    End Property

    ''' <summary>
    ''' Starts as Input. The enum comparison in the setter raises Changed only when the value moves
    ''' between Input and Placeholder.
    ''' </summary>
    Private _data As DataEnum = DataEnum.Input
    <DataMember>
    Public Property Data As DataEnum
        Get
            Return _data
        End Get
        Set(value As DataEnum)
            ' The enum is compared by its underlying number, so an undefined number cast to
            ' DataEnum still counts as a change.
            If _data <> value Then RaiseEvent Changed()
            _data = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Data)))
        End Set
    End Property

    ''' <summary>
    ''' Recipient and Sender are plain strings with no format check. Assigning Nothing over ""
    ''' raises no Changed, because VB compares them as equal.
    ''' </summary>
    Private _recipient As String = String.Empty
    <DataMember>
    Public Property Recipient As String
        Get
            Return _recipient
        End Get
        Set(value As String)
            If _recipient <> value Then RaiseEvent Changed()
            _recipient = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Recipient)))
        End Set
    End Property

    Private _sender As String = String.Empty
    <DataMember>
    Public Property Sender As String
        Get
            Return _sender
        End Get
        Set(value As String)
            If _sender <> value Then RaiseEvent Changed()
            _sender = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Sender)))
        End Set
    End Property

End Class
