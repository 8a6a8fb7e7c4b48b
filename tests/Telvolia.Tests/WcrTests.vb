Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports Telvolia.SeltaVia.Hybrid.Common.Wcr
Imports Xunit

''' <summary>
''' Checks that WcrService.Recognize reads back what Create wrote. Block fills a Result with values
''' in every section and turns it into text with Create. That text is either drawn onto a PDF page
''' by Pdf or read back from a temporary file. AssertBlockValues then checks the fields Recognize
''' returns. Two further tests cover a PDF with no block and a block whose closing tag is missing.
''' </summary>
Public Class WcrTests
    ' PDFsharp finds no fonts of its own under Mono on Linux.
    Private Class DejaVuFonts
        Implements IFontResolver
        ''' <summary>
        ''' Every family and style maps to the single DejaVuSans face, so bold or italic requests
        ''' still render regular.
        ''' </summary>
        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("DejaVuSans")
        End Function
        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            ' Reads the font from a fixed system path on each call and throws if that file is not
            ' installed.
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf")
        End Function
    End Class

    ' One line of text per line of the given text, small enough that a whole block fits one page.
    Friend Shared Function Pdf(text As String) As Byte()
        ' The resolver is global, so it is set only when none exists and later calls keep the
        ' first one.
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFonts
        Dim doc As New PdfDocument
        Dim page = doc.AddPage()
        Using gfx = XGraphics.FromPdfPage(page)
            ' A 5-point font stepped 6 points apart from y = 12 puts a 100-line block's last line
            ' at 12 + 99 × 6 = 606.
            Dim font As New XFont("DejaVu Sans", 5)
            Dim y = 12.0
            ' CRLF is listed before LF so a Windows line break is not split into a line with a
            ' trailing CR. None keeps empty lines, so blank lines still take up space.
            For Each line In text.Split({vbCrLf, vbLf}, StringSplitOptions.None)
                gfx.DrawString(line, font, XBrushes.Black, 20, y)
                y += 6
            Next
        End Using
        Using ms As New MemoryStream
            doc.Save(ms)
            Return ms.ToArray
        End Using
    End Function

    Private Shared Function Block() As String
        Dim r As New Result With {.Filename = "brief.pdf", .Testmode = True, .Approve = True}
        r.CopyEmailAddresses.Add(" Copy@Example.org ")
        r.Email.Active = True : r.Email.Subject = "Ihr Auftrag" : r.Email.BodyHtml = "<p>Guten Tag</p><p class=""gruss"">Ihr Team</p>"
        r.Circular.Active = True : r.Circular.PageMark = "Seite 1" : r.Circular.PageCount = 3 : r.Circular.Attachments = True
        r.Copies.Active = True : r.Copies.Count = 2 : r.Copies.Text = "Kopie"
        r.PrintCopy.Active = True : r.PrintCopy.Printer = "Laser 2" : r.PrintCopy.Copies = 2
        r.Filing.Active = True : r.Filing.Path = "/tmp/archiv"
        r.PostManager.Group = "Vertrieb"
        r.DeMail.Mode = 1 : r.DeMail.Confidential = False
        r.Delivery.Active = True : r.Delivery.Tracking = True : r.Delivery.ReplyEnvelope = True
        r.Delivery.Recipient.Name = "Muster" : r.Delivery.Sender.City = "Berlin"
        ' The text Create returns is what both recognition tests feed to Recognize.
        Return New WcrService().Create(r, "Vorlage", True)
    End Function

    Private Shared Sub AssertBlockValues(r As Result)
        Assert.NotNull(r)
        Assert.Equal("brief.pdf", r.Filename)
        Assert.True(r.Testmode)
        Assert.True(r.Approve)
        Assert.Equal({"copy@example.org"}, r.CopyEmailAddresses)
        Assert.Equal("Ihr Auftrag", r.Email.Subject)
        Assert.Equal("<p>Guten Tag</p><p class=""gruss"">Ihr Team</p>", r.Email.BodyHtml)
        Assert.Equal("Seite 1", r.Circular.PageMark)
        Assert.Equal(3, r.Circular.PageCount)
        Assert.True(r.Circular.Attachments)
        Assert.Equal(2, r.Copies.Count)
        Assert.Equal("Kopie", r.Copies.Text)
        Assert.Equal("Laser 2", r.PrintCopy.Printer)
        Assert.Equal("/tmp/archiv", r.Filing.Path)
        Assert.Equal("Vertrieb", r.PostManager.Group)
        Assert.Equal(1, r.DeMail.Mode)
        ' Block never sets SignMethod, yet 101 is expected.
        Assert.Equal(101, r.Sign.SignMethod)
        Assert.True(r.Delivery.Tracking)
        Assert.True(r.Delivery.ReplyEnvelope)
        Assert.Equal("Muster", r.Delivery.Recipient.Name)
        Assert.Equal("Berlin", r.Delivery.Sender.City)
        Assert.Empty(r.Attachments)
    End Sub

    <Fact>
    Public Sub RecognizeReadsTheBlockCreateWroteOnTheFirstPdfPage()
        AssertBlockValues(New WcrService().Recognize(Pdf(Block())))
    End Sub

    <Fact>
    Public Sub RecognizeReadsTheBlockCreateWroteFromAnXmlSidecar()
        ' The fixed temp file name is overwritten on each run and never deleted. Recognize is
        ' given the file's text, not its path.
        Dim sidecar = Path.Combine(Path.GetTempPath(), "wcrtest.pdf.xml")
        File.WriteAllText(sidecar, Block())
        AssertBlockValues(New WcrService().Recognize(File.ReadAllText(sidecar)))
    End Sub

    <Fact>
    Public Sub RecognizeGivesNothingForAPdfWithoutBlock()
        ' Ordinary letter text yields Nothing rather than an exception.
        Assert.Null(New WcrService().Recognize(Pdf("Sehr geehrte Damen und Herren,")))
    End Sub

    <Fact>
    Public Sub RecognizeThrowsForABlockWithoutItsClosingTag()
        ' A block that opens without closing raises XmlException instead of returning Nothing.
        Assert.Throws(Of Xml.XmlException)(Function() New WcrService().Recognize("<BriefManager><Testmode>True</Testmode>"))
    End Sub
End Class
