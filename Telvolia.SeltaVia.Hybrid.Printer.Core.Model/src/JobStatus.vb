''' <summary>
''' Serializable record of one job's reported state: its identifiers, price, job type, status,
''' creation and delivery times, and a test-mode flag. It is a passive container whose read-write
''' properties each map one-to-one onto a private field, with no validation or cross-field logic.
''' Callers fill it through the setters and read it back unchanged.
''' </summary>
<Serializable()> _
Public Class JobStatus
    ''' <summary>
    ''' String fields start as String.Empty, so getters return an empty string rather than Nothing
    ''' until a setter stores Nothing.
    ''' </summary>
    Private _jobId As String = String.Empty
    Private _price As Double = 0.0
    ''' <summary>
    ''' The numeric code and the text description of the job type are stored independently, and
    ''' nothing here keeps them consistent.
    ''' </summary>
    Private _jobTypeCode As Integer = 0
    Private _jobTypeDescription As String = String.Empty
    ''' <summary>
    ''' Status text and StatusCode are likewise separate fields, and neither is derived from the
    ''' other.
    ''' </summary>
    Private _status As String = String.Empty
    Private _statusCode As Integer = 0
    ''' <summary>
    ''' DateTime is a value type, so an unassigned CreatedAt or TimeToDeliver reads back as
    ''' Date.MinValue rather than Nothing.
    ''' </summary>
    Private _createdAt As DateTime = Date.MinValue
    Private _timeToDeliver As DateTime = Date.MinValue
    ''' <summary>
    ''' Defaults to False, so a job counts as non-test unless a caller sets it.
    ''' </summary>
    Private _testmode As Boolean = False
    Private _referenceId As String = String.Empty

    Public Sub New()

    End Sub

    Public Property JobId() As String
        Get
            Return _jobId
        End Get
        Set(ByVal value As String)
            _jobId = value
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return _price
        End Get
        Set(ByVal value As Double)
            _price = value
        End Set
    End Property

    Public Property JobTypeCode() As Integer
        Get
            Return _jobTypeCode
        End Get
        Set(ByVal value As Integer)
            _jobTypeCode = value
        End Set
    End Property

    Public Property JobTypeDescription() As String
        Get
            Return _jobTypeDescription
        End Get
        Set(ByVal value As String)
            _jobTypeDescription = value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            _status = value
        End Set
    End Property

    Public Property StatusCode() As Integer
        Get
            Return _statusCode
        End Get
        Set(ByVal value As Integer)
            _statusCode = value
        End Set
    End Property

    Public Property CreatedAt() As DateTime
        Get
            Return _createdAt
        End Get
        Set(ByVal value As DateTime)
            _createdAt = value
        End Set
    End Property

    Public Property TimeToDeliver() As DateTime
        Get
            Return _timeToDeliver
        End Get
        Set(ByVal value As DateTime)
            _timeToDeliver = value
        End Set
    End Property

    Public Property TestMode() As Boolean
        Get
            Return _testmode
        End Get
        Set(ByVal value As Boolean)
            _testmode = value
        End Set
    End Property

    Public Property ReferenceId() As String
        Get
            Return _referenceId
        End Get
        Set(ByVal value As String)
            _referenceId = value
        End Set
    End Property

End Class
