' Drives a signotec signature pad through one shared instance. GetSignature opens the first
' device, shows a background image, sets the signing area and three touch hotspots, and starts
' capture. Hotspot presses arrive in the event handler, which cancels, clears or confirms the
' capture. Results leave only through events: SignatureUsed with the rendered bitmap, or Cancel.
' The pen colour passed to GetSignature is kept in a field until UseSignature renders the image.
Imports signotec.STPadLibNet
Imports System.Drawing

Public Class SignatureService

    ''' <summary>
    ''' Log
    ''' </summary>
    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(SignatureService))

    Private WithEvents _stPad As STPadLib

    ''' <summary>
    ''' Singleton
    ''' </summary>
    Private Shared _instance As New Lazy(Of SignatureService)(Function() New SignatureService())

    Public Event SignatureUsed(signature As System.Drawing.Bitmap)
    Public Event Cancel()

    Private _color As Integer = 0

    Private Sub New()
        _stPad = New STPadLib()
    End Sub

    Public Shared ReadOnly Property Instance As SignatureService
        Get
            Return _instance.Value
        End Get
    End Property

    Public Function HasPad() As Boolean
        Return (_stPad.DeviceGetCount() > 0)
    End Function

    ''' <summary>
    ''' A stored image counts only if the setting is not empty or whitespace.
    ''' </summary>
    Public Function HasImage() As Boolean
        Return (Not String.IsNullOrWhiteSpace(My.Settings.SignatureImage))
    End Function

    Public Function GetImage() As String
        Return My.Settings.SignatureImage
    End Function

    Public Sub GetSignature(ByVal color As Integer)
        _color = color

        Dim stPadVersion As Integer = _stPad.DeviceGetVersion(0)

        ' A capture still running from an earlier call is cancelled and its device closed before
        ' device 0 is opened again.
        CloseDevice()

        Dim infoStr As String = String.Empty
        Dim stPadType As Integer = 0
        _stPad.DeviceGetInfo(infoStr, stPadType, 0)

        _stPad.DeviceOpen(0)
        _stPad.DeviceSetLed(LedColorFlag.Green)

        Dim defaultMultiplier As Integer = 1

        _stPad.SensorClearSignRect()
        _stPad.SensorClearHotSpots()

        ' Type values 11 and 12 take the first layout with fixed coordinates, and any other type
        ' uses the second, whose two right hotspots are placed from DisplayWidth; for example, a
        ' width of 320 puts them at x 117 and 222, each 85 wide.
        If stPadType = 11 OrElse stPadType = 12 Then
            ' Display Image on Display
            _stPad.DisplaySetImage(0, 0, My.Resources.Example3_omega)

            ' Set SensorSignRectangle
            _stPad.SensorSetSignRect(28, 158 * defaultMultiplier, 584, 280)

            ' Set HotSpots
            _stPad.SensorAddHotSpot(28 * defaultMultiplier, 25 * defaultMultiplier, 165 * defaultMultiplier, 62 * defaultMultiplier)
            _stPad.SensorAddHotSpot(238 * defaultMultiplier, 25 * defaultMultiplier, 165 * defaultMultiplier, 62 * defaultMultiplier)
            _stPad.SensorAddHotSpot(448 * defaultMultiplier, 25 * defaultMultiplier, 165 * defaultMultiplier, 62 * defaultMultiplier)
        Else
            ' Display Image on Display
            _stPad.DisplaySetImage(0, 0, My.Resources.DefaultBitmap_sigma)

            ' Set SensorSignRectangle
            _stPad.SensorSetSignRect(0, 43 * defaultMultiplier, 0, 0)

            ' Set HotSpots (Sensorbehandlung) relativ zum Bild position
            _stPad.SensorAddHotSpot(12 * defaultMultiplier, 9 * defaultMultiplier, 85 * defaultMultiplier, 33 * defaultMultiplier)
            _stPad.SensorAddHotSpot(_stPad.DisplayWidth - 203 * defaultMultiplier, 9 * defaultMultiplier, 85 * defaultMultiplier, 33 * defaultMultiplier)
            _stPad.SensorAddHotSpot(_stPad.DisplayWidth - 98 * defaultMultiplier, 9 * defaultMultiplier, 85 * defaultMultiplier, 33 * defaultMultiplier)
        End If

        ' Start Signature
        _stPad.SignatureStart()
    End Sub

    Private Sub _stPad_SensorHotSpotPressed(ByVal sender As Object, ByVal e As SensorHotSpotPressedEventArgs) Handles _stPad.SensorHotSpotPressed
        ' Ids follow the order in which GetSignature added the hotspots: the first is cancel, the
        ' second clear and the third save.
        Select Case e.hotSpotId
            Case 0
                ' Cancel
                CancelSignature()
                Exit Select
            Case 1
                ' Clear
                ClearSignature()
                Exit Select
            Case 2
                ' Save
                UseSignature()
                Exit Select
        End Select
    End Sub

    Public Sub CancelSignature()
        ' Only a running capture is cancelled and its device closed, but Cancel is raised in
        ' either case.
        If _stPad.SignatureState Then
            _stPad.SignatureCancel()
            _stPad.DeviceClose(0)
        End If

        RaiseEvent Cancel()
    End Sub

    Public Sub CloseDevice()

        If _stPad.SignatureState Then
            _stPad.SignatureCancel()
            _stPad.DeviceClose(0)
        End If

    End Sub

    Public Sub ClearSignature()
        _stPad.SignatureRetry()
    End Sub

    Public Sub UseSignature()
        _stPad.SignatureConfirm()
        ' The colour stored by GetSignature is used for the rendered image, and the device is
        ' closed before SignatureUsed is raised, so handlers get the bitmap after the pad has been
        ' released.
        Dim img As Bitmap = _stPad.SignatureSaveAsStreamEx(600, 0, 0, 0, Color.FromArgb(_color), CType(4688, SignatureImageFlag))

        _stPad.DeviceClose(0)

        RaiseEvent SignatureUsed(img)
    End Sub

End Class
