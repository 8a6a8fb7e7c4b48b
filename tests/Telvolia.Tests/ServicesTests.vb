Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports PdfSharp.Pdf.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Xunit

''' <summary>
''' Checks the local services without the print server: settings in the registry, zipping, the job
''' store and PDF editing.
''' </summary>
Public Class ServicesTests

    <Fact>
    Public Sub SettingsAreSavedWithTheSecretsEncryptedAndLoadedBackPlain()
        ' A new name on each run gives the settings their own registry key, so leftovers from an
        ' earlier run can neither pass nor fail the test.
        Dim name = "Test " & Guid.NewGuid().ToString("N")
        Dim settings As New Settings(name)
        settings.Authentication.Username = "kunde"
        settings.Authentication.Password = "geheim"
        settings.AccessKey = "zugang"
        settings.Testmode = True
        settings.ShowSettings = False
        Try
            SettingsService.Save(settings)

            ' The raw stored value is read directly, bypassing SettingsService: the user name must
            ' appear in it, while the password and access key must not.
            Dim stored = CStr(Microsoft.Win32.Registry.GetValue(SettingsService.RegistryName & name, "Settings", ""))
            Assert.Contains("kunde", stored)
            Assert.DoesNotContain("geheim", stored)
            Assert.DoesNotContain("zugang", stored)
            ' The caller's object keeps the plain values.
            Assert.Equal("geheim", settings.Authentication.Password)

            Dim loaded = SettingsService.Load(name)
            Assert.Equal("geheim", loaded.Authentication.Password)
            Assert.Equal("zugang", loaded.AccessKey)
            Assert.True(loaded.Testmode)
            ' Stored with the print dialog off: the helper's silent path stays.
            Assert.False(loaded.ShowSettings)
        Finally
            ' False keeps DeleteSubKeyTree from throwing when Save never created the key, so the
            ' cleanup cannot hide the assertion that actually failed.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Contoso Software\Hybrid\" & name, False)
        End Try
    End Sub

    <Fact>
    Public Sub ZipHoldsTheGivenFileAndUnzipsToIt()
        Dim bytes = Text.Encoding.UTF8.GetBytes("Brief an Frau Muster")
        Dim zip = CompressionService.Compress(bytes, "brief.pdf", 12)

        Using archive As New ZipFile(New MemoryStream(zip))
            Assert.Equal("brief.pdf", archive(0).Name)
            ' ZipEntry.Size is the uncompressed length, so it must equal the input, and
            ' TestArchive(True) also reads the data and checks it.
            Assert.Equal(bytes.Length, archive(0).Size)
            Assert.True(archive.TestArchive(True))
        End Using
        Assert.Equal(bytes, CompressionService.DeCompress(zip))
    End Sub

    <Fact>
    Public Sub QueuedJobIsReadBackListedForItsUserAndDeleted()
        Dim storage = StorageService.Instance
        Dim job As New PrintJob With {.SourceFile = "brief.pdf"}
        job.Settings.Username = "user-" & Guid.NewGuid().ToString("N")

        Assert.True(storage.Add(job))
        ' Add gives the job an Id that parses as a Guid; reading it back by that Guid shows what
        ' was stored, not the caller's object.
        Dim read = storage.GetEntryById(New Guid(job.Id))
        Assert.Equal("brief.pdf", read.SourceFile)
        Assert.Equal(job.Settings.Username, read.Settings.Username)
        Assert.False(read.Threaded)
        Assert.Equal(job.Id, Assert.Single(storage.GetEntries(job.Settings.Username)).Id)

        storage.DeleteEntry(job)
        Assert.Null(storage.GetEntryById(New Guid(job.Id)))
    End Sub

    <Fact>
    Public Sub PdfIsMergedCountedRotatedAndTrimmed()
        ' Merge returns the bytes of both files in order, two pages and then one, and these are
        ' written to a temp file for the page edits.
        Dim merged = PdfService.Merge(MakePdf(2), MakePdf(1))
        Assert.Equal(3, PdfService.PageCount(merged))

        Dim file = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, merged)
        ' Page numbers count from 1: page 2 is rotated, then page 1 is removed, so the rotated
        ' page moves to the front. If either call counted from 0, the checks below would fail.
        PdfService.RotatePage(file, 2)
        PdfService.RemovePage(file, 1)
        ' Past the last page nothing changes.
        PdfService.RemovePage(file, 5)

        Assert.Equal(2, PdfService.PageCount(file))
        Using doc = PdfReader.Open(file, PdfDocumentOpenMode.Import)
            Assert.Equal(90, doc.Pages(0).Rotate)
            Assert.Equal(0, doc.Pages(1).Rotate)
        End Using
    End Sub

    <Fact>
    Public Sub StampPutsTheJobIdOnEveryPage()
        Dim pdf = IO.File.ReadAllBytes(MakePdf(2))
        PdfService.StampFile(pdf, "J-4711")

        Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Assert.Equal(2, doc.NumberOfPages)
            ' PdfPig reads the text back from each page, so the stamp must be real page text on
            ' both pages.
            Assert.All(doc.GetPages(), Sub(page) Assert.Contains("J-4711", page.Text))
        End Using
    End Sub

End Class
