''' <summary>
''' Serializable validation outcome holding a message and an error enum, starting with an empty
''' message and NO_ERROR. ErrorCode is a read-only view that converts the stored enum to its integer
''' value, so setting ErrorEnum is the only way to change the code.
''' </summary>
<Serializable>
Public Class ValidateResult
    Private _errorMessage As String = String.Empty
    Private _errorEnum As Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions.ErrorEnum = ErrorEnum.NO_ERROR

    Public Property ErrorMessage As String
        Get
            Return _errorMessage
        End Get
        Set(value As String)
            _errorMessage = value
        End Set
    End Property

    Public ReadOnly Property ErrorCode As Integer
        Get
            Return CInt(_errorEnum)
        End Get
    End Property

    Public Property ErrorEnum As Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions.ErrorEnum
        Get
            Return _errorEnum
        End Get
        Set(value As Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions.ErrorEnum)
            _errorEnum = value
        End Set
    End Property

End Class
