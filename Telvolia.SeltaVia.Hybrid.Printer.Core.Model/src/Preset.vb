''' <summary>
''' Named settings the user can load; the default preset is marked IsDefault.
''' </summary>
Public Class Preset

    Public Property Name As String = String.Empty
    Public Property IsDefault As Boolean = False
    Public Property Settings As Settings

End Class
