Imports System.Globalization
Imports System.Windows.Controls
Imports System.Text.RegularExpressions

''' <summary>
''' WPF validation rule for general e-mail addresses; blank input and input that fails the address
''' pattern each fail with their own German message.
''' </summary>
Public Class EmailValidationRule
    Inherits ValidationRule

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        ' Empty input gets its own message, distinct from malformed input.
        If String.IsNullOrWhiteSpace(value) Then
            Return New ValidationResult(False, "Fehler: Keine E-Mail-Adresse angegeben")
        End If
        If Not IsEmail(value) Then
            Return New ValidationResult(False, "Fehler: Keine gültige E-Mail-Adresse angegeben")
        End If
        Return New ValidationResult(True, String.Empty)
    End Function

    Public Function IsEmail(email As String) As Boolean
        Static rgx As New Regex("^[a-zA-Z0-9+]([\w\.+-]*[a-zA-Z0-9+])?@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$")
        Return rgx.IsMatch(email)
    End Function
End Class
