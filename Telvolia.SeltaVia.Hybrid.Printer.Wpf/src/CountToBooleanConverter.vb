' Turns a numeric count into True when it is above zero, so 3 gives True and 0 gives False;
' ConvertBack maps True to 1 and False to 0.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class CountToBooleanConverter
  Implements IValueConverter

  Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
    Return value > 0
  End Function

  Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
    If value Then
      Return 1
    Else
      Return 0
    End If
  End Function
End Class
