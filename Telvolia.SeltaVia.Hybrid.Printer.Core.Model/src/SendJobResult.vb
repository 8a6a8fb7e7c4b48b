''' <summary>
''' Holds the outcome of sending a print job: four independent status flags, each with its own
''' description text, plus the job id, price figures, a signature count and a contingent amount.
''' Every property just stores and returns its field, so nothing keeps the flags consistent. A
''' caller may set Success and Error together, and whoever fills the object decides which
''' combination is meaningful. Strings start empty, numbers start at 0, and the class carries no
''' serialization attributes.
''' </summary>
Public Class SendJobResult

#Region "Properties"
    ''' <summary>
    ''' Every flag is False by default, so a fresh instance reports neither success nor failure
    ''' until the sender sets one.
    ''' </summary>
    Private _Success As Boolean = False
    Private _Retry As Boolean = False
    Private _Error As Boolean = False
    Private _CCError As Boolean = False
    Private _Warning As Boolean = False
    ''' <summary>
    ''' Each description is independent of its flag: setting a text does not raise the flag, and
    ''' clearing a flag leaves the text in place.
    ''' </summary>
    Private _RetryDescription As String = String.Empty
    Private _ErrorDescription As String = String.Empty
    Private _CCErrorDescription As String = String.Empty
    Private _WarningDescription As String = String.Empty
    Private _JobId As String = String.Empty
    Private _Price As Double = 0
    Private _PriceVat As Double = 0
    Private _Signatures As Integer = 0
    Private _Contingent As Double = 0

    Public Property [Success]() As Boolean
        Get
            Return _Success
        End Get
        Set(ByVal Value As Boolean)
            _Success = Value
        End Set
    End Property
    Public Property [Retry]() As Boolean
        Get
            Return _Retry
        End Get
        Set(ByVal Value As Boolean)
            _Retry = Value
        End Set
    End Property
    ''' <summary>
    ''' Error is a reserved word in Visual Basic, so the brackets are required here; on the other
    ''' properties they change nothing.
    ''' </summary>
    Public Property [Error]() As Boolean
        Get
            Return _Error
        End Get
        Set(ByVal Value As Boolean)
            _Error = Value
        End Set
    End Property
    Public Property [CCError]() As Boolean
        Get
            Return _CCError
        End Get
        Set(ByVal Value As Boolean)
            _CCError = Value
        End Set
    End Property

    Public Property [Warning]() As Boolean
        Get
            Return _Warning
        End Get
        Set(ByVal Value As Boolean)
            _Warning = Value
        End Set
    End Property

    Public Property [RetryDescription]() As String
        Get
            Return _RetryDescription
        End Get
        Set(ByVal Value As String)
            _RetryDescription = Value
        End Set
    End Property
    Public Property [ErrorDescription]() As String
        Get
            Return _ErrorDescription
        End Get
        Set(ByVal Value As String)
            _ErrorDescription = Value
        End Set
    End Property
    Public Property [CCErrorDescription]() As String
        Get
            Return _CCErrorDescription
        End Get
        Set(ByVal Value As String)
            _CCErrorDescription = Value
        End Set
    End Property
    Public Property [WarningDescription]() As String
        Get
            Return _WarningDescription
        End Get
        Set(ByVal Value As String)
            _WarningDescription = Value
        End Set
    End Property

    Public Property [JobId]() As String
        Get
            Return _JobId
        End Get
        Set(ByVal Value As String)
            _JobId = Value
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return _Price
        End Get
        Set(ByVal Value As Double)
            _Price = Value
        End Set
    End Property
    Public Property PriceVat() As Double
        Get
            Return _PriceVat
        End Get
        Set(ByVal Value As Double)
            _PriceVat = Value
        End Set
    End Property

    Public Property Signatures() As Integer
        Get
            Return _Signatures
        End Get
        Set(ByVal Value As Integer)
            _Signatures = Value
        End Set
    End Property

    Public Property Contingent() As Double
        Get
            Return _Contingent
        End Get
        Set(ByVal Value As Double)
            _Contingent = Value
        End Set
    End Property

#End Region


End Class
