' Renders a System.Drawing.Bitmap as a WPF BitmapImage by encoding it as BMP into a memory stream
' and decoding that stream. The reverse direction is not mapped.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Data
Imports System.Windows.Media.Imaging

''' <summary>
''' Konverter Bitmap zu Ziel
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ImageConverter : Implements IValueConverter

	''' <summary>
	''' The value must be a System.Drawing.Bitmap, because DirectCast throws InvalidCastException
	''' for any other type.
	''' </summary>
	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

		Dim Result As BitmapImage

		Dim MemoryStream As New MemoryStream()

		'Stream erstellen
		DirectCast(value, System.Drawing.Bitmap).Save(MemoryStream, ImageFormat.Bmp)

		Result = New BitmapImage()
		Result.BeginInit()

		'in BitmapImage übertragen
		MemoryStream.Seek(0, SeekOrigin.Begin)
		' Rewinding the stream after Save makes the decoder start at the first byte of the BMP
		' data; the stream stays open and referenced by the image.
		Result.StreamSource = MemoryStream
		Result.EndInit()

		Return Result
	End Function

	''' <summary>
	''' Has no body, so it returns Nothing.
	''' </summary>
	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

	End Function
End Class
