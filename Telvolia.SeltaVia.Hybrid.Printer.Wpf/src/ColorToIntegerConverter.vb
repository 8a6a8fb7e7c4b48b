' Converts a packed 32-bit ARGB integer to a WPF Color and back through System.Drawing.Color,
' keeping all four channels.
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' Konvertierung System.Drawing.Color zu Integer
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class ColorToIntegerConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		' The alpha channel sits in the highest byte, so &HFF0000FF gives opaque blue.
		Dim Tmp As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(value))

		Return Color.FromArgb(Tmp.A, Tmp.R, Tmp.G, Tmp.B)
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		Dim Tmp = CType(value, Color)
		' ToArgb packs the channels back in the same order, so a round trip returns the original
		' integer.
		Return System.Drawing.Color.FromArgb(Tmp.A, Tmp.R, Tmp.G, Tmp.B).ToArgb()
	End Function
End Class
