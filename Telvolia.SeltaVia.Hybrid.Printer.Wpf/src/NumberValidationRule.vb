' Validates a WPF binding value as a number: non-blank input passes only if IsNumeric accepts it,
' and blank input fails with its own message.
Imports System.Globalization
Imports System.Windows.Controls

Public Class NumberValidationRule
    Inherits ValidationRule

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        If Not String.IsNullOrWhiteSpace(value) Then
            If Not IsNumeric(value) Then
                Return New ValidationResult(False, "Fehler: Keine gültige Nummer angegeben")
            Else
                Return New ValidationResult(True, String.Empty)
            End If
        End If
        ' Reached only for null, empty or whitespace-only input.
        Return New ValidationResult(False, "Fehler: Keine Numer angegeben")
    End Function
End Class
