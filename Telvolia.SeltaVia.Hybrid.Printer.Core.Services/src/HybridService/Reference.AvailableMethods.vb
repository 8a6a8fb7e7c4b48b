' Defines data-contract classes that the DataContractSerializer maps to and from XML elements, all
' in one shared contract namespace. There are five response types, each pairing a Result with a
' payload: a Double, or an array of method or file-format entries. A BaseMethod hierarchy and a
' FileFormat class fill those arrays. Every class keeps unrecognised incoming elements in
' ExtensionData so they survive a read-then-write round trip. Its property setters, apart from
' ExtensionData, raise PropertyChanged only when the new value differs from the stored one.
' BaseMethod lists its subclasses as known types, which lets a derived instance travel in a
' BaseMethod-typed slot and come back as the same subclass.
Imports System.Runtime.Serialization

Namespace HybridService
    
    ''' <summary>
    ''' The contract Name, not the class name, fixes the XML element and type name on the wire, so
    ''' the class can be renamed freely but changing Name or the namespace breaks the exchange with
    ''' the other side. DebuggerStepThrough makes the debugger step over these trivial members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetContingent_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetContingent_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of the runtime serialization enabled by
        ''' SerializableAttribute, so it only travels on the data-contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a runtime-serialized stream that lacks this field still load, leaving
        ''' the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' Unlike ResultField this carries no OptionalField marker, which matches the IsRequired
        ''' setting on its property.
        ''' </summary>
        Private ContingentField As Double
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids; the setter stores the value without
        ''' raising PropertyChanged.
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
        ''' With EmitDefaultValue false a Nothing Result writes no element, and a message without
        ''' one reads back as Nothing. Having no Order, it sorts ahead of the Order:=1 member, so
        ''' Result is always the first element written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                ' The check is by reference, so only assigning a different object raises
                ' PropertyChanged; reassigning the same instance is silent.
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes reading fail with a SerializationException when the element is absent,
        ''' and the value is always written, 0.0 included. Order:=1 places it after Result on the
        ''' wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property Contingent() As Double
            Get
                Return Me.ContingentField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. For example,
                ' assigning NaN twice raises one event, and assigning -0.0 over 0.0 raises none
                ' and keeps the stored positive zero.
                If (Me.ContingentField.Equals(value) <> true) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with the hidden field PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so derived classes can raise the event for their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the handler into a local before the Nothing check means a handler removed on
            ' another thread between the check and the call cannot cause a null invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries a Result plus the list of enveloping methods; the element order is Result, then
    ''' Methods.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailableEnvelopingMethods_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailableEnvelopingMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' OptionalField lets older runtime-serialized streams without the array still load as
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MethodsField() As EnvelopingMethod
        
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
        ''' EmitDefaultValue false omits the element only when the array is Nothing; a zero-length
        ''' array is still written as an empty element and reads back as an empty array, so callers
        ''' see two distinct cases. Order:=1 keeps it after Result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Methods() As EnvelopingMethod()
            Get
                Return Me.MethodsField
            End Get
            Set
                ' Only replacing the array instance raises PropertyChanged; changing elements
                ' inside the existing array raises nothing.
                If (Object.ReferenceEquals(Me.MethodsField, value) <> true) Then
                    Me.MethodsField = value
                    Me.RaisePropertyChanged("Methods")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds no members of its own; on the wire it differs from BaseMethod only by its contract
    ''' name, which is written as the xsi:type when an instance sits in a BaseMethod-typed slot.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EnvelopingMethod", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class EnvelopingMethod
        Inherits BaseMethod
    End Class
    
    ''' <summary>
    ''' The KnownType list tells the serializer which derived contracts may appear where BaseMethod
    ''' is declared. Removing an entry makes serializing that subclass through a BaseMethod
    ''' reference fail, and reading its xsi:type fail.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BaseMethod", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(PaperMethod)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(ConvertMethod)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(DeliverByMethod)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(AttachmentMethod)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(EnvelopingMethod))>  _
    Public Class BaseMethod
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from runtime serialization for the same reason as in the response classes;
        ''' subclasses share this single field.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Integer defaults to 0, so an unset Code is indistinguishable from a real code of 0.
        ''' </summary>
        Private CodeField As Integer
        
        ''' <summary>
        ''' Marked optional for runtime serialization, while CodeField is not, mirroring the
        ''' required and optional data members below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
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
        ''' Required on read and always written, even when 0. With no Order on either member, Code
        ''' and Description sort alphabetically, so Code is written first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Code() As Integer
            Get
                Return Me.CodeField
            End Get
            Set
                If (Me.CodeField.Equals(value) <> true) Then
                    Me.CodeField = value
                    Me.RaisePropertyChanged("Code")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing Description is omitted on write and stays Nothing on read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                ' Strings are compared by reference, not content. For example, assigning a
                ' separately built string with the same text as the stored one still raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Subclasses inherit this, so any future member on a derived method can notify through the
        ''' same PropertyChanged event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries only the inherited Code and Description; it is used as the element type of the
    ''' paper-method response array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PaperMethod", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class PaperMethod
        Inherits BaseMethod
    End Class
    
    ''' <summary>
    ''' Same shape as BaseMethod; the convert-method response array holds these.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ConvertMethod", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class ConvertMethod
        Inherits BaseMethod
    End Class
    
    ''' <summary>
    ''' Same shape as BaseMethod; no response class in this file uses it directly, but it is a known
    ''' type of BaseMethod.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeliverByMethod", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class DeliverByMethod
        Inherits BaseMethod
    End Class
    
    ''' <summary>
    ''' Same shape as BaseMethod and, like DeliverByMethod, reachable here only as a known type of
    ''' BaseMethod.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AttachmentMethod", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class AttachmentMethod
        Inherits BaseMethod
    End Class
    
    ''' <summary>
    ''' Same Result-then-Methods layout as the enveloping response, typed to PaperMethod elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailablePaperMethods_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailablePaperMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' Typed as PaperMethod(), so a BaseMethod instance cannot be stored here without a
        ''' conversion.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MethodsField() As PaperMethod
        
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
        ''' Element order is Result first, then Methods (Order:=1); a Nothing array is omitted and
        ''' an empty one is written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Methods() As PaperMethod()
            Get
                Return Me.MethodsField
            End Get
            Set
                ' Reference comparison again, so filling an existing array in place raises no
                ' notification.
                If (Object.ReferenceEquals(Me.MethodsField, value) <> true) Then
                    Me.MethodsField = value
                    Me.RaisePropertyChanged("Methods")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Same Result-then-Methods layout, typed to ConvertMethod elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailableConvertMethods_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailableConvertMethods_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MethodsField() As ConvertMethod
        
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
        ''' Behaves like the other Methods properties: Nothing omitted, empty array kept, written
        ''' after Result.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Methods() As ConvertMethod()
            Get
                Return Me.MethodsField
            End Get
            Set
                ' A new array with identical contents still raises PropertyChanged, since only the
                ' reference is compared.
                If (Object.ReferenceEquals(Me.MethodsField, value) <> true) Then
                    Me.MethodsField = value
                    Me.RaisePropertyChanged("Methods")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a Result with an array of FileFormat entries, written in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetSupportedFileFormats_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetSupportedFileFormats_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' Optional for runtime serialization, so a stream without it loads as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileFormatsField() As FileFormat
        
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
        ''' Order:=1 places FileFormats after Result; with EmitDefaultValue false a Nothing array
        ''' produces no element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property FileFormats() As FileFormat()
            Get
                Return Me.FileFormatsField
            End Get
            Set
                ' Replacing the array raises PropertyChanged; editing a FileFormat inside it
                ' raises only that entry's own event.
                If (Object.ReferenceEquals(Me.FileFormatsField, value) <> true) Then
                    Me.FileFormatsField = value
                    Me.RaisePropertyChanged("FileFormats")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' One entry of the supported-format list, with an extension and a description, both optional.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileFormat", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class FileFormat
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Marked optional for runtime serialization, so older streams without it load with
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtensionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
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
        ''' No Order puts Extension ahead of Description on the wire; a Nothing value writes no
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Extension() As String
            Get
                Return Me.ExtensionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExtensionField, value) <> true) Then
                    Me.ExtensionField = value
                    Me.RaisePropertyChanged("Extension")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=1 keeps Description after Extension; reading a message with these two swapped
        ''' does not fill the member the serializer expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                ' Compared by reference, so equal text in a new string instance still raises the
                ' event.
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same snapshot-then-invoke pattern as the other classes, so a handler detached
        ''' concurrently does not cause a null call.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
