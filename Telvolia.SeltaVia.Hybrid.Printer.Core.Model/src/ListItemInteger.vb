''' <summary>
''' An entry of a selection list: the text shown and the value it stands for.
''' </summary>
Public Class ListItemInteger

    Public Property Title As String = String.Empty
    Public Property Value As Integer = 0

End Class
