''' <summary>
''' Hands the authentication mode on unchanged. ConfigurationControl declares it as a resource;
''' no binding uses it.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class AuthModeConverter : Implements IValueConverter

	Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
		Return value
	End Function

	Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
		Return value
	End Function
End Class
