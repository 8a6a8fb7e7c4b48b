' Stand-in for the hybrid-mail provider's SOAP services: checks the credential, unzips and stores what it receives, counts pages, prices, keeps each account's balance and hands out job ids.
Imports ICSharpCode.SharpZipLib.Zip
Imports UglyToad.PdfPig

''' <summary>
''' An account the stand-in is started with; Balance is the contingent each job lowers by its net price.
''' </summary>
Public Class Account
    Public Username As String
    Public Password As String
    Public Balance As Double
End Class

''' <summary>
''' A request the provider turns down: it travels back in the reply's Result.
''' </summary>
Public Class Refusal
    Inherits Exception

    Public ReadOnly Number As Integer
    Public ReadOnly Code As String

    Public Sub New(number As Integer, code As String, message As String)
        MyBase.New(message)
        Me.Number = number
        Me.Code = code
    End Sub
End Class

''' <summary>
''' One instance serves every call, one at a time, so the balances and the job counter need no lock.
''' Error numbers: 1 wrong credential, 2 no or no valid file, 3 balance too low, 4 unknown
''' attachment, 5 missing recipient or transport, 6 no recipients in the CSV, 99 anything else.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class Provider
    Implements IBriefManager, IHttpSign

    Private ReadOnly _accounts As Dictionary(Of String, Account)
    Private ReadOnly _store As String
    Private _jobs As Integer

    Public Sub New(accounts As Dictionary(Of String, Account), store As String)
        _accounts = accounts
        _store = store
    End Sub

#Region "BriefManagerSoap"

    Public Function CheckAuth(request As HybridService.CheckAuthRequest) As HybridService.CheckAuthResponse Implements IBriefManager.CheckAuth
        Dim reply As New HybridService.CheckAuth_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account)
                                                               reply.Flags = HybridFlag.PostManager Or HybridFlag.DeMail
                                                               reply.UserGroups = Groups
                                                           End Sub)
        Return New HybridService.CheckAuthResponse With {.Body = New HybridService.CheckAuthResponseBody With {.Response = reply}}
    End Function

    Public Function GetSignature(request As HybridService.GetSignatureRequest) As HybridService.GetSignatureResponse Implements IBriefManager.GetSignature
        Dim reply As New HybridService.GetSignature_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account) reply.Signature = New HybridService.SignatureImage With {.Id = "SIG-" & account.Username, .Name = account.Username, .Image = Png(300, 100), .CreatedAt = DateTime.Now, .GroupId = Groups(0).Id})
        Return New HybridService.GetSignatureResponse With {.Body = New HybridService.GetSignatureResponseBody With {.Response = reply}}
    End Function

    Public Function GetAllowedSmsCountriesAndCodes(request As HybridService.GetAllowedSmsCountriesAndCodesRequest) As HybridService.GetAllowedSmsCountriesAndCodesResponse Implements IBriefManager.GetAllowedSmsCountriesAndCodes
        Dim reply As New HybridService.GetAllowedSmsCountriesAndCodes_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account) reply.Countries = SmsCountries.Select(Function(c) New HybridService.CountryCode With {.Country = c.Key, .Codes = Strings(c.Value)}).ToArray())
        Return New HybridService.GetAllowedSmsCountriesAndCodesResponse With {.Body = New HybridService.GetAllowedSmsCountriesAndCodesResponseBody With {.Response = reply}}
    End Function

    Public Function GetAllowedFaxCountries(request As HybridService.GetAllowedFaxCountriesRequest) As HybridService.GetAllowedFaxCountriesResponse Implements IBriefManager.GetAllowedFaxCountries
        Dim reply As New HybridService.GetAllowedFaxCountries_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account) reply.Countries = Strings(FaxCountries))
        Return New HybridService.GetAllowedFaxCountriesResponse With {.Body = New HybridService.GetAllowedFaxCountriesResponseBody With {.Response = reply}}
    End Function

    Public Function GetAttachments(request As HybridService.GetAttachmentsRequest) As HybridService.GetAttachmentsResponse Implements IBriefManager.GetAttachments
        Dim reply As New HybridService.GetAttachments_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account) reply.Attachments = Attachments.Where(Function(a) AttachmentGroups(a.Id).Contains(request.Body.GroupId)).ToArray())
        Return New HybridService.GetAttachmentsResponse With {.Body = New HybridService.GetAttachmentsResponseBody With {.Response = reply}}
    End Function

    Public Function GetCostObjects(request As HybridService.GetCostObjectsRequest) As HybridService.GetCostObjectsResponse Implements IBriefManager.GetCostObjects
        Dim reply As New HybridService.GetCostObjects_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account) reply.CostObjects = CostObjects.Where(Function(c) CostObjectGroups(c.Id).Contains(request.Body.GroupId)).ToArray())
        Return New HybridService.GetCostObjectsResponse With {.Body = New HybridService.GetCostObjectsResponseBody With {.Response = reply}}
    End Function

    Public Function GetContingent(request As HybridService.GetContingentRequest) As HybridService.GetContingentResponse Implements IBriefManager.GetContingent
        Dim reply As New HybridService.GetContingent_Response
        reply.Result = Answer(request.Body.Authentication, Sub(account) reply.Contingent = account.Balance)
        Return New HybridService.GetContingentResponse With {.Body = New HybridService.GetContingentResponseBody With {.Response = reply}}
    End Function

    Public Function CreateJob(request As HybridService.CreateJobRequest) As HybridService.CreateJobResponse Implements IBriefManager.CreateJob
        Dim reply As New HybridService.CreateJob_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim o = request.Body.Options, f = request.Body.File
                Dim files As New List(Of KeyValuePair(Of String, Byte()))
                Dim extra As Integer
                Dim pages = Receive(f, files, extra)
                reply.Price = Tariff.Price(o.Transport, pages + extra, f.Color, 1, o.Fax?.Recipient, o.Sms?.Recipient, o.Sms?.Message, f.PaymentForm)
                reply.PriceVAT = Gross(reply.Price)
                reply.JobId = Book(account, reply.Price, o.Testmode, files)
                reply.Contingent = account.Balance
            End Sub)
        Return New HybridService.CreateJobResponse With {.Body = New HybridService.CreateJobResponseBody With {.Response = reply}}
    End Function

    ''' <summary>
    ''' The document holds one letter per PageCount pages, or else one per page carrying PageMark;
    ''' attachments go with every letter.
    ''' </summary>
    Public Function CreateCircularJob(request As HybridService.CreateCircularJobRequest) As HybridService.CreateCircularJobResponse Implements IBriefManager.CreateCircularJob
        Dim reply As New HybridService.CreateCircularJob_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim b = request.Body, files As New List(Of KeyValuePair(Of String, Byte()))
                Dim extra As Integer
                Dim pages = Receive(b.File, files, extra)
                Dim letters As Integer
                If b.PageCount > 0 Then
                    letters = CInt(Math.Ceiling(pages / b.PageCount))
                ElseIf Not String.IsNullOrWhiteSpace(b.PageMark) Then
                    Using pdf = PdfDocument.Open(files(0).Value)
                        letters = pdf.GetPages().Count(Function(p) p.Text.Contains(b.PageMark))
                    End Using
                End If
                If letters = 0 Then Throw New Refusal(5, "CIRCULAR", "Keine Empfänger im Serienbrief gefunden")
                Dim net = Tariff.Price(b.Options.Transport, pages + extra * letters, b.File.Color, letters, Nothing, Nothing, Nothing, b.File.PaymentForm)
                reply.JobId = Book(account, net, b.Options.Testmode, files)
                reply.Contingent = account.Balance
            End Sub)
        Return New HybridService.CreateCircularJobResponse With {.Body = New HybridService.CreateCircularJobResponseBody With {.Response = reply}}
    End Function

    Public Function CreateSms(request As HybridService.CreateSmsRequest) As HybridService.CreateSmsResponse Implements IBriefManager.CreateSms
        Dim reply As New HybridService.CreateSms_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim o = request.Body.Options
                If o.Sms Is Nothing Then Throw New Refusal(5, "SMS", "Keine SMS angegeben")
                reply.Price = Tariff.Price(o.Transport, 0, False, 0, Nothing, o.Sms.Recipient, o.Sms.Message, 0)
                reply.PriceVAT = Gross(reply.Price)
                Dim sms = Text.Encoding.UTF8.GetBytes(String.Format("An: {0}{1}Von: {2}{1}{1}{3}", o.Sms.Recipient, vbLf, o.Sms.Sender, o.Sms.Message))
                reply.JobId = Book(account, reply.Price, o.Testmode, New List(Of KeyValuePair(Of String, Byte())) From {New KeyValuePair(Of String, Byte())("sms.txt", sms)})
                reply.Contingent = account.Balance
            End Sub)
        Return New HybridService.CreateSmsResponse With {.Body = New HybridService.CreateSmsResponseBody With {.Response = reply}}
    End Function

    Public Function CreateSafeTransferJob(request As HybridService.CreateSafeTransferJobRequest) As HybridService.CreateSafeTransferJobResponse Implements IBriefManager.CreateSafeTransferJob
        Dim reply As New HybridService.CreateJob_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim o = request.Body.Options
                If String.IsNullOrWhiteSpace(o.Recipient) Then Throw New Refusal(5, "RECIPIENT", "Kein Empfänger angegeben")
                If request.Body.Files Is Nothing OrElse request.Body.Files.Length = 0 Then Throw New Refusal(2, "FILE", "Keine Datei übergeben")
                Dim files As New List(Of KeyValuePair(Of String, Byte()))
                For Each f In request.Body.Files
                    Receive(f, files, 0)
                Next
                reply.Price = SafeTransfer(o.Level, request.Body.Files.Length)
                reply.PriceVAT = Gross(reply.Price)
                reply.JobId = Book(account, reply.Price, o.Testmode, files)
                reply.Contingent = account.Balance
            End Sub)
        Return New HybridService.CreateSafeTransferJobResponse With {.Body = New HybridService.CreateSafeTransferJobResponseBody With {.CreateSafeTransferJobResult = reply}}
    End Function

    Public Function CreateAdvertisingJob(request As HybridService.CreateAdvertisingJobRequest) As HybridService.CreateAdvertisingJobResponse Implements IBriefManager.CreateAdvertisingJob
        Dim reply As New HybridService.CreateAdvertisingJob_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim files As New List(Of KeyValuePair(Of String, Byte()))
                reply.Calculation = Advertise(request.Body.File, request.Body.Recipients, files)
                files.Add(New KeyValuePair(Of String, Byte())("empfaenger.csv", request.Body.Recipients))
                reply.JobId = Book(account, reply.Calculation.Price, request.Body.Options.Testmode, files)
                reply.Contingent = CDec(account.Balance)
            End Sub)
        Return New HybridService.CreateAdvertisingJobResponse With {.Body = New HybridService.CreateAdvertisingJobResponseBody With {.Response = reply}}
    End Function

    Public Function CalculateAdvertisingJob(request As HybridService.CalculateAdvertisingJobRequest) As HybridService.CalculateAdvertisingJobResponse Implements IBriefManager.CalculateAdvertisingJob
        Dim reply As New HybridService.CalculateAdvertisingJob_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                reply.Calculation = Advertise(request.Body.File, request.Body.Recipients, New List(Of KeyValuePair(Of String, Byte())))
                reply.Contingent = account.Balance
            End Sub)
        Return New HybridService.CalculateAdvertisingJobResponse With {.Body = New HybridService.CalculateAdvertisingJobResponseBody With {.Response = reply}}
    End Function

    Public Function CalculatePriceShort(request As HybridService.CalculatePriceShortRequest) As HybridService.CalculatePriceShortResponse Implements IBriefManager.CalculatePriceShort
        Dim reply As New HybridService.CalculatePriceInput_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim b = request.Body
                If b.PageWithRecipient Is Nothing OrElse CountPages(b.PageWithRecipient) = 0 Then Throw New Refusal(2, "FILE", "Keine Seite übergeben")
                reply.Price = Tariff.Price(b.Transport, b.Pages, b.Color, 1, b.FaxRecipient, b.SmsRecipient, b.SmsMessage, b.PaymentForm)
                reply.PriceVAT = Gross(reply.Price)
            End Sub)
        Return New HybridService.CalculatePriceShortResponse With {.Body = New HybridService.CalculatePriceShortResponseBody With {.Response = reply}}
    End Function

    Public Function CalculatePriceInput(request As HybridService.CalculatePriceInputRequest) As HybridService.CalculatePriceInputResponse Implements IBriefManager.CalculatePriceInput
        Dim reply As New HybridService.CalculatePriceInput_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim b = request.Body
                reply.Price = Tariff.Price(b.Transport, b.Pages, b.Color, 1, b.FaxRecipient, b.SmsRecipient, b.SmsMessage, b.PaymentForm)
                reply.PriceVAT = Gross(reply.Price)
            End Sub)
        Return New HybridService.CalculatePriceInputResponse With {.Body = New HybridService.CalculatePriceInputResponseBody With {.Response = reply}}
    End Function

    Public Function CalculatePriceDataSafe(request As HybridService.CalculatePriceDataSafeRequest) As HybridService.CalculatePriceDataSafeResponse Implements IBriefManager.CalculatePriceDataSafe
        Dim reply As New HybridService.CalculatePrice_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                reply.Price = SafeTransfer(request.Body.Level, request.Body.Files)
                reply.PriceVAT = Gross(reply.Price)
            End Sub)
        Return New HybridService.CalculatePriceDataSafeResponse With {.Body = New HybridService.CalculatePriceDataSafeResponseBody With {.CalculatePriceDataSafeResult = reply}}
    End Function

    Public Function GetAttachmentPreview(request As HybridService.GetAttachmentPreviewRequest) As HybridService.GetAttachmentPreviewResponse Implements IBriefManager.GetAttachmentPreview
        Dim reply As New HybridService.GetAttachmentPreview_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Dim found = Attachment(request.Body.AttachmentId)
                reply.Preview = New HybridService.ArrayOfBase64Binary
                For i = 1 To If(request.Body.FirstPageOnly, 1, found.Pages)
                    reply.Preview.Add(Png(210, 297))
                Next
            End Sub)
        Return New HybridService.GetAttachmentPreviewResponse With {.Body = New HybridService.GetAttachmentPreviewResponseBody With {.Response = reply}}
    End Function

    Public Function PreviewDocumentFirstPage(request As HybridService.PreviewDocumentFirstPageRequest) As HybridService.PreviewDocumentFirstPageResponse Implements IBriefManager.PreviewDocumentFirstPage
        Dim reply As New HybridService.PreviewDocumentFirstPage_Response
        reply.Result = Answer(request.Body.Authentication,
            Sub(account)
                Receive(request.Body.PdfFile, New List(Of KeyValuePair(Of String, Byte())), 0)
                Dim width = If(request.Body.width > 0, request.Body.width, 400)
                reply.PreviewImage = Png(width, width * 297 \ 210)
            End Sub)
        Return New HybridService.PreviewDocumentFirstPageResponse With {.Body = New HybridService.PreviewDocumentFirstPageResponseBody With {.Response = reply}}
    End Function

#End Region

#Region "httpSignSoap"

    Public Function SignCheckAuth(request As HttpSignService.CheckAuthRequest) As HttpSignService.CheckAuthResponse Implements IHttpSign.CheckAuth
        Dim reply As New HttpSignService.CheckAuth_Response
        reply.Result = SignResult(Run(request.Body.Authentication?.Username, request.Body.Authentication?.Password, Sub(account)
                                                                                                                   End Sub))
        Return New HttpSignService.CheckAuthResponse With {.Body = New HttpSignService.CheckAuthResponseBody With {.Response = reply}}
    End Function

    Public Function SignGetContingent(request As HttpSignService.GetContingentRequest) As HttpSignService.GetContingentResponse Implements IHttpSign.GetContingent
        Dim reply As New HttpSignService.GetContingent_Response
        reply.Result = SignResult(Run(request.Body.Authentication?.Username, request.Body.Authentication?.Password, Sub(account) reply.Contingent = New HttpSignService.ContingentRemaining With {.Remaining = account.Balance}))
        Return New HttpSignService.GetContingentResponse With {.Body = New HttpSignService.GetContingentResponseBody With {.Response = reply}}
    End Function

#End Region

    ''' <summary>Runs the work for the account the credential names, and gives the Result of the reply.</summary>
    Private Function Answer(credential As HybridService.Credential, work As Action(Of Account)) As HybridService.Result
        Dim refused = Run(credential?.Username, credential?.Password, work)
        If refused Is Nothing Then Return New HybridService.Result With {.ErrorNumber = 0}
        Return New HybridService.Result With {.ErrorNumber = refused.Number, .ErrorCode = refused.Code, .ErrorMessage = refused.Message}
    End Function

    Private Function SignResult(refused As Refusal) As HttpSignService.Result
        If refused Is Nothing Then Return New HttpSignService.Result With {.ErrorNumber = 0}
        Return New HttpSignService.Result With {.ErrorNumber = refused.Number, .ErrorCode = refused.Code, .ErrorMessage = refused.Message}
    End Function

    Private Function Run(username As String, password As String, work As Action(Of Account)) As Refusal
        Dim account As Account = Nothing
        If username Is Nothing OrElse Not _accounts.TryGetValue(username, account) OrElse account.Password <> password Then
            Return New Refusal(1, "AUTH", "Benutzername oder Passwort ungültig")
        End If
        Try
            work(account)
            Return Nothing
        Catch ex As Refusal
            Return ex
        Catch ex As Exception
            Console.Error.WriteLine(ex)
            Return New Refusal(99, "ERROR", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Unzips the file and its uploaded attachments into files (the document first) and gives the
    ''' document's pages; extra gets the pages the attachments add (letter papers, methods 2 and
    ''' 128, lie under the pages and add none).
    ''' </summary>
    Private Function Receive(file As HybridService.File, files As List(Of KeyValuePair(Of String, Byte())), ByRef extra As Integer) As Integer
        If file Is Nothing OrElse (file.CompressedBytes Is Nothing AndAlso file.Bytes Is Nothing) Then Throw New Refusal(2, "FILE", "Keine Datei übergeben")
        Dim document = If(file.Bytes, Unzip(file.CompressedBytes).Value)
        files.Add(New KeyValuePair(Of String, Byte())(If(String.IsNullOrWhiteSpace(file.Filename), "dokument.pdf", Path.GetFileName(file.Filename)), document))
        Dim pages = CountPages(document)
        extra = 0
        For Each a In If(file.Attachments, New HybridService.ArrayOfJobAttachment)
            Dim count = If(a.Method = 0, Math.Max(a.Count, 1), 0)
            If a.CompressedAttachment IsNot Nothing OrElse a.Attachment IsNot Nothing Then
                Dim entry = If(a.Attachment IsNot Nothing, New KeyValuePair(Of String, Byte())("anlage.pdf", a.Attachment), Unzip(a.CompressedAttachment))
                files.Add(New KeyValuePair(Of String, Byte())(files.Count & "_" & entry.Key, entry.Value))
                extra += CountPages(entry.Value) * count
            ElseIf Not String.IsNullOrWhiteSpace(a.ServerSideAttachment) Then
                extra += Attachment(a.ServerSideAttachment).Pages * count
            End If
        Next
        Return pages
    End Function

    ''' <summary>The name and bytes of the archive's first entry.</summary>
    Private Shared Function Unzip(compressed As Byte()) As KeyValuePair(Of String, Byte())
        Try
            Using zip As New ZipInputStream(New MemoryStream(compressed)), data As New MemoryStream
                Dim entry = zip.GetNextEntry()
                If entry Is Nothing Then Throw New Refusal(2, "FILE", "Leeres Archiv")
                zip.CopyTo(data)
                Return New KeyValuePair(Of String, Byte())(Path.GetFileName(entry.Name.Replace("\"c, "/"c)), data.ToArray())
            End Using
        Catch ex As ZipException
            Throw New Refusal(2, "FILE", "Archiv nicht lesbar: " & ex.Message)
        End Try
    End Function

    Private Shared Function CountPages(pdf As Byte()) As Integer
        Try
            Using document = PdfDocument.Open(pdf)
                Return document.NumberOfPages
            End Using
        Catch ex As Exception
            Throw New Refusal(2, "FILE", "Keine gültige PDF-Datei")
        End Try
    End Function

    ''' <summary>
    ''' Prices an advertising job: the CSV's first line names the columns (";" or ","), every further
    ''' line is a recipient, international when its Land/Country column names another country than
    ''' Germany.
    ''' </summary>
    Private Function Advertise(file As HybridService.File, csv As Byte(), files As List(Of KeyValuePair(Of String, Byte()))) As HybridService.AdvertisingPrice
        Dim extra As Integer
        Dim pages = Receive(file, files, extra) + extra
        Dim lines = Text.Encoding.UTF8.GetString(If(csv, {})).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        If lines.Length < 2 Then Throw New Refusal(6, "CSV", "Keine Empfänger in der CSV-Datei")
        Dim separator = If(lines(0).Contains(";"), ";"c, ","c)
        Dim column = Array.FindIndex(lines(0).Split(separator), Function(h) {"land", "country"}.Contains(h.Trim(""""c, " "c).ToLower()))
        Dim international = lines.Skip(1).Count(Function(l)
                                                     Dim fields = l.Split(separator)
                                                     Dim country = If(column >= 0 AndAlso column < fields.Length, fields(column).Trim(""""c, " "c).ToLower(), "")
                                                     Return Not {"", "d", "de", "deu", "deutschland", "germany"}.Contains(country)
                                                 End Function)
        Dim recipients = lines.Length - 1, national = recipients - international
        Dim production = Math.Round(recipients * pages * If(file.Color, 0.25, 0.1), 2)
        Dim fee = 5.0
        Dim price As New HybridService.AdvertisingPrice With {
            .Recipients = recipients,
            .Enveloping = file.Enveloping,
            .National = New HybridService.AdvertisingPriceRegion With {.Recipients = national, .Postage = Amount(national * 0.85)},
            .International = New HybridService.AdvertisingPriceRegion With {.Recipients = international, .Postage = Amount(international * 1.1)},
            .Production = New HybridService.AdvertisingPriceProduction With {.Price = Amount(production)},
            .Tailoring = Amount(recipients * 0.02),
            .ProcessingFees = {New HybridService.AdvertisingPriceProcessingFee With {.Title = "Bearbeitung", .Price = Amount(fee)}}}
        price.Price = Math.Round(price.National.Postage.PriceMember + price.International.Postage.PriceMember + production + price.Tailoring.PriceMember + fee, 2)
        price.PriceVAT = Gross(price.Price)
        Return price
    End Function

    Private Shared Function Amount(net As Double) As HybridService.Price
        Return New HybridService.Price With {.PriceMember = Math.Round(net, 2), .PriceVAT = Gross(net)}
    End Function

    Private Shared Function Strings(values As IEnumerable(Of String)) As HybridService.ArrayOfString
        Dim list As New HybridService.ArrayOfString
        list.AddRange(values)
        Return list
    End Function

    ''' <summary>
    ''' Accepts a job: lowers the balance by its net price (a test-mode job costs nothing), hands out
    ''' the next job id and stores the received files in a folder named after it.
    ''' </summary>
    Private Function Book(account As Account, net As Double, testmode As Boolean, files As List(Of KeyValuePair(Of String, Byte()))) As String
        Dim charge = If(testmode, 0, net)
        If charge > account.Balance Then Throw New Refusal(3, "CONTINGENT", String.Format(Globalization.CultureInfo.InvariantCulture, "Guthaben nicht ausreichend ({0:0.00} EUR, benötigt {1:0.00} EUR)", account.Balance, charge))
        account.Balance = Math.Round(account.Balance - charge, 2)
        _jobs += 1
        Dim id = String.Format("PS-{0:000000}", _jobs)
        Dim folder = Path.Combine(_store, id)
        Directory.CreateDirectory(folder)
        For Each f In files
            IO.File.WriteAllBytes(Path.Combine(folder, f.Key), f.Value)
        Next
        Console.WriteLine(String.Format(Globalization.CultureInfo.InvariantCulture, "{0} {1}: {2} file(s), {3:0.00} EUR, balance {4:0.00} EUR", id, account.Username, files.Count, charge, account.Balance))
        Return id
    End Function

End Class
