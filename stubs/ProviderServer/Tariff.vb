' Stand-in for the hybrid-mail provider's price list and account data: plain rules of its own, the same for every account.
Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' What every account is offered: its user groups, the group's server-side attachments and cost
''' objects, and the countries SMS and fax may go to.
''' </summary>
Public Module Catalog

    Public ReadOnly Groups As HybridService.UserGroup() = {
        New HybridService.UserGroup With {.Id = "G1", .Title = "Zentrale"},
        New HybridService.UserGroup With {.Id = "G2", .Title = "Vertrieb"}}

    ''' <summary>Type 1 is a letter paper, type 0 an attachment; AttachmentGroups names the groups that see each.</summary>
    Public ReadOnly Attachments As HybridService.Attachment() = {
        New HybridService.Attachment With {.Id = "P1", .Title = "Briefpapier", .Type = 1, .Pages = 1, .Filename = "briefpapier.pdf", .Description = "Briefpapier der Zentrale"},
        New HybridService.Attachment With {.Id = "A1", .Title = "AGB", .Type = 0, .Pages = 2, .Filename = "agb.pdf", .Description = "Allgemeine Geschäftsbedingungen"}}

    Public ReadOnly AttachmentGroups As New Dictionary(Of String, String()) From {{"P1", {"G1", "G2"}}, {"A1", {"G1"}}}

    Public ReadOnly CostObjects As HybridService.CostObject() = {
        New HybridService.CostObject With {.Id = "K1", .Title = "Kostenstelle 100", .Type = 0},
        New HybridService.CostObject With {.Id = "K2", .Title = "Kostenträger 200", .Type = 1}}

    Public ReadOnly CostObjectGroups As New Dictionary(Of String, String()) From {{"K1", {"G1", "G2"}}, {"K2", {"G2"}}}

    ''' <summary>SMS countries with their mobile prefixes; a recipient is country, prefix and number.</summary>
    Public ReadOnly SmsCountries As New Dictionary(Of String, String()) From {{"0049", {"0151", "0160", "0170", "0171"}}, {"0043", {"0664", "0676"}}}

    Public ReadOnly FaxCountries As String() = {"0049", "0043", "0041"}

    Public Function Attachment(id As String) As HybridService.Attachment
        Dim found = Attachments.FirstOrDefault(Function(a) a.Id = id)
        If found Is Nothing Then Throw New Refusal(4, "ATTACHMENT", "Anlage nicht gefunden: " & id)
        Return found
    End Function

    ''' <summary>The preview renderer: a blank white PNG of the given size.</summary>
    Public Function Png(width As Integer, height As Integer) As Byte()
        Using image As New Bitmap(Math.Max(width, 1), Math.Max(height, 1)), ms As New MemoryStream
            Using g = Graphics.FromImage(image)
                g.Clear(Color.White)
            End Using
            image.Save(ms, ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

End Module

''' <summary>
''' Net prices in euros; the gross price adds 19 % VAT.
''' Letter (Print): 0.85 postage per letter plus 0.10 per page (0.25 in colour), registered
''' (PostDeliver) 3.50 more per letter, payment form 2 0.30 more per letter. Fax: 0.12 per page.
''' E-mail 0.05, signature 1.00, Swisscom signature 1.50, De-Mail 0.39 (confirmed 0.59) per job.
''' SMS: per 160 characters 0.09 premium, 0.07 standard. Safe transfer: 0.50 per file and level.
''' Advertising: production per letter as a letter's pages, postage 0.85 national and 1.10
''' international, tailoring 0.02 per recipient, one processing fee of 5.00.
''' </summary>
Public Module Tariff

    Public Const Vat As Double = 0.19

    Public Function Gross(net As Double) As Double
        Return Math.Round(net * (1 + Vat), 2)
    End Function

    Public Function Price(transport As Integer, pages As Integer, color As Boolean, letters As Integer, faxRecipient As String, smsRecipient As String, smsMessage As String, paymentForm As Integer) As Double
        If transport = 0 Then Throw New Refusal(5, "TRANSPORT", "Kein Versandweg angegeben")
        Dim net As Double = 0
        If (transport And PrintModeEnum.Print) <> 0 Then
            net += letters * (0.85 + If((transport And PrintModeEnum.PostDeliver) <> 0, 3.5, 0) + If(paymentForm = 2, 0.3, 0)) + pages * If(color, 0.25, 0.1)
        End If
        If (transport And PrintModeEnum.Fax) <> 0 Then
            If Not FaxCountries.Any(Function(c) Number(faxRecipient).StartsWith(c)) Then Throw New Refusal(5, "FAX", "Faxnummer fehlt oder Land nicht erlaubt")
            net += pages * 0.12
        End If
        If (transport And PrintModeEnum.EMail) <> 0 Then net += 0.05
        If (transport And PrintModeEnum.ElectronigSignature) <> 0 Then net += 1.0
        If (transport And PrintModeEnum.SwisscomSign) <> 0 Then net += 1.5
        If (transport And PrintModeEnum.DeMailSend) <> 0 Then net += 0.39
        If (transport And PrintModeEnum.DeMailConfirmedSend) <> 0 Then net += 0.59
        If (transport And (PrintModeEnum.SmsPremium Or PrintModeEnum.SmsStandard)) <> 0 Then
            Dim recipient = Number(smsRecipient)
            If Not SmsCountries.Any(Function(c) c.Value.Any(Function(code) recipient.StartsWith(c.Key & code.Substring(1)) OrElse recipient.StartsWith(c.Key & code))) Then
                Throw New Refusal(5, "SMS", "SMS-Empfänger fehlt oder Land/Vorwahl nicht erlaubt")
            End If
            Dim parts = Math.Max(1, CInt(Math.Ceiling(If(smsMessage, "").Length / 160.0)))
            net += parts * If((transport And PrintModeEnum.SmsPremium) <> 0, 0.09, 0.07)
        End If
        Return Math.Round(net, 2)
    End Function

    Public Function SafeTransfer(level As Integer, files As Integer) As Double
        Return Math.Round(files * 0.5 * Math.Max(level, 1), 2)
    End Function

    ''' <summary>Digits only, "+" becoming "00".</summary>
    Private Function Number(text As String) As String
        Return New String(If(text, "").Replace("+", "00").Where(Function(c) Char.IsDigit(c)).ToArray())
    End Function

End Module
