Imports System.Runtime.Serialization

''' <summary>
''' A queued job of the print server: the ThreadedParam to send plus its queue state. The
''' timestamps are independent of their flags; callers set both.
''' </summary>
<DataContract>
Public Class PrintJob
    Inherits ThreadedParam

    ''' <summary>
    ''' Id and JobId are separate strings with no link kept between them, so callers must fill each
    ''' one.
    ''' </summary>
    <DataMember>
    Public Property Id As String = String.Empty
    <DataMember>
    Public Property JobId As String = String.Empty
    <DataMember>
    Public Property Priority As Integer = 0
    ''' <summary>
    ''' Filesize is an Integer, so it cannot hold more than 2,147,483,647.
    ''' </summary>
    <DataMember>
    Public Property Filesize As Integer = 0
    <DataMember>
    Public Property Threaded As Boolean = False
    <DataMember>
    Public Property Running As Boolean = False
    ''' <summary>
    ''' The Date? timestamps stay Nothing until a caller sets them, rather than holding
    ''' Date.MinValue. Check HasValue before reading .Value.
    ''' </summary>
    <DataMember>
    Public Property RunningAt As Date?
    <DataMember>
    Public Property Complete As Boolean = False
    <DataMember>
    Public Property CompletedAt As Date?
    <DataMember>
    Public Property Failed As Boolean = False
    <DataMember>
    Public Property FailedAt As Date?
    <DataMember>
    Public Property Disabled As Boolean = False
    <DataMember>
    Public Property DisabledAt As Date?
    <DataMember>
    Public Property CreatedAt As Date?
    <DataMember>
    Public Property LastChangedAt As Date?
    ''' <summary>
    ''' RetryCount, RetryAt and RetryMessage are plain values, and nothing in this class increments
    ''' or clears them.
    ''' </summary>
    <DataMember>
    Public Property RetryCount As Integer = 0
    <DataMember>
    Public Property RetryAt As Date?
    <DataMember>
    Public Property RetryMessage As String = String.Empty
    ''' <summary>
    ''' ErrCode is a string, not an ErrorEnum, so any code text can be stored.
    ''' </summary>
    <DataMember>
    Public Property ErrCode As String = String.Empty
    <DataMember>
    Public Property ErrMessage As String = String.Empty

End Class
