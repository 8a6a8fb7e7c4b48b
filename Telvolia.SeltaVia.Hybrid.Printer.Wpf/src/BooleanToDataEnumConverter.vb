' Maps a DataEnum source value to the checked state of a pair of option controls and back, with
' the string parameter "1" or "0" choosing the enum member each control stands for. Convert and
' ConvertBack keep no state between calls.
Imports System.Windows
Imports System.Windows.Data
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

''' <summary>
''' Konverter Boolean zu Daten-Enumeriation
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToDataEnumConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		' The parameter is compared with the strings "1" and "0"; any other parameter gives False,
		' so that control stays unchecked.
		Select Case parameter
			Case "1"
				' Enum.Parse turns the numeric string into the DataEnum member with that
				' underlying value, so the control is checked only when the source holds that
				' member.
				If value = [Enum].Parse(GetType(DataEnum), CStr(parameter)) Then
					Return True
				Else
					Return False
				End If
			Case "0"
				If value = [Enum].Parse(GetType(DataEnum), CStr(parameter)) Then
					Return True
				Else
					Return False
				End If
			Case Else
				Return False
		End Select
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		' Checking the "1" control writes Placeholder and checking the "0" control writes Input;
		' unchecking either writes the other member, and an unknown parameter writes Input.
		Select Case parameter
			Case "1"
				If CBool(value) Then
					Return DataEnum.Placeholder
				Else
					Return DataEnum.Input
				End If
			Case "0"
				If CBool(value) Then
					Return DataEnum.Input
				Else
					Return DataEnum.Placeholder
				End If
			Case Else
				Return DataEnum.Input
		End Select
	End Function
End Class
