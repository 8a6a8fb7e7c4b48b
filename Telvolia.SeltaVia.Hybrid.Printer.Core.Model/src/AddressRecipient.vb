Imports System.ComponentModel
Imports System.Runtime.Serialization
''' <summary>
''' A postal address, for sender or recipient of a delivery. Changed fires only when a value
''' really differs, before it is stored; PropertyChanged fires on every assignment.
''' </summary>
<Serializable>
<DataContract>
Public Class AddressRecipient
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps the subscriber delegates out of a binary stream of this Serializable
    ''' class. Without it, serializing an address would also try to serialize every handler's target
    ''' object.
    ''' </summary>
    <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Changed has no arguments, so a handler learns only that some value differs, not which one.
    ''' While the handler runs, the property still returns the old value.
    ''' </summary>
    <NonSerialized> Public Event Changed()

    ''' <summary>
    ''' Starts empty. VB's string &lt;&gt; treats Nothing and "" as equal, so assigning Nothing to a
    ''' fresh instance raises no Changed yet stores Nothing.
    ''' </summary>
    Private _address As String = String.Empty
    <DataMember>
    Public Property Address As String
        Get
            Return _address
        End Get
        Set(value As String)
            ' The comparison follows the project's Option Compare setting. For example, setting
            ' "Main St" over "Main St" raises no Changed, but PropertyChanged still fires.
            If _address <> value Then RaiseEvent Changed()
            _address = value
            ' NameOf keeps the reported property name in step with the property if it is renamed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Address)))
        End Set
    End Property

    Private _city As String = String.Empty
    <DataMember>
    Public Property City As String
        Get
            Return _city
        End Get
        Set(value As String)
            If _city <> value Then RaiseEvent Changed()
            _city = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(City)))
        End Set
    End Property

    Private _company As String = String.Empty
    <DataMember>
    Public Property Company As String
        Get
            Return _company
        End Get
        Set(value As String)
            If _company <> value Then RaiseEvent Changed()
            _company = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Company)))
        End Set
    End Property

    Private _country As String = String.Empty
    <DataMember>
    Public Property Country As String
        Get
            Return _country
        End Get
        Set(value As String)
            If _country <> value Then RaiseEvent Changed()
            _country = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Country)))
        End Set
    End Property

    Private _firstName As String = String.Empty
    <DataMember>
    Public Property FirstName As String
        Get
            Return _firstName
        End Get
        Set(value As String)
            If _firstName <> value Then RaiseEvent Changed()
            _firstName = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(FirstName)))
        End Set
    End Property

    Private _name As String = String.Empty
    <DataMember>
    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            If _name <> value Then RaiseEvent Changed()
            _name = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Name)))
        End Set
    End Property

    Private _zip As String = String.Empty
    <DataMember>
    Public Property Zip As String
        Get
            Return _zip
        End Get
        Set(value As String)
            ' Zip is a String, not a number, so leading zeros and letters survive.
            If _zip <> value Then RaiseEvent Changed()
            _zip = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Zip)))
        End Set
    End Property

End Class
