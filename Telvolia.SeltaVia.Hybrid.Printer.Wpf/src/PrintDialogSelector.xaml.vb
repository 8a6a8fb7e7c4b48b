' Switches one window between a selector grid and a detail grid, resizing it to 650 by 400 for the
' detail view and back to 550 by 300 for the selector.
Imports System.Windows

Public Class PrintDialogSelectorWindow

    Private Sub buttonHybrid_Click_1(sender As Object, e As RoutedEventArgs)
        gridSelector.Visibility = System.Windows.Visibility.Collapsed
        gridDetail.Visibility = System.Windows.Visibility.Visible
        Me.Width = 650
        Me.Height = 400
    End Sub

    Private Sub buttonBack_Click_1(sender As Object, e As RoutedEventArgs)
        gridSelector.Visibility = System.Windows.Visibility.Visible
        gridDetail.Visibility = System.Windows.Visibility.Collapsed
        Me.Width = 550
        Me.Height = 300
    End Sub
End Class
