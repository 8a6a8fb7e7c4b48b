' Five serializable data classes for DataContractSerializer: print options (Printing), on/off
' feature flags (FunctionVisiblity), paper and cost-object names (PostManager), and email and fax
' transport settings. Every class has the same shape: one private field per value, a public
' data-member property that reads it, and a setter that stores a new value and raises
' PropertyChanged only when it differs from the stored one. The serializer fills instances through
' those same setters, and elements a class does not recognise are kept in ExtensionData so they
' are written back out on the next serialization. The classes share no state with each other.
Option Strict On
Option Explicit On


Namespace PrintServer
    
    ''' <summary>
    ''' The contract Name and Namespace set the element names on the wire, not the VB class name, so
    ''' renaming the class alone keeps the format but editing either attribute value breaks exchange
    ''' with the other side. DebuggerStepThrough makes the debugger step over these trivial
    ''' accessors, and SerializableAttribute also allows formatter-based serialization of the
    ''' fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Printing", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class Printing
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds elements received during deserialization that match no data member, so they are
        ''' written out again unchanged when this object is serialized. NonSerialized keeps it out
        ''' of formatter-based field serialization, which does not use this mechanism.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still load; the field then
        ''' keeps its type default, here False. The same rule applies to every field below: Integer
        ''' fields fall back to 0, String fields to Nothing, and the Date field to Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BorderlessField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CertifiedField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ColorField As Boolean
        
        ''' <summary>
        ''' With no value supplied this stays Date.MinValue, so code reading DeliverAt cannot tell
        ''' "never set" apart from an explicit minimum date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliverAtField As Date
        
        ''' <summary>
        ''' DeliverBy, DeliverMethod, Certified, Enveloping, Paper and NotePaperWeight are plain
        ''' Integers with no range check in these setters, so any value, including negatives, is
        ''' stored and sent as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliverByField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliverMethodField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DuplexField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EnvelopingField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HeavyPaperField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotePaperNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NotePaperWeightField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaperField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaymentFormField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TackAttachmentsField As Boolean
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids. Its setter raises no PropertyChanged,
        ''' unlike the data members, because it is the serializer's round-trip storage rather than a
        ''' user-visible value.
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
        ''' With no Order given, DataContractSerializer writes members in ordinal alphabetical order
        ''' of their names, which is why the members appear in this sequence; renaming a property
        ''' moves its element on the wire as well as renaming it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.ActiveField
            End Get
            Set
                ' Skipping equal values means setting Active to True twice raises "Active" only
                ' the first time, so listeners see changes only. The serializer also calls this
                ' setter during deserialization, but no handler can be attached to a freshly built
                ' instance yet, so nothing fires then.
                If (Me.ActiveField.Equals(value) <> true) Then
                    Me.ActiveField = value
                    Me.RaisePropertyChanged("Active")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Borderless() As Boolean
            Get
                Return Me.BorderlessField
            End Get
            Set
                If (Me.BorderlessField.Equals(value) <> true) Then
                    Me.BorderlessField = value
                    Me.RaisePropertyChanged("Borderless")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Certified() As Integer
            Get
                Return Me.CertifiedField
            End Get
            Set
                If (Me.CertifiedField.Equals(value) <> true) Then
                    Me.CertifiedField = value
                    Me.RaisePropertyChanged("Certified")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Color() As Boolean
            Get
                Return Me.ColorField
            End Get
            Set
                If (Me.ColorField.Equals(value) <> true) Then
                    Me.ColorField = value
                    Me.RaisePropertyChanged("Color")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeliverAt() As Date
            Get
                Return Me.DeliverAtField
            End Get
            Set
                ' Date.Equals compares ticks and ignores Kind, so replacing a local time with a
                ' UTC time that has the same ticks is treated as no change: the field keeps the
                ' old Kind and no event is raised.
                If (Me.DeliverAtField.Equals(value) <> true) Then
                    Me.DeliverAtField = value
                    Me.RaisePropertyChanged("DeliverAt")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeliverBy() As Integer
            Get
                Return Me.DeliverByField
            End Get
            Set
                If (Me.DeliverByField.Equals(value) <> true) Then
                    Me.DeliverByField = value
                    Me.RaisePropertyChanged("DeliverBy")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeliverMethod() As Integer
            Get
                Return Me.DeliverMethodField
            End Get
            Set
                If (Me.DeliverMethodField.Equals(value) <> true) Then
                    Me.DeliverMethodField = value
                    Me.RaisePropertyChanged("DeliverMethod")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Duplex() As Boolean
            Get
                Return Me.DuplexField
            End Get
            Set
                If (Me.DuplexField.Equals(value) <> true) Then
                    Me.DuplexField = value
                    Me.RaisePropertyChanged("Duplex")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HeavyPaper() As Boolean
            Get
                Return Me.HeavyPaperField
            End Get
            Set
                If (Me.HeavyPaperField.Equals(value) <> true) Then
                    Me.HeavyPaperField = value
                    Me.RaisePropertyChanged("HeavyPaper")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotePaperName() As String
            Get
                Return Me.NotePaperNameField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning a different String
                ' instance with the same text replaces the field and raises "NotePaperName".
                ' Assigning Nothing when the field is already Nothing is treated as no change.
                If (Object.ReferenceEquals(Me.NotePaperNameField, value) <> true) Then
                    Me.NotePaperNameField = value
                    Me.RaisePropertyChanged("NotePaperName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NotePaperWeight() As Integer
            Get
                Return Me.NotePaperWeightField
            End Get
            Set
                ' Worked case: with NotePaperWeight at 80, assigning 80 does nothing, and
                ' assigning 90 stores 90 and raises "NotePaperWeight" once.
                If (Me.NotePaperWeightField.Equals(value) <> true) Then
                    Me.NotePaperWeightField = value
                    Me.RaisePropertyChanged("NotePaperWeight")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Paper() As Integer
            Get
                Return Me.PaperField
            End Get
            Set
                ' The name passed to RaisePropertyChanged must match the property name exactly.
                ' Bindings look properties up by this string, so renaming Paper without updating
                ' the literal would leave listeners refreshing a property that no longer exists.
                If (Me.PaperField.Equals(value) <> true) Then
                    Me.PaperField = value
                    Me.RaisePropertyChanged("Paper")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaymentForm() As Boolean
            Get
                Return Me.PaymentFormField
            End Get
            Set
                If (Me.PaymentFormField.Equals(value) <> true) Then
                    Me.PaymentFormField = value
                    Me.RaisePropertyChanged("PaymentForm")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property TackAttachments() As Boolean
            Get
                Return Me.TackAttachmentsField
            End Get
            Set
                ' The same compare-then-raise pattern as the other Boolean members. It has no link
                ' to any other property, so changing one option never updates or notifies another.
                If (Me.TackAttachmentsField.Equals(value) <> true) Then
                    Me.TackAttachmentsField = value
                    Me.RaisePropertyChanged("TackAttachments")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly. Handlers are attached with AddHandler or by binding
        ''' frameworks that use INotifyPropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can raise notifications for its own added properties
        ''' through the same path.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local before testing it means a handler removed on another
            ' thread between the test and the call cannot leave a Nothing to invoke. With no
            ' subscribers, the method creates no event args and returns.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds eleven independent Boolean flags in the same contract namespace as Printing. It
    ''' follows the same field, property and notification pattern, and no flag depends on another.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FunctionVisiblity", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class FunctionVisiblity
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Like every flag here, it is False when absent from the incoming data, so an older sender
        ''' that omits a flag switches it off rather than leaving it unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ConfigField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContingentPriceField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeMailField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FaxField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private InfoField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PostManagerField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PrintField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SMSField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignEPostField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SignatureField As Boolean
        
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
        ''' Member order on the wire is ordinal, not case-insensitive. "Config" precedes
        ''' "ContingentPrice" because 'f' sorts before 't' at the fourth character.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Config() As Boolean
            Get
                Return Me.ConfigField
            End Get
            Set
                If (Me.ConfigField.Equals(value) <> true) Then
                    Me.ConfigField = value
                    Me.RaisePropertyChanged("Config")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContingentPrice() As Boolean
            Get
                Return Me.ContingentPriceField
            End Get
            Set
                If (Me.ContingentPriceField.Equals(value) <> true) Then
                    Me.ContingentPriceField = value
                    Me.RaisePropertyChanged("ContingentPrice")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeMail() As Boolean
            Get
                Return Me.DeMailField
            End Get
            Set
                If (Me.DeMailField.Equals(value) <> true) Then
                    Me.DeMailField = value
                    Me.RaisePropertyChanged("DeMail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As Boolean
            Get
                Return Me.EmailField
            End Get
            Set
                If (Me.EmailField.Equals(value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Fax() As Boolean
            Get
                Return Me.FaxField
            End Get
            Set
                If (Me.FaxField.Equals(value) <> true) Then
                    Me.FaxField = value
                    Me.RaisePropertyChanged("Fax")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Info() As Boolean
            Get
                Return Me.InfoField
            End Get
            Set
                If (Me.InfoField.Equals(value) <> true) Then
                    Me.InfoField = value
                    Me.RaisePropertyChanged("Info")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PostManager() As Boolean
            Get
                Return Me.PostManagerField
            End Get
            Set
                If (Me.PostManagerField.Equals(value) <> true) Then
                    Me.PostManagerField = value
                    Me.RaisePropertyChanged("PostManager")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Print() As Boolean
            Get
                Return Me.PrintField
            End Get
            Set
                If (Me.PrintField.Equals(value) <> true) Then
                    Me.PrintField = value
                    Me.RaisePropertyChanged("Print")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Under ordinal ordering, SMS is written before SignEPost and Signature because uppercase
        ''' 'M' (77) sorts before lowercase 'i' (105). A culture-aware sort would put it last, so
        ''' any hand-written counterpart of this contract has to use the ordinal order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SMS() As Boolean
            Get
                Return Me.SMSField
            End Get
            Set
                If (Me.SMSField.Equals(value) <> true) Then
                    Me.SMSField = value
                    Me.RaisePropertyChanged("SMS")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SignEPost() As Boolean
            Get
                Return Me.SignEPostField
            End Get
            Set
                If (Me.SignEPostField.Equals(value) <> true) Then
                    Me.SignEPostField = value
                    Me.RaisePropertyChanged("SignEPost")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Signature() As Boolean
            Get
                Return Me.SignatureField
            End Get
            Set
                If (Me.SignatureField.Equals(value) <> true) Then
                    Me.SignatureField = value
                    Me.RaisePropertyChanged("Signature")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and backing field, so a handler attached to a
        ''' FunctionVisiblity instance hears only that instance's flags.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries five String values, all defaulting to Nothing. Every setter compares by reference,
    ''' so notifications fire on any new String instance even if its text is unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PostManager", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class PostManager
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The trailing 0 and 1 are part of the member names. Their order on the wire is
        ''' CostObjectType0, then CostObjectType1, then Group, then PaperAllOtherPages, then
        ''' PaperFirstPage.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CostObjectType0Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CostObjectType1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GroupField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaperAllOtherPagesField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PaperFirstPageField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CostObjectType0() As String
            Get
                Return Me.CostObjectType0Field
            End Get
            Set
                ' Example: if the field holds a String read from a text box and the same text is
                ' assigned again from another source, the two are different objects, so
                ' "CostObjectType0" is raised even though the text is the same.
                If (Object.ReferenceEquals(Me.CostObjectType0Field, value) <> true) Then
                    Me.CostObjectType0Field = value
                    Me.RaisePropertyChanged("CostObjectType0")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CostObjectType1() As String
            Get
                Return Me.CostObjectType1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CostObjectType1Field, value) <> true) Then
                    Me.CostObjectType1Field = value
                    Me.RaisePropertyChanged("CostObjectType1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Group() As String
            Get
                Return Me.GroupField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GroupField, value) <> true) Then
                    Me.GroupField = value
                    Me.RaisePropertyChanged("Group")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' PaperAllOtherPages sorts before PaperFirstPage because 'A' precedes 'F', so their
        ''' element order is the reverse of first-page-then-rest.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaperAllOtherPages() As String
            Get
                Return Me.PaperAllOtherPagesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaperAllOtherPagesField, value) <> true) Then
                    Me.PaperAllOtherPagesField = value
                    Me.RaisePropertyChanged("PaperAllOtherPages")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PaperFirstPage() As String
            Get
                Return Me.PaperFirstPageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PaperFirstPageField, value) <> true) Then
                    Me.PaperFirstPageField = value
                    Me.RaisePropertyChanged("PaperFirstPage")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same local-copy-then-invoke sequence as in Printing, which keeps the null test and the
        ''' call tied to one delegate snapshot.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The Namespace is written as two string pieces joined with &amp;. The joined text is
    ''' identical to the namespace the first three classes use, so all five contracts stay in one
    ''' namespace; changing either piece would move EmailTransport out of it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="EmailTransport", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printe"& _ 
        "r.Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class EmailTransport
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        ''' <summary>
        ''' Stays Nothing when the incoming data has no addresses element. Code reading
        ''' EmailAddresses therefore has to handle Nothing as well as an empty array.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailAddressesField() As CopyEmailAddress
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EmailAddresses() As CopyEmailAddress()
            Get
                ' Returns the stored array itself, so a caller that changes its elements changes
                ' this object without any PropertyChanged being raised.
                Return Me.EmailAddressesField
            End Get
            Set
                ' Only replacing the array reference counts as a change. Assigning the same array
                ' after editing its contents raises nothing, while a new array with identical
                ' contents raises "EmailAddresses".
                If (Object.ReferenceEquals(Me.EmailAddressesField, value) <> true) Then
                    Me.EmailAddressesField = value
                    Me.RaisePropertyChanged("EmailAddresses")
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
    ''' The Namespace is again split in two pieces that join to the shared contract namespace, this
    ''' time broken after "Printer.". Active, Data, Recipient and Sender are written in that
    ''' alphabetical order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FaxTransport", [Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer."& _ 
        "Core.Model"),  _
     System.SerializableAttribute()>  _
    Public Class FaxTransport
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ActiveField As Boolean
        
        ''' <summary>
        ''' Defaults to whichever DataEnum member has the underlying value 0 when nothing is
        ''' supplied. If no member has that value, the field holds an unnamed 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DataField As DataEnum
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecipientField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Data() As DataEnum
            Get
                Return Me.DataField
            End Get
            Set
                ' Equals on an enum compares the underlying values, so reassigning the current
                ' member is a no-op. Assigning any other value, including a number with no named
                ' member, stores it and raises "Data".
                If (Me.DataField.Equals(value) <> true) Then
                    Me.DataField = value
                    Me.RaisePropertyChanged("Data")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Recipient() As String
            Get
                Return Me.RecipientField
            End Get
            Set
                ' Recipient and Sender use reference comparison like the other Strings. Text is
                ' stored exactly as given, with no trimming or format check in this setter.
                If (Object.ReferenceEquals(Me.RecipientField, value) <> true) Then
                    Me.RecipientField = value
                    Me.RaisePropertyChanged("Recipient")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reading the backing field once into a local ensures the delegate that was tested for
            ' Nothing is the one invoked, even if handlers are added or removed concurrently.
            ' Event args carry only the property name, and listeners re-read the value through the
            ' getter.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
