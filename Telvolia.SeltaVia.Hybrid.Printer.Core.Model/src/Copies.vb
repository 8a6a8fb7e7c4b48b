' Holds copy settings: an active flag, a count, and a text with its color and font size,
' serialized through data contracts. Each setter raises Changed before it stores a differing
' value, then always raises PropertyChanged, even when the value is equal. The Changed flag lets
' listeners tell kinds of edit apart.
Imports System.ComponentModel
Imports System.Runtime.Serialization

<Serializable, DataContract> Public Class Copies
  Implements INotifyPropertyChanged

  ' This event is required to implement the INotifyPropertyChanged
  ' interface so that the UI is notified of any changes
  <NonSerialized()> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
  ''' <summary>
  ''' Handlers receive True when Active or Count changes and False for Text, Color or FontSize. The
  ''' event fires before the field is stored, so a handler that reads the property still sees the
  ''' old value.
  ''' </summary>
  <NonSerialized()> Public Event Changed(price As Boolean)
  Private _active As Boolean = False
  Private _count As Integer = 0
  Private _text As String = ""
  ''' <summary>
  ''' Holds a color in #AARRGGBB form by default; the setter stores any string without checking its
  ''' format.
  ''' </summary>
  Private _color As String = "#FF505050"
  Private _font_size As Integer = 24

  <DataMember> Public Property Active As Boolean
    Get
      Return _active
    End Get
    Set(value As Boolean)
      If _active <> value Then
        RaiseEvent Changed(True)
      End If
      _active = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Active"))
    End Set
  End Property

  <DataMember> Public Property Count As Integer
    Get
      Return _count
    End Get
    Set(value As Integer)
      If _count <> value Then
        RaiseEvent Changed(True)
      End If
      _count = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Count"))
    End Set
  End Property

  <DataMember> Public Property Text As String
    Get
      Return _text
    End Get
    Set(value As String)
      If _text <> value Then
        RaiseEvent Changed(False)
      End If
      _text = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Text"))
    End Set
  End Property

  <DataMember> Public Property Color As String
    Get
      Return _color
    End Get
    Set(value As String)
      If _color <> value Then
        RaiseEvent Changed(False)
      End If
      _color = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Color"))
    End Set
  End Property

  <DataMember> Public Property FontSize As Integer
    Get
      Return _font_size
    End Get
    Set(value As Integer)
      If _font_size <> value Then
        RaiseEvent Changed(False)
      End If
      _font_size = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("FontSize"))
    End Set
  End Property

End Class
