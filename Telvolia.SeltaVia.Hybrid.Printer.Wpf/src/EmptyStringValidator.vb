Imports System.Globalization
Imports System.Windows.Controls

''' <summary>
''' WPF validation rule that only checks that a value is present: input that is not blank passes
''' with an empty error text, and blank input fails with a German message.
''' </summary>
Public Class EmptyStringValidator
    Inherits ValidationRule

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        ' Whitespace-only input such as "   " counts as no value.
        If Not String.IsNullOrWhiteSpace(value) Then
            Return New ValidationResult(True, String.Empty)
        End If
        Return New ValidationResult(False, "Fehler: Kein Wert angegeben")
    End Function
End Class
