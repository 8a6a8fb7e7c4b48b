' Serializable printer settings model that reports edits through two events. For Copies, Sort,
' Name, Stamp and Active, the setter raises the custom Changed event only when the value differs.
' It then assigns the field and raises PropertyChanged on every assignment. IncludeAttachments
' follows a different path: it never raises Changed, and it raises PropertyChanged only when the
' value actually changes.
Imports System
Imports System.ComponentModel
Imports System.Runtime.Serialization

<Serializable(), DataContract()> Public Class Printer
  Implements INotifyPropertyChanged
  ''' <summary>
  ''' NonSerialized applies to the event's backing delegate, so subscribed handlers are not carried
  ''' into binary serialization.
  ''' </summary>
  <NonSerialized()> _
  Public Event Changed()
  ''' <summary>
  ''' Copies starts at 1. The setter does not check its range, so zero or negative values are stored
  ''' as given.
  ''' </summary>
  Private _copies As Integer = 1
  Private _include_attachments As Boolean = False
  Private _sort As Boolean = False
  Private _name As String = String.Empty
  Private _stamp As Boolean = False
  Private _active As Boolean = False

  Public Sub New()
  End Sub

#Region " Data contract "

  <DataMember()> _
  Public Property Copies() As Integer
    Get
      Return _copies
    End Get
    Set(ByVal Value As Integer)
      ' Changed fires before the field is assigned, so a handler that reads Copies still sees the
      ' old value.
      If _copies <> Value Then
        RaiseEvent Changed()
      End If
      _copies = Value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Copies"))
    End Set
  End Property

  <DataMember()> _
  Public Property IncludeAttachments() As Boolean
    Get
      Return _include_attachments
    End Get
    Set(ByVal Value As Boolean)
      ' Because of this guard, assigning the current value raises nothing. Changed is never raised
      ' for this property.
      If Value <> _include_attachments Then
        _include_attachments = Value
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IncludeAttachments"))
      End If
    End Set
  End Property

  <DataMember()> _
  Public Property Sort() As Boolean
    Get
      Return _sort
    End Get
    Set(ByVal Value As Boolean)
      If _sort <> Value Then
        RaiseEvent Changed()
      End If
      _sort = Value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Sort"))
    End Set
  End Property

  <DataMember()> _
  Public Property Name() As String
    Get
      Return _name
    End Get
    Set(ByVal Value As String)
      ' VB string comparison treats Nothing and an empty string as equal, so switching between
      ' them does not raise Changed.
      If _name <> Value Then
        RaiseEvent Changed()
      End If
      _name = Value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Name"))
    End Set
  End Property

  <DataMember()> _
  Public Property Stamp() As Boolean
    Get
      Return _stamp
    End Get
    Set(ByVal Value As Boolean)
      If _stamp <> Value Then
        RaiseEvent Changed()
      End If
      _stamp = Value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Stamp"))
    End Set
  End Property

  <DataMember()> _
  Public Property Active() As Boolean
    Get
      Return _active
    End Get
    Set(ByVal Value As Boolean)
      If _active <> Value Then
        RaiseEvent Changed()
      End If
      _active = Value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Active"))
    End Set
  End Property

#End Region

#Region " INotifyPropertyChanged contract "

  <NonSerialized()> _
  Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

#End Region
End Class
