' Represents one printer entry in the print service's data contract: its Name, whether it is
' Active, a copy count, and flags for attachments, sorting and stamping. Setters notify through
' RaisePropertyChanged only on a real change. ExtensionData keeps contract elements unknown to
' this type so they survive being read and written back.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace PrintServer
''' <summary>
''' Step Into skips the accessors of this class while debugging.
''' </summary>
<DebuggerStepThrough()>
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<SerializableAttribute()>
<DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model", Name:="Printer")> _
Public Class Printer
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <OptionalField()>  _
    Private ActiveField As Boolean
    
    ''' <summary>
    ''' Copies here is a plain Integer count, separate in code from the Copies class of the same
    ''' namespace. It defaults to 0 and takes any value.
    ''' </summary>
    <OptionalField()>  _
    Private CopiesField As Integer
    
    <OptionalField()>  _
    Private IncludeAttachmentsField As Boolean
    
    ''' <summary>
    ''' Name is the only String member, so it is the only property whose setter compares by
    ''' reference rather than by value.
    ''' </summary>
    <OptionalField()>  _
    Private NameField As String
    
    <OptionalField()>  _
    Private SortField As Boolean
    
    <OptionalField()>  _
    Private StampField As Boolean
    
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
    
    <DataMemberAttribute()>  _
    Public Property Copies() As Integer
        Get
            Return Me.CopiesField
        End Get
        Set
            ' Assigning 2 when Copies already holds 2 raises nothing, while assigning 3 stores it
            ' and raises PropertyChanged naming Copies.
            If (Me.CopiesField.Equals(value) <> true) Then
                Me.CopiesField = value
                Me.RaisePropertyChanged("Copies")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property IncludeAttachments() As Boolean
        Get
            Return Me.IncludeAttachmentsField
        End Get
        Set
            If (Me.IncludeAttachmentsField.Equals(value) <> true) Then
                Me.IncludeAttachmentsField = value
                Me.RaisePropertyChanged("IncludeAttachments")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Name() As String
        Get
            Return Me.NameField
        End Get
        Set
            ' A new Name arriving as a different String instance always raises the event, even if
            ' its text matches the old Name.
            If (ReferenceEquals(Me.NameField, value) <> true) Then
                Me.NameField = value
                Me.RaisePropertyChanged("Name")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Sort() As Boolean
        Get
            Return Me.SortField
        End Get
        Set
            ' Sort and Stamp, like the other Booleans, change only through their own setters, and
            ' none of them switches another.
            If (Me.SortField.Equals(value) <> true) Then
                Me.SortField = value
                Me.RaisePropertyChanged("Sort")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Stamp() As Boolean
        Get
            Return Me.StampField
        End Get
        Set
            If (Me.StampField.Equals(value) <> true) Then
                Me.StampField = value
                Me.RaisePropertyChanged("Stamp")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Handlers added here land in the hidden PropertyChangedEvent delegate that
    ''' RaisePropertyChanged reads.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            ' The sender passed is Me, so a handler serving several instances can tell which
            ' Printer changed.
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
