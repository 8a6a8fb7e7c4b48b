''' <summary>
''' A calculated price: PriceVAT gross, Price net, and the signatures the job uses.
''' </summary>
Public Class PriceResult

    Public Property Price As Double = 0
    Public Property PriceVAT As Double = 0
    Public Property Signatures As Integer = 0

End Class
