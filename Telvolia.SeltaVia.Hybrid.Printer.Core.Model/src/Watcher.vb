' Holds the state of one watcher as a bindable model: its folder, preset, daily working window and
' polling interval, its running and paused flags, the last message and a set of counters. Every
' setter stores its value and then raises PropertyChanged, so bound views refresh. Setters whose
' field feeds a computed read-only property also raise the event for that property, because
' computed properties have no setter that could raise it. The class itself watches nothing; it
' only keeps and reports the state that callers assign.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Public Class Watcher
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Each new instance gets a fresh Guid, but the public setter can replace it.
    ''' </summary>
    Private _Id As Guid = Guid.NewGuid
    ''' <summary>
    ''' Stays -1 until a caller assigns it; nothing in this class computes it or uses it.
    ''' </summary>
    Private _HashCode As Integer = -1

    Private _isPaused As Boolean = False
    Private _isRunning As Boolean = False
    Private _last_message As String = String.Empty


    Private _folder As String
    Private _preset As String

    ''' <summary>
    ''' Only the time of day matters: DisplayTime formats these values with HH:mm and ignores the
    ''' date. The defaults span the whole day and display as "00:00 - 23:59".
    ''' </summary>
    Private _work_start As DateTime = New DateTime(1900, 1, 1, 0, 0, 0)
    Private _work_end As DateTime = New DateTime(1900, 1, 1, 23, 59, 59)
    ''' <summary>
    ''' Milliseconds, as the "ms" label in DisplayTime shows.
    ''' </summary>
    Private _interval As Integer = 5000

    Public Property Id As Guid
        Set(value As Guid)
            _Id = value
        End Set
        Get
            Return _Id
        End Get
    End Property
    Public Property HashCode As Integer
        Set(value As Integer)
            _HashCode = value
        End Set
        Get
            Return _HashCode
        End Get
    End Property
    Public Property IsPaused As Boolean
        Set(value As Boolean)
            _isPaused = value
            'Since the status is set during runtime, refresh these properties also
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsPaused"))
            ' StatusImage is derived from IsPaused and IsRunning, so bound images would go stale
            ' without this notification.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("StatusImage"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("StatusMessage"))

        End Set
        Get
            Return _isPaused
        End Get
    End Property
    Public Property IsRunning As Boolean
        Set(value As Boolean)
            _isRunning = value
            'Since the status is set during runtime, refresh these properties also
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsRunning"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("StatusImage"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("StatusMessage"))
        End Set
        Get
            Return _isRunning
        End Get
    End Property
    Public ReadOnly Property StatusMessage As String
        Get
            Return "StatusImage.png"
        End Get
    End Property
    Public ReadOnly Property StatusImage As String
        Get
            Dim path As String
            ' Pause is checked first, so it wins when both flags are true. For example,
            ' IsPaused=True and IsRunning=True gives the pause icon. The stop icon appears only
            ' when both flags are false.
            If IsPaused Then
                path = "../Images/control_pause_blue.png"
            ElseIf IsRunning Then
                path = "../Images/control_play_blue.png"
            Else
                path = "../Images/control_stop_blue.png"
            End If
            Return path
        End Get
    End Property
    Public Property LastMessage As String
        Get
            Return _last_message
        End Get
        Set(value As String)
            _last_message = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("LastMessage"))
        End Set
    End Property


    Public Property Folder As String
        Set(value As String)
            _folder = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Folder"))
        End Set
        Get
            Return _folder
        End Get
    End Property
    Public Property Preset As String
        Set(value As String)
            _preset = value

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Preset"))
        End Set
        Get
            Return _preset
        End Get
    End Property


    Public Property WorkStart As DateTime
        Set(value As DateTime)
            _work_start = value
            ' DisplayTime is built from WorkStart, WorkEnd and Interval, so each of those setters
            ' also announces it.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("WorkStart"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DisplayTime"))
        End Set
        Get
            Return _work_start
        End Get
    End Property
    Public Property WorkEnd As DateTime
        Set(value As DateTime)
            _work_end = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("WorkEnd"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DisplayTime"))
        End Set
        Get
            Return _work_end
        End Get
    End Property
    Public Property Interval As Integer
        Set(value As Integer)
            _interval = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Interval"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DisplayTime"))
        End Set
        Get
            Return _interval
        End Get
    End Property
    Public ReadOnly Property DisplayTime As String
        Get
            ' With the defaults this yields "5000 ms / 00:00 - 23:59 Uhr". HH is the 24-hour
            ' format, and seconds are dropped, so 23:59:59 shows as 23:59.
            Dim retVal As String = String.Format("{0} ms / {1} - {2} Uhr", _interval, _work_start.ToString("HH:mm"), _work_end.ToString("HH:mm"))
            Return retVal
        End Get
    End Property

    'Statistics
    Private _open_count As Integer = 0
    Private _success_count As Integer = 0
    Private _retry_count As Integer = 0
    Private _check_count As Integer = 0
    Private _failure_count As Integer = 0
    Public Property OpenCount As Integer
        Set(value As Integer)
            ' Negative input is clamped to 0, so a caller that decrements past zero leaves the
            ' counter at 0. SuccessCount, RetryCount and FailureCount apply the same clamp.
            If value < 0 Then value = 0
            _open_count = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("OpenCount"))
        End Set
        Get
            Return _open_count
        End Get
    End Property
    Public Property SuccessCount As Integer
        Set(value As Integer)
            If value < 0 Then value = 0
            _success_count = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("SuccessCount"))
        End Set
        Get
            Return _success_count
        End Get
    End Property
    Public Property RetryCount As Integer
        Set(value As Integer)
            If value < 0 Then value = 0
            _retry_count = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("RetryCount"))
        End Set
        Get
            Return _retry_count
        End Get
    End Property
    Public Property CheckCount As Integer
        Set(value As Integer)
            ' Unlike the other counters, this one is stored without clamping, so a negative value
            ' is kept as given.
            _check_count = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("CheckCount"))
        End Set
        Get
            Return _check_count
        End Get
    End Property
    Public Property FailureCount As Integer
        Set(value As Integer)
            If value < 0 Then value = 0
            _failure_count = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("FailureCount"))
        End Set
        Get
            Return _failure_count
        End Get
    End Property

    ''' <summary>
    ''' RaiseEvent runs the handlers synchronously on the thread that assigned the property, and it
    ''' does nothing when there are no subscribers. Every assignment notifies, even when the new
    ''' value equals the old one.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
