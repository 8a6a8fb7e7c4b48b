Imports System.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Server.Service
Imports Wcr = Telvolia.SeltaVia.Hybrid.Common.Wcr
Imports Xunit

''' <summary>
''' The helper's (Printer.Plugin's Main.Run) silent path for one PDF argument, step by step as Run takes it, against the print
''' server as ServerTests hosts it (paused, so the job stays as it arrived).
''' </summary>
<Collection("Server")>
Public Class PluginTests
    Implements IClassFixture(Of ServerHost)

    Private ReadOnly _server As IBMService

    Public Sub New(host As ServerHost)
        _server = host.Server
        _server.PauseSending()
    End Sub

    <Fact>
    Public Sub ATaggedPdfReachesThePrintServerWithTheTagsRecipientsAndOptions()
        ' In the temp folder itself, where OptimizePdf writes its copy.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
        IO.File.WriteAllBytes(file, WcrTests.Pdf("<BriefManager><Testmode>True</Testmode><Optimize>True</Optimize>" & vbLf &
            "<Printing><Duplex>True</Duplex></Printing>" & vbLf &
            "<Email><Active>True</Active><Recipient>kunde@example.org</Recipient><Subject>Rechnung 4711</Subject></Email>" & vbLf &
            "<Copies><Active>True</Active><Count>2</Count><Text>Kopie</Text></Copies></BriefManager>"))
        IO.File.WriteAllText(file & ".xml", "<BriefManager><Circular><Active>True</Active></Circular><Fax><Active>True</Active><Recipient>0049301234567</Recipient></Fax></BriefManager>")

        ' Run with the file alone: no /SENDTO, the tags of the PDF, then of its sidecar. A fresh install opens
        ' PrintDialog; stored settings with ShowSettings off take the silent path followed here.
        Dim s = SettingsService.Load(String.Empty)
        Assert.True(s.ShowSettings)
        s.ShowSettings = False
        s.DeleteSource = True
        Tools.HandleWcrResult(Wcr.WcrService.Instance.Recognize(IO.File.ReadAllBytes(file)), s)
        Tools.HandleWcrResult(Wcr.WcrService.Instance.Recognize(IO.File.ReadAllText(file & ".xml")), s)
        s.Username = Tools.GetWindowsUsername()
        Assert.False(s.Signature.Active)
        Assert.True(s.IsOptimizeEnabled)
        Dim optimized = PdfService.OptimizePdf(file)
        Assert.False(String.IsNullOrWhiteSpace(optimized))
        Assert.True(TelvoliaService.Instance.SendJob(s, optimized, PrintModeEnum.EasyPrint).Success)

        Dim job = _server.GetPrintQueueEntries().Single(Function(j) j.SourceFile = optimized)
        Assert.Equal(PrintModeEnum.EasyPrint, job.Channel)
        With job.Settings
            Assert.Equal({"kunde@example.org", "Rechnung 4711", "0049301234567", "Kopie", Environment.UserDomainName & "\" & Environment.UserName},
                         {.EmailRecipient.Recipient, .EmailRecipient.Subject, .FaxTransport.Recipient, .Copies.Text, .Username})
            Assert.Equal(2, .Copies.Count)
            Assert.True(.EmailRecipient.Active AndAlso .FaxTransport.Active AndAlso .Circular.Active AndAlso .Copies.Active AndAlso .Printing.Duplex AndAlso .Testmode AndAlso .DeleteSource)
        End With
        Assert.True(_server.DisablePrintJob(job.Id) AndAlso _server.DeletePrintJob(job.Id))
    End Sub

End Class
