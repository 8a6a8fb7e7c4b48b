Imports System.Globalization
Imports System.Windows.Controls
Imports System.Text.RegularExpressions

''' <summary>
''' WPF validation rule that accepts only non-blank input matching an address pattern for the
''' de-mail.de domain, with separate German messages for blank and malformed input.
''' </summary>
Public Class DeMailValidationRule
    Inherits ValidationRule

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        ' Null, empty or whitespace-only input always fails with the "no address" message.
        If Not String.IsNullOrWhiteSpace(value) Then
            If Not IsEmail(value) Then
                Return New ValidationResult(False, "Fehler: Keine gültige De-Mail-Adresse angegeben")
            Else
                Return New ValidationResult(True, String.Empty)
            End If
        End If
        Return New ValidationResult(False, "Fehler: Keine De-Mail-Adresse angegeben")
    End Function

    Public Function IsEmail(email As String) As Boolean
        Static rgx As New Regex("^[a-zA-Z0-9+]([\w\.+-]*[a-zA-Z0-9+])?@[a-zA-Z0-9][\w\.-]*\.de-mail\.de$")
        Return rgx.IsMatch(email)
    End Function
End Class
