' Serializable setting for sending copies by email: an active flag plus an observable list of
' CopyEmailAddress entries. Changed fires when Active really changes or when the list's membership
' changes, while PropertyChanged fires on every property assignment.
Imports System.Runtime.Serialization
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel

<Serializable(), DataContract()>
Public Class EmailTransport
    Implements INotifyPropertyChanged

    <NonSerialized()> Public Event Changed()

    Private _active As Boolean = False
    <DataMember()>
    Public Property Active As Boolean
        Set(value As Boolean)
            If _Active <> value Then RaiseEvent Changed()
            _Active = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
        End Set
        Get
            Return _Active
        End Get
    End Property

    ''' <summary>
    ''' Declared WithEvents so that replacing the collection through EmailAddresses moves the
    ''' CollectionChanged handler to the new instance. The replacement itself raises only
    ''' PropertyChanged, not Changed.
    ''' </summary>
    Dim WithEvents _emails As New ObservableCollection(Of CopyEmailAddress)

    <DataMember()>
    Public Property EmailAddresses As ObservableCollection(Of CopyEmailAddress)
        Set(value As ObservableCollection(Of CopyEmailAddress))
            _emails = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(EmailAddresses)))
        End Set
        Get
            Return _emails
        End Get
    End Property


    ''' <summary>
    ''' Adds, removes, moves and resets all count as changes, but editing an existing entry's Email
    ''' does not, since CopyEmailAddress raises no events.
    ''' </summary>
    Private Sub _emails_ListChanged(sender As Object, e As NotifyCollectionChangedEventArgs) Handles _emails.CollectionChanged
        RaiseEvent Changed()
    End Sub

    <NonSerialized()> Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class
