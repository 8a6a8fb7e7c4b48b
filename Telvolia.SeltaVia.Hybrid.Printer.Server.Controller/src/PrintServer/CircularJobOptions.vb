' Carries the options for a circular job across the service's data contract: the Active,
' Attachments and Unstamped flags, a PageCount and a PageMark string. Setters store a value and
' raise PropertyChanged only on an actual change, through the shared RaisePropertyChanged helper.
' ExtensionData keeps any elements this type does not declare for the next serialization.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace PrintServer
<DebuggerStepThrough()>
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<SerializableAttribute()>
<DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model", Name:="CircularJobOptions")> _
Public Class CircularJobOptions
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets binary deserialization accept a stream without this field. The field then
    ''' keeps its default, False here, instead of the call failing.
    ''' </summary>
    <OptionalField()>  _
    Private ActiveField As Boolean
    
    <OptionalField()>  _
    Private AttachmentsField As Boolean
    
    ''' <summary>
    ''' PageCount defaults to 0 when never set. The setter accepts any Integer, zero and negatives
    ''' included, with no range check here.
    ''' </summary>
    <OptionalField()>  _
    Private PageCountField As Integer
    
    <OptionalField()>  _
    Private PageMarkField As String
    
    <OptionalField()>  _
    Private UnstampedField As Boolean
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' With no Order or Name given, DataContractSerializer uses the property name as the element
    ''' name and writes members in alphabetical order, so renaming a property changes the wire
    ''' format.
    ''' </summary>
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
    
    <DataMemberAttribute()>  _
    Public Property Attachments() As Boolean
        Get
            Return Me.AttachmentsField
        End Get
        Set
            If (Me.AttachmentsField.Equals(value) <> true) Then
                Me.AttachmentsField = value
                Me.RaisePropertyChanged("Attachments")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property PageCount() As Integer
        Get
            Return Me.PageCountField
        End Get
        Set
            ' Integer values are compared by value. Setting 5 over 5 is silent, while setting 6
            ' over 5 stores 6 and raises PropertyChanged for PageCount.
            If (Me.PageCountField.Equals(value) <> true) Then
                Me.PageCountField = value
                Me.RaisePropertyChanged("PageCount")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property PageMark() As String
        Get
            Return Me.PageMarkField
        End Get
        Set
            If (ReferenceEquals(Me.PageMarkField, value) <> true) Then
                Me.PageMarkField = value
                Me.RaisePropertyChanged("PageMark")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Unstamped() As Boolean
        Get
            Return Me.UnstampedField
        End Get
        Set
            If (Me.UnstampedField.Equals(value) <> true) Then
                Me.UnstampedField = value
                Me.RaisePropertyChanged("Unstamped")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            ' Handlers run synchronously on the setter's thread after the field is assigned, so
            ' reading the property inside a handler already returns the new value.
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
