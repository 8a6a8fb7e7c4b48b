' Carries an invoice: an optional number string, a required creation Date and the invoice content
' as raw bytes. On the wire the bytes appear as an element named Invoice, which is mapped onto the
' InvoiceMember property. DataContractSerializer writes InvoiceNumber, CreatedAt and Invoice in
' that order. Setters raise PropertyChanged after any change they detect, and ExtensionData
' preserves unrecognised elements.
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System

Namespace HybridService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Invoice", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Invoice
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceNumberField As String
        
        ''' <summary>
        ''' Date is a value type, so a new Invoice holds Date.MinValue until CreatedAt is set, and
        ''' that value is what gets serialized if it is never assigned.
        ''' </summary>
        Private CreatedAtField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InvoiceMemberField() As Byte
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an Order come before ordered ones, so InvoiceNumber is written first; it
        ''' is omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property InvoiceNumber() As String
            Get
                Return Me.InvoiceNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InvoiceNumberField, value) <> true) Then
                    Me.InvoiceNumberField = value
                    Me.RaisePropertyChanged("InvoiceNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CreatedAt is required and has Order 1, so input without it fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property CreatedAt() As Date
            Get
                Return Me.CreatedAtField
            End Get
            Set
                ' DateTime.Equals compares ticks only, so assigning the same instant with a
                ' different Kind is not seen as a change and raises no event.
                If (Me.CreatedAtField.Equals(value) <> true) Then
                    Me.CreatedAtField = value
                    Me.RaisePropertyChanged("CreatedAt")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Name maps this property to the Invoice element, so renaming the property leaves the wire
        ''' format unchanged, while changing Name does not. The bytes are serialized as base64 text.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Name:="Invoice", EmitDefaultValue:=false, Order:=2)>  _
        Public Property InvoiceMember() As Byte()
            Get
                Return Me.InvoiceMemberField
            End Get
            Set
                ' Edits made inside the current array go unnoticed; assigning a new array is what
                ' raises the event.
                If (Object.ReferenceEquals(Me.InvoiceMemberField, value) <> true) Then
                    Me.InvoiceMemberField = value
                    Me.RaisePropertyChanged("InvoiceMember")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
