' Data contracts for a remote signing service's SOAP messages. SignFile carries a file name, its
' bytes and two integer options. CreateJob_Response brings back a result, a remaining contingent
' and a job id. The two request bodies each pair a Credential with an id string. The contract
' namespace, names and Order values fix the XML element names and their sequence on the wire. The
' two property-based classes raise PropertyChanged only when a setter sees a different value, and
' keep unknown incoming elements in ExtensionData.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace HttpSignService

    ''' <summary>
    ''' The Name and Namespace in DataContractAttribute must match what the service expects, or its
    ''' elements will not bind to this type.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignFile", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class SignFile
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps this out of runtime (Serializable) serialization. The data contract
        ''' serializer fills it with any incoming elements the contract does not declare, so they
        ''' survive a round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets a serialized stream that lacks this field still deserialize, leaving
        ''' the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilenameField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BytesField() As Byte

        ''' <summary>
        ''' This has no OptionalField, which matches IsRequired on its property.
        ''' </summary>
        Private SignMethodField As Integer

        Private ConvertToField As Integer

        ''' <summary>
        ''' Browsable(false) hides this property from property grids.
        ''' </summary>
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
        ''' Filename has no Order, so it is written before the members with Order 1, 2 and 3. With
        ''' EmitDefaultValue false, a Nothing name writes no element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Filename() As String
            Get
                Return Me.FilenameField
            End Get
            Set
                ' The check compares references. An equal string held in a different instance
                ' still counts as a change and raises the event.
                If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Bytes() As Byte()
            Get
                Return Me.BytesField
            End Get
            Set
                ' Arrays are compared by reference too, so changing the bytes inside the current
                ' array raises no event.
                If (Object.ReferenceEquals(Me.BytesField, value) <> true) Then
                    Me.BytesField = value
                    Me.RaisePropertyChanged("Bytes")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsRequired true means the element is always written, even when the value is 0. Reading a
        ''' message without it throws a SerializationException.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property SignMethod() As Integer
            Get
                Return Me.SignMethodField
            End Get
            Set
                ' Integers are compared by value. Setting 3 twice raises PropertyChanged once.
                If (Me.SignMethodField.Equals(value) <> true) Then
                    Me.SignMethodField = value
                    Me.RaisePropertyChanged("SignMethod")
                End If
            End Set
        End Property

        ''' <summary>
        ''' ConvertTo follows the same rules as SignMethod. This class gives no meaning to its
        ''' numbers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property ConvertTo() As Integer
            Get
                Return Me.ConvertToField
            End Get
            Set
                If (Me.ConvertToField.Equals(value) <> true) Then
                    Me.ConvertToField = value
                    Me.RaisePropertyChanged("ConvertTo")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters can call this
        ''' unconditionally.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Every member here is optional and omitted when Nothing. After deserialization, any of
    ''' Result, Contingent or JobId may be Nothing, so callers must check each one before use.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CreateJob_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class CreateJob_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContingentField As ContingentRemaining

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIdField As String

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
        ''' The wire order is Result (no Order), then Contingent (1), then JobId (2).
        ''' </summary>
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

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Contingent() As ContingentRemaining
            Get
                Return Me.ContingentField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContingentField, value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property JobId() As String
            Get
                Return Me.JobIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.JobIdField, value) <> true) Then
                    Me.JobIdField = value
                    Me.RaisePropertyChanged("JobId")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Unlike the classes above, this body uses public fields with no change notification.
    ''' EditorBrowsable Advanced hides it from default IntelliSense lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetJobIdFromClientTransactionIdRequestBody

        ''' <summary>
        ''' If Authentication is Nothing, EmitDefaultValue false drops it from the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ClientTransactionId As String

        ''' <summary>
        ''' This leaves both fields Nothing, so neither is written until it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Me. is needed because the parameters share the fields' names and would otherwise shadow
        ''' them.
        ''' </summary>
        Public Sub New(ByVal Authentication As Credential, ByVal ClientTransactionId As String)
            MyBase.New
            Me.Authentication = Authentication
            Me.ClientTransactionId = ClientTransactionId
        End Sub
    End Class

    ''' <summary>
    ''' This has the same shape as the previous request body, but carries a JobId string in place of
    ''' a client transaction id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.httpsign.de/httpsign/1.0.1/")>  _
    Public Class GetErrorDescriptionRequestBody

        ''' <summary>
        ''' Authentication comes first on the wire (Order 0) and JobId second (Order 1).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public Authentication As Credential

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public JobId As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' This copies both arguments unchanged. Passing Nothing for either one leaves that element
        ''' out of the request.
        ''' </summary>
        Public Sub New(ByVal Authentication As Credential, ByVal JobId As String)
            MyBase.New
            Me.Authentication = Authentication
            Me.JobId = JobId
        End Sub
    End Class

End Namespace
