' Captures a handwritten signature from a sign pad through the shared SignatureService and hands
' it to the host as PNG bytes. On Loaded it checks for a pad. In tag mode it finds the signer's
' page and name in the PDF, then starts a capture. The service's SignatureUsed and Cancel events
' end the capture and refresh command state. Three routed commands (get, use, cancel) enable
' themselves from Image, Signing and the pad flag, and the host learns the outcome through
' UseSignature or Cancel. Init must run before the control loads, because Loaded reads the
' settings and the file path.
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows

Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class SignatureControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach. Setting the field to Nothing on Unloaded
    ''' detaches them, and Loaded assigns it again.
    ''' </summary>
    Private WithEvents _signatureService As SignatureService
    ''' <summary>
    ''' Set once in New from the service. Loaded clears it when the tag lookup fails, which disables
    ''' both the get and the use commands.
    ''' </summary>
    Private _hasSignPad As Boolean = False
    Private _settings As Settings
    Private _isSigning As Boolean = False
    Private _file As String = String.Empty

    Public Sub Init(ByRef settings As Settings, ByVal [file] As String)
        _settings = settings
        _file = [file]
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Event UseSignature(image As Byte())
    Public Event Cancel()

    ''' <summary>
    ''' Stays 1 unless a tag lookup in Loaded supplies another page.
    ''' </summary>
    Private _page As Integer = 1

    Public Property Page As Integer
        Get
            Return _page
        End Get
        Set(value As Integer)
            _page = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Page"))
        End Set
    End Property

    Private _signer As String = String.Empty

    Public Property Signer As String
        Get
            Return _signer
        End Get
        Set(value As String)
            _signer = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Signer"))
        End Set
    End Property

    Private _image As Byte() = Nothing

    Public Property Image As Byte()
        Get
            Return _image
        End Get
        Set(value As Byte())
            _image = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Image"))
        End Set
    End Property

    Private _signing As Boolean = False

    Public Property Signing As Boolean
        Get
            Return _signing
        End Get
        Set(value As Boolean)
            _signing = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Signing"))
        End Set
    End Property

    Private Sub CommandCancel_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandCancel_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        RaiseEvent Cancel()
        ' Cancel is raised while Signing is still True, so its handlers see the capture as active.
        Signing = False
        e.Handled = True
    End Sub

    Private Sub CommandUseSignature_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Use becomes possible only after SignatureUsed has stored an image and a pad is present.
        e.CanExecute = Me.Image IsNot Nothing AndAlso _hasSignPad
        e.Handled = True
    End Sub

    Private Sub CommandUseSignature_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        RaiseEvent UseSignature(Me.Image)
        Signing = False
        e.Handled = True
    End Sub

    Private Sub CommandGetSignature_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        ' Blocks a second capture while one is running.
        e.CanExecute = _hasSignPad AndAlso Not Me.Signing
        e.Handled = True
    End Sub

    Private Sub CommandGetSignature_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        ' Clearing the old image first keeps Use disabled until the new signature arrives.
        Me.Image = Nothing
        Me.Signing = True
        _signatureService.GetSignature(_settings.Signature.Color)
        e.Handled = True
    End Sub

    Public Sub New()
        InitializeComponent()
        _signatureService = SignatureService.Instance
        _hasSignPad = _signatureService.HasPad()
    End Sub

    Private Sub _signatureService_Cancel() Handles _signatureService.Cancel
        Me.Signing = False
        ' The posted work runs on the UI dispatcher. InvalidateRequerySuggested makes WPF re-run
        ' the CanExecute handlers, so the buttons reflect the cleared Signing flag.
        Application.Current.Dispatcher.BeginInvoke(
            Sub()
                Me.btnSign.Focus()
                System.Windows.Input.CommandManager.InvalidateRequerySuggested()
            End Sub)
    End Sub

    Private Sub _signatureService_SignatureUsed(signature As Bitmap) Handles _signatureService.SignatureUsed
        ' The service's Bitmap is encoded as PNG. Assigning Image raises PropertyChanged for any
        ' bound preview.
        Using stream As New MemoryStream()
            signature.Save(stream, Imaging.ImageFormat.Png)
            Me.Image = stream.ToArray()
        End Using
        Me.Signing = False
        Application.Current.Dispatcher.BeginInvoke(
            Sub()
                Me.btnUse.Focus()
                System.Windows.Input.CommandManager.InvalidateRequerySuggested()
            End Sub)
    End Sub

    Private Sub GetSignatureControl_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' Dropping the WithEvents reference unhooks this control from the shared service instance.
        _signatureService = Nothing
    End Sub

    Private Sub GetSignatureControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        _signatureService = SignatureService.Instance
        ' Without a pad, the user is warned and Cancel lets the host close the control before any
        ' capture starts.
        If Not _hasSignPad Then
            MsgBox("Sie benötigen ein Signatur-Pad um diese Funktion zu nutzen!", MsgBoxStyle.Critical, "BriefManager - Unterschrift")
            RaiseEvent Cancel()
            Return
        Else

            ' Tag mode reads the signature tag's position from the PDF at _file to show the page
            ' and signer.
            If _settings.Signature.SignatureType = SignatureTypes.TagSignature Then
                Dim signerPosition = PdfService.GetSignerPosition(_file, _settings.Signature.SignatureTag)

                If signerPosition IsNot Nothing Then
                    Me.Page = signerPosition.Page
                    Me.Signer = signerPosition.Signer
                Else
                    MsgBox("Die Textmarke zur Positionierung der Unterschrift wurde nicht gefunden!", MsgBoxStyle.Information, "BriefManager - Unterschrift")
                    ' Clearing the flag leaves the get and use commands disabled, and the early
                    ' Return skips starting a capture.
                    _hasSignPad = False
                    Return
                End If
            Else
                ' Without a tag there is no signer name, so its label is hidden.
                Application.Current.Dispatcher.BeginInvoke(Sub() Me.lblSigner.Visibility = Visibility.Collapsed)
            End If
            Me.Signing = True
            Me.Image = Nothing
            _signatureService.GetSignature(_settings.Signature.Color)
        End If

    End Sub

End Class
