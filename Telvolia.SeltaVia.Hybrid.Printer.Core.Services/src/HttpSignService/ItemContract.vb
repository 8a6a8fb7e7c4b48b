' Defines the serializable response and payload types for an HTTP signing service's replies about
' signed files, job status, the charged contingent and deletion. Each response class holds a
' Result plus members specific to its operation. GetSignedFiles_Response nests an
' ArrayOfSignedFile of SignedFile entries, each of whose File members carries a name and raw
' bytes. GetJobStatus_Response nests a JobStatus and a ContingentCharge. Every class except the
' collection keeps unrecognised incoming elements in ExtensionData so they survive a round trip,
' and each data-member setter raises PropertyChanged only when the stored value differs from the
' current one.
Imports System.Runtime.Serialization

Namespace HttpSignService

#Region " Data contract types for the service operations "

#Region " GetSignedFiles "

    ''' <summary>
    ''' Reply listing signed documents. DebuggerStepThrough keeps the debugger from stepping into
    ''' its accessors. On the wire Result comes first because it has no Order, then Documents at
    ''' Order 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContract(Name:="GetSignedFiles_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class GetSignedFiles_Response
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds elements read from the wire that match no data member, and the data-contract
        ''' serializer writes them back when this object is serialized again. NonSerialized keeps
        ''' the field out of runtime serialization driven by SerializableAttribute.
        ''' </summary>
        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets runtime deserialization accept a stream that lacks this field,
        ''' leaving it Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ResultField As Result

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private DocumentsField As ArrayOfSignedFile

        ''' <summary>
        ''' Filled in by the data-contract serializer while reading and consulted while writing.
        ''' Unlike the data members, setting it raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set(ByVal value As Result)
                ' Compares references, so assigning the same instance again is silent. A different
                ' instance with identical content still raises PropertyChanged.
                If (Object.ReferenceEquals(Me.ResultField, value) <> True) Then
                    Me.ResultField = value
                    ' The name passed must match the property name exactly, or listeners bound to
                    ' Result will not react.
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        ''' <summary>
        ''' EmitDefaultValue False drops the element entirely while the list is Nothing. An empty
        ''' list is still written, as an empty element, so readers can tell no list apart from a
        ''' list with zero documents.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)> _
        Public Property Documents() As ArrayOfSignedFile
            Get
                Return Me.DocumentsField
            End Get
            Set(ByVal value As ArrayOfSignedFile)
                If (Object.ReferenceEquals(Me.DocumentsField, value) <> True) Then
                    Me.DocumentsField = value
                    Me.RaisePropertyChanged("Documents")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters call this without
        ''' checking. Handlers run synchronously inside the setter that triggered them.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' Serializes as a plain list whose items each appear as a Document element. Because it
    ''' inherits List(Of SignedFile), it has no ExtensionData and raises no notification when items
    ''' are added or removed.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfSignedFile", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/", ItemName:="Document"), _
     System.SerializableAttribute()> _
    Public Class ArrayOfSignedFile
        Inherits System.Collections.Generic.List(Of SignedFile)

    End Class

    ''' <summary>
    ''' One signed document entry: the signed File, an optional sign report and key file, and two
    ''' flags saying whether those extras exist. Wire order is HasKeyFile and HasSignReport
    ''' (unordered members, sorted alphabetically), then File, SignReport and KeyFile at Orders 2, 3
    ''' and 4.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="SignedFile", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class SignedFile
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Not marked OptionalField, so runtime deserialization needs this field present in the
        ''' stream, unlike the three File fields below.
        ''' </summary>
        Private HasKeyFileField As Boolean

        Private HasSignReportField As Boolean

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private FileField As File

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private SignReportField As File

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private KeyFileField As File

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' IsRequired with the default EmitDefaultValue means the flag is always written, even when
        ''' False. A reply missing it fails to deserialize instead of defaulting to False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property HasKeyFile() As Boolean
            Get
                Return Me.HasKeyFileField
            End Get
            Set(ByVal value As Boolean)
                ' Value comparison through Equals: setting False on a fresh instance, whose field
                ' is already False, raises nothing.
                If (Me.HasKeyFileField.Equals(value) <> True) Then
                    Me.HasKeyFileField = value
                    Me.RaisePropertyChanged("HasKeyFile")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property HasSignReport() As Boolean
            Get
                Return Me.HasSignReportField
            End Get
            Set(ByVal value As Boolean)
                If (Me.HasSignReportField.Equals(value) <> True) Then
                    Me.HasSignReportField = value
                    Me.RaisePropertyChanged("HasSignReport")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The flags and the optional files are independent here. Nothing in this class keeps
        ''' HasKeyFile in step with KeyFile being set, or HasSignReport with SignReport.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
        Public Property File() As File
            Get
                Return Me.FileField
            End Get
            Set(ByVal value As File)
                If (Object.ReferenceEquals(Me.FileField, value) <> True) Then
                    Me.FileField = value
                    Me.RaisePropertyChanged("File")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Omitted from output while Nothing. A missing element leaves it Nothing after reading.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)> _
        Public Property SignReport() As File
            Get
                Return Me.SignReportField
            End Get
            Set(ByVal value As File)
                If (Object.ReferenceEquals(Me.SignReportField, value) <> True) Then
                    Me.SignReportField = value
                    Me.RaisePropertyChanged("SignReport")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)> _
        Public Property KeyFile() As File
            Get
                Return Me.KeyFileField
            End Get
            Set(ByVal value As File)
                ' Same reference check as File: replacing the key file with an equal copy still
                ' raises the event.
                If (Object.ReferenceEquals(Me.KeyFileField, value) <> True) Then
                    Me.KeyFileField = value
                    Me.RaisePropertyChanged("KeyFile")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' Named file payload. Filename, which has no Order, is written before Bytes at Order 1, and
    ''' either one is left out while Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="File", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class File
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private FilenameField As String

        ''' <summary>
        ''' The array reference is stored and returned as given; neither accessor makes a copy.
        ''' Changes made to the array's contents are therefore visible through Bytes, and they raise
        ''' no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private BytesField As Byte()

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property Filename() As String
            Get
                Return Me.FilenameField
            End Get
            Set(ByVal value As String)
                ' For strings this compares references, not text. Assigning a separately built
                ' string with the same characters raises PropertyChanged, while assigning Nothing
                ' over Nothing does not.
                If (Object.ReferenceEquals(Me.FilenameField, value) <> True) Then
                    Me.FilenameField = value
                    Me.RaisePropertyChanged("Filename")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)> _
        Public Property Bytes() As Byte()
            Get
                Return Me.BytesField
            End Get
            Set(ByVal value As Byte())
                ' Only replacing the array raises the event. Editing bytes inside the current
                ' array goes unnoticed.
                If (Object.ReferenceEquals(Me.BytesField, value) <> True) Then
                    Me.BytesField = value
                    Me.RaisePropertyChanged("Bytes")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

#Region " GetJobStatus "

    ''' <summary>
    ''' Status reply carrying Result, the JobStatus details and the ContingentCharge. Result and
    ''' Status have no Order and are written alphabetically ahead of Contingent at Order 2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="GetJobStatus_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class GetJobStatus_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ResultField As Result

        ''' <summary>
        ''' OptionalField here, so runtime deserialization tolerates its absence and leaves Status
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private StatusField As JobStatus

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ContingentField As ContingentCharge

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set(ByVal value As Result)
                If (Object.ReferenceEquals(Me.ResultField, value) <> True) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property Status() As JobStatus
            Get
                Return Me.StatusField
            End Get
            Set(ByVal value As JobStatus)
                ' A new JobStatus instance raises Status even if every field matches the old one;
                ' changes made inside the existing JobStatus are reported by that object's own
                ' event, not this one.
                If (Object.ReferenceEquals(Me.StatusField, value) <> True) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order only ranks members, so the gap between this Order 2 and the unordered members is
        ''' allowed and changes nothing on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
        Public Property Contingent() As ContingentCharge
            Get
                Return Me.ContingentField
            End Get
            Set(ByVal value As ContingentCharge)
                If (Object.ReferenceEquals(Me.ContingentField, value) <> True) Then
                    Me.ContingentField = value
                    Me.RaisePropertyChanged("Contingent")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

#Region " JobStatus contract "

    ''' <summary>
    ''' Job state snapshot: creation and modification times, a transaction id, an enum status code,
    ''' a numeric status and an optional message. Wire order is Created first (no Order), then
    ''' ClientTransactionId, Modified, StatusCode, StatusNumber and StatusMessage at Orders 1 to 5.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="JobStatus", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class JobStatus
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Date is a value type, so an unset value is Date's default rather than Nothing. With
        ''' IsRequired the element is always written and must be present on read.
        ''' </summary>
        Private CreatedField As Date

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ClientTransactionIdField As String

        Private ModifiedField As Date

        ''' <summary>
        ''' These value-type fields lack OptionalField, so runtime deserialization needs each of
        ''' them present in the stream. Only the two string fields may be absent.
        ''' </summary>
        Private StatusCodeField As JobStatusEnum

        Private StatusNumberField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private StatusMessageField As String

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property Created() As Date
            Get
                Return Me.CreatedField
            End Get
            Set(ByVal value As Date)
                ' Date.Equals compares ticks only. Two values with the same tick count but a
                ' different Kind count as equal, so the second assignment is ignored and its Kind
                ' is not stored.
                If (Me.CreatedField.Equals(value) <> True) Then
                    Me.CreatedField = value
                    Me.RaisePropertyChanged("Created")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Order 1 places the transaction id between Created and Modified on the wire. It is
        ''' omitted while Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)> _
        Public Property ClientTransactionId() As String
            Get
                Return Me.ClientTransactionIdField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.ClientTransactionIdField, value) <> True) Then
                    Me.ClientTransactionIdField = value
                    Me.RaisePropertyChanged("ClientTransactionId")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=2)> _
        Public Property Modified() As Date
            Get
                Return Me.ModifiedField
            End Get
            Set(ByVal value As Date)
                If (Me.ModifiedField.Equals(value) <> True) Then
                    Me.ModifiedField = value
                    Me.RaisePropertyChanged("Modified")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=3)> _
        Public Property StatusCode() As JobStatusEnum
            Get
                Return Me.StatusCodeField
            End Get
            Set(ByVal value As JobStatusEnum)
                ' Enum values compare by value, so reassigning the current code is silent.
                If (Me.StatusCodeField.Equals(value) <> True) Then
                    Me.StatusCodeField = value
                    Me.RaisePropertyChanged("StatusCode")
                End If
            End Set
        End Property

        ''' <summary>
        ''' StatusNumber is a separate required integer written after StatusCode. Nothing in this
        ''' class derives one from the other or checks that they agree.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=4)> _
        Public Property StatusNumber() As Integer
            Get
                Return Me.StatusNumberField
            End Get
            Set(ByVal value As Integer)
                If (Me.StatusNumberField.Equals(value) <> True) Then
                    Me.StatusNumberField = value
                    Me.RaisePropertyChanged("StatusNumber")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last element on the wire at Order 5. It is omitted when writing while Nothing, and a
        ''' reply without it leaves the message Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=5)> _
        Public Property StatusMessage() As String
            Get
                Return Me.StatusMessageField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.StatusMessageField, value) <> True) Then
                    Me.StatusMessageField = value
                    Me.RaisePropertyChanged("StatusMessage")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

#Region " ContingentCharge contract "

    ''' <summary>
    ''' Carries a single required Double charge. IsRequired makes it always written, including 0,
    ''' and a reply without it fails to deserialize.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="ContingentCharge", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class ContingentCharge
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' No OptionalField mark, so runtime deserialization also requires this field.
        ''' </summary>
        Private ChargeField As Double

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property Charge() As Double
            Get
                Return Me.ChargeField
            End Get
            Set(ByVal value As Double)
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN twice raises
                ' PropertyChanged once. Likewise 0.0 and -0.0 compare equal, so switching between
                ' them raises nothing and the old sign is kept.
                If (Me.ChargeField.Equals(value) <> True) Then
                    Me.ChargeField = value
                    Me.RaisePropertyChanged("Charge")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

#Region " DeleteSignedFiles contracts "

    ''' <summary>
    ''' Reply to deleting signed files. It carries only a Result, which is omitted from output while
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="DeleteSignedFiles_Response", [Namespace]:="https://api.httpsign.de/httpsign/1.0.1/"), _
     System.SerializableAttribute()> _
    Public Class DeleteSignedFiles_Response
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()> _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField, so a runtime-serialized stream without it deserializes with Result left
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()> _
        Private ResultField As Result

        ''' <summary>
        ''' Keeps elements the reply adds beyond Result, so they survive reserialization even though
        ''' this class exposes no member for them.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False)> _
        Public Property Result() As Result
            Get
                Return Me.ResultField
            End Get
            Set(ByVal value As Result)
                ' Reference comparison, as in the other response classes: only a different
                ' instance raises the event.
                If (Object.ReferenceEquals(Me.ResultField, value) <> True) Then
                    Me.ResultField = value
                    Me.RaisePropertyChanged("Result")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Runs synchronously on the caller's thread. An exception thrown by a handler therefore
        ''' propagates out of the setter, after the field has already been updated.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

#End Region

End Namespace
