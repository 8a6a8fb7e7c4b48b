Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Xunit

Public Class ModelTests
    ''' <summary>
    ''' The dialogs recalculate the price only on Changed(True); parts replaced later, as
    ''' SettingsService.Load replaces Circular, are still followed.
    ''' </summary>
    <Fact>
    Public Sub SettingsChangedTellsWhetherThePriceMayChange()
        Dim settings As New Settings("BriefManager")
        Dim seen As New List(Of Boolean)
        AddHandler settings.Changed, Sub(price) seen.Add(price)

        settings.Printing.Color = True
        settings.Smtp.Hostname = "localhost"
        settings.TempAttachments.Add(New Attachment With {.File = "anlage.pdf", .Pages = 1})
        settings.Circular = New CircularJobOptions
        settings.Circular.Active = True

        Assert.Equal({True, False, True, True}, seen.ToArray())
    End Sub

    ''' <summary>
    ''' The queue stores a job as XML (XmlSerializer) and the print server receives it over WCF
    ''' (DataContractSerializer); the channel bits, settings and attachments must survive both.
    ''' </summary>
    <Fact>
    Public Sub PrintJobSurvivesTheQueueAndTheWire()
        Dim job As New PrintJob With {.Channel = PrintModeEnum.Print Or PrintModeEnum.Fax, .SourceFile = "brief.pdf"}
        job.Settings.Printing.Duplex = True
        job.Settings.TempAttachments.Add(New Attachment With {.File = "anlage.pdf", .Pages = 2})
        job.Settings.WcrResult = New Telvolia.SeltaVia.Hybrid.Common.Wcr.Result With {.Filename = "brief.pdf"}

        Dim xml As New XmlSerializer(GetType(PrintJob))
        Dim writer As New StringWriter
        xml.Serialize(writer, job)
        Dim stored = CType(xml.Deserialize(New StringReader(writer.ToString())), PrintJob)

        Dim wire As New DataContractSerializer(GetType(PrintJob))
        Dim stream As New MemoryStream
        wire.WriteObject(stream, job)
        stream.Position = 0
        Dim received = CType(wire.ReadObject(stream), PrintJob)

        For Each copy In {stored, received}
            Assert.Equal(PrintModeEnum.Print Or PrintModeEnum.Fax, copy.Channel)
            Assert.True(copy.Settings.Printing.Duplex)
            Assert.Equal("anlage.pdf", copy.Settings.TempAttachments.Single().File)
            Assert.Equal("brief.pdf", copy.Settings.WcrResult.Filename)
        Next
    End Sub
End Class
