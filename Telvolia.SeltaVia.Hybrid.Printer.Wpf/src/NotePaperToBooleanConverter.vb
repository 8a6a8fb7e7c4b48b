' Binds a three-way paper option (2 multicolour, 1 note paper, 0 none) to three option controls.
' Convert caches the source value, so unchecking a control leaves the source unchanged.
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Konverter für Notickerpapier
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class NotePaperToBooleanConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		_value = CInt(value)
		' Each control is checked only when the source equals its own parameter, and a control
		' with an unknown parameter stays unchecked.
		Select Case parameter
			Case MULTICOLOR
				If value = MULTICOLOR Then
					Return True
				Else
					Return False
				End If
			Case NOTEPAPER
				If value = NOTEPAPER Then
					Return True
				Else
					Return False
				End If
			Case WITHOUT
				If value = WITHOUT Then
					Return True
				Else
					Return False
				End If
			Case Else
				Return False
		End Select
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		' Example: with source 1, checking the control with parameter 2 writes 2. Unchecking any
		' control returns the cached source value, and an unknown parameter writes 0.
		Select Case parameter
			Case MULTICOLOR
				If CBool(value) Then
					Return MULTICOLOR
				Else
					Return _value
				End If
			Case NOTEPAPER
				If CBool(value) Then
					Return NOTEPAPER
				Else
					Return _value
				End If
			Case WITHOUT
				If CBool(value) Then
					Return WITHOUT
				Else
					Return _value
				End If
			Case Else
				Return WITHOUT
		End Select
	End Function

	''' <summary>
	''' Starts at 0, so a ConvertBack before any Convert falls back to no paper option.
	''' </summary>
	Private _value As Integer = WITHOUT
	Private Const MULTICOLOR As Integer = 2
	Private Const NOTEPAPER As Integer = 1
	Private Const WITHOUT As Integer = 0
End Class
