Imports System.Windows.Data

''' <summary>
''' Konverter für Zustellerfordernis
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class CertifiedConverter : Implements IValueConverter
	''' <summary>
	''' Radio-button mapping for the options 0, 1 and 2: checked when the value equals the
	''' parameter. Any other parameter gives False.
	''' </summary>
	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		Select Case parameter
			Case 0
				If value = 0 Then Return True
			Case 1
				If value = 1 Then Return True
			Case 2
				If value = 2 Then Return True
		End Select

		Return False
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		' The button being unchecked leaves the source to the one being checked.
		If Not CBool(value) Then Return Binding.DoNothing
		Select Case parameter
			Case 0
				If CBool(value) Then Return 0
			Case 1
				If CBool(value) Then Return 1
			Case 2
				If CBool(value) Then Return 2
		End Select

		' A parameter outside 0–2 writes back 0.
		Return 0
	End Function
End Class
