' Adds initialization events, file and settings setters, and three tab flags to
' PrintDialogControl; each tab flag returns True.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports System.Windows

Partial Public Class PrintDialogControl

    Public Event Initializing()
    Public Event InitializingComplete(ByVal elapsed As TimeSpan)

    Public Sub SetFile(ByVal file As String)
    End Sub

    Public Sub SetSettings(ByVal settings As Settings)
    End Sub

    ''' <summary>
    ''' Always True, so anything that shows or hides the preview tab based on this flag always sees
    ''' it as available.
    ''' </summary>
    Public ReadOnly Property IsPreviewTab As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property IsSendTab As Boolean
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property IsCalculatePriceTab As Boolean
        Get
            Return True
        End Get
    End Property
End Class
