''' <summary>
''' True when the bound number equals the number in ConverterParameter, for radio buttons that
''' each stand for one value. Checking a button writes its parameter back; unchecking writes nothing.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class EqualsToConverter : Implements IValueConverter

	Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert
		Return value IsNot Nothing AndAlso System.Convert.ToInt32(value) = System.Convert.ToInt32(parameter)
	End Function

	Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
		If Not CBool(value) Then Return Binding.DoNothing
		If targetType.IsEnum Then Return [Enum].ToObject(targetType, System.Convert.ToInt32(parameter))
		Return System.Convert.ChangeType(parameter, targetType)
	End Function
End Class
