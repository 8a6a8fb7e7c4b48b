' Maps the envelope setting, an integer of 20 or 0, to the checked state of two option controls
' and back. The parameter names the value each control stands for, and no state is kept.
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Konverter Boolean zu Enumeriation des Couvertests
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToEnvelopingConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		' Example: source 20 with parameter 20 gives True, and with parameter 0 gives False; any
		' other parameter gives False.
		Select Case parameter
			Case COMMERCIAL
				If value = COMMERCIAL Then
					Return True
				Else
					Return False
				End If
			Case BUSINESS_LETTER
				If value = BUSINESS_LETTER Then
					Return True
				Else
					Return False
				End If
			Case Else
				Return False
		End Select
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		' The two values are complementary: unchecking the control for one writes the other, and
		' an unknown parameter writes 20.
		Select Case parameter
			Case COMMERCIAL
				If CBool(value) Then
					Return COMMERCIAL
				Else
					Return BUSINESS_LETTER 'Rückgabe als int => Integer-Wert für Enum!
				End If
			Case BUSINESS_LETTER
				If CBool(value) Then
					Return BUSINESS_LETTER
				Else
					Return COMMERCIAL
				End If
			Case Else
				Return COMMERCIAL
		End Select
	End Function

	Private Const COMMERCIAL As Integer = 20
	Private Const BUSINESS_LETTER As Integer = 0
End Class
