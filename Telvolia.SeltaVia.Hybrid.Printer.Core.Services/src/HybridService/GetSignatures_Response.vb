' Models a reply that holds many signatures: a Result object plus an ArrayOfSignatureImage list.
' Each image is therefore written as a Signature element inside an ArrayOfSignatureImage wrapper.
' Neither member carries an Order, so members are written alphabetically, Result then Signatures.
' Setters notify only when a different instance is assigned, and ExtensionData retains any
' elements this contract does not define.
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System

Namespace HybridService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetSignatures_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetSignatures_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' Holds the list object itself. Nothing means the element is omitted, while an empty list
        ''' is written as an empty wrapper element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignaturesField As ArrayOfSignatureImage
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Signatures is a mutable List, so Add or Remove calls change its content without raising
        ''' PropertyChanged here; only replacing the whole list does.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Signatures() As ArrayOfSignatureImage
            Get
                Return Me.SignaturesField
            End Get
            Set
                ' This is a reference check, so assigning the same list instance again is ignored,
                ' even after its items have changed.
                If (Object.ReferenceEquals(Me.SignaturesField, value) <> true) Then
                    Me.SignaturesField = value
                    Me.RaisePropertyChanged("Signatures")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The handler is read once into a local before the test, so a subscriber detaching
            ' concurrently cannot cause a NullReferenceException at the call.
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
