' Defines the data contracts for a signing service's messages: a login credential, a shared Result
' status block, string collections, descriptors of available convert methods, and the response
' wrappers that nest these. DataContractSerializer maps each class to an XML element in the
' contract namespace. Members without an Order come first, in alphabetical order, then members by
' ascending Order. Each class keeps unmapped incoming elements in ExtensionData so they survive a
' read-modify-write round trip. Every property setter stores the new value and raises
' PropertyChanged through the class's own RaisePropertyChanged only when the value differs, so
' bound views refresh only on real changes.
Option Strict On
Option Explicit On


Namespace HttpSignService
    
    ''' <summary>
    ''' Carries a username and password as the "Credential" contract. It can be written by
    ''' DataContractSerializer and also by formatters that honour SerializableAttribute.
    ''' DebuggerStepThrough makes the debugger step over its members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Credential", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Credential
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of formatter-based serialization. Unknown
        ''' elements therefore survive only a data contract round trip, not a binary one.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter-based stream that lacks this field still deserialize; the
        ''' field then stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        ''' <summary>
        ''' DataContractSerializer fills this with elements it cannot map when reading and writes
        ''' them back when writing. A Credential read from a richer message and sent again keeps
        ''' those extra elements. Browsable(false) hides the property from designers and property
        ''' grids.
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
        ''' With EmitDefaultValue false, a Username of Nothing is left out of the XML rather than
        ''' written as a nil element. Because it has no Order, it is written before Password.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                ' This is a reference comparison, not a text comparison. Assigning the same string
                ' instance does nothing. An equal string held in a different instance still counts
                ' as a change and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 puts Password after the unordered Username on the wire. A Password of Nothing is
        ''' omitted entirely.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden PropertyChangedEvent field, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the delegate into a local before testing it. A handler removed on another thread
        ''' between the test and the call then cannot turn the invocation into a null dereference.
        ''' With no subscribers, nothing happens.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                ' The sender is this instance. The name passed in must match the property name
                ' exactly, or bindings listening for that property will not refresh.
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper that carries a list of job IDs together with the status Result for the call
    ''' that produced them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetJobIdFromClientTransactionId_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetJobIdFromClientTransactionId_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds the job ID list as an ArrayOfString, so each ID is written as its own JobID
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private JobIDsField As ArrayOfString
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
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
        ''' Neither JobIDs nor Result has an Order, so the serializer writes them alphabetically:
        ''' JobIDs first, then Result. A list of Nothing is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property JobIDs() As ArrayOfString
            Get
                Return Me.JobIDsField
            End Get
            Set
                ' Replacing the whole list raises PropertyChanged. Adding to or removing from the
                ' existing ArrayOfString does not, because the reference stays the same.
                If (Object.ReferenceEquals(Me.JobIDsField, value) <> true) Then
                    Me.JobIDsField = value
                    Me.RaisePropertyChanged("JobIDs")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The status block for this response. When it is Nothing, no Result element is written.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Status block reused by every response wrapper, holding an error code string, a required
    ''' error number and an optional message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Result", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorCodeField As String
        
        ''' <summary>
        ''' Lacks OptionalField, unlike its neighbours. As an Integer it defaults to 0 until it is
        ''' set or read.
        ''' </summary>
        Private ErrorNumberField As Integer
        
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
        Public Property ErrorCode() As String
            Get
                Return Me.ErrorCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorCodeField, value) <> true) Then
                    Me.ErrorCodeField = value
                    Me.RaisePropertyChanged("ErrorCode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired true makes reading a Result that lacks an ErrorNumber element throw a
        ''' SerializationException. EmitDefaultValue keeps its default of true, so a value of 0 is
        ''' still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ErrorNumber() As Integer
            Get
                Return Me.ErrorNumberField
            End Get
            Set
                ' Value types compare with Equals rather than by reference. Setting 5 when the
                ' field already holds 5 raises no event.
                If (Me.ErrorNumberField.Equals(value) <> true) Then
                    Me.ErrorNumberField = value
                    Me.RaisePropertyChanged("ErrorNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this after the two unordered members. The wire order is ErrorCode, then
        ''' ErrorNumber (alphabetical), then ErrorMessage.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property ErrorMessage() As String
            Get
                Return Me.ErrorMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorMessageField, value) <> true) Then
                    Me.ErrorMessageField = value
                    Me.RaisePropertyChanged("ErrorMessage")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared after the properties. Where a member is declared does not affect serialization
        ''' order; only Order and member names do.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The list itself is the contract: it serializes as a container whose items are each an
    ''' element named JobID. A list holding "a" and "b" produces two JobID elements. It has no
    ''' ExtensionData and raises no change notification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ItemName:="JobID"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    ''' <summary>
    ''' Response wrapper holding two Result-typed members: the call's own status and the requested
    ''' error description.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetErrorDescription_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetErrorDescription_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The status of the GetErrorDescription call itself, kept separate from the description
        ''' being returned.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorDescriptionField As Result
        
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
        ''' Typed as Result, so the description arrives as the same ErrorCode, ErrorNumber and
        ''' ErrorMessage structure. Order 1 writes it after Result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property ErrorDescription() As Result
            Get
                Return Me.ErrorDescriptionField
            End Get
            Set
                ' As with the other reference-typed members, assigning a different Result instance
                ' raises the event even if its contents are identical.
                If (Object.ReferenceEquals(Me.ErrorDescriptionField, value) <> true) Then
                    Me.ErrorDescriptionField = value
                    Me.RaisePropertyChanged("ErrorDescription")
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
    
    ''' <summary>
    ''' Response wrapper listing the convert methods on offer, together with the status Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailableConvertMethods_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailableConvertMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' A plain array rather than a collection contract type. The serializer writes it as a
        ''' sequence of AvailableConvertMethod elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AvailableConvertMethodsField() As AvailableConvertMethod
        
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
        ''' Order 1 writes the method list after Result. An array of Nothing is omitted, while an
        ''' empty array is still written as an empty container.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property AvailableConvertMethods() As AvailableConvertMethod()
            Get
                Return Me.AvailableConvertMethodsField
            End Get
            Set
                ' Replacing the array raises PropertyChanged. Assigning into one of its elements
                ' does not, since the reference is unchanged.
                If (Object.ReferenceEquals(Me.AvailableConvertMethodsField, value) <> true) Then
                    Me.AvailableConvertMethodsField = value
                    Me.RaisePropertyChanged("AvailableConvertMethods")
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
    
    ''' <summary>
    ''' Describes one available convert method as an Enum string, a required Int value, a
    ''' description and a list of extensions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AvailableConvertMethod", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class AvailableConvertMethod
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnumField As String
        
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
        ''' Brackets let Enum serve as a member name despite being a keyword. The serialized element
        ''' and the PropertyChanged name are both "Enum". Together with Int, which also has no
        ''' Order, it is written first in alphabetical order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property [Enum]() As String
            Get
                Return Me.EnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EnumField, value) <> true) Then
                    Me.EnumField = value
                    Me.RaisePropertyChanged("Enum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Required in the same way as Result.ErrorNumber: a missing Int element makes
        ''' deserialization fail, and 0 is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property [Int]() As Integer
            Get
                Return Me.IntField
            End Get
            Set
                If (Me.IntField.Equals(value) <> true) Then
                    Me.IntField = value
                    Me.RaisePropertyChanged("Int")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 follows the unordered Enum and Int. A Description of Nothing is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 3 makes the full wire order Enum, Int, Description, Extensions.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Extensions() As ArrayOfString1
            Get
                Return Me.ExtensionsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExtensionsField, value) <> true) Then
                    Me.ExtensionsField = value
                    Me.RaisePropertyChanged("Extensions")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Declared late, like the other backing fields here. This does not change the element
        ''' order set above.
        ''' </summary>
        Private IntField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        ''' <summary>
        ''' Typed as ArrayOfString1, so each extension is written as an Extension element rather
        ''' than a JobID element.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtensionsField As ArrayOfString1
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same shape as ArrayOfString, but its item element is named Extension. A collection
    ''' contract carries a single item name, so reusing ArrayOfString here would write JobID
    ''' elements instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString1", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ItemName:="Extension"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfString1
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    ''' <summary>
    ''' Response wrapper listing the sign methods on offer, laid out like the convert methods
    ''' response: Result first, then the method array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailableSignMethods_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailableSignMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' A plain array of AvailableSignMethod, serialized as a sequence of those elements.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AvailableSignMethodsField() As AvailableSignMethod
        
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
        ''' Order 1 writes the sign methods after Result. A Nothing array is omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property AvailableSignMethods() As AvailableSignMethod()
            Get
                Return Me.AvailableSignMethodsField
            End Get
            Set
                ' Only a new array reference raises PropertyChanged; changes made inside the
                ' current array go unreported.
                If (Object.ReferenceEquals(Me.AvailableSignMethodsField, value) <> true) Then
                    Me.AvailableSignMethodsField = value
                    Me.RaisePropertyChanged("AvailableSignMethods")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own copy of this helper rather than sharing a base class. Any
        ''' change to how notifications are raised has to be repeated in every class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChangedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChangedHandler) Is Nothing) Then
                propertyChangedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
