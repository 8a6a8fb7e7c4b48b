' Gives signature lists their own collection contract: a List(Of SignatureImage) that
' DataContractSerializer writes as an ArrayOfSignatureImage element, with each item written as a
' Signature element in list order.
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports System

Namespace HybridService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfSignatureImage", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", ItemName:="Signature"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfSignatureImage
        Inherits System.Collections.Generic.List(Of SignatureImage)
    End Class
    
End Namespace
