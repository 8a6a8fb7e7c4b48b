' Opens two web pages for creating letter jobs in the system browser when the user clicks the
' control's hyperlinks.
Imports System.Windows

Public Class CircularConfigurationControl

    Private Sub Hyperlink_Click_1(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://app.lettershop.example/Jobs/CreateSerial")
        Catch ex As Exception

        End Try

        ' Marking the click handled stops it from bubbling further, even if starting the browser
        ' failed.
        e.Handled = True
    End Sub

    Private Sub Hyperlink_Click_2(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://app.lettershop.example/Jobs/CreateMulti")
        Catch ex As Exception

        End Try

        e.Handled = True

    End Sub
End Class
