' Holds a job's options: an active flag, a page count, a page mark and two flags, serialized
' through data contracts and observable by bindings. Each setter stores the value first, then
' raises PropertyChanged and the parameterless Changed event only when the value differs, so
' reassigning the same value is silent. Active, PageCount and PageMark raise PropertyChanged
' before Changed. Attachments and Unstamped raise Changed first, so their Changed handlers run
' before PropertyChanged has fired.
Imports System.ComponentModel
Imports System.Runtime.Serialization

<Serializable, DataContract>
Public Class CircularJobOptions
  Implements INotifyPropertyChanged

  <NonSerialized> Public Event Changed()
  Private _active As Boolean = False
  ''' <summary>
  ''' Zero by default; the setter accepts any integer, including negatives, without checks.
  ''' </summary>
  Private _pageCount As Integer = 0
  Private _pageMark As String = String.Empty
  Private _attachments As Boolean = False
  Private _unstamped As Boolean = False
  <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  <DataMember>
  Public Property Active As Boolean
    Get
      Return _active
    End Get
    Set(value As Boolean)
      ' The field is updated before the events, so handlers that read Active see the new value.
      Dim hasChanged = _active <> value
      _active = value
      If hasChanged Then
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Active"))
        RaiseEvent Changed()
      End If
    End Set
  End Property

  <DataMember>
  Public Property PageCount As Integer
    Get
      Return _pageCount
    End Get
    Set(value As Integer)
      Dim hasChanged = _pageCount <> value
      _pageCount = value
      If hasChanged Then
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PageCount"))
        RaiseEvent Changed()
      End If
    End Set
  End Property

  <DataMember>
  Public Property PageMark As String
    Get
      Return _pageMark
    End Get
    Set(value As String)
      ' VB's <> on strings treats Nothing and an empty string as equal, so switching between them
      ' raises no events.
      Dim hasChanged = _pageMark <> value
      _pageMark = value
      If hasChanged Then
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PageMark"))
        RaiseEvent Changed()
      End If
    End Set
  End Property

  <DataMember>
  Public Property Attachments As Boolean
    Get
      Return _attachments
    End Get
    Set(value As Boolean)
      Dim hasChanged = False
      If _attachments <> value Then
        hasChanged = True
      End If
      _attachments = value
      If hasChanged Then
        RaiseEvent Changed()
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Attachments"))
      End If
    End Set
  End Property

  <DataMember>
  Public Property Unstamped As Boolean
    Get
      Return _unstamped
    End Get
    Set(value As Boolean)
      Dim hasChanged = False
      If _unstamped <> value Then
        hasChanged = True
      End If
      _unstamped = value
      If hasChanged Then
        RaiseEvent Changed()
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Unstamped"))
      End If
    End Set
  End Property
End Class
