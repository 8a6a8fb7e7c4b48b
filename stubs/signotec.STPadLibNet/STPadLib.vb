' Stand-in for signotec.STPadLibNet.STPadLib (the signotec signature pad): no pad is attached, so the count is 0 and every call that needs a pad fails.
Namespace signotec.STPadLibNet

    Public Class STPadLib

        ''' <summary>
        ''' Never raised here, since no pad can be opened. STPadLib raises it when a hot spot on the
        ''' pad is pressed.
        ''' </summary>
        Public Event SensorHotSpotPressed As EventHandler(Of SensorHotSpotPressedEventArgs)

        Public Function DeviceGetCount() As Integer
            Return 0
        End Function

        Public ReadOnly Property SignatureState As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property DisplayWidth As Integer
            Get
                Return 0
            End Get
        End Property

        Private Shared Function NoPad() As Exception
            Return New InvalidOperationException("No signature pad is attached.")
        End Function

        Public Function DeviceGetVersion(index As Integer) As Integer
            Throw NoPad()
        End Function

        Public Sub DeviceGetInfo(ByRef serial As String, ByRef type As Integer, index As Integer)
            Throw NoPad()
        End Sub

        Public Sub DeviceOpen(index As Integer)
            Throw NoPad()
        End Sub

        Public Sub DeviceClose(index As Integer)
            Throw NoPad()
        End Sub

        Public Sub DeviceSetLed(color As LedColorFlag)
            Throw NoPad()
        End Sub

        Public Sub DisplaySetImage(x As Integer, y As Integer, image As Bitmap)
            Throw NoPad()
        End Sub

        Public Sub SensorClearSignRect()
            Throw NoPad()
        End Sub

        Public Sub SensorSetSignRect(left As Integer, top As Integer, width As Integer, height As Integer)
            Throw NoPad()
        End Sub

        Public Sub SensorClearHotSpots()
            Throw NoPad()
        End Sub

        Public Function SensorAddHotSpot(left As Integer, top As Integer, width As Integer, height As Integer) As Integer
            Throw NoPad()
        End Function

        Public Sub SignatureStart()
            Throw NoPad()
        End Sub

        Public Sub SignatureCancel()
            Throw NoPad()
        End Sub

        Public Sub SignatureRetry()
            Throw NoPad()
        End Sub

        Public Function SignatureConfirm() As Integer
            Throw NoPad()
        End Function

        Public Function SignatureSaveAsStreamEx(resolution As Integer, width As Integer, height As Integer, penWidth As Integer, penColor As Color, options As SignatureImageFlag) As Bitmap
            Throw NoPad()
        End Function

    End Class

    Public Class SensorHotSpotPressedEventArgs
        Inherits EventArgs

        Public ReadOnly hotSpotId As Integer

        Public Sub New(hotSpotId As Integer)
            Me.hotSpotId = hotSpotId
        End Sub
    End Class

    Public Enum LedColorFlag
        Green
    End Enum

    <Flags>
    Public Enum SignatureImageFlag
        None = 0
    End Enum

End Namespace
