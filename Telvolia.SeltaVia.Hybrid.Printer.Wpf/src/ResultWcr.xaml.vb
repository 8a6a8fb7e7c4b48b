' Shows a text result and lets the user copy it to the clipboard as a single line. SetResult
' writes TextContent, which raises PropertyChanged so the bound view refreshes. On load the window
' icon is read from an application resource, and any failure there leaves the default icon.
Imports System.ComponentModel
Imports System.IO.Compression
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows
Imports System.Windows.Media.Imaging

Public Class ResultWcr
    Implements INotifyPropertyChanged
    Private _textContent As String
    Public Property TextContent As String
        Get
            Return _textContent
        End Get
        Set(value As String)
            _textContent = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TextContent"))
        End Set
    End Property

    Public Sub SetResult(result As String)
        TextContent = result
    End Sub

    Private Sub ResultWcr_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            Using strm As System.IO.Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                ' OnLoad reads the whole image into memory at once, so the stream can be closed
                ' right afterwards without breaking the icon.
                Me.Icon = BitmapFrame.Create(strm, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                strm.Dispose()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
        Me.Close()
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub Button_Click_2(sender As Object, e As RoutedEventArgs)
        Clipboard.Clear()
        ' Line breaks become spaces, then the regex collapses whitespace between tags: "<a>" +
        ' NewLine + "  <b>" becomes "<a>   <b>" and then "<a> <b>".
        Dim clipboardText As String = TextContent.Replace(Environment.NewLine, " ")
        Dim reg As Regex = New Regex(">\s+<")
        clipboardText = reg.Replace(clipboardText, "> <")
        Clipboard.SetText(clipboardText)
        MsgBox("Der Weißtext wurde in die Zwischenablage kopiert.", MsgBoxStyle.Information, "BriefManager - Weißtext")
    End Sub
End Class
