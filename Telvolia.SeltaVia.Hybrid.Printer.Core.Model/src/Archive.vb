' Holds the archiving settings: a target path plus flags for enabled, PDF/A, time stamp and
' signing. Each setter raises the parameterless Changed event only when the new value differs from
' the stored one, and does so before the field is assigned. It then raises PropertyChanged on
' every assignment. Only members marked DataMember are written by a data contract serializer, and
' both events are kept out of serialization.
Imports System.ComponentModel
Imports System.Runtime.Serialization
<Serializable(), DataContract()> Public Class Archive
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Sets the defaults explicitly. DataContractSerializer does not run constructors when reading,
    ''' so members missing from stored data keep type defaults, with Path as Nothing rather than
    ''' String.Empty.
    ''' </summary>
    Public Sub New()
        Me._path = String.Empty
        Me._enabled = False
        Me._pdfA = False
        Me._timeStamp = False
        Me._sign = False
    End Sub
    <NonSerialized()> Public Event Changed()
    <DataMember()> Public Property Path() As String
        Get
            Return Me._path
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing as an empty string, so changing Path between
            ' Nothing and "" raises no Changed event.
            If Me._path <> value Then
                ' Raised before the assignment below, so a handler that reads Path still sees the
                ' old value.
                RaiseEvent Changed()
            End If
            Me._path = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Path"))
        End Set
    End Property
    <DataMember()> Public Property Enabled() As Boolean
        Get
            Return Me._enabled
        End Get
        Set(value As Boolean)
            If Me._enabled <> value Then
                RaiseEvent Changed()
            End If
            Me._enabled = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Enabled"))
        End Set
    End Property
    <DataMember()> Public Property PdfA() As Boolean
        Get
            Return Me._pdfA
        End Get
        Set(value As Boolean)
            If Me._pdfA <> value Then
                RaiseEvent Changed()
            End If
            Me._pdfA = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PdfA"))
        End Set
    End Property
    <DataMember()> Public Property TimeStamp() As Boolean
        Get
            Return Me._timeStamp
        End Get
        Set(value As Boolean)
            If Me._timeStamp <> value Then
                RaiseEvent Changed()
            End If
            Me._timeStamp = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TimeStamp"))
        End Set
    End Property
    <DataMember()> Public Property Sign() As Boolean
        Get
            Return Me._sign
        End Get
        Set(value As Boolean)
            If Me._sign <> value Then
                RaiseEvent Changed()
            End If
            Me._sign = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Sign"))
        End Set
    End Property
    Private _path As String
    Private _enabled As Boolean
    Private _pdfA As Boolean
    Private _timeStamp As Boolean
    Private _sign As Boolean
    <NonSerialized()> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
