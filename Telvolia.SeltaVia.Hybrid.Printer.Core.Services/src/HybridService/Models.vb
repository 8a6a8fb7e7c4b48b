' Defines the data contracts of the HybridService API: operation reply types that derive from
' BaseResponse and add at most one result member, plus the standalone types a Preset carries
' (Preset to Settings to PrintSettings and JobSettings, then on to attachment and string lists).
' The attributes control the XML. DataContract sets names and the namespace, Order sets element
' sequence, and EmitDefaultValue and IsRequired decide whether a member may be left out. Each
' data-member setter stores a value only when it differs from the stored one, then passes the
' property's name on as a change notification. Standalone types keep incoming elements they do not
' recognize in ExtensionData, so those elements survive a read-modify-write round trip.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace HybridService
''' <summary>
''' Serializable together with DataContract lets the type be written by both formatter-based runtime
''' serialization and DataContractSerializer. DebuggerStepThrough makes the debugger step over these
''' trivial accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="IsJobProcessing_Response")>  _
Public Class IsJobProcessing_Response
    Inherits BaseResponse

    ''' <summary>
    ''' Has no OptionalField mark, unlike the reference-typed fields below, in line with its member
    ''' being IsRequired.
    ''' </summary>
    Private IsProcessingField As Boolean

    ''' <summary>
    ''' IsRequired means the element is written even when False. A reply without it fails to
    ''' deserialize instead of quietly defaulting to False.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
    Public Property IsProcessing() As Boolean
        Get
            Return Me.IsProcessingField
        End Get
        Set
            ' Boolean Equals compares by value, so assigning the value already held raises no
            ' notification.
            If Not (Me.IsProcessingField.Equals(value)) Then
                Me.IsProcessingField = value
                ' RaisePropertyChanged comes from BaseResponse; only the property name is passed.
                Me.RaisePropertyChanged("IsProcessing")
            End If
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="AddPreset_Response")>  _
Public Class AddPreset_Response
    Inherits BaseResponse

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PresetIdField As String

    ''' <summary>
    ''' EmitDefaultValue:=false leaves the element out while PresetId is Nothing. On read, an absent
    ''' element leaves the field Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property PresetId() As String
        Get
            Return Me.PresetIdField
        End Get
        Set
            ' ReferenceEquals on strings compares identity, not text. An equal string held in a
            ' different instance is still stored and still notifies, while Nothing over Nothing
            ' does neither.
            If Not (Object.ReferenceEquals(Me.PresetIdField, value)) Then
                Me.PresetIdField = value
                Me.RaisePropertyChanged("PresetId")
            End If
        End Set
    End Property
End Class

''' <summary>
''' Adds no members, so the reply carries only what BaseResponse defines; its own contract name is
''' all that sets it apart on the wire.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="DeletePreset_Response")>  _
Public Class DeletePreset_Response
    Inherits BaseResponse

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="GetPresets_Response")>  _
Public Class GetPresets_Response
    Inherits BaseResponse

    ''' <summary>
    ''' The setter stores the array reference as given, so later changes to its elements alter this
    ''' response without any notification.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PresetsField() As Preset

    ''' <summary>
    ''' Nothing omits the element, but an empty array is still written as an empty element, so
    ''' readers can tell "no list" from "no presets".
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Presets() As Preset()
        Get
            Return Me.PresetsField
        End Get
        Set
            ' Only assigning a different array instance notifies; replacing an item inside the
            ' same array does not.
            If Not (Object.ReferenceEquals(Me.PresetsField, value)) Then
                Me.PresetsField = value
                Me.RaisePropertyChanged("Presets")
            End If
        End Set
    End Property
End Class

''' <summary>
''' Like DeletePreset_Response, carries only the BaseResponse members under its own contract name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="UpdatePreset_Response")>  _
Public Class UpdatePreset_Response
    Inherits BaseResponse

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="GetPresetById_Response")>  _
Public Class GetPresetById_Response
    Inherits BaseResponse

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PresetField As Preset

    ''' <summary>
    ''' Preset is Nothing when the reply has no such element, so callers must check before reading
    ''' its members.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Preset() As Preset
        Get
            Return Me.PresetField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.PresetField, value)) Then
                Me.PresetField = value
                Me.RaisePropertyChanged("Preset")
            End If
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="GetInvoice_Response")>  _
Public Class GetInvoice_Response
    Inherits BaseResponse

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private InvoiceField As Invoice

    ''' <summary>
    ''' Invoice is Nothing when the element is absent from the reply; callers check before use.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Invoice() As Invoice
        Get
            Return Me.InvoiceField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.InvoiceField, value)) Then
                Me.InvoiceField = value
                Me.RaisePropertyChanged("Invoice")
            End If
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="GetInvoices_Response")>  _
Public Class GetInvoices_Response
    Inherits BaseResponse

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private InvoicesField() As Invoice

    ''' <summary>
    ''' As with Presets, Nothing omits the element while an empty array is written, and the array is
    ''' held by reference.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Invoices() As Invoice()
        Get
            Return Me.InvoicesField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.InvoicesField, value)) Then
                Me.InvoicesField = value
                Me.RaisePropertyChanged("Invoices")
            End If
        End Set
    End Property
End Class

''' <summary>
''' Carries only the BaseResponse members; its contract name identifies the operation's reply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="DisableConsolidatedConsignment_Response")>  _
Public Class DisableConsolidatedConsignment_Response
    Inherits BaseResponse

End Class

''' <summary>
''' CollectionDataContract writes the list's items directly, each as an element named string. For
''' example, a list of two entries becomes two string children inside the owning member's element.
''' Inheriting List(Of String) gives Add, Count and indexing directly.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.CollectionDataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="ArrayOfString", ItemName:="string")>  _
Public Class ArrayOfString
    Inherits System.Collections.Generic.List(Of String)

End Class

''' <summary>
''' Pairs the Country string with its Codes list. Because it does not derive from BaseResponse, it
''' implements IExtensibleDataObject and INotifyPropertyChanged itself.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="CountryCode")>  _
Public Class CountryCode
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps extension data out of formatter-based serialization; only
    ''' DataContractSerializer fills and reads it, through ExtensionData.
    ''' </summary>
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CountryField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CodesField As ArrayOfString

    ''' <summary>
    ''' On read, DataContractSerializer stores unrecognized elements here and writes them back on
    ''' the next write. The setter assigns without notifying because this is not a data member.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Country() As String
        Get
            Return Me.CountryField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.CountryField, value)) Then
                Me.CountryField = value
                Me.RaisePropertyChanged("Country")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order:=1 puts Codes after Country, whose order is unset, so the XML reads Country then
    ''' Codes.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public Property Codes() As ArrayOfString
        Get
            Return Me.CodesField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.CodesField, value)) Then
                Me.CodesField = value
                Me.RaisePropertyChanged("Codes")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so no null check is needed. Protected
    ''' limits raising to this class and its subclasses.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' A named, described preset with an IsGlobal flag and a Settings tree; GetPresets_Response and
''' GetPresetById_Response both return it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="Preset")>  _
Public Class Preset
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private IdField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TitleField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DescriptionField As String

    ''' <summary>
    ''' Value-typed and not OptionalField, matching the IsRequired member it backs.
    ''' </summary>
    Private IsGlobalField As Boolean

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private SettingsField As Settings

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' Id and Title have no Order, so they come first, alphabetically (Id, Title). Description (2),
    ''' IsGlobal (3) and Settings (4) follow. The unused Order 1 leaves that sequence unchanged.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Id() As String
        Get
            Return Me.IdField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.IdField, value)) Then
                Me.IdField = value
                Me.RaisePropertyChanged("Id")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Title() As String
        Get
            Return Me.TitleField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.TitleField, value)) Then
                Me.TitleField = value
                Me.RaisePropertyChanged("Title")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
    Public Property Description() As String
        Get
            Return Me.DescriptionField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.DescriptionField, value)) Then
                Me.DescriptionField = value
                Me.RaisePropertyChanged("Description")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsRequired forces IsGlobal onto the wire even when False, unlike the optional string members
    ''' around it.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true, Order:=3)>  _
    Public Property IsGlobal() As Boolean
        Get
            Return Me.IsGlobalField
        End Get
        Set
            If Not (Me.IsGlobalField.Equals(value)) Then
                Me.IsGlobalField = value
                Me.RaisePropertyChanged("IsGlobal")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held by reference. Edits made on the Settings object raise that object's own
    ''' PropertyChanged, not this Preset's.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public Property Settings() As Settings
        Get
            Return Me.SettingsField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.SettingsField, value)) Then
                Me.SettingsField = value
                Me.RaisePropertyChanged("Settings")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Groups the print and job settings of a preset; written Print first, then Job (Order 1).
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="Settings")>  _
Public Class Settings
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Excluded from formatter serialization, as in the other contract types;
    ''' DataContractSerializer fills it on read.
    ''' </summary>
    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private PrintField As PrintSettings

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private JobField As JobSettings

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
    Public Property Print() As PrintSettings
        Get
            Return Me.PrintField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.PrintField, value)) Then
                Me.PrintField = value
                Me.RaisePropertyChanged("Print")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
    Public Property Job() As JobSettings
        Get
            Return Me.JobField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.JobField, value)) Then
                Me.JobField = value
                Me.RaisePropertyChanged("Job")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Print options: three flags and numbers, plus an optional attachment list.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="PrintSettings")>  _
Public Class PrintSettings
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' These five value-typed fields back IsRequired members, so all five are always serialized,
    ''' including False and 0.
    ''' </summary>
    Private ColorField As Boolean

    Private DuplexField As Boolean

    ''' <summary>
    ''' Enveloping, ConvertTo and DeliverBy are plain Integers with no range check here. Any value,
    ''' including 0 and negatives, is stored and sent as is.
    ''' </summary>
    Private EnvelopingField As Integer

    Private ConvertToField As Integer

    Private DeliverByField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private AttachmentsField As ArrayOfAttachmentSettings

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' Color, Duplex and Enveloping have no Order, so they are written first, alphabetically.
    ''' ConvertTo (3), DeliverBy (4) and Attachments (5) follow, so changing an Order value changes
    ''' the XML sequence the service receives.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
    Public Property Color() As Boolean
        Get
            Return Me.ColorField
        End Get
        Set
            If Not (Me.ColorField.Equals(value)) Then
                Me.ColorField = value
                Me.RaisePropertyChanged("Color")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
    Public Property Duplex() As Boolean
        Get
            Return Me.DuplexField
        End Get
        Set
            If Not (Me.DuplexField.Equals(value)) Then
                Me.DuplexField = value
                Me.RaisePropertyChanged("Duplex")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
    Public Property Enveloping() As Integer
        Get
            Return Me.EnvelopingField
        End Get
        Set
            ' Integer Equals compares values, so assigning 0 over the default 0 raises nothing.
            If Not (Me.EnvelopingField.Equals(value)) Then
                Me.EnvelopingField = value
                Me.RaisePropertyChanged("Enveloping")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true, Order:=3)>  _
    Public Property ConvertTo() As Integer
        Get
            Return Me.ConvertToField
        End Get
        Set
            If Not (Me.ConvertToField.Equals(value)) Then
                Me.ConvertToField = value
                Me.RaisePropertyChanged("ConvertTo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true, Order:=4)>  _
    Public Property DeliverBy() As Integer
        Get
            Return Me.DeliverByField
        End Get
        Set
            If Not (Me.DeliverByField.Equals(value)) Then
                Me.DeliverByField = value
                Me.RaisePropertyChanged("DeliverBy")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing omits the element; an empty ArrayOfAttachmentSettings is still written as an empty
    ''' element.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public Property Attachments() As ArrayOfAttachmentSettings
        Get
            Return Me.AttachmentsField
        End Get
        Set
            ' Adding items to the existing list does not notify; only assigning another list
            ' instance does.
            If Not (Object.ReferenceEquals(Me.AttachmentsField, value)) Then
                Me.AttachmentsField = value
                Me.RaisePropertyChanged("Attachments")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Job options: a test flag, three Integer settings, and optional contact strings and a copy list.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="JobSettings")>  _
Public Class JobSettings
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerialized()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' The four value-typed fields back IsRequired members and are always written, even as False or
    ''' 0.
    ''' </summary>
    Private TestmodeField As Boolean

    Private FeedbackField As Integer

    Private TransportField As Integer

    Private PaperField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private EmailAddressField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private TelefaxField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private CopyToField As ArrayOfString

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property

    ''' <summary>
    ''' Testmode has no Order and is written first. Feedback (1), Transport (2), Paper (3),
    ''' EmailAddress (4), Telefax (5) and CopyTo (6) follow, so the XML sequence matches declaration
    ''' order.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
    Public Property Testmode() As Boolean
        Get
            Return Me.TestmodeField
        End Get
        Set
            If Not (Me.TestmodeField.Equals(value)) Then
                Me.TestmodeField = value
                Me.RaisePropertyChanged("Testmode")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer values are passed through unchecked; 0 is the unset default and is still written
    ''' because the member is required.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true, Order:=1)>  _
    Public Property Feedback() As Integer
        Get
            Return Me.FeedbackField
        End Get
        Set
            If Not (Me.FeedbackField.Equals(value)) Then
                Me.FeedbackField = value
                Me.RaisePropertyChanged("Feedback")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true, Order:=2)>  _
    Public Property Transport() As Integer
        Get
            Return Me.TransportField
        End Get
        Set
            If Not (Me.TransportField.Equals(value)) Then
                Me.TransportField = value
                Me.RaisePropertyChanged("Transport")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true, Order:=3)>  _
    Public Property Paper() As Integer
        Get
            Return Me.PaperField
        End Get
        Set
            If Not (Me.PaperField.Equals(value)) Then
                Me.PaperField = value
                Me.RaisePropertyChanged("Paper")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not validated here. Nothing omits the element, while an empty string is still written,
    ''' because only Nothing is the default for String.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
    Public Property EmailAddress() As String
        Get
            Return Me.EmailAddressField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.EmailAddressField, value)) Then
                Me.EmailAddressField = value
                Me.RaisePropertyChanged("EmailAddress")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
    Public Property Telefax() As String
        Get
            Return Me.TelefaxField
        End Get
        Set
            If Not (Object.ReferenceEquals(Me.TelefaxField, value)) Then
                Me.TelefaxField = value
                Me.RaisePropertyChanged("Telefax")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Serialized through ArrayOfString, so each entry appears as a string element. Nothing omits
    ''' the whole member.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
    Public Property CopyTo() As ArrayOfString
        Get
            Return Me.CopyToField
        End Get
        Set
            ' Held by reference; adding entries to the same list raises no notification.
            If Not (Object.ReferenceEquals(Me.CopyToField, value)) Then
                Me.CopyToField = value
                Me.RaisePropertyChanged("CopyTo")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Each item is written as an element named Attachment, for example three items give three
''' Attachment children under the Attachments element. Inheriting List(Of AttachmentSettings) gives
''' ordinary list operations.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.CollectionDataContractAttribute([Namespace]:="https://api.lettergate.example/hybrid/1.0.1/", Name:="ArrayOfAttachmentSettings", ItemName:="Attachment")>  _
Public Class ArrayOfAttachmentSettings
    Inherits System.Collections.Generic.List(Of AttachmentSettings)

End Class

End Namespace
