''' <summary>
''' Associates a country string with a list of code strings, both starting empty.
''' </summary>
Public Class SmsCountryCodes

    Public Property Country As String = String.Empty
    Public Property Codes As New List(Of String)

End Class
