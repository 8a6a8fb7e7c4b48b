' Holds five string settings that are written through data-contract serialization and report edits
' through two events. Every setter follows the same sequence: it compares the new value with the
' stored one and raises Changed only if they differ, then stores the value, then raises
' PropertyChanged with no condition. So Changed signals a real edit, while PropertyChanged also
' fires when the same value is assigned again. A listener on PropertyChanged alone therefore
' cannot tell an edit from a repeat.
Imports System.ComponentModel

<Serializable, System.Runtime.Serialization.DataContract>
Public Class PostManager
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Marked NonSerialized so the handler list is not written with the object. The event carries
    ''' no arguments, so a handler must read the properties to learn what changed.
    ''' </summary>
    <NonSerialized>
    Public Event Changed()

    Private _costObjectType0 As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property CostObjectType0 As String
        Get
            Return _costObjectType0
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing as an empty string, so assigning Nothing over
            ' the default empty value raises no Changed but still stores Nothing. Changed fires
            ' before the assignment, so a handler that reads CostObjectType0 still sees the old
            ' value.
            If _costObjectType0 <> value Then
                RaiseEvent Changed()
            End If

            _costObjectType0 = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CostObjectType0"))
        End Set
    End Property

    Private _costObjectType1 As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property CostObjectType1 As String
        Get
            Return _costObjectType1
        End Get
        Set(value As String)
            If _costObjectType1 <> value Then
                RaiseEvent Changed()
            End If

            _costObjectType1 = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CostObjectType1"))
        End Set
    End Property

    Private _paperFirstPage As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property PaperFirstPage As String
        Get
            Return _paperFirstPage
        End Get
        Set(value As String)
            If _paperFirstPage <> value Then
                RaiseEvent Changed()
            End If

            _paperFirstPage = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PaperFirstPage"))
        End Set
    End Property

    Private _paperAllOtherPages As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property PaperAllOtherPages As String
        Get
            Return _paperAllOtherPages
        End Get
        Set(value As String)
            If _paperAllOtherPages <> value Then
                RaiseEvent Changed()
            End If

            _paperAllOtherPages = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PaperAllOtherPages"))
        End Set
    End Property

    Private _group As String = String.Empty
    <System.Runtime.Serialization.DataMember>
    Public Property Group As String
        Get
            Return _group
        End Get
        Set(value As String)
            If _group <> value Then
                RaiseEvent Changed()
            End If

            _group = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Group"))
        End Set
    End Property


    <NonSerialized>
    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
End Class
