' Converts an HTML colour string to a WPF Color and back, using System.Drawing.ColorTranslator to
' parse and format the string.
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' Konvertierung System.Drawing.Color zu Integer
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class ColorToHtmlIntegerConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		' FromHtml accepts forms such as "#FF0000" or a colour name, and the resulting A, R, G and
		' B values are carried into the WPF Color.
		Dim Tmp As System.Drawing.Color = System.Drawing.ColorTranslator.FromHtml(CStr(value))

		Return Color.FromArgb(Tmp.A, Tmp.R, Tmp.G, Tmp.B)
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		Dim Tmp = CType(value, Color)
		' For a colour built with FromArgb, ToHtml writes #RRGGBB: red 255, green 0, blue 0 gives
		' "#FF0000", and alpha is not written.
		Return System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(Tmp.A, Tmp.R, Tmp.G, Tmp.B))
	End Function
End Class
