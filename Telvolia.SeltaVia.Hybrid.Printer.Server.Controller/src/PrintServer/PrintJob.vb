' Holds the state of one print job as exchanged over the service's data contract: identifiers,
' priority, file size, status flags with their timestamps, error text and retry bookkeeping. It
' derives from ThreadedParam and declares no ExtensionData, event or RaisePropertyChanged of its
' own, so its setters rely on the RaisePropertyChanged inherited from that base. Each setter
' stores a value and notifies only when the value changed. No setter touches another property:
' marking a job Complete does not fill CompletedAt, and setting RetryAt does not change
' RetryCount, so callers must set related members together.
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization

Namespace PrintServer
''' <summary>
''' Name and Namespace identify the XML contract for this type, and DataContractSerializer maps
''' incoming elements to it only when both match.
''' </summary>
<DebuggerStepThrough()>
<GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
<SerializableAttribute()>
<DataContractAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Telvolia.SeltaVia.Hybrid.Printer.Core.Model", Name:="PrintJob")> _
Public Class PrintJob
    Inherits ThreadedParam
    
    ''' <summary>
    ''' The status flags default to False and are independent of each other, so Complete, Failed,
    ''' Disabled and Running can all be True at once unless callers keep them exclusive.
    ''' </summary>
    <OptionalField()>  _
    Private CompleteField As Boolean
    
    ''' <summary>
    ''' Each Date? timestamp is Nothing until set. Because of OptionalField, it stays Nothing after
    ''' binary deserialization of a stream that lacks it.
    ''' </summary>
    <OptionalField()>  _
    Private CompletedAtField As Date?
    
    <OptionalField()>  _
    Private CreatedAtField As Date?
    
    <OptionalField()>  _
    Private DisabledField As Boolean
    
    <OptionalField()>  _
    Private DisabledAtField As Date?
    
    ''' <summary>
    ''' ErrCode and ErrMessage are separate strings, and setting one leaves the other as it was, so
    ''' clearing an error means assigning Nothing to both.
    ''' </summary>
    <OptionalField()>  _
    Private ErrCodeField As String
    
    <OptionalField()>  _
    Private ErrMessageField As String
    
    <OptionalField()>  _
    Private FailedField As Boolean
    
    <OptionalField()>  _
    Private FailedAtField As Date?
    
    ''' <summary>
    ''' Filesize is an Integer, so it holds at most 2,147,483,647, and a larger size cannot be
    ''' stored in this member.
    ''' </summary>
    <OptionalField()>  _
    Private FilesizeField As Integer
    
    ''' <summary>
    ''' Id and JobId are two unrelated strings here, and no code in this class derives one from the
    ''' other.
    ''' </summary>
    <OptionalField()>  _
    Private IdField As String
    
    <OptionalField()>  _
    Private JobIdField As String
    
    <OptionalField()>  _
    Private LastChangedAtField As Date?
    
    ''' <summary>
    ''' Priority is a plain Integer with default 0. This class does not define which direction ranks
    ''' higher.
    ''' </summary>
    <OptionalField()>  _
    Private PriorityField As Integer
    
    <OptionalField()>  _
    Private RetryAtField As Date?
    
    <OptionalField()>  _
    Private RetryCountField As Integer
    
    <OptionalField()>  _
    Private RetryMessageField As String
    
    <OptionalField()>  _
    Private RunningField As Boolean
    
    <OptionalField()>  _
    Private RunningAtField As Date?
    
    <OptionalField()>  _
    Private ThreadedField As Boolean
    
    <DataMemberAttribute()>  _
    Public Property Complete() As Boolean
        Get
            Return Me.CompleteField
        End Get
        Set
            If (Me.CompleteField.Equals(value) <> true) Then
                Me.CompleteField = value
                ' RaisePropertyChanged is not declared in this class, so the call binds to the
                ' accessible member inherited from ThreadedParam.
                Me.RaisePropertyChanged("Complete")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property CompletedAt() As Date?
        Get
            Return Me.CompletedAtField
        End Get
        Set
            ' Nullable Equals decides the event. Nothing over Nothing is silent, Nothing to a date
            ' or a date to Nothing raises, and two dates compare by their ticks, so the same
            ' instant assigned again is silent.
            If (Me.CompletedAtField.Equals(value) <> true) Then
                Me.CompletedAtField = value
                Me.RaisePropertyChanged("CompletedAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property CreatedAt() As Date?
        Get
            Return Me.CreatedAtField
        End Get
        Set
            If (Me.CreatedAtField.Equals(value) <> true) Then
                Me.CreatedAtField = value
                Me.RaisePropertyChanged("CreatedAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Disabled() As Boolean
        Get
            Return Me.DisabledField
        End Get
        Set
            If (Me.DisabledField.Equals(value) <> true) Then
                Me.DisabledField = value
                Me.RaisePropertyChanged("Disabled")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property DisabledAt() As Date?
        Get
            Return Me.DisabledAtField
        End Get
        Set
            If (Me.DisabledAtField.Equals(value) <> true) Then
                Me.DisabledAtField = value
                Me.RaisePropertyChanged("DisabledAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property ErrCode() As String
        Get
            Return Me.ErrCodeField
        End Get
        Set
            ' This is a reference comparison, so an ErrCode string built anew with the same text
            ' still counts as a change and raises the event.
            If (ReferenceEquals(Me.ErrCodeField, value) <> true) Then
                Me.ErrCodeField = value
                Me.RaisePropertyChanged("ErrCode")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property ErrMessage() As String
        Get
            Return Me.ErrMessageField
        End Get
        Set
            If (ReferenceEquals(Me.ErrMessageField, value) <> true) Then
                Me.ErrMessageField = value
                Me.RaisePropertyChanged("ErrMessage")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Failed() As Boolean
        Get
            Return Me.FailedField
        End Get
        Set
            If (Me.FailedField.Equals(value) <> true) Then
                Me.FailedField = value
                Me.RaisePropertyChanged("Failed")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property FailedAt() As Date?
        Get
            Return Me.FailedAtField
        End Get
        Set
            If (Me.FailedAtField.Equals(value) <> true) Then
                Me.FailedAtField = value
                Me.RaisePropertyChanged("FailedAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Filesize() As Integer
        Get
            Return Me.FilesizeField
        End Get
        Set
            If (Me.FilesizeField.Equals(value) <> true) Then
                Me.FilesizeField = value
                Me.RaisePropertyChanged("Filesize")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.IdField
        End Get
        Set
            If (ReferenceEquals(Me.IdField, value) <> true) Then
                Me.IdField = value
                Me.RaisePropertyChanged("Id")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property JobId() As String
        Get
            Return Me.JobIdField
        End Get
        Set
            If (ReferenceEquals(Me.JobIdField, value) <> true) Then
                Me.JobIdField = value
                Me.RaisePropertyChanged("JobId")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property LastChangedAt() As Date?
        Get
            Return Me.LastChangedAtField
        End Get
        Set
            If (Me.LastChangedAtField.Equals(value) <> true) Then
                Me.LastChangedAtField = value
                Me.RaisePropertyChanged("LastChangedAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Priority() As Integer
        Get
            Return Me.PriorityField
        End Get
        Set
            If (Me.PriorityField.Equals(value) <> true) Then
                Me.PriorityField = value
                Me.RaisePropertyChanged("Priority")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property RetryAt() As Date?
        Get
            Return Me.RetryAtField
        End Get
        Set
            If (Me.RetryAtField.Equals(value) <> true) Then
                Me.RetryAtField = value
                Me.RaisePropertyChanged("RetryAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property RetryCount() As Integer
        Get
            Return Me.RetryCountField
        End Get
        Set
            ' RetryCount += 1 starting from 2 runs the getter, then this setter with 3, raising
            ' one event for RetryCount.
            If (Me.RetryCountField.Equals(value) <> true) Then
                Me.RetryCountField = value
                Me.RaisePropertyChanged("RetryCount")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property RetryMessage() As String
        Get
            Return Me.RetryMessageField
        End Get
        Set
            ' This class never resets RetryMessage or RetryAt when RetryCount changes.
            If (ReferenceEquals(Me.RetryMessageField, value) <> true) Then
                Me.RetryMessageField = value
                Me.RaisePropertyChanged("RetryMessage")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Running() As Boolean
        Get
            Return Me.RunningField
        End Get
        Set
            If (Me.RunningField.Equals(value) <> true) Then
                Me.RunningField = value
                Me.RaisePropertyChanged("Running")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property RunningAt() As Date?
        Get
            Return Me.RunningAtField
        End Get
        Set
            ' Setting Running to True and RunningAt to a date are two assignments that raise two
            ' separate PropertyChanged events, in whatever order the caller uses.
            If (Me.RunningAtField.Equals(value) <> true) Then
                Me.RunningAtField = value
                Me.RaisePropertyChanged("RunningAt")
            End If
        End Set
    End Property
    
    <DataMemberAttribute()>  _
    Public Property Threaded() As Boolean
        Get
            Return Me.ThreadedField
        End Get
        Set
            ' Threaded is a data member of PrintJob itself, and its setter only touches its own
            ' field, not anything in ThreadedParam.
            If (Me.ThreadedField.Equals(value) <> true) Then
                Me.ThreadedField = value
                Me.RaisePropertyChanged("Threaded")
            End If
        End Set
    End Property
End Class
End Namespace
