' Describes a copies setting in the print service's data contract: an Active flag, a Count, and
' Text, Color and FontSize values. Each property is a plain field behind a setter that raises
' PropertyChanged only when the new value differs. ExtensionData carries unknown contract elements
' through a deserialize-then-serialize round trip.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace PrintServer
<DebuggerStepThrough()>
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<SerializableAttribute()>
<DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model", Name:="Copies")> _
Public Class Copies
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <OptionalField()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' Color is stored as free text. This class does no parsing or format check, so any string,
    ''' including Nothing, is accepted.
    ''' </summary>
    <OptionalField()>  _
    Private ColorField As String
    
    ''' <summary>
    ''' Count and FontSize start at 0, and their setters accept any Integer, including 0 and
    ''' negatives.
    ''' </summary>
    <OptionalField()>  _
    Private CountField As Integer
    
    <OptionalField()>  _
    Private FontSizeField As Integer
    
    <OptionalField()>  _
    Private TextField As String
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Active() As Boolean
        Get
            Return Me.ActiveField
        End Get
        Set
            If (Me.ActiveField.Equals(value) <> true) Then
                Me.ActiveField = value
                Me.RaisePropertyChanged("Active")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' DataMember without arguments makes the element name equal to the property name, so this
    ''' value travels as an element named Color.
    ''' </summary>
    <DataMemberAttribute()>  _
    Public Property Color() As String
        Get
            Return Me.ColorField
        End Get
        Set
            If (ReferenceEquals(Me.ColorField, value) <> true) Then
                Me.ColorField = value
                Me.RaisePropertyChanged("Color")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Count() As Integer
        Get
            Return Me.CountField
        End Get
        Set
            ' Equals on the Integer compares values. Count going from 0 to 1 raises one event, and
            ' assigning 1 again raises none.
            If (Me.CountField.Equals(value) <> true) Then
                Me.CountField = value
                Me.RaisePropertyChanged("Count")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property FontSize() As Integer
        Get
            Return Me.FontSizeField
        End Get
        Set
            If (Me.FontSizeField.Equals(value) <> true) Then
                Me.FontSizeField = value
                Me.RaisePropertyChanged("FontSize")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Text() As String
        Get
            Return Me.TextField
        End Get
        Set
            ' A Text assignment raises the event whenever the reference differs, even if the new
            ' string is textually equal to the old one.
            If (ReferenceEquals(Me.TextField, value) <> true) Then
                Me.TextField = value
                Me.RaisePropertyChanged("Text")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        ' With no subscribers the check fails and no PropertyChangedEventArgs is allocated, so the
        ' setter costs only the comparison and the store.
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
