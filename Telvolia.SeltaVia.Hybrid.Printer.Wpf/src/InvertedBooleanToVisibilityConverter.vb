' Maps False to Visible and True to Collapsed, the reverse of the usual boolean-to-visibility
' mapping; ConvertBack ignores its input and always returns True.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class InvertedBooleanToVisibilityConverter
  Implements IValueConverter

  Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
    If Not value Then
      Return Visibility.Visible
    Else
      Return Visibility.Collapsed
    End If
  End Function

  Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
    Return True
  End Function
End Class
