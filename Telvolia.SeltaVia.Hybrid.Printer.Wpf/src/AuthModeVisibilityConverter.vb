''' <summary>
''' Shows the credential parts of the configuration only when the selected preset has an
''' authentication mode.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class AuthModeVisibilityConverter : Implements IValueConverter

	Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
		If value Is Nothing Then
			Return Visibility.Collapsed
		Else
			Return Visibility.Visible
		End If
	End Function

	Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
		Return Binding.DoNothing
	End Function
End Class
