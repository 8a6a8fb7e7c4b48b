''' <summary>
''' A single code/value pair
''' </summary>        
<Serializable()> _
Public Class Result
    ''' <summary>
    ''' Fields start empty and Number starts at 0, so a Result that is created and never filled
    ''' reads as the success case described on Number, with empty text rather than Nothing.
    ''' </summary>
    Private _Description As String = String.Empty
    Private _code As String = String.Empty
    Private _number As Integer = 0
    ''' <summary>
    ''' Standard returned resultText (e.g. "Your correspondence has been successfully processed")
    ''' </summary>
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal Value As String)
            _Description = Value
        End Set
    End Property
    ''' <summary>
    ''' Code name to be interpreted by client application. Null if no special meaning.
    ''' </summary>
    Public Property Code() As String
        Get
            Return _code
        End Get
        Set(ByVal Value As String)
            _code = Value
        End Set
    End Property
    ''' <summary>
    ''' Error code. 0 for success, otherwise a custom value.
    ''' </summary>
    Public Property Number() As Integer
        Get
            Return _number
        End Get
        Set(ByVal Value As Integer)
            _number = Value
        End Set
    End Property
End Class

''' <summary>
''' Carries the outcome of one call with optional prices. It has no parameterless constructor, so
''' every instance is built with an error code, a message and a job id.
''' </summary>
Public Class ResponseResult

    ''' <summary>
    ''' Unlike the other fields, this one has no initializer, but both constructors assign it. It
    ''' therefore holds whatever the caller passed, Nothing included.
    ''' </summary>
    Private _errorCode As String
    Private _errorMessage As String = String.Empty
    Private _priceVAT As Double = 0
    Private _price As Double = 0
    Private _jobId As String = String.Empty

    Public Sub New(ByVal errCode As String, ByVal errMessage As String, ByVal jobId As String)
        ' Chains to the full constructor with both prices at 0, so a result built from only the
        ' code, message and job id reports a price of 0 and a VAT of 0.
        Me.New(errCode, errMessage, jobId, 0, 0)
    End Sub

    Public Sub New(ByVal errCode As String, ByVal errMessage As String, ByVal jobId As String, ByVal price As Double, ByVal priceVat As Double)
        _errorCode = errCode
        _errorMessage = errMessage
        _jobId = jobId
        _price = price
        _priceVAT = priceVat
    End Sub


    ''' <summary>
    ''' The square brackets only escape the identifier; the property is still named ErrorCode.
    ''' </summary>
    Public Property [ErrorCode]() As String
        Get
            Return _errorCode
        End Get
        Set(ByVal Value As String)
            _errorCode = Value
        End Set
    End Property

    Public Property [ErrorMessage]() As String
        Get
            Return _errorMessage
        End Get
        Set(ByVal Value As String)
            _errorMessage = Value
        End Set
    End Property

    Public Property [PriceVAT]() As Double
        Get
            Return _priceVAT
        End Get
        Set(ByVal Value As Double)
            _priceVAT = Value
        End Set
    End Property

    Public Property [Price]() As Double
        Get
            Return _price
        End Get
        Set(ByVal Value As Double)
            _price = Value
        End Set
    End Property

    Public Property [JobId]() As String
        Get
            Return _jobId
        End Get
        Set(ByVal Value As String)
            _jobId = Value
        End Set
    End Property

End Class
