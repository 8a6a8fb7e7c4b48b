Imports System.Resources

Public Class EnumResourceManager
    Private Shared _resourceManagerDictonary As New Dictionary(Of Type, ResourceManager)

    Public Shared Function GetString(enumValue As [Enum]) As String
        If enumValue Is Nothing Then Throw New ArgumentNullException("enumValue")
        Dim enumType = enumValue.GetType()
        Try
            If Not _resourceManagerDictonary.ContainsKey(enumType) Then
                ' One ResourceManager is created per enum type and reused on later calls.
                _resourceManagerDictonary.Add(enumType, New ResourceManager(enumType))
            End If
            Dim result = _resourceManagerDictonary.Item(enumType).GetString(enumValue.ToString)
            If String.IsNullOrEmpty(result) Then Return enumType.Name & "." & enumValue.ToString   'Không tìm thấy trả về tên giá trị do dev định nghĩa
            Return result
        Catch ex As Exception
            Return enumType.Name & "." & enumValue.ToString   'Không tìm thấy trả về tên giá trị do dev định nghĩa
        End Try
    End Function

End Class
