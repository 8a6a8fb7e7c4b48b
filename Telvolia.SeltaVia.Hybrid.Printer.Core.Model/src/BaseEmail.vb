Imports System.ComponentModel
Imports System.Runtime.Serialization

''' <summary>
''' Shared base for sender, recipient and server entries. Only Active raises events, and the
''' auto-properties of the derived classes raise none.
''' </summary>
<Serializable, DataContract>
Public MustInherit Class BaseEmail
  Implements INotifyPropertyChanged

  <NonSerialized()> Public Event Changed()
  Private _active As Boolean = False
  <NonSerialized()> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  ''' <summary>
  ''' PropertyChanged fires on every set, but Changed fires only when the value actually differs.
  ''' </summary>
  <DataMember> Public Property Active As Boolean
    Get
      Return _active
    End Get
    Set(value As Boolean)
      If _active <> value Then
        RaiseChanged()
      End If
      _active = value
      RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Active"))
    End Set
  End Property

  ''' <summary>
  ''' This is public so that code changing a derived auto-property can still signal Changed, since
  ''' those properties raise nothing on their own.
  ''' </summary>
  Public Sub RaiseChanged()
    RaiseEvent Changed()
  End Sub
End Class

<Serializable, DataContract> Public Class EmailSender
  Inherits BaseEmail
  <DataMember> Public Property Address As String
End Class

<Serializable, DataContract> Public Class EmailRecipient
  Inherits BaseEmail
  <DataMember> Public Property Description As String
  <DataMember> Public Property Address As String
  <DataMember> Public Property Send As Boolean
  <DataMember> Public Property Recipient As String
  <DataMember> Public Property Sender As String
  <DataMember> Public Property Subject As String
  <DataMember> Public Property BodyText As String
  <DataMember> Public Property BodyHtml As String
  <DataMember> Public Property Data As Definitions.DataEnum
End Class

<Serializable, DataContract> Public Class EmailServer
  Inherits BaseEmail
  <DataMember> Public Property Host As String
  <DataMember> Public Property Port As Integer
  <DataMember> Public Property SSL As Boolean
  <DataMember> Public Property UserName As String
  <DataMember> Public Property Password As String
End Class

''' <summary>
''' Usually this would be called a template or style
''' But I dont want to confuse anyone concerning the HTML style
''' The Preset will hold the subject and the body separated with a short head line
''' There will be some placeholders
''' </summary>
<Serializable, DataContract> Public Class EmailPreset
End Class
