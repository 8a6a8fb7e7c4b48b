Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class DeliveryPostCreateWindow
    Implements INotifyPropertyChanged

    Public Event UserShown()
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Dim _telvoliaService As TelvoliaService

    Private Sub DeliveryPostCreateWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' BitmapCacheOption.OnLoad decodes the whole icon before the stream is released at the
            ' end of the Using block. If the resource cannot be found or decoded, the error is
            ' caught, and the window keeps its default icon.
            Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/" & "Telvolia.Printer.Wpf" & ";component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                stream.Dispose()
            End Using
        Catch ex As Exception

        End Try
        ' Raised after the icon attempt, whether or not that attempt succeeded.
        RaiseEvent UserShown()
    End Sub
End Class
