''' <summary>Represents a PlaceHolder for designer</summary>
Public Class EmailPlaceHolder
    Inherits BaseEmail
    ''' <summary>
    ''' Adds nothing beyond the BaseEmail parameterless constructor.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
