' Formats a byte count for display through Tools.ReadableSize and converts the bound value back
' with CInt.
Imports System.Windows
Imports System.Windows.Data
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

''' <summary>
''' Konverter Integer zu Dateigroesse
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class IntegerToFileSizeConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
		' CLng lets counts beyond the Int32 range, such as 3,000,000,000 bytes, reach the
		' formatter.
		Return Tools.ReadableSize(CLng(value))
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
		Return CInt(value)
	End Function
End Class
