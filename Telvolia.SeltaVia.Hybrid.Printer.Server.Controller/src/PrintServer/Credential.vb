' Carries a Username and Password pair across the print service's data contract. It raises
' PropertyChanged when either string is replaced and holds unknown contract elements in
' ExtensionData.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace PrintServer
<DebuggerStepThrough()>
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<SerializableAttribute()>
<DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model", Name:="Credential")> _
Public Class Credential
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Password is an ordinary String field, serialized like any other member under the element
    ''' name Password.
    ''' </summary>
    <OptionalField()>  _
    Private PasswordField As String
    
    <OptionalField()>  _
    Private UsernameField As String
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Password() As String
        Get
            Return Me.PasswordField
        End Get
        Set
            ' Replacing the Password with another String instance raises the event even when the
            ' characters are the same, because only references are compared.
            If (ReferenceEquals(Me.PasswordField, value) <> true) Then
                Me.PasswordField = value
                Me.RaisePropertyChanged("Password")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Alphabetical default ordering puts Password before Username in the serialized element
    ''' sequence.
    ''' </summary>
    <DataMemberAttribute()>  _
    Public Property Username() As String
        Get
            Return Me.UsernameField
        End Get
        Set
            If (ReferenceEquals(Me.UsernameField, value) <> true) Then
                Me.UsernameField = value
                Me.RaisePropertyChanged("Username")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' Reading the backing delegate once into a local keeps the null check and the invocation
        ' on the same delegate, even if handlers are added or removed concurrently.
        Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
        If (Not (propertyChanged) Is Nothing) Then
            propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
