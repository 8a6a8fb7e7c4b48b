' Shows an element when the bound value is True and collapses it otherwise; the reverse direction
' is not mapped.
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Konvertierung Boolean zu Sichtbarkeit
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToVisibilityConverter : Implements IValueConverter

	Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		If CBool(value) Then
			Return Visibility.Visible
		Else
			' Collapsed rather than Hidden, so the element also gives up its layout space.
			Return Visibility.Collapsed
		End If
	End Function

	Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
		' Returns False whatever visibility comes back.
		Return False
	End Function
End Class
