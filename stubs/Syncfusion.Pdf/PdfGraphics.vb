' Stand-in for Syncfusion.Pdf.Graphics (Syncfusion.Pdf.Base): text drawn on a page, handing the work on to PDFsharp's XGraphics.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Namespace Syncfusion.Pdf.Graphics

    Public Class PdfGraphics

        Private ReadOnly _owner As PdfDocumentBase
        Private ReadOnly _index As Integer

        Friend Sub New(owner As PdfDocumentBase, index As Integer)
            _owner = owner
            _index = index
        End Sub

        ''' <summary>point is in points from the page's top left corner, as the text's top left.</summary>
        Public Sub DrawString(s As String, font As PdfFont, brush As PdfBrush, point As System.Drawing.PointF)
            Using gfx = XGraphics.FromPdfPage(_owner.Inner.Pages(_index), XGraphicsPdfPageOptions.Append)
                gfx.DrawString(s, font.Inner, brush.Inner, point.X, point.Y, XStringFormats.TopLeft)
            End Using
        End Sub

    End Class

    Public Enum PdfFontFamily
        Helvetica = 0
        Courier = 1
        TimesRoman = 2
    End Enum

    Public MustInherit Class PdfFont
        Friend Inner As XFont
    End Class

    ''' <summary>PDFsharp has no fonts of its own here: every family is drawn with the failsafe font that PDFsharp ships.</summary>
    Public Class PdfStandardFont
        Inherits PdfFont

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
        End Sub

        Public Sub New(fontFamily As PdfFontFamily, size As Single)
            Inner = New XFont(fontFamily.ToString(), size)
        End Sub
    End Class

    Public Class PdfBrush
        Friend Inner As XBrush
    End Class

    Public NotInheritable Class PdfBrushes
        Public Shared ReadOnly Property Black As PdfBrush
            Get
                Return New PdfBrush With {.Inner = XBrushes.Black}
            End Get
        End Property
    End Class

End Namespace
