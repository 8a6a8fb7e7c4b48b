' Shows single bits of an integer flag set as check boxes and writes the toggled bit back into the
' whole value. Convert remembers the last source value in _current, so ConvertBack depends on
' Convert having run first.
Imports System.Windows
Imports System.Windows.Data
Imports System.Globalization

''' <summary>
''' Konverter Boolean zu Ausgabekanal für signierte Dokumente
''' </summary>
''' <remarks></remarks>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToSignTransportConverter : Implements IValueConverter

	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

		' Every binding that shares this converter instance overwrites this field.
		_current = CInt(value)

		' The control is checked when the parameter's bit is set; for example, value 3 with
		' parameter 2 gives True.
		If CBool(value And CInt(parameter)) Then
			Return True
		Else
			Return False
		End If
	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

		' Example: _current 3 with parameter 2 unchecked gives 1, and _current 1 with parameter 2
		' checked gives 3. If the bit already matches, _current is returned unchanged.
		If Not value Then
			'Bit deaktivieren
			If _current And CInt(parameter) Then
				Return _current - CInt(parameter)
			End If
		Else
			'Bit aktivieren
			If Not (_current And CInt(parameter)) Then
				Return _current Or CInt(parameter)
			End If
		End If
		Return _current
	End Function

	''' <summary>
	''' Starts at 0, so a ConvertBack before any Convert works from no bits set.
	''' </summary>
	Private _current As Integer = 0 '1=Ausgabekanal Paier, 2=Ausgabekanal seltaVia (siehe: PostManagerProfile.xsd)
End Class
