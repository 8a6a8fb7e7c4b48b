' Stand-in for Syncfusion.Windows.PdfViewer.PdfDocumentView: load, page count and text through PdfPig; printing is a device and does nothing here.
Namespace Syncfusion.Windows.PdfViewer

    Public Class PdfDocumentView

        Private _doc As UglyToad.PdfPig.PdfDocument
        Private ReadOnly _printerSettings As New PdfViewerPrinterSettings

        Public Sub Load(path As String)
            Unload(True)
            _doc = UglyToad.PdfPig.PdfDocument.Open(File.ReadAllBytes(path))
        End Sub

        Public Sub Unload(dispose As Boolean)
            If _doc IsNot Nothing Then
                _doc.Dispose()
                _doc = Nothing
            End If
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(_doc Is Nothing, 0, _doc.NumberOfPages)
            End Get
        End Property

        ''' <summary>Text of page pageNumber (counted from 1, as its caller counts pages), line by line in content order.</summary>
        Public Function ExtractText(pageNumber As Integer, ByRef textLines As Pdf.TextLines) As String
            textLines = New Pdf.TextLines
            Return UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor.ContentOrderTextExtractor.GetText(_doc.GetPage(pageNumber))
        End Function

        Public Property PrintFromPage As Integer

        Public Property PrintToPage As Integer

        Public ReadOnly Property PrinterSettings As PdfViewerPrinterSettings
            Get
                Return _printerSettings
            End Get
        End Property

        ''' <summary>No printer is attached here: the call returns without printing.</summary>
        Public Sub Print(printerName As String)
        End Sub

    End Class

    Public Class PdfViewerPrinterSettings
        Public Property ShowPrintStatusDialog As Boolean = True
        Public Property Copies As Integer = 1
        Public Property DocumentName As String
    End Class

End Namespace
