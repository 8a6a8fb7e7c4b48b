' Passes a byte array through to the binding target unchanged and rejects every other type.
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Konverter Byte zu Bild
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class ByteForwardConverter : Implements IValueConverter

	Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		' Null is allowed and yields no content, while any other value that is not a byte array
		' throws InvalidOperationException.
		If value Is Nothing Then
			Return Nothing
		End If
		If TypeOf value Is Byte() Then
			Return value
		End If
		Throw New InvalidOperationException("unsupported type")
	End Function

	''' <summary>
	''' Returns Nothing in every case.
	''' </summary>
	Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

		Return Nothing
	End Function
End Class
