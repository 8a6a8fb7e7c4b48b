''' <summary>
''' Plain data holder pairing a user group's identifier string with its title.
''' </summary>
Public Class PostManagerUserGroup
    Public Property Id As String
    Public Property Title As String
End Class
