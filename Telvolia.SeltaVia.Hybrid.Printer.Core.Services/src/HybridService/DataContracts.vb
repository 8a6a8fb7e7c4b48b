Option Strict On
Option Explicit On

Namespace HybridService
    
    ''' <summary>
    ''' Base of the replies in Models.vb: the Result every reply carries, the ExtensionData that keeps
    ''' elements this proxy does not declare, and the PropertyChanged its subclasses raise. Being a
    ''' data contract base, Result is written ahead of the members of the reply that inherits it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BaseResponse", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class BaseResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the XML elements a message carried that this contract does not declare.
        ''' DataContractSerializer fills it through IExtensibleDataObject on read and writes it back
        ''' on the next write, so a reply passed on keeps them. NonSerialized keeps it out of
        ''' formatter serialization, so a copy made that way comes back with ExtensionData Nothing.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, leaving
        ''' Result Nothing instead of throwing. Each reference-typed field behind a data member in
        ''' this file carries it; the value-typed fields behind required members do not.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ResultField As Result
        
        ''' <summary>
        ''' Browsable(false) keeps the property out of designer property grids. The serializer
        ''' reaches it through the IExtensibleDataObject interface, not through this attribute or
        ''' the property's name.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Setting ExtensionData raises no PropertyChanged, unlike the data member setters,
                ' so subscribers never see it replaced.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false omits the element while Result is Nothing, and a reply lacking it
        ''' reads back as Nothing. A caller must therefore test Result against Nothing before
        ''' reading ErrorNumber or ErrorMessage.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set
                ' The setter compares references. Assigning the object already held raises
                ' nothing, while a different Result object with identical contents still counts as
                ' a change and raises PropertyChanged("Result").
                If (Object.ReferenceEquals(Me.ResultField, value) <> true) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only by the setters, with the property's VB name. Subscribers holding a
        ''' BaseResponse reference also hear the members that reply subclasses add, because those
        ''' raise the same event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so each reply class derived from this one can raise the shared event for its
        ''' own members. VB's RaiseEvent skips the call when no handler is attached, so no null
        ''' check is needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Login pair sent as the Authentication of every request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Credential", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Credential
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps undeclared elements sent along with a Credential. As in every class in this file
        ''' that declares this field, it survives a DataContractSerializer round trip but is dropped
        ''' from formatter copies.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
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
        ''' With no Order set, Username is written before Password (Order 1). Members without an
        ''' Order go first, then the rest by ascending Order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                ' Strings compare by reference, not by text. Assigning "abc" over a different
                ' string instance that also reads "abc" still raises PropertyChanged; assigning
                ' the very same instance raises nothing.
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false drops Password only when it is Nothing. An empty string is not
        ''' Nothing, so it is written as an empty element.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Outcome of a call: ErrorNumber 0 means success, otherwise ErrorMessage and ErrorCode tell why.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Result", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Result
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Optional on both paths: absent from a reply or from a formatter stream, ErrorCode simply
        ''' stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorCodeField As String
        
        ''' <summary>
        ''' Carries no OptionalField, so a formatter stream without it fails to deserialize. The
        ''' data-contract path demands it too, through the IsRequired on ErrorNumber.
        ''' </summary>
        Private ErrorNumberField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorMessageField As String
        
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
        ''' With no Order, ErrorCode comes first, ahead of ErrorNumber (Order 1) and ErrorMessage
        ''' (Order 2). EmitDefaultValue false leaves it out while Nothing.
        ''' </summary>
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
        ''' IsRequired makes DataContractSerializer throw a SerializationException when a reply
        ''' lacks ErrorNumber, and forces the value to be written even when it is 0. A Result built
        ''' locally and never assigned reads 0, because Integer fields start at 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property ErrorNumber() As Integer
            Get
                Return Me.ErrorNumberField
            End Get
            Set
                ' Integer values compare by value. Setting 5 over 5 raises nothing; setting 7 over
                ' 5 stores 7 and raises PropertyChanged("ErrorNumber").
                If (Me.ErrorNumberField.Equals(value) <> true) Then
                    Me.ErrorNumberField = value
                    Me.RaisePropertyChanged("ErrorNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Written last of the three and omitted while Nothing, so a reply can carry a non-zero
        ''' ErrorNumber with no message. Callers must allow ErrorMessage to be Nothing.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' E-mail part of the job options.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Email", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Email
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        ''' <summary>
        ''' The copy addresses travel as one ArrayOfString2 object held by reference. Editing that
        ''' object in place raises nothing here; only assigning a different object does.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CopyEmailAddressesField As ArrayOfString2
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyTextField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyHtmlField As String
        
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
        ''' Members go out as Sender, then Recipient, CopyEmailAddresses, Subject, BodyText and
        ''' BodyHtml. Sender has no Order, so it leads, and the others follow Order 1 to 5. Any
        ''' member left Nothing is skipped rather than sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Recipient() As String
            Get
                Return Me.RecipientField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Compared by reference like the strings, so a fresh ArrayOfString2 with the same contents
        ''' still raises PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property CopyEmailAddresses() As ArrayOfString2
            Get
                Return Me.CopyEmailAddressesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CopyEmailAddressesField, value) <> true) Then
                    Me.CopyEmailAddressesField = value
                    Me.RaisePropertyChanged("CopyEmailAddresses")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Subject() As String
            Get
                Return Me.SubjectField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property BodyText() As String
            Get
                Return Me.BodyTextField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BodyTextField, value) <> true) Then
                    Me.BodyTextField = value
                    Me.RaisePropertyChanged("BodyText")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' BodyText and BodyHtml are separate optional members with no rule tying them together.
        ''' Both can be set; if both are left Nothing, neither element is written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property BodyHtml() As String
            Get
                Return Me.BodyHtmlField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BodyHtmlField, value) <> true) Then
                    Me.BodyHtmlField = value
                    Me.RaisePropertyChanged("BodyHtml")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Fax part of the job options.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Fax", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Fax
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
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
        ''' Sender precedes Recipient (Order 1). Both are optional and omitted while Nothing, and
        ''' neither setter checks the value, so any string, an empty one included, is sent as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Recipient() As String
            Get
                Return Me.RecipientField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' SMS part of the job options.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Sms", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Sms
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        ''' <summary>
        ''' Value-typed, so unlike the string fields it always holds a value, starting at 0. It has
        ''' no OptionalField because its data member is required.
        ''' </summary>
        Private SenderTypeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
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
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired puts SenderType on the wire on every send, 0 included when it was never set,
        ''' and makes a read fail when the element is absent. Its allowed values are not checked
        ''' here. Wire order is Sender, SenderType, Recipient, Message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property SenderType() As Integer
            Get
                Return Me.SenderTypeField
            End Get
            Set
                ' Equals compares the Integer values, so assigning the current SenderType again
                ' raises no PropertyChanged.
                If (Me.SenderTypeField.Equals(value) <> true) Then
                    Me.SenderTypeField = value
                    Me.RaisePropertyChanged("SenderType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property Recipient() As String
            Get
                Return Me.RecipientField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Message is optional like Sender and Recipient: Nothing omits the element, and no length
        ''' limit is applied here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Own mail server the service relays e-mail through when UseSmartHost is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SmtpRelay", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class SmtpRelay
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' UseSmartHost, Port, Ssl and Tls are value types behind required members, so each is
        ''' always sent. An untouched SmtpRelay goes out as false, 0, false, false.
        ''' </summary>
        Private UseSmartHostField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HostField As String
        
        Private PortField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PassField As String
        
        Private SslField As Boolean
        
        Private TlsField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReplyToField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReturnToField As String
        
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
        ''' First on the wire, having no Order. IsRequired means it is written as false when never
        ''' set, and a message lacking it cannot be read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UseSmartHost() As Boolean
            Get
                Return Me.UseSmartHostField
            End Get
            Set
                If (Me.UseSmartHostField.Equals(value) <> true) Then
                    Me.UseSmartHostField = value
                    Me.RaisePropertyChanged("UseSmartHost")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Host, User and Pass are optional and omitted while Nothing. Nothing here requires them
        ''' when UseSmartHost is true, so that pairing depends on whoever fills the object.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Host() As String
            Get
                Return Me.HostField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HostField, value) <> true) Then
                    Me.HostField = value
                    Me.RaisePropertyChanged("Host")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A required Integer with no range check: 0 or a negative number is accepted and written
        ''' as given. 0 is also what an unset Port holds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Port() As Integer
            Get
                Return Me.PortField
            End Get
            Set
                If (Me.PortField.Equals(value) <> true) Then
                    Me.PortField = value
                    Me.RaisePropertyChanged("Port")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property User() As String
            Get
                Return Me.UserField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UserField, value) <> true) Then
                    Me.UserField = value
                    Me.RaisePropertyChanged("User")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like Credential.Password, only Nothing is omitted here; an empty string is written as an
        ''' empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Pass() As String
            Get
                Return Me.PassField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PassField, value) <> true) Then
                    Me.PassField = value
                    Me.RaisePropertyChanged("Pass")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Ssl (Order 5) and Tls (Order 6) are independent flags. Nothing here stops both being
        ''' true or both false, and both values are always written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property Ssl() As Boolean
            Get
                Return Me.SslField
            End Get
            Set
                If (Me.SslField.Equals(value) <> true) Then
                    Me.SslField = value
                    Me.RaisePropertyChanged("Ssl")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=6)>  _
        Public Property Tls() As Boolean
            Get
                Return Me.TlsField
            End Get
            Set
                If (Me.TlsField.Equals(value) <> true) Then
                    Me.TlsField = value
                    Me.RaisePropertyChanged("Tls")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Sender, ReplyTo and ReturnTo close the member list at Order 7, 8 and 9. Each is omitted
        ''' while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property ReplyTo() As String
            Get
                Return Me.ReplyToField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReplyToField, value) <> true) Then
                    Me.ReplyToField = value
                    Me.RaisePropertyChanged("ReplyTo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property ReturnTo() As String
            Get
                Return Me.ReturnToField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReturnToField, value) <> true) Then
                    Me.ReturnToField = value
                    Me.RaisePropertyChanged("ReturnTo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Duplicate part of the job options.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Duplicate", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Duplicate
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The only data besides ExtensionData. As a required Boolean it is always written, so an
        ''' untouched Duplicate sends Active as false rather than leaving the element out.
        ''' </summary>
        Private ActiveField As Boolean
        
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
        ''' A message lacking Active fails to deserialize, because IsRequired demands it. Setting
        ''' the current value again raises nothing, since Boolean Equals compares values.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Sent empty with the job options; whatever the service puts in it stays in ExtensionData.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FeedbackRecipients", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class FeedbackRecipients
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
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
        ''' No member of this class raises the event: its only property is ExtensionData, whose
        ''' setter does not raise PropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Net and gross amount. The net member is named Price on the wire; PriceMember because a
    ''' member may not share its class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Price", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Price
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Value-typed amounts that start at 0.0. Both members are required, so an unset Price is
        ''' written as 0 and 0, not omitted.
        ''' </summary>
        Private PriceMemberField As Double
        
        Private PriceVATField As Double
        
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
        ''' Name:="Price" fixes the wire name, so renaming PriceMember in VB leaves the XML
        ''' unchanged. With no Order, it precedes PriceVAT (Order 1).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Name:="Price", IsRequired:=true)>  _
        Public Property PriceMember() As Double
            Get
                Return Me.PriceMemberField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so setting
                ' NaN over NaN, or -0.0 over 0.0, raises nothing. Setting 19.99 over 19.95 stores
                ' the new value and raises.
                If (Me.PriceMemberField.Equals(value) <> true) Then
                    Me.PriceMemberField = value
                    ' The event carries the VB name "PriceMember", not the wire name "Price", so a
                    ' binding or handler must match on PriceMember.
                    Me.RaisePropertyChanged("PriceMember")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here ties PriceVAT to PriceMember: any pair is accepted and stored. A message
        ''' missing either one fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property PriceVAT() As Double
            Get
                Return Me.PriceVATField
            End Get
            Set
                If (Me.PriceVATField.Equals(value) <> true) Then
                    Me.PriceVATField = value
                    Me.RaisePropertyChanged("PriceVAT")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Calculation of an advertising job: totals, recipients and the parts they are made of.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AdvertisingPrice", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class AdvertisingPrice
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Price here is a plain Double total. AdvertisingPriceProduction.Price and Tailoring, by
        ''' contrast, are whole Price objects with their own two amounts.
        ''' </summary>
        Private PriceField As Double
        
        Private PriceVATField As Double
        
        ''' <summary>
        ''' Recipients and Enveloping are Integers required on the wire. A reply must carry both,
        ''' and an unset object writes 0 for each.
        ''' </summary>
        Private RecipientsField As Integer
        
        Private EnvelopingField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NationalField As AdvertisingPriceRegion
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InternationalField As AdvertisingPriceRegion
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductionField As AdvertisingPriceProduction
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TailoringField As Price
        
        ''' <summary>
        ''' Held as a plain array by reference. The getter hands out that same array, and changing
        ''' its elements in place raises no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProcessingFeesField As AdvertisingPriceProcessingFee()
        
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
        ''' The required members come first: Price, PriceVAT, Recipients and Enveloping (no Order,
        ''' then 1, 2, 3). The optional National, International, Production, Tailoring and
        ''' ProcessingFees follow at Order 4 to 8. The totals are stored as received; nothing here
        ''' adds up the parts to check them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Price() As Double
            Get
                Return Me.PriceField
            End Get
            Set
                If (Me.PriceField.Equals(value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=1)>  _
        Public Property PriceVAT() As Double
            Get
                Return Me.PriceVATField
            End Get
            Set
                If (Me.PriceVATField.Equals(value) <> true) Then
                    Me.PriceVATField = value
                    Me.RaisePropertyChanged("PriceVAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Recipients() As Integer
            Get
                Return Me.RecipientsField
            End Get
            Set
                If (Me.RecipientsField.Equals(value) <> true) Then
                    Me.RecipientsField = value
                    Me.RaisePropertyChanged("Recipients")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Enveloping() As Integer
            Get
                Return Me.EnvelopingField
            End Get
            Set
                If (Me.EnvelopingField.Equals(value) <> true) Then
                    Me.EnvelopingField = value
                    Me.RaisePropertyChanged("Enveloping")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' National and International share the AdvertisingPriceRegion type. Either may be Nothing
        ''' in a reply, because EmitDefaultValue false lets the service leave it out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property National() As AdvertisingPriceRegion
            Get
                Return Me.NationalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NationalField, value) <> true) Then
                    Me.NationalField = value
                    Me.RaisePropertyChanged("National")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property International() As AdvertisingPriceRegion
            Get
                Return Me.InternationalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.InternationalField, value) <> true) Then
                    Me.InternationalField = value
                    Me.RaisePropertyChanged("International")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Production() As AdvertisingPriceProduction
            Get
                Return Me.ProductionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductionField, value) <> true) Then
                    Me.ProductionField = value
                    Me.RaisePropertyChanged("Production")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Tailoring reuses Price, so its net amount is read through Tailoring.PriceMember, not
        ''' through a member named Price.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Tailoring() As Price
            Get
                Return Me.TailoringField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TailoringField, value) <> true) Then
                    Me.TailoringField = value
                    Me.RaisePropertyChanged("Tailoring")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Elements are AdvertisingPriceProcessingFee objects. The array is Nothing when the reply
        ''' omits it; an empty array is not Nothing, so it is written as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property ProcessingFees() As AdvertisingPriceProcessingFee()
            Get
                Return Me.ProcessingFeesField
            End Get
            Set
                ' The array counts as changed only when a different array object is assigned; the
                ' same array with edited elements raises nothing.
                If (Object.ReferenceEquals(Me.ProcessingFeesField, value) <> true) Then
                    Me.ProcessingFeesField = value
                    Me.RaisePropertyChanged("ProcessingFees")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' National or international share of an advertising job: its recipients and their postage.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AdvertisingPriceRegion", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class AdvertisingPriceRegion
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Integer recipient count, required on the wire and first in order; an unset region writes
        ''' 0.
        ''' </summary>
        Private RecipientsField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostageField As Price
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Recipients() As Integer
            Get
                Return Me.RecipientsField
            End Get
            Set
                If (Me.RecipientsField.Equals(value) <> true) Then
                    Me.RecipientsField = value
                    Me.RaisePropertyChanged("Recipients")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Postage is a Price object and is Nothing when the service omits it. Its amounts are then
        ''' unavailable, not 0, so callers should test it first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Postage() As Price
            Get
                Return Me.PostageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PostageField, value) <> true) Then
                    Me.PostageField = value
                    Me.RaisePropertyChanged("Postage")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Production share of an advertising job.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AdvertisingPriceProduction", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class AdvertisingPriceProduction
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The only declared member, holding the production's amounts as a Price object. It stays
        ''' Nothing until set, or when read from a reply that does not carry it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PriceField As Price
        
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
        ''' Optional, so AdvertisingPrice.Production can be present while its Price is Nothing. Code
        ''' reading the production amount must test both levels.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Price() As Price
            Get
                Return Me.PriceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PriceField, value) <> true) Then
                    Me.PriceField = value
                    Me.RaisePropertyChanged("Price")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Attachment kept on the server for a user group (PostManager), as GetAttachments lists it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Attachment", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class Attachment
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TitleField As String
        
        ''' <summary>
        ''' Type and Pages are Integers behind required members: always written, 0 when unset, and
        ''' an entry missing either fails to read. Their values are not checked here.
        ''' </summary>
        Private TypeField As Integer
        
        Private PagesField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FilenameField As String
        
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
        ''' Members come in the order Id, Title, Type, Pages, Filename, Description. The four
        ''' strings are each omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Id() As String
            Get
                Return Me.IdField
            End Get
            Set
                If (Object.ReferenceEquals(Me.IdField, value) <> true) Then
                    Me.IdField = value
                    Me.RaisePropertyChanged("Id")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public Property Title() As String
            Get
                Return Me.TitleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TitleField, value) <> true) Then
                    Me.TitleField = value
                    Me.RaisePropertyChanged("Title")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property Type() As Integer
            Get
                Return Me.TypeField
            End Get
            Set
                If (Me.TypeField.Equals(value) <> true) Then
                    Me.TypeField = value
                    Me.RaisePropertyChanged("Type")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Pages is stored as given; nothing here keeps it positive or checks it against the file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property Pages() As Integer
            Get
                Return Me.PagesField
            End Get
            Set
                If (Me.PagesField.Equals(value) <> true) Then
                    Me.PagesField = value
                    Me.RaisePropertyChanged("Pages")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property Filename() As String
            Get
                Return Me.FilenameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FilenameField, value) <> true) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Inheriting BaseResponse puts Result ahead of Countries on the wire and gives the reply its
    ''' ExtensionData and PropertyChanged; only Countries is declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAllowedSmsCountriesAndCodes_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAllowedSmsCountriesAndCodes_Response
        Inherits BaseResponse
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountriesField As CountryCode()
        
        ''' <summary>
        ''' An array of CountryCode held by reference. A reply that omits it leaves Nothing, which
        ''' differs from an empty array: an empty array is written and read as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Countries() As CountryCode()
            Get
                Return Me.CountriesField
            End Get
            Set
                ' Raises through BaseResponse's Protected RaisePropertyChanged, so handlers
                ' attached to the base event receive "Countries".
                If (Object.ReferenceEquals(Me.CountriesField, value) <> true) Then
                    Me.CountriesField = value
                    Me.RaisePropertyChanged("Countries")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Laid out like the SMS reply, but Countries here is a single ArrayOfString object rather than
    ''' an array of elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAllowedFaxCountries_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAllowedFaxCountries_Response
        Inherits BaseResponse
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CountriesField As ArrayOfString
        
        ''' <summary>
        ''' Omitted while Nothing, so a successful reply without the element leaves Countries
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Countries() As ArrayOfString
            Get
                Return Me.CountriesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CountriesField, value) <> true) Then
                    Me.CountriesField = value
                    Me.RaisePropertyChanged("Countries")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the Attachment list after the inherited Result. Each entry's required Type and Pages
    ''' must be present, or reading the whole reply fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAttachments_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAttachments_Response
        Inherits BaseResponse
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AttachmentsField As Attachment()
        
        ''' <summary>
        ''' The getter returns the array it holds, so a caller that changes its elements changes the
        ''' reply object's own data.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Attachments() As Attachment()
            Get
                Return Me.AttachmentsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AttachmentsField, value) <> true) Then
                    Me.AttachmentsField = value
                    Me.RaisePropertyChanged("Attachments")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern, with an array of CostObject after the inherited Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetCostObjects_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetCostObjects_Response
        Inherits BaseResponse
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CostObjectsField As CostObject()
        
        ''' <summary>
        ''' Nothing when the reply omits it; test it before looping over it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property CostObjects() As CostObject()
            Get
                Return Me.CostObjectsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CostObjectsField, value) <> true) Then
                    Me.CostObjectsField = value
                    Me.RaisePropertyChanged("CostObjects")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Replies of operations the program does not call: the Result, and in ExtensionData whatever
    ''' else the service sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetSignedFiles_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetSignedFiles_Response
        Inherits BaseResponse
    End Class
    
    ''' <summary>
    ''' The contract Name fixed here is the wire name, so renaming the VB class leaves the XML
    ''' unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EnableConsolidatedConsignment_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class EnableConsolidatedConsignment_Response
        Inherits BaseResponse
    End Class
    
    ''' <summary>
    ''' Read through GetConsolidatedConsignmentsCompletedEventArgs.Result. With no list member
    ''' declared, any content beyond Result has no typed member here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetConsolidatedConsignments_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetConsolidatedConsignments_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailableDeliverByMethods_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailableDeliverByMethods_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetUserGroups_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetUserGroups_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetUsersInGroup_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetUsersInGroup_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetJobsList_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetJobsList_Response
        Inherits BaseResponse
    End Class
    
    ''' <summary>
    ''' GetJobs_Response and GetJobsList_Response are separate contracts with separate names, though
    ''' neither declares anything beyond BaseResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetJobs_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetJobs_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetAvailableJobStatusMethods_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetAvailableJobStatusMethods_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ApproveJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class ApproveJob_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CancelJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class CancelJob_Response
        Inherits BaseResponse
    End Class
    
    ''' <summary>
    ''' For each of these empty replies, a caller learns the outcome only from the inherited Result:
    ''' its ErrorNumber, ErrorCode and ErrorMessage.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CheckRecipientForDelivery_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class CheckRecipientForDelivery_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CancelScheduledJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class CancelScheduledJob_Response
        Inherits BaseResponse
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CountProcessedJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class CountProcessedJob_Response
        Inherits BaseResponse
    End Class
    
    ''' <summary>
    ''' Because Result is optional on BaseResponse, a reply of this kind that lacks it reads back
    ''' with Result Nothing and no error to inspect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeleteJob_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class DeleteJob_Response
        Inherits BaseResponse
    End Class
    
    ''' <summary>
    ''' Like the other empty replies, it fails to read if its Result element is present but lacks
    ''' the required ErrorNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetPriceList_Response", [Namespace]:="https://api.lettergate.example/hybrid/1.0.1/"),  _
     System.SerializableAttribute()>  _
    Public Class GetPriceList_Response
        Inherits BaseResponse
    End Class
    
End Namespace
