' Holds one file to print, with its content bytes, source path, copy count, page count and an id,
' serialized through data contracts and observable by bindings. Every setter stores its field and
' raises PropertyChanged with the property name, even when the value is unchanged. Only Copies
' compares first, and it also raises the parameterless Changed event, so Changed reports copy
' count edits alone.
Imports System.ComponentModel
Imports System.Runtime.Serialization

<Serializable, DataContract>
Public Class Attachment
  Implements INotifyPropertyChanged

  ''' <summary>
  ''' Raised only by the Copies setter, and marked NonSerialized so subscribed handlers are not
  ''' carried along when the object is binary serialized.
  ''' </summary>
  <NonSerialized> Public Event Changed()
  Private _type As Integer = 0
  Private _bytes As Byte() = Nothing
  Private _file As String = String.Empty
  Private _delete_source As Boolean = False
  Private _postManagerId As String = String.Empty
  ''' <summary>
  ''' Starts at 1, so an instance made with the parameterless constructor prints one copy. Passing 1
  ''' to the three-argument constructor leaves the value as it is and raises nothing.
  ''' </summary>
  Private _copies As Integer = 1
  Private _pages As Integer = 1
  <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  Sub New()
  End Sub
  ''' <summary>
  ''' Assigns through the properties, so the setters and their events run, but no handler can be
  ''' attached yet, so the events reach no one.
  ''' </summary>
  Sub New(file As String, postManagerId As String, copies As Integer)
    Me.File = file
    Me.PostManagerId = postManagerId
    Me.Copies = copies
  End Sub

  ''' <summary>The type of megascan-DIH</summary>
  ''' <remarks>Reference to <see cref="Megascan.DocType"/></remarks>
  <DataMember> Public Property Type As Integer
    Get
      Return _type
    End Get
    Set(value As Integer)
      _type = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Type"))
    End Set
  End Property
  <DataMember> Public Property Bytes As Byte()
    Get
      Return _bytes
    End Get
    Set(value As Byte())
      _bytes = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Bytes"))
    End Set
  End Property
  <DataMember> Public Property File As String
    Get
      Return _file
    End Get
    Set(value As String)
      _file = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("File"))
    End Set
  End Property
  <DataMember> Public Property DeleteSource As Boolean
    Get
      Return _delete_source
    End Get
    Set(value As Boolean)
      _delete_source = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DeleteSource"))
    End Set
  End Property
  <DataMember> Public Property PostManagerId As String
    Get
      Return _postManagerId
    End Get
    Set(value As String)
      _postManagerId = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PostManagerId"))
    End Set
  End Property
  <DataMember> Public Property Copies As Integer
    Get
      Return _copies
    End Get
    Set(value As Integer)
      ' Skipping equal values keeps Changed from firing on redundant assignments, such as
      ' rebinding the same count.
      If _copies <> value Then
        _copies = value
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Copies"))
        RaiseEvent Changed()
      End If
    End Set
  End Property
  <DataMember> Public Property Pages As Integer
    Get
      Return _pages
    End Get
    Set(value As Integer)
      _pages = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Pages"))
    End Set
  End Property
End Class
