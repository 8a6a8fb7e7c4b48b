''' <summary>
''' Pairs a title string with an integer value, defaulting to empty and zero.
''' </summary>
Public Class SignDocument

    Public Property Title As String = String.Empty
    Public Property Value As Integer = 0

End Class
