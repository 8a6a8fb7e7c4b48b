' Turns any enum value into localized text by looking up its member name in a ResourceManager
' built for the enum's type. Each type gets one ResourceManager, cached in a shared dictionary.
Imports System.Resources

Public Class LocalizationManager
    Private Shared _resourceManagerDictonary As New Dictionary(Of Type, ResourceManager)
    ''' <summary>
    ''' Get the string from the enum value in the language that the current thread uses (CultureInfo.CurrentUICulture)
    ''' </summary>
    ''' <param name="enumValue">enum value</param>
    ''' <returns>string</returns>
    Public Shared Function GetString(enumValue As [Enum]) As String
        If enumValue Is Nothing Then
            Throw New ArgumentNullException("enumValue")
        End If

        Dim resourcevalue As String
        Dim enumtype As Type = enumValue.GetType()

        Try
            If Not _resourceManagerDictonary.ContainsKey(enumtype) Then
                ' The ResourceManager is created on the first request for this type and reused for
                ' later values of the same enum.
                _resourceManagerDictonary.Add(enumtype, New ResourceManager(enumtype))
            End If

            Dim value As String = _resourceManagerDictonary(enumtype).GetString(enumValue.ToString())

            If String.IsNullOrEmpty(value) Then
                resourcevalue = enumtype.Name + "." + enumValue.ToString()
            Else
                resourcevalue = value
            End If
        Catch ex As Exception
            ' Any lookup failure, such as missing resources, gives the same fallback as an empty
            ' value, e.g. "ErrorEnum.FileNotExist".
            resourcevalue = enumtype.Name + "." + enumValue.ToString()
        End Try

        Return resourcevalue
    End Function
End Class
