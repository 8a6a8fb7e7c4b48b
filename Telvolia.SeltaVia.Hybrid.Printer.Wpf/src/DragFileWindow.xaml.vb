' Code-behind for a small drop-target window centred on the primary screen. Dragging over its text
' box is accepted only for exactly one existing file with a .pdf extension. Dropping passes each
' dropped path, in quotes, to a plugin executable in the application's base directory. Loading the
' window also sets its icon and raises UserShown, and a button closes the window.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports System.Windows
Imports System.Windows.Media.Imaging
Imports System.Windows.Controls.Image
Imports Telvolia.SeltaVia.Hybrid.Printer.Core
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

Public Class DragFileWindow
    Public Event UserShown()

    Private Sub TextBox_PreviewDragEnterOver(sender As Object, e As DragEventArgs)
        ' The flag starts True and any failed check clears it; the Finally block turns it into the
        ' cursor effect. For example, two PDFs give a count of 2 and the effect None, and one
        ' missing file also gives None.
        Dim valid = True

        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
                Dim filePaths() As String = e.Data.GetData(DataFormats.FileDrop, True)
                ' Exactly one path is required, so the loop below runs at most once.
                If filePaths.Count <> 1 Then
                    valid = False
                Else
                    For Each filePath In filePaths
                        If Not File.Exists(filePath) Then
                            valid = False
                            Exit For
                        End If

                        Dim fi As New FileInfo(filePath)
                        ' The comparison ignores case, so "A.PDF" is accepted.
                        If Not String.Equals(fi.Extension, ".pdf", StringComparison.OrdinalIgnoreCase) Then
                            valid = False
                            Exit For
                        End If
                    Next
                End If
            Else
                valid = False
            End If
        Catch ex As Exception
        Finally
            If valid Then
                e.Effects = DragDropEffects.All
            Else
                e.Effects = DragDropEffects.None
            End If
        End Try

        ' Handling the preview event keeps the TextBox's own drag handling from overriding the
        ' effect chosen here.
        e.Handled = True
    End Sub

    Private Sub TextBox_PreviewDrop(sender As Object, e As DragEventArgs)
        Dim files = e.Data.GetData(DataFormats.FileDrop, True)
        For Each f In files
            ' Starts one plugin process per dropped path. The quotes keep a path that contains
            ' spaces as a single command-line argument.
            System.Diagnostics.Process.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Telvolia.Printer.Plugin.exe"), ControlChars.Quote & CStr(f) & ControlChars.Quote)
        Next

        e.Handled = True
    End Sub

    Private Sub DragFileWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Centres the window using the primary screen's maximized-window size. For example, a
        ' width of 1920 and a window width of 400 give Left = 960 - 200 = 760.
        Me.Left = (SystemParameters.MaximizedPrimaryScreenWidth / 2) - Me.Width / 2
        Me.Top = (SystemParameters.MaximizedPrimaryScreenHeight / 2) - Me.Height / 2

        Try
            Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/" & "Telvolia.Printer.Wpf" & ";component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                stream.Dispose()
            End Using
        Catch ex As Exception

        End Try
        RaiseEvent UserShown()
    End Sub

    Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
        Me.Close()
    End Sub
End Class
