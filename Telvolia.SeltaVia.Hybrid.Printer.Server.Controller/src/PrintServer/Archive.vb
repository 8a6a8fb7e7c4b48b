' Carries the archive settings of the print service's data contract: an Enabled flag, a Path
' string and three more Boolean switches. A setter stores a new value and then calls
' RaisePropertyChanged, but only when that value differs from the stored one, so listeners get one
' notification per real change. The serializer parks elements it does not recognize in
' ExtensionData and writes them back on the next serialization, so a read-modify-write round trip
' keeps them.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace PrintServer
''' <summary>
''' The contract Name and Namespace, not the VB class name, decide which XML elements map onto this
''' type, so they must match the other side exactly.
''' </summary>
<DebuggerStepThrough()>
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<SerializableAttribute()>
<DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model", Name:="Archive")> _
Public Class Archive
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' This field is kept out of binary [Serializable] serialization. Data contract serialization
    ''' reaches unknown elements through the ExtensionData property instead.
    ''' </summary>
    <NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <OptionalField()>  _
    Private EnabledField As Boolean
    
    <OptionalField()>  _
    Private PathField As String
    
    <OptionalField()>  _
    Private PdfAField As Boolean
    
    <OptionalField()>  _
    Private SignField As Boolean
    
    <OptionalField()>  _
    Private TimeStampField As Boolean
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Enabled() As Boolean
        Get
            Return Me.EnabledField
        End Get
        Set
            ' Assigning the current value again, e.g. True over True, skips both the store and the
            ' event.
            If (Me.EnabledField.Equals(value) <> true) Then
                Me.EnabledField = value
                Me.RaisePropertyChanged("Enabled")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Path() As String
        Get
            Return Me.PathField
        End Get
        Set
            ' This compares references, not text. Nothing over Nothing raises nothing, while a
            ' different String instance holding the same characters counts as a change and raises
            ' the event.
            If (ReferenceEquals(Me.PathField, value) <> true) Then
                Me.PathField = value
                Me.RaisePropertyChanged("Path")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property PdfA() As Boolean
        Get
            Return Me.PdfAField
        End Get
        Set
            If (Me.PdfAField.Equals(value) <> true) Then
                Me.PdfAField = value
                Me.RaisePropertyChanged("PdfA")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Sign() As Boolean
        Get
            Return Me.SignField
        End Get
        Set
            If (Me.SignField.Equals(value) <> true) Then
                Me.SignField = value
                Me.RaisePropertyChanged("Sign")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property TimeStamp() As Boolean
        Get
            Return Me.TimeStampField
        End Get
        Set
            If (Me.TimeStampField.Equals(value) <> true) Then
                Me.TimeStampField = value
                Me.RaisePropertyChanged("TimeStamp")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' PropertyChangedEvent is the hidden delegate behind the event. Copying it to a local
        ' means a handler removed on another thread between the check and the call cannot leave
        ' Nothing to invoke.
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
