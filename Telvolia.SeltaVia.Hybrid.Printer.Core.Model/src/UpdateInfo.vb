''' <summary>
''' Carries two flags, two version strings, a release date defaulting to Date.MinValue and an
''' integer size.
''' </summary>
Public Class UpdateInfo
    Public Property Available As Boolean = False
    Public Property Required As Boolean = False
    Public Property Version As String = String.Empty
    Public Property Current As String = String.Empty
    Public Property Release As Date = Date.MinValue
    Public Property Size As Integer = 0
End Class
