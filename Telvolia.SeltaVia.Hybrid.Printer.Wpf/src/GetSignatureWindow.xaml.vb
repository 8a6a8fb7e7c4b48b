' Code-behind for a dialog that hosts a signature control. Init stores the settings and passes
' them, with a file path, to the control. The control then reports either Cancel, which closes the
' window, or UseSignature, whose image bytes are written into the settings' Signature and end the
' dialog with a True result. The signature service singleton is fetched in the constructor, and
' the Closing handler closes its device.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Media.Imaging
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Partial Public Class GetSignatureWindow

    Private _settings As Settings
    Private _signatureService As SignatureService

    Public Sub Init(ByRef settings As Settings, ByVal file As String)
        Me._settings = settings
        SignatureControl1.Init(settings, file)
    End Sub

    Private Sub SignatureControl1_Cancel() Handles SignatureControl1.Cancel
        Me.Close()
    End Sub

    Private Sub SignatureControl1_UseSignature(ByVal image As Byte()) Handles SignatureControl1.UseSignature
        Me._settings.Signature.Image = image
        ' Setting DialogResult on a window shown with ShowDialog also closes it, which runs the
        ' Closing handler.
        Me.DialogResult = True
    End Sub

    ' Event handler for window closing event
    Private Sub GetSignatureWindow_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Close the device before closing the window
        _signatureService.CloseDevice()
    End Sub

    ' Event handler for window loaded event
    Private Sub GetSignatureWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/" & "Telvolia.Printer.Wpf" & ";component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                stream.Dispose()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ' Constructor
    Public Sub New()
        ' Initialize component
        InitializeComponent()
        ' Assigned at construction, so the service is available before the Closing handler can
        ' call CloseDevice.
        _signatureService = SignatureService.Instance
    End Sub

End Class
