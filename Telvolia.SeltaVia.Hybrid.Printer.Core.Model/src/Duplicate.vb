' Serializable, observable holder for a single Active flag, raising both Changed and
' PropertyChanged only when the value actually changes.
Imports System.ComponentModel
Imports System.Runtime.Serialization
<Serializable>
<DataContract>
Public Class Duplicate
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
            Dim isChanged As Boolean = False
            ' If they are different, raise the main xchanged event
            If _active <> value Then isChanged = True
            _active = value
            ' Raise the appropriate changed events
            If isChanged Then
                RaiseEvent Changed()
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Active)))
            End If
        End Set
    End Property

End Class
