' Binds the two-state DeMail mode, 1 for on and 0 for off, to a pair of option controls. Convert
' caches the source value, so ConvertBack can return it unchanged when a control is unchecked.
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Konvertierung DeMailMode-Hybrid(0/1) -> Bool
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class DeMailModeToBooleanConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		' Both controls' bindings receive the same source value, so the shared cache holds the
		' current mode whichever binding ran last.
		_value = CInt(value)
		Select Case parameter
			Case DeMail_Mode_ON
				If value = DeMail_Mode_ON Then
					Return True
				Else
					Return False
				End If
			Case DeMail_Mode_OFF
				If value = DeMail_Mode_OFF Then
					Return True
				Else
					Return False
				End If
			Case Else
				Return False
		End Select
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		' Example: with mode 1, unchecking the off control writes 1 back and the mode stays. An
		' unknown parameter writes 0.
		Select Case parameter
			Case DeMail_Mode_ON
				If CBool(value) Then
					Return DeMail_Mode_ON
				Else
					Return _value
				End If
			Case DeMail_Mode_OFF
				If CBool(value) Then
					Return DeMail_Mode_OFF
				Else
					Return _value
				End If
			Case Else
				Return DeMail_Mode_OFF
		End Select
	End Function

	Private _value As Integer = DeMail_Mode_OFF
	Private Const DeMail_Mode_ON As Integer = 1
	Private Const DeMail_Mode_OFF As Integer = 0
End Class
