' Turns blank strings into Nothing for the target and turns Nothing back into an empty string for
' the source; all other values pass through unchanged.
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Konverter String.Empty zu Nothing
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class EmptyStringToNothing : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		If value Is Nothing Then
			Return Nothing
		End If

		If TypeOf value Is String Then
			' Whitespace-only text counts as blank: "  " gives Nothing, which ConvertBack later
			' turns into "" rather than the spaces.
			If String.IsNullOrWhiteSpace(CStr(value)) Then
				Return Nothing
			End If
		End If
		Return value
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		If value Is Nothing Then
			Return String.Empty
		End If
		Return value
	End Function
End Class
