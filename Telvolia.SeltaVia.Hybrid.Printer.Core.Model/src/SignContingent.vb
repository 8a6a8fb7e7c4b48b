''' <summary>
''' Serializable holder pairing an integer count, starting at zero, with a Result object created
''' fresh for each instance. Both properties only read and write their backing fields, with no
''' checks.
''' </summary>
<Serializable>
Public Class SignContingent
    Private _contingent As Integer = 0
    Private _result As New Result
    Public Property Contingent As Integer
        Get
            Return _contingent
        End Get
        Set(value As Integer)
            _contingent = value
        End Set
    End Property
    Public Property Result As Result
        Get
            Return _result
        End Get
        Set(value As Result)
            _result = value
        End Set
    End Property
End Class
