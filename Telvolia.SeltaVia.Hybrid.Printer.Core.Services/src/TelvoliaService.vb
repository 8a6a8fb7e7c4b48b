' Wraps the remote SOAP job service in a lazily created singleton: most methods map a
' Model.Settings object into HybridService request objects, call the service on a new
' BriefManagerSoapClient, and turn the response's Result.ErrorNumber into a result object or an
' exception. SendJob first hands work to the local spooler and falls back to SendJobSoap, which
' also copy-prints, archives and deletes sources after a success. Authenticate refreshes feature
' flags, groups, country lists and PostManager caches kept as XML strings in My.Settings, which
' the lookup methods deserialize on each call. Most settings writes lock My.Settings and run
' between Reload and Save.
Imports System.Collections.Generic
Imports System.IO
Imports System.ServiceModel
Imports System.Threading
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Drawing.Printing

Public Class TelvoliaService
    ''' <summary>
    ''' Shared log4net logger for the whole class; several catch blocks log here before they
    ''' rethrow, wrap the exception, or turn the failure into flags on a result object.
    ''' </summary>
    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(TelvoliaService))
    ''' <summary>
    ''' Lazy(Of T) with its default thread-safety mode builds exactly one instance on the first read
    ''' of Instance, even when several threads read it at the same moment; the private constructor
    ''' leaves this as the only way to obtain one.
    ''' </summary>
    Private Shared _instance As New Lazy(Of TelvoliaService)(Function() New TelvoliaService())

    ''' <summary>
    ''' Raised by Authenticate only after every settings refresh in it has finished, so handlers can
    ''' reread My.Settings and see the new flags, groups and caches.
    ''' </summary>
    Public Event MySettingsChanged()
    ''' <summary>
    ''' Raised by SendJobSms once for each non-blank extra recipient, just before that recipient's
    ''' SMS request; the recipient taken from SmsTransport.Recipient does not raise it.
    ''' </summary>
    Public Event SendingTo(ByVal recipient As String)

    Public Shared ReadOnly Property Instance As TelvoliaService
        Get
            Return _instance.Value
        End Get
    End Property

    ''' <summary>
    ''' Private and empty so callers must go through Instance; the class has no instance fields, and
    ''' the data it shares between calls lives in My.Settings.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' Returns the country prefixes for SMS. Only type 1 reads the list cached by
    ''' UpdateFaxSmsSettings; any other type, and type 1 with nothing cached, yield the single entry
    ''' "0049". With a cached list of two entries the result holds their two Country values in
    ''' stored order. The XML is deserialized on every call, so a list saved by Authenticate is
    ''' visible on the next call. A cached but empty list returns an empty result, not the default.
    ''' </summary>
    Public Shared Function GetSmsCountries(ByVal type As Integer) As List(Of String)
        Dim result As New List(Of String)
        If type = 1 Then
            If Not String.IsNullOrWhiteSpace(My.Settings.SmsCountryCodes) Then
                Dim res As List(Of SmsCountryCodes) = CType(XmlService.XMLDeSerialize(Of List(Of SmsCountryCodes))(My.Settings.SmsCountryCodes), List(Of SmsCountryCodes))
                For Each pair In res
                    result.Add(pair.Country)
                Next
            Else
                result.Add("0049")
            End If
        Else
            result.Add("0049")
        End If
        Return result
    End Function

    ''' <summary>
    ''' Looks up the dial codes cached for one country. With no cached XML, or no entry whose
    ''' Country equals the argument exactly, the result is an empty new list. Otherwise the matching
    ''' entry's Codes list is sorted in place and returned; because that list comes from a fresh
    ''' deserialization, the sort never touches the stored setting. Sorting compares strings, not
    ''' numbers, so "170" comes before "20".
    ''' </summary>
    Public Shared Function GetSmsCodes(ByVal country As String) As List(Of String)
        Dim result As New List(Of String)
        If Not String.IsNullOrWhiteSpace(My.Settings.SmsCountryCodes) Then
            Dim pair As SmsCountryCodes = CType(XmlService.XMLDeSerialize(Of List(Of SmsCountryCodes))(My.Settings.SmsCountryCodes), List(Of SmsCountryCodes)).Where(Function(a) a.Country = country).FirstOrDefault
            If pair Is Nothing Then Return result
            pair.Codes.Sort()
            Return pair.Codes
        Else
            Return result
        End If
    End Function

    ''' <summary>
    ''' Returns the fax country list cached by UpdateFaxSmsSettings, or the single default "0049"
    ''' when nothing has been cached yet; the local result list is only used on that default path.
    ''' </summary>
    Public Shared Function GetFaxCountries() As List(Of String)
        Dim result As New List(Of String)
        If Not String.IsNullOrWhiteSpace(My.Settings.FaxCountries) Then
            Return CType(XmlService.XMLDeSerialize(Of List(Of String))(My.Settings.FaxCountries), List(Of String))
        Else
            result.Add("0049")
            Return result
        End If
    End Function

    ''' <summary>
    ''' Builds and submits an advertising job: the main file, optional note paper and up to two
    ''' attachments go into one HybridService.File, and the raw CSV bytes are sent alongside it. A
    ''' missing response or non-zero ErrorNumber throws ApplicationException; success shows a tray
    ''' balloon with job id and prices. job.Price is the same object CalculateAdvertisingPrice
    ''' fills, including clearing Process when the contingent is not enough, and Process is sent
    ''' here as Approve.
    ''' </summary>
    Public Sub SendAdvertisingJob(ByVal settings As Model.Settings, ByRef job As Model.AdvertisingJob)
        Try
            Dim fileEnt As New HybridService.File
            fileEnt.Attachments = New HybridService.ArrayOfJobAttachment
            fileEnt.NotePaper = New HybridService.NotePaper
            Dim fileJob As New FileInfo(job.File)
            Dim fileCsv As New FileInfo(job.CSV)
            With fileEnt
                .Filename = fileJob.Name
                .Color = job.Color
                .Duplex = job.Duplex
                .Enveloping = job.Enveloping
                .HeavyPaper = job.HeavyPaper
                .Borderless = job.Borderless
                ' NotePaper 1 attaches a first-page letterhead: a path ending in .pdf
                ' (case-insensitive) is uploaded compressed with Method 2, any other non-blank
                ' value is passed as a server-side attachment id with Method 0. NotePaper 2 names
                ' a stock paper and its weight instead; other values add nothing.
                Select Case job.NotePaper
                    Case 1
                        If Not String.IsNullOrWhiteSpace(job.NotePaperFirstPage) Then
                            If job.NotePaperFirstPage.ToLower.EndsWith(".pdf") Then
                                .Attachments.Add(New HybridService.JobAttachment() With {.Method = 2, .Count = 1, .CompressedAttachment = CompressionService.Compress(File.ReadAllBytes(job.NotePaperFirstPage), "eBriefPapier.pdf", 9)})
                            Else
                                .Attachments.Add(New HybridService.JobAttachment() With {.Method = 0, .Count = 1, .ServerSideAttachment = job.NotePaperFirstPage})
                            End If
                        End If
                    Case 2
                        If Not String.IsNullOrWhiteSpace(job.OwnPaper) Then
                            .NotePaper.Name = job.OwnPaper
                            .NotePaper.Weight = job.OwnPaperWeight
                        End If
                End Select
                ' Every payload in this class is compressed with the same call shape: the bytes, a
                ' name passed along with them, and level 9.
                .CompressedBytes = CompressionService.Compress(File.ReadAllBytes(job.File), fileJob.Name, 9)
                ' The optional attachments are always uploaded under the fixed names anlage1.pdf
                ' and anlage2.pdf with one copy each, whatever their real file names are.
                If Not String.IsNullOrWhiteSpace(job.Attachment1) Then
                    .Attachments.Add(New HybridService.JobAttachment() With {.Count = 1, .Method = 0, .CompressedAttachment = CompressionService.Compress(File.ReadAllBytes(job.Attachment1), "anlage1.pdf", 9)})
                End If
                If Not String.IsNullOrWhiteSpace(job.Attachment2) Then
                    .Attachments.Add(New HybridService.JobAttachment() With {.Count = 1, .Method = 0, .CompressedAttachment = CompressionService.Compress(File.ReadAllBytes(job.Attachment2), "anlage2.pdf", 9)})
                End If
            End With
            Dim options As New HybridService.Options()
            Dim result As HybridService.CreateAdvertisingJob_Response
            With options
                ' Advertising jobs ignore settings.Testmode and settings.Approve: test mode is
                ' always off and approval comes from the price check stored on job.Price.
                .Testmode = False
                .Approve = job.Price.Process
                ' A new GUID on every call, so resubmitting the same job object creates a separate
                ' client transaction; the id is not stored anywhere.
                .ClientTransactionId = Guid.NewGuid.ToString
                .Feedback = settings.Feedback
                .TimeToDeliver = DateTime.Now
                .TackAttachments = False
                ' Transport is a fixed 1 here, whereas SendJobSoap sends its computed
                ' PrintModeEnum mask.
                .Transport = 1
                .IgnoreConsolidatedConsignment = True
                ' Key=value strings naming product, version and user; GroupId and the two cost
                ' object entries are appended only when the PostManager fields are non-blank, in
                ' the same format SendJobSoap and SendJobSms use.
                .ParamList = New HybridService.ArrayOfString1
                .ParamList.Add("Product=" & My.Application.Info.ProductName)
                .ParamList.Add("Version=" & My.Application.Info.Version.ToString)
                .ParamList.Add("Username=" & settings.Username)

                If Not String.IsNullOrWhiteSpace(settings.PostManager.Group) Then .ParamList.Add("GroupId=" & settings.PostManager.Group)
                If Not String.IsNullOrWhiteSpace(settings.PostManager.CostObjectType0) Then .ParamList.Add("CostObjectType0=" & settings.PostManager.CostObjectType0)
                If Not String.IsNullOrWhiteSpace(settings.PostManager.CostObjectType1) Then .ParamList.Add("CostObjectType1=" & settings.PostManager.CostObjectType1)
            End With
            Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                ' The CSV file is read from disk only at this point, after the main file and
                ' attachments were already read and compressed, so a missing CSV fails after that
                ' work is done.
                result = biz.CreateAdvertisingJob(CreateProxyAuthentication(settings.Authentication), options, fileEnt, File.ReadAllBytes(job.CSV))
            End Using
            ' Both checks throw ApplicationException, the second with the service's message
            ' followed by its error code in parentheses; the catch below rethrows it unchanged.
            If result Is Nothing Then Throw New ApplicationException("no valid response from service")
            If result.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", result.Result.ErrorMessage, result.Result.ErrorCode))
            ' The balloon text is German and formats both prices with #,##0.00, so 1234.5 shows
            ' with two decimals and a thousands separator taken from the current culture.
            Dim msg As String = String.Format("Datum: {0} Uhr" & vbNewLine & "Auftrags-ID: {1}" & vbNewLine & "Kosten: {2:#,##0.00} € (Netto: {3:#,##0.00} €)" & vbNewLine & "Anschreiben: {4}" & vbNewLine & "CSV-Datei: {5}", DateTime.Now.ToString("dd.MM.yyyy HH:mm"), result.JobId, result.Calculation.PriceVAT, result.Calculation.Price, fileJob.Name, fileCsv.Name)
            ' A temporary NotifyIcon exists only to show this balloon; closing or clicking the
            ' balloon disposes it so the tray icon disappears again.
            Dim balloonIcon As New System.Windows.Forms.NotifyIcon With {.Icon = My.Resources.program_logo_cc_sizes, .Visible = True}
            AddHandler balloonIcon.BalloonTipClosed, Sub() balloonIcon.Dispose()
            AddHandler balloonIcon.BalloonTipClicked, Sub() balloonIcon.Dispose()
            balloonIcon.ShowBalloonTip(1000, "BriefManager - Auftrag angenommen", msg, System.Windows.Forms.ToolTipIcon.Info)

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sends a set of files as one secure-transfer job. Each path becomes a HybridService.File with
    ''' its name and compressed bytes, in list order; recipient, body, level and the other options
    ''' come from settings.DataSafe. Service errors set CCError with the service message, transport
    ''' and unexpected exceptions set Error with a German user text, and the method returns a result
    ''' in every case instead of throwing.
    ''' </summary>
    Public Function SendSafeTransfer(ByVal settings As Model.Settings, ByVal files As List(Of String)) As SendJobResult
        Dim result As New SendJobResult
        Try
            ' Created directly rather than through CreateProxy; the inner Try closes it after a
            ' response and aborts it on any exception before handing the exception to the outer
            ' handlers.
            Dim biz As New HybridService.BriefManagerSoapClient()
            Try
                Dim auth As HybridService.Credential = CreateProxyAuthentication(settings.Authentication)
                Dim options As New HybridService.SafeTransferOptions
                ' Upper bound files.Count - 1 gives one slot per path: three files give
                ' safeFiles(0) to safeFiles(2) and idx ends at 3. An empty list gives a
                ' zero-length array, which is still sent.
                Dim safeFiles(files.Count - 1) As HybridService.File
                Dim idx As Integer = 0
                For Each file In files
                    Dim fInfo As New FileInfo(file)
                    safeFiles(idx) = New HybridService.File
                    safeFiles(idx).Filename = fInfo.Name
                    safeFiles(idx).CompressedBytes = CompressionService.Compress(IO.File.ReadAllBytes(file), fInfo.Name, 9)
                    idx += 1
                Next

                ' settings.Approve is inverted, as in SendJobSoap: a True setting sends Approve =
                ' False to the service.
                options.Approve = Not settings.Approve
                options.TimeToDeliver = DateTime.Now
                options.Recipient = settings.DataSafe.Recipient
                options.Body = settings.DataSafe.Body
                options.Confirmation = settings.DataSafe.Confirmation
                options.Level = settings.DataSafe.Level
                options.MobilNumber = settings.DataSafe.MobilNumber
                options.Sender = settings.DataSafe.Sender
                options.Subject = settings.DataSafe.Subject
                options.Testmode = settings.Testmode
                options.ClientTransactionId = Guid.NewGuid.ToString()

                options.ParamList = New HybridService.ArrayOfString
                options.ParamList.Add("Product=" & My.Application.Info.ProductName)
                options.ParamList.Add("Version=" & My.Application.Info.Version.ToString)
                options.ParamList.Add("Username=" & settings.Username)
                Dim res = biz.CreateSafeTransferJob(auth, options, safeFiles)
                ' A non-zero ErrorNumber is reported through CCError and CCErrorDescription and
                ' leaves Success False; only a zero ErrorNumber copies JobId, prices and
                ' contingent and sets Success.
                If res.Result.ErrorNumber <> 0 Then
                    result.CCError = True
                    result.CCErrorDescription = res.Result.ErrorMessage
                Else
                    result.JobId = res.JobId
                    result.Price = res.Price
                    result.PriceVat = res.PriceVAT
                    result.Contingent = res.Contingent
                    result.Success = True
                End If
                biz.Close()
            Catch
                biz.Abort()
                Throw
            End Try
        Catch ex As EndpointNotFoundException
            ' This handler returns at once, while the two below fall through to the Return after
            ' the Try; the caller sees the same kind of result either way.
            _logger.Warn("No connection", ex)
            result.Error = True
            result.ErrorDescription = "Keine Verbindung zu TELVOLIA post. Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen."
            Return result
        Catch ex As ServiceModel.Security.SecurityNegotiationException
            _logger.Warn("Security error", ex)
            result.Error = True
            result.ErrorDescription = "Keine Verbindung zu TELVOLIA post. Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen."
        Catch ex As Exception
            _logger.Fatal("Exception", ex)
            result.Error = True
            result.ErrorDescription = "Es ist ein Systemfehler aufgetreten. Bitte prüfen Sie die Log-Datei für weitere Informationen."
        End Try
        Return result
    End Function

    ''' <summary>
    ''' sends a job to the BMspooler service
    ''' </summary>
    Public Function SendJob(ByVal settings As Model.Settings, ByVal file As String, ByVal channel As Definitions.PrintModeEnum) As SendJobResult
        ' Hands the job to the local spooler first. Before that, every temp attachment without
        ' PostManagerId is copied into the temp folder and redirected to the copy with
        ' DeleteSource set. Any failure of the spooler path, including a False reply from
        ' AddPrintJob, falls back to SendJobSoap with background False, so the caller gets a
        ' SendJobResult unless SendJobSoap itself throws.
        Try
            Try
                _logger.DebugFormat("Checking for attachments to copy local")
                ' Copy failures are only logged; the job still goes on with whichever attachments
                ' were already redirected before the failure.
                If settings.TempAttachments.Any Then
                    For Each attachment In settings.TempAttachments
                        If String.IsNullOrWhiteSpace(attachment.PostManagerId) Then
                            _logger.InfoFormat("creating local temp copy for attachment => {0}", attachment.File)
                            Dim fInfo As New IO.FileInfo(attachment.File)
                            ' Name collision handling: if the temp folder already holds
                            ' report.pdf, the loop tries 0_report.pdf, then 1_report.pdf and so on
                            ' until a free name is found.
                            Dim tempFile As String = IO.Path.Combine(IO.Path.GetTempPath, fInfo.Name)
                            Dim c As Integer = 0
                            While IO.File.Exists(tempFile)
                                tempFile = IO.Path.Combine(IO.Path.GetTempPath, c.ToString & "_" & fInfo.Name)
                                c += 1
                            End While
                            _logger.InfoFormat("copying attachment to local temp file => {0}", tempFile)
                            IO.File.Copy(attachment.File, tempFile)
                            ' The change is made on the shared settings object, so the spooler
                            ' job, SendJobSoap's upload and its deletion loop all see the temp
                            ' copy and its DeleteSource flag; the original attachment file is
                            ' never deleted by this step.
                            attachment.File = tempFile
                            attachment.DeleteSource = True
                        End If
                    Next
                End If
            Catch ex As Exception
                _logger.Fatal("Exception", ex)
            End Try
            ' The spooler receives a PrintJob carrying the whole settings object, the channel and
            ' the source path. Only acceptance comes back, so the returned result has no job id or
            ' price, just Success.
            Using client As New Services.BMServer.BMServiceClient
                Dim job As New Model.PrintJob
                job.Settings = settings
                job.Channel = channel
                job.SourceFile = file
                Dim result As Boolean = client.AddPrintJob(job)
                ' A False reply is turned into an exception so it takes the same SOAP fallback as
                ' a connection failure.
                If Not result Then Throw New Exception("addprintjob response: false. check error_log for more informations")
                client.Close()
            End Using
            Return New SendJobResult With {.Success = True}
        Catch ex As Exception
            _logger.Error("Exception while sending job to spooler", ex)
            ' Fallback sends the same settings and file straight to the SOAP service; the
            ' attachment copies made above are already in settings, so that upload uses them as
            ' well.
            Return SendJobSoap(settings, file, channel, False)
        End Try
    End Function

    ''' <summary>
    ''' Resolves the server job id for a ClientTransactionId. Service errors and any exception are
    ''' logged and reduced to String.Empty, so callers must treat an empty string as not found or
    ''' failed instead of waiting for an exception.
    ''' </summary>
    Public Function GetJobIdByClientId(ByVal auth As Credential, ByVal client_id As String) As String
        Try
            Using biz As New HybridService.BriefManagerSoapClient
                Dim result = biz.GetJobIdFromClientTransactionId(CreateProxyAuthentication(auth), client_id)
                If result.Result.ErrorNumber <> 0 Then
                    _logger.WarnFormat("Error while retrieving job id => {0}", result.Result.ErrorMessage)
                    Return String.Empty
                End If
                Return result.JobId
            End Using
        Catch ex As Exception
            _logger.Warn("Exception", ex)
        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' sends a  job via soap service
    ''' </summary>
    Public Function SendJobSoap(ByVal settings As Model.Settings, ByVal file As String, ByVal channel As Definitions.PrintModeEnum, ByVal background As Boolean, Optional ByVal client_id As String = "") As SendJobResult
        ' Builds one HybridService.Options from settings and channel flags, uploads the file and
        ' attachments, and picks one of three service calls by channel. On success it runs local
        ' follow-ups in order: copy printing, archiving, deleting sources; a printing or archiving
        ' failure sets Warning and clears Success although the server job exists. Connection
        ' problems return Retry, ApplicationException is rethrown, anything else becomes
        ' TelvoliaException. A non-blank client_id becomes the ClientTransactionId instead of a
        ' new GUID, which GetJobIdByClientId can resolve.
        Dim result As New SendJobResult
        Try
            _logger.Debug("Creating transport channels")
            ' Channel None means derive the mask from settings: each active transport ORs in its
            ' flag, so EmailRecipient and Printing active alone give EMail Or Print. DeMail mode 1
            ' picks the confirmed variant, SMS type 0 premium and any other type standard, and
            ' SignTransport sets both signature flags. An enabled archive adds CopyPrinter even
            ' when the copy printer itself is inactive.
            If channel = Definitions.PrintModeEnum.None Then
                If settings.EmailTransport.Active Then channel = channel Or PrintModeEnum.EMail
                If settings.EmailRecipient.Active Then channel = channel Or PrintModeEnum.EMail
                If settings.DeMail.Active Then
                    If settings.DeMail.Mode = 1 Then
                        channel = channel Or PrintModeEnum.DeMailConfirmedSend
                    Else
                        channel = channel Or PrintModeEnum.DeMailSend
                    End If
                End If
                If settings.DataSafe.Active Then channel = channel Or PrintModeEnum.DataSafe
                If settings.SmsTransport.Active Then
                    If settings.SmsTransport.Type = 0 Then
                        channel = channel Or PrintModeEnum.SmsPremium
                    Else
                        channel = channel Or PrintModeEnum.SmsStandard
                    End If
                End If
                If settings.SignTransport.Active Then channel = channel Or PrintModeEnum.ElectronigSignature Or PrintModeEnum.SwisscomSign
                If settings.FaxTransport.Active Then channel = channel Or PrintModeEnum.Fax
                If settings.Printing.Active Then channel = channel Or PrintModeEnum.Print
                If settings.CopyPrinter.Active Then channel = channel Or PrintModeEnum.CopyPrinter
                If settings.Archive.Enabled AndAlso Not channel.HasFlag(PrintModeEnum.CopyPrinter) Then channel = channel Or PrintModeEnum.CopyPrinter
                If settings.Circular.Active Then channel = channel Or PrintModeEnum.Circular
            End If
            ' Applies to derived and passed-in masks alike: printing with DeliverMethod 1 adds
            ' PostDeliver, and an active circular adds Circular. It must run after the None block
            ' because that block may be the one that set Print.
            If channel.HasFlag(PrintModeEnum.Print) Then
                If settings.Printing.DeliverMethod = 1 AndAlso Not channel.HasFlag(PrintModeEnum.PostDeliver) Then
                    channel = channel Or PrintModeEnum.PostDeliver
                End If
                If settings.Circular.Active Then channel = channel Or PrintModeEnum.Circular
            End If
            _logger.Debug("Creating auth and options")
            Dim auth As HybridService.Credential = CreateProxyAuthentication(settings.Authentication)
            Dim options As New HybridService.Options()
            With options
                ' Inverted like in SendSafeTransfer: settings.Approve True sends Approve False.
                .Approve = Not settings.Approve
                ' Every sub-object is created up front, even for unused channels, so the request
                ' always carries empty Email, Fax, Sms, SmtpRelay, Duplicate and Copies objects;
                ' the blocks below only fill them.
                .ApproveBy = New HybridService.ArrayOfString
                .ClientTransactionId = If(Not String.IsNullOrWhiteSpace(client_id), client_id, Guid.NewGuid.ToString())
                .IgnoreConsolidatedConsignment = settings.IgnoreConsolidatedConsignment
                .DocumentData = New HybridService.DocumentData
                .Email = New HybridService.Email
                .Fax = New HybridService.Fax
                .Sms = New HybridService.Sms
                .Smtp = New HybridService.SmtpRelay
                .Duplicate = New HybridService.Duplicate
                .Copies = New HybridService.Copies

                ' Exact equality, not HasFlag: only a mask that is Print and nothing else gets fax
                ' and email added from settings. Print Or PostDeliver, which the block above
                ' builds for DeliverMethod 1, does not enter this branch.
                If channel = PrintModeEnum.Print Then
                    If settings.FaxTransport.Active Then channel = channel Or PrintModeEnum.Fax
                    If settings.EmailRecipient.Active Then channel = channel Or PrintModeEnum.EMail
                End If
                If settings.Duplicate.Active Then .Duplicate.Active = True
                ' SMS, fax and email details are copied only when the mask carries a matching
                ' flag, so inactive transports leave their objects empty.
                If channel.HasFlag(PrintModeEnum.SmsPremium) OrElse channel.HasFlag(PrintModeEnum.SmsStandard) Then
                    With .Sms
                        .Message = settings.SmsTransport.Message
                        .Recipient = settings.SmsTransport.Recipient
                        .Sender = settings.SmsTransport.Sender
                        .SenderType = settings.SmsTransport.Type
                    End With
                End If
                If channel.HasFlag(PrintModeEnum.Fax) Then
                    With .Fax
                        .Recipient = settings.FaxTransport.Recipient
                        .Sender = settings.FaxTransport.Sender
                    End With
                End If
                ' Email details are filled for signature and data-safe jobs as well as plain
                ' email. CopyEmailAddresses is filled from EmailTransport only when that transport
                ' is active; otherwise it is sent as an empty list.
                If channel.HasFlag(PrintModeEnum.EMail) OrElse channel.HasFlag(PrintModeEnum.ElectronigSignature) OrElse channel.HasFlag(PrintModeEnum.DataSafe) Then
                    With .Email
                        .BodyHtml = settings.EmailRecipient.BodyHtml
                        .BodyText = settings.EmailRecipient.BodyText
                        .Recipient = settings.EmailRecipient.Recipient
                        .Sender = settings.EmailRecipient.Sender
                        .Subject = settings.EmailRecipient.Subject

                        .CopyEmailAddresses = New HybridService.ArrayOfString2
                        If settings.EmailTransport.Active Then
                            For Each mail In settings.EmailTransport.EmailAddresses
                                .CopyEmailAddresses.Add(mail.Email)
                            Next
                        End If
                    End With
                End If

                .Delivery = New HybridService.Delivery
                ' Delivery data is sent only for print or circular jobs with Delivery active; in
                ' every other case an empty Delivery object goes out. The sender address is copied
                ' only when a reply envelope is requested, otherwise Sender stays an empty
                ' Recipient.
                If channel.HasFlag(PrintModeEnum.Print) OrElse channel.HasFlag(PrintModeEnum.Circular) Then
                    If settings.Delivery.Active Then
                        .Delivery.Active = settings.Delivery.Active
                        .Delivery.Coupon = settings.Delivery.Coupon
                        .Delivery.RecipientList = settings.Delivery.RecipientList
                        .Delivery.ReplyEnvelope = settings.Delivery.ReplyEnvelope
                        .Delivery.Tracking = settings.Delivery.Tracking

                        .Delivery.Recipient = New HybridService.Recipient
                        .Delivery.Recipient.Company = settings.Delivery.Recipient.Company
                        .Delivery.Recipient.FirstName = settings.Delivery.Recipient.FirstName
                        .Delivery.Recipient.Name = settings.Delivery.Recipient.Name
                        .Delivery.Recipient.Address = settings.Delivery.Recipient.Address
                        .Delivery.Recipient.Zip = settings.Delivery.Recipient.Zip
                        .Delivery.Recipient.City = settings.Delivery.Recipient.City
                        .Delivery.Recipient.Country = settings.Delivery.Recipient.Country

                        .Delivery.Sender = New HybridService.Recipient
                        If .Delivery.ReplyEnvelope Then
                            .Delivery.Sender.Company = settings.Delivery.Sender.Company
                            .Delivery.Sender.FirstName = settings.Delivery.Sender.FirstName
                            .Delivery.Sender.Name = settings.Delivery.Sender.Name
                            .Delivery.Sender.Address = settings.Delivery.Sender.Address
                            .Delivery.Sender.Zip = settings.Delivery.Sender.Zip
                            .Delivery.Sender.City = settings.Delivery.Sender.City
                            .Delivery.Sender.Country = settings.Delivery.Sender.Country
                        End If

                    End If
                End If
                ' Copies options are copied only when active; their Count also drives the page
                ' total in CalculatePrice.
                If settings.Copies.Active Then
                    .Copies.Color = settings.Copies.Color
                    .Copies.Count = settings.Copies.Count
                    .Copies.FontSize = settings.Copies.FontSize
                    .Copies.Text = settings.Copies.Text
                End If
                ' For signature jobs the email fields are set again from EmailRecipient, without
                ' the HTML body, and when SignTransport has the FToAny bit the fax recipient is
                ' set and Fax is ORed into the mask. These mask changes happen before .Transport
                ' is assigned below, so they reach the request.
                If (channel And PrintModeEnum.ElectronigSignature) <> 0 Then
                    With .Email
                        .Recipient = settings.EmailRecipient.Recipient
                        .Subject = settings.EmailRecipient.Subject
                        .Sender = settings.EmailRecipient.Sender
                        .BodyText = settings.EmailRecipient.BodyText
                        If (settings.SignTransport.Transport And SignedTransportModeEnum.FToAny) <> 0 Then
                            options.Fax.Recipient = settings.FaxTransport.Recipient
                            If Not channel.HasFlag(PrintModeEnum.Fax) Then channel = channel Or PrintModeEnum.Fax
                        End If
                        If Not settings.SignTransport.Transport And Definitions.PrintModeEnum.EMail Then
                            channel = channel - PrintModeEnum.EBRIEF
                        End If
                    End With
                End If
                ' SMTP relay settings are copied only when active, and UseSmartHost is then always
                ' True; otherwise the empty SmtpRelay created above is sent.
                If settings.Smtp.Active Then
                    With .Smtp
                        .Host = settings.Smtp.Hostname
                        .Pass = settings.Smtp.Password
                        .Port = settings.Smtp.Port
                        .ReplyTo = settings.Smtp.ReplyTo
                        .ReturnTo = settings.Smtp.ReturnTo
                        .Sender = settings.Smtp.Sender
                        .Ssl = settings.Smtp.Ssl
                        .Tls = settings.Smtp.Tls
                        .User = settings.Smtp.Username
                        .UseSmartHost = True
                    End With
                End If
                .Feedback = settings.Feedback
                .FeedbackRecipients = New HybridService.FeedbackRecipients
                _logger.Debug("Adding application infos")
                .ParamList = New HybridService.ArrayOfString1
                .ParamList.Add(String.Format("Product={0}", My.Application.Info.ProductName))
                .ParamList.Add(String.Format("Version={0}", My.Application.Info.Version.ToString))
                .ParamList.Add(String.Format("Username={0}", settings.Username))
                _logger.Debug("Processing postmanager options")
                If Not String.IsNullOrWhiteSpace(settings.PostManager.Group) Then .ParamList.Add(String.Format("GroupId={0}", settings.PostManager.Group))
                If Not String.IsNullOrWhiteSpace(settings.PostManager.CostObjectType0) Then .ParamList.Add(String.Format("CostObjectType0={0}", settings.PostManager.CostObjectType0))
                If Not String.IsNullOrWhiteSpace(settings.PostManager.CostObjectType1) Then .ParamList.Add(String.Format("CostObjectType1={0}", settings.PostManager.CostObjectType1))
                .TackAttachments = settings.Printing.TackAttachments
                .Testmode = settings.Testmode
                ' A DeliverAt in the past is raised to the current time, so a value from yesterday
                ' becomes DateTime.Now.
                .TimeToDeliver = settings.Printing.DeliverAt
                If .TimeToDeliver < DateTime.Now Then .TimeToDeliver = DateTime.Now
                ' Assigned last so it carries every flag added above; the circular branch below
                ' replaces it again with a print-based mask.
                .Transport = channel
            End With
            _logger.Debug("Adding file to request")
            Dim filePrint As New HybridService.File
            Dim fInfo As New FileInfo(file)
            filePrint.Attachments = New HybridService.ArrayOfJobAttachment
            ' Removes every occurrence of ".processing" from the name, so "letter.pdf.processing"
            ' becomes "letter.pdf"; a non-blank settings.Filename overrides the name entirely. The
            ' archive step reuses this final name.
            filePrint.Filename = fInfo.Name.Replace(".processing", "")
            If Not String.IsNullOrWhiteSpace(settings.Filename) Then filePrint.Filename = settings.Filename
            ' The compressed bytes are paired with fInfo.Name as it stands on disk; only the
            ' Filename field gets the cleaned or overridden name.
            filePrint.CompressedBytes = CompressionService.Compress(IO.File.ReadAllBytes(file), fInfo.Name, 9)
            filePrint.Duplex = settings.Printing.Duplex
            filePrint.Color = settings.Printing.Color
            filePrint.Enveloping = settings.Printing.Enveloping
            ' SignMethod is the fixed 101 for every job, whatever the channel; SignDocumentType
            ' comes from SignTransport.
            filePrint.SignMethod = 101
            filePrint.SignDocumentType = settings.SignTransport.DocumentType
            ' PaymentForm is 0 unless the Printing flag is set, then 2; CalculatePrice maps the
            ' same flag the same way.
            filePrint.PaymentForm = 0
            If settings.Printing.PaymentForm Then filePrint.PaymentForm = 2
            ' A non-blank SignatureImage is sent as a reference instead of uploading the image;
            ' only the upload path also sends Zoom.
            If settings.Signature.Active Then
                filePrint.Signature = New HybridService.Signature
                With filePrint.Signature
                    .Position = settings.Signature.SignaturePosition
                    .Tag = settings.Signature.SignatureTag
                    .Type = settings.Signature.SignatureType
                    If Not String.IsNullOrWhiteSpace(settings.Signature.SignatureImage) Then
                        .ImageSignature = settings.Signature.SignatureImage
                    Else
                        .CompressedImage = CompressionService.Compress(settings.Signature.Image, "signature.tiff", 9)
                        .Zoom = settings.Signature.Zoom
                    End If
                End With
            End If

            _logger.Debug("Adding attachments to request")
            ' Each temp attachment becomes one JobAttachment titled with its path and carrying its
            ' copy count; PostManager attachments are referenced by server id, local ones uploaded
            ' compressed. Only a mask exactly equal to Circular with Circular.Attachments off
            ' leaves the loop at once, adding none.
            For Each tempAttach In settings.TempAttachments
                If channel = PrintModeEnum.Circular AndAlso Not settings.Circular.Attachments Then Exit For
                Dim attachment As New HybridService.JobAttachment
                attachment.Title = tempAttach.File
                attachment.Count = tempAttach.Copies
                attachment.Method = 0
                If Not String.IsNullOrWhiteSpace(tempAttach.PostManagerId) Then
                    _logger.InfoFormat("Adding postmanager attachment to job => {0}", tempAttach.PostManagerId)
                    attachment.ServerSideAttachment = tempAttach.PostManagerId
                Else
                    _logger.InfoFormat("Adding attachment to job => {0}", tempAttach.File)
                    attachment.CompressedAttachment = CompressionService.Compress(IO.File.ReadAllBytes(tempAttach.File), tempAttach.File, 9)
                End If
                filePrint.Attachments.Add(attachment)
            Next
            _logger.Debug("Adding epaper first to request")
            ' The first-page letterhead uses Method 2 and the all-other-pages one Method 128; as
            ' in SendAdvertisingJob, a path ending in .pdf is uploaded and any other value is
            ' taken as a server-side id.
            If Not String.IsNullOrWhiteSpace(settings.PostManager.PaperFirstPage) Then
                Dim attachment As New HybridService.JobAttachment
                attachment.Title = "eBriefpapier 1. Seite"
                attachment.Method = 2
                If settings.PostManager.PaperFirstPage.ToLower.EndsWith(".pdf") Then
                    attachment.CompressedAttachment = CompressionService.Compress(IO.File.ReadAllBytes(settings.PostManager.PaperFirstPage), "eBriefpapier1Seite.pdf", 9)
                Else
                    attachment.ServerSideAttachment = settings.PostManager.PaperFirstPage
                End If
                filePrint.Attachments.Add(attachment)
            End If
            _logger.Debug("Adding epaper all to request")
            If Not String.IsNullOrWhiteSpace(settings.PostManager.PaperAllOtherPages) Then
                Dim attachment As New HybridService.JobAttachment
                attachment.Title = "eBriefpapier 1. Seite"
                attachment.Method = 128
                If settings.PostManager.PaperAllOtherPages.ToLower.EndsWith(".pdf") Then
                    attachment.CompressedAttachment = CompressionService.Compress(IO.File.ReadAllBytes(settings.PostManager.PaperAllOtherPages), "eBriefpapier1Seite.pdf", 9)
                Else
                    attachment.ServerSideAttachment = settings.PostManager.PaperAllOtherPages
                End If
                filePrint.Attachments.Add(attachment)
            End If
            _logger.Debug("Sending request")
            ' Created outside the inner Try so the catch can reach it: Close after a response,
            ' Abort on any exception, which releases a faulted channel without another round trip.
            Dim biz As HybridService.BriefManagerSoapClient = CreateProxy()
            Try
                ' Circular wins over every other flag: the transport is rebuilt as Print plus
                ' PostDeliver and bit 128 when present, and all other flags are dropped; for
                ' example Print Or PostDeliver Or Circular Or Fax is sent as Print Or PostDeliver.
                ' Page mark and page count go as extra arguments, and no price comes back, only id
                ' and contingent.
                If (channel And PrintModeEnum.Circular) = PrintModeEnum.Circular Then
                    Dim printType As PrintModeEnum = PrintModeEnum.Print
                    If (channel And PrintModeEnum.PostDeliver) = PrintModeEnum.PostDeliver Then printType = printType Or PrintModeEnum.PostDeliver
                    If (channel And 128) = 128 Then printType = printType Or 128
                    options.Transport = printType
                    Dim response = biz.CreateCircularJob(auth, options, filePrint, settings.Circular.PageMark, settings.Circular.PageCount)
                    ' Success is taken from a non-blank JobId; error text is copied only when
                    ' ErrorNumber is non-zero.
                    result.Success = Not String.IsNullOrWhiteSpace(response.JobId)
                    If response.Result.ErrorNumber <> 0 Then
                        result.Error = True
                        result.ErrorDescription = response.Result.ErrorMessage
                    Else
                        _logger.Info("Job successfully send soap.")
                        result.JobId = response.JobId
                        result.Contingent = response.Contingent
                    End If
                ElseIf channel = PrintModeEnum.SmsPremium OrElse channel = PrintModeEnum.SmsStandard Then
                    Dim response = biz.CreateSms(auth, options)
                    result.Success = Not String.IsNullOrWhiteSpace(response.JobId)
                    If response.Result.ErrorNumber <> 0 Then
                        result.Error = True
                        result.ErrorDescription = response.Result.ErrorMessage
                    Else
                        _logger.Info("Job successfully send soap.")
                        result.JobId = response.JobId
                        result.Price = response.Price
                        result.PriceVat = response.PriceVAT
                        result.Contingent = response.Contingent
                    End If
                Else
                    Dim response = biz.CreateJob(auth, options, filePrint)
                    result.Success = Not String.IsNullOrWhiteSpace(response.JobId)
                    If response.Result.ErrorNumber <> 0 Then
                        result.Error = True
                        result.ErrorDescription = response.Result.ErrorMessage
                    Else
                        _logger.Info("Job successfully send soap.")
                        result.JobId = response.JobId
                        result.Price = response.Price
                        result.PriceVat = response.PriceVAT
                        result.Contingent = response.Contingent
                    End If
                End If
                biz.Close()
            Catch
                biz.Abort()
                Throw
            End Try
            ' Local follow-ups run only for a job the server accepted. Each has its own Try, so a
            ' printing failure does not stop archiving or source deletion.
            If result.Success Then
                ' Signature count 1 is reported only for non-test signature jobs; CalculatePrice
                ' sets the same count from the same flag.
                If (channel And PrintModeEnum.ElectronigSignature) <> 0 AndAlso Not settings.Testmode Then result.Signatures = 1
                _logger.Debug("Checking for local printer copy")
                If settings.CopyPrinter.Active Then
                    Try
                        If Not String.IsNullOrWhiteSpace(settings.CopyPrinter.Name) Then
                            ' The copy printer must match one of the installed printer names
                            ' exactly; otherwise the ApplicationException is caught below and
                            ' turned into a warning.
                            If (From p In PrinterSettings.InstalledPrinters Where p = settings.CopyPrinter.Name).FirstOrDefault Is Nothing Then
                                Throw New ApplicationException("Der gewählte Drucker wurde nicht gefunden.")
                            End If
                            ' Works on a byte copy of the file, so merging and stamping never
                            ' alter the original on disk.
                            Dim b() As Byte = IO.File.ReadAllBytes(file)
                            Using mstream As New IO.MemoryStream(b)
                                If settings.CopyPrinter.IncludeAttachments Then
                                    For Each eanhang In settings.TempAttachments
                                        If channel = PrintModeEnum.Circular AndAlso Not settings.Circular.Attachments Then Exit For
                                        If String.IsNullOrWhiteSpace(eanhang.PostManagerId) Then
                                            _logger.InfoFormat("Adding attachment to printing file => {0}", eanhang.File)
                                            ' Each local attachment is merged by writing the
                                            ' current bytes to a temp file and calling
                                            ' PdfService.Merge with it and the attachment path;
                                            ' merges happen in list order, PostManager attachments
                                            ' are skipped, and the temp file is removed in Finally
                                            ' even if the merge throws.
                                            Dim mergeFile As String = IO.Path.GetTempFileName
                                            Try
                                                IO.File.WriteAllBytes(mergeFile, b)
                                                b = PdfService.Merge(mergeFile, eanhang.File)
                                            Finally
                                                IO.File.Delete(mergeFile)
                                            End Try
                                        End If
                                    Next
                                End If
                                If settings.CopyPrinter.Stamp Then
                                    _logger.DebugFormat("Stamping file => {0}", file)
                                    ' Stamping uses result.JobId, which exists only after the
                                    ' service call, so stamping can only happen at this point.
                                    PdfService.StampFile(b, result.JobId)
                                End If

                                _logger.DebugFormat("writing bytes to temp file")

                                ' The final bytes go to a new temp file whose path is handed to
                                ' the thread; the thread deletes it in its Finally, so the file
                                ' lives until printing ends.
                                Dim tmpFile As String = IO.Path.GetTempFileName
                                IO.File.WriteAllBytes(tmpFile, b)
                                ' Printing runs on its own STA thread, which the WPF-based viewer
                                ' needs, and this method returns without waiting. Errors inside
                                ' the thread are only logged: by then the result already reports
                                ' Success, so a print that fails after this point does not become
                                ' a warning.
                                Dim printThread As New Thread(Sub(param As Object)
                                                                  Try
                                                                      _logger.DebugFormat("unlock pdf viewer component")
                                                                      _logger.Debug("licensing syncfusion 25.1")
                                                                      Syncfusion.Licensing.SyncfusionLicenseProvider.RegisterLicense("YOUR-SYNCFUSION-LICENSE-KEY")
                                                                      Dim viewer As New Syncfusion.Windows.PdfViewer.PdfDocumentView
                                                                      _logger.DebugFormat("try loading file from => {0}", param.ToString)
                                                                      viewer.Load(param.ToString)
                                                                      viewer.PrintFromPage = 1
                                                                      ' Prints every page from 1 to PageCount, with copy
                                                                      ' count and document name from settings and no
                                                                      ' status dialog.
                                                                      viewer.PrintToPage = viewer.PageCount
                                                                      viewer.PrinterSettings.ShowPrintStatusDialog = False
                                                                      viewer.PrinterSettings.Copies = settings.CopyPrinter.Copies
                                                                      viewer.PrinterSettings.DocumentName = settings.Filename
                                                                      _logger.Info("try printing document")
                                                                      viewer.Print(settings.CopyPrinter.Name)
                                                                      viewer.Unload(True)
                                                                      _logger.InfoFormat("Document successfully printed to => {0}", settings.CopyPrinter.Name)
                                                                  Catch printEx As Exception
                                                                      _logger.Error("Exception while printing document", printEx)
                                                                  Finally
                                                                      IO.File.Delete(param.ToString)
                                                                  End Try
                                                              End Sub)
                                printThread.SetApartmentState(ApartmentState.STA)
                                _logger.DebugFormat("starting print sta thread")
                                printThread.Start(tmpFile)
                            End Using
                        End If
                    Catch ex As Exception
                        ' A copy-print failure detected before the thread starts, such as a
                        ' missing printer or a merge or write error, clears Success and sets
                        ' Warning; the server job still exists and JobId stays set.
                        _logger.Warn("Exception", ex)
                        result.Success = False
                        result.Warning = True
                        result.WarningDescription = String.Format("Fehler beim Drucken des Dokumentes auf ""{0}"". Bitte prüfen Sie das Log-File.", settings.CopyPrinter.Name)
                    End Try
                End If
                _logger.Debug("Checking for local copy")
                ' Archives the file bytes, stamped when TimeStamp is set but without merged
                ' attachments, into Archive.Path under filePrint.Filename; the folder is created
                ' if needed and an existing file of that name is overwritten. A blank path becomes
                ' DirectoryNotFoundException so it ends in the same warning.
                If settings.Archive.Enabled Then
                    Try
                        _logger.DebugFormat("checking folder => {0}", settings.Archive.Path)
                        If String.IsNullOrWhiteSpace(settings.Archive.Path) Then Throw New DirectoryNotFoundException("no directory")
                        If Not IO.Directory.Exists(settings.Archive.Path) Then IO.Directory.CreateDirectory(settings.Archive.Path)
                        Dim bytes As Byte() = IO.File.ReadAllBytes(file)
                        If settings.Archive.TimeStamp Then
                            _logger.InfoFormat("Stamping file => {0}", file)
                            PdfService.StampFile(bytes, result.JobId)
                        End If
                        Dim newFile As String = IO.Path.Combine(settings.Archive.Path, filePrint.Filename)
                        _logger.DebugFormat("copying bytes from {0} to {1}", file, newFile)
                        IO.File.WriteAllBytes(newFile, bytes)
                        _logger.InfoFormat("Document successfully archived => {0}", newFile)
                    Catch ex As Exception
                        _logger.Warn("Exception", ex)
                        result.Success = False
                        result.Warning = True
                        result.WarningDescription = String.Format("Fehler beim Archivieren des Dokumentes in ""{0}"". Bitte prüfen Sie das Log-File.", settings.Archive.Path)
                    End Try
                End If

                'Delete source files
                Try
                    ' Deletion runs after printing and archiving because both read file; the print
                    ' thread reads its own temp copy, so removing the source here does not affect
                    ' it. Attachments are deleted only when DeleteSource is set, as on the temp
                    ' copies SendJob makes.
                    If settings.DeleteSource Then
                        _logger.DebugFormat("deleting source file => {0}", file)
                        System.IO.File.Delete(file)
                    End If

                    For Each eanhang As Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Attachment In settings.TempAttachments
                        If eanhang.DeleteSource Then
                            _logger.DebugFormat("deleting attachment file => {0}", eanhang.File)
                            System.IO.File.Delete(eanhang.File)
                        End If
                    Next
                Catch ex As Exception
                    _logger.Error("Exception while deleting source files", ex)
                End Try
            End If
            Return result
        Catch ex As EndpointNotFoundException
            ' Endpoint, security-negotiation and other communication failures all return Retry
            ' with Success and Warning False instead of throwing. Both specific types derive from
            ' CommunicationException, so their handlers must stay above the general one to keep
            ' their own messages.
            _logger.Warn("No connection", ex)
            result.Success = False
            result.Warning = False
            result.Retry = True
            result.RetryDescription = "Keine Verbindung zu TELVOLIA post. Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen."
            Return result
        Catch ex As ServiceModel.Security.SecurityNegotiationException
            _logger.Warn("Security error", ex)
            result.Success = False
            result.Warning = False
            result.Retry = True
            result.RetryDescription = "Keine Verbindung zu TELVOLIA post. Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen."
            Return result
        Catch ex As ServiceModel.CommunicationException
            _logger.Warn("Connection error", ex)
            result.Success = False
            result.Warning = False
            result.Retry = True
            result.RetryDescription = "Keine Verbindung zu TELVOLIA post. Bitte versuchen Sie es später erneut."
            Return result
        Catch ex As ApplicationException
            ' ApplicationException passes through unwrapped. Every other unexpected exception is
            ' logged and wrapped as TelvoliaException 999.
            _logger.Warn("Application", ex)
            Throw
        Catch ex As Exception
            _logger.Fatal("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

    ''' <summary>
    ''' submits a sms job via file key exchange
    ''' </summary>
    ''' <param name="settings">print settings</param>
    ''' <param name="recipients">additional recipients</param>
    ''' <returns>job result if there is a job id</returns>
    Public Function SendJobSms(ByVal settings As Settings, Optional ByVal recipients As List(Of String) = Nothing) As SendJobResult
        ' Sends the SMS text to SmsTransport.Recipient when non-blank, then once to each non-blank
        ' extra recipient, reusing one options object and one client and only changing
        ' Sms.Recipient between calls. The returned result reflects the last request sent. When
        ' nothing was sent at all, result stays Nothing and ApplicationException is thrown.
        Try
            Dim result As HybridService.CreateSms_Response = Nothing
            Dim options As New HybridService.Options
            With options
                .Sms = New HybridService.Sms
                .Sms.Message = settings.SmsTransport.Message
                .Sms.Recipient = settings.SmsTransport.Recipient
                .Sms.Sender = settings.SmsTransport.Sender
                .Testmode = settings.Testmode
                .TimeToDeliver = DateTime.Now
                ' Approve is always True here, unlike SendJobSoap, which sends the inverse of
                ' settings.Approve.
                .Approve = True
                ' SmsTransport.Type 0 selects premium and any other value standard, the same
                ' mapping SendJobSoap uses when it derives the channel.
                Select Case settings.SmsTransport.Type
                    Case 0
                        .Transport = Definitions.PrintModeEnum.SmsPremium
                    Case Else
                        .Transport = Definitions.PrintModeEnum.SmsStandard
                End Select
                .ParamList = New HybridService.ArrayOfString1
                .ParamList.Add(String.Format("Product={0}", My.Application.Info.ProductName))
                .ParamList.Add(String.Format("Version={0}", My.Application.Info.Version.ToString))
                .ParamList.Add(String.Format("Username={0}", settings.Username))
                If Not String.IsNullOrWhiteSpace(settings.PostManager.Group) Then options.ParamList.Add(String.Format("GroupId={0}", settings.PostManager.Group))
                If Not String.IsNullOrWhiteSpace(settings.PostManager.CostObjectType0) Then options.ParamList.Add(String.Format("CostObjectType0={0}", settings.PostManager.CostObjectType0))
                If Not String.IsNullOrWhiteSpace(settings.PostManager.CostObjectType1) Then options.ParamList.Add(String.Format("CostObjectType1={0}", settings.PostManager.CostObjectType1))
            End With

            Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                If Not String.IsNullOrWhiteSpace(options.Sms.Recipient) Then result = biz.CreateSms(CreateProxyAuthentication(settings.Authentication), options)

                If recipients IsNot Nothing AndAlso recipients.Any Then
                    For Each rec In recipients
                        If Not String.IsNullOrWhiteSpace(rec) Then
                            RaiseEvent SendingTo(rec)
                            ' Overwrites the recipient on the shared options object; after the
                            ' loop options.Sms.Recipient holds the last extra recipient sent.
                            options.Sms.Recipient = rec
                            result = biz.CreateSms(CreateProxyAuthentication(settings.Authentication), options)
                        End If
                    Next
                End If
                biz.Close()
            End Using
            If result Is Nothing Then Throw New ApplicationException("no valid response from service")
            If result.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", result.Result.ErrorMessage, result.Result.ErrorCode))
            Return New SendJobResult With {.Success = Not String.IsNullOrWhiteSpace(result.JobId), .JobId = result.JobId, .Price = result.Price, .PriceVat = result.PriceVAT, .Contingent = result.Contingent}
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sums the price of one SMS per recipient: the settings recipient when non-blank plus each
    ''' entry of recipients, each priced by its own CalculatePriceInput call on a new client. Test
    ''' mode returns a new, unfilled PriceResult without contacting the service. Any missing or
    ''' error response throws ApplicationException and the partial sum is discarded.
    ''' </summary>
    Public Function CalculatePriceSms(ByVal settings As Settings, Optional ByVal recipients As List(Of String) = Nothing) As PriceResult
        Try
            If settings.Testmode Then Return New PriceResult
            Dim result As HybridService.CalculatePriceInput_Response
            ' smsType holds the PrintModeEnum value as an Integer for the transport argument; Type
            ' 1 selects standard, every other value premium.
            Dim smsType As Integer = PrintModeEnum.SmsPremium
            If settings.SmsTransport.Type = 1 Then smsType = PrintModeEnum.SmsStandard
            Dim price As New PriceResult
            If Not String.IsNullOrWhiteSpace(settings.SmsTransport.Recipient) Then
                Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                    result = biz.CalculatePriceInput(CreateProxyAuthentication(settings.Authentication), 1, False, False, 0, 0, smsType, settings.SmsTransport.Recipient, String.Empty, settings.SmsTransport.Message, 0)
                    biz.Close()
                End Using
                If result Is Nothing Then Throw New ApplicationException("no valid response from service")
                If result.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", result.Result.ErrorMessage, result.Result.ErrorCode))
                price.PriceVAT += result.PriceVAT
                price.Price += result.Price
            End If
            ' With a settings recipient and two extra recipients the service is called three times
            ' and the amounts are added, so three quotes of 0.09 give Price 0.27.
            If recipients IsNot Nothing Then
                For Each rec In recipients
                    Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                        result = biz.CalculatePriceInput(CreateProxyAuthentication(settings.Authentication), 1, False, False, 0, 0, smsType, rec, String.Empty, settings.SmsTransport.Message, 0)
                        biz.Close()
                    End Using
                    If result Is Nothing Then Throw New ApplicationException("no valid response from service")
                    If result.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", result.Result.ErrorMessage, result.Result.ErrorCode))
                    price.PriceVAT += result.PriceVAT
                    price.Price += result.Price
                Next
            End If
            Return price
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

    ''' <summary>
    ''' Validates credentials and refreshes everything cached from the server, in a fixed order:
    ''' flags first, because HandleUserGroupsSettings and the PostManager branch read the
    ''' My.Settings.PostManager value just saved; then groups, which UpdatePostManagerSettings walks
    ''' through PostManagerGetUserGroups; then SMS and fax lists and the signature id.
    ''' MySettingsChanged fires only after all of them succeeded. The method returns True or throws;
    ''' it never returns False.
    ''' </summary>
    Public Function Authenticate(ByVal settings As Model.Settings) As Boolean
        Try
            Dim response As HybridService.CheckAuth_Response
            Dim signResp As HybridService.GetSignature_Response
            Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                response = biz.CheckAuth(CreateProxyAuthentication(settings.Authentication))
                ' Both calls share one client; the signature response is inspected later in
                ' HandleSignatureResponse, which simply skips it when it failed.
                signResp = biz.GetSignature(CreateProxyAuthentication(settings.Authentication))
                biz.Close()
            End Using
            ' Only the auth response decides success; a failed signature request does not make
            ' Authenticate fail.
            If response Is Nothing Then Throw New ApplicationException("no valid response from service")
            If response.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", response.Result.ErrorMessage, response.Result.ErrorCode))

            ''handle userflags => feature availability
            HandleUserFlagsSettings(response.Flags)

            ''handle user groups => postmanager availability
            HandleUserGroupsSettings(response.UserGroups, settings.PostManager)

            ''update sms countries and fax countries
            UpdateFaxSmsSettings(settings)

            ''handle signatures
            HandleSignatureResponse(signResp)

            ''update post manager
            If My.Settings.PostManager Then
                UpdatePostManagerSettings(settings.Authentication)
            Else
                ClearPostManagerSettings(settings.PostManager)
            End If

            RaiseEvent MySettingsChanged()
            Return True
        Catch ex As ServiceModel.EndpointNotFoundException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ServiceModel.Security.SecurityNegotiationException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

    ''' <summary>
    ''' Saves the server signature's Id into My.Settings.SignatureImage only when the response
    ''' exists, has ErrorNumber 0 and carries a Signature; otherwise the previous value stays.
    ''' Unlike the other writers it saves without a Reload first.
    ''' </summary>
    Private Sub HandleSignatureResponse(ByVal signature As HybridService.GetSignature_Response)
        If signature IsNot Nothing AndAlso signature.Result.ErrorNumber = 0 AndAlso signature.Signature IsNot Nothing Then
            SyncLock My.Settings
                My.Settings.SignatureImage = signature.Signature.Id
                My.Settings.Save()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the PostManager attachment and cost-object caches with one GetAttachments and one
    ''' GetCostObjects call per cached user group. Items shared by groups are merged by Id into one
    ''' entry listing every group, so attachment A seen in G1 and G2 becomes one entry with Groups
    ''' G1 and G2, its other fields taken from the first occurrence. A failed or empty response
    ''' contributes nothing for that group, and the new lists replace the stored XML entirely.
    ''' </summary>
    Private Sub UpdatePostManagerSettings(ByVal credential As Model.Credential)
        Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
            Dim attachments As New List(Of PostManagerAttachment)
            Dim costObjects As New List(Of PostManagerCostObject)
            For Each group In PostManagerGetUserGroups()
                Dim attachmentResult = biz.GetAttachments(CreateProxyAuthentication(credential), group.Id)
                Dim costObjResult = biz.GetCostObjects(CreateProxyAuthentication(credential), group.Id)
                If attachmentResult IsNot Nothing AndAlso attachmentResult.Result.ErrorNumber = 0 AndAlso attachmentResult.Attachments.Count > 0 Then
                    For Each attach In attachmentResult.Attachments
                        Dim existing = attachments.Where(Function(a) a.Id = attach.Id).FirstOrDefault
                        If existing IsNot Nothing Then
                            existing.Groups.Add(group.Id)
                        Else
                            attachments.Add(New PostManagerAttachment With {.Id = attach.Id, .Title = attach.Title, .Type = attach.Type, .Pages = attach.Pages, .Filename = attach.Filename, .Description = attach.Description, .Groups = New List(Of String)({group.Id})})
                        End If
                    Next
                End If
                If costObjResult IsNot Nothing AndAlso costObjResult.Result.ErrorNumber = 0 AndAlso costObjResult.CostObjects.Count > 0 Then
                    For Each costObj In costObjResult.CostObjects
                        Dim existing = costObjects.Where(Function(a) a.Id = costObj.Id).FirstOrDefault
                        If existing IsNot Nothing Then
                            existing.Groups.Add(group.Id)
                        Else
                            costObjects.Add(New PostManagerCostObject With {.Id = costObj.Id, .Title = costObj.Title, .Type = costObj.Type, .Groups = New List(Of String)({group.Id})})
                        End If
                    Next
                End If

            Next
            biz.Close()

            SyncLock My.Settings
                ' Reload first so the write starts from the values currently stored, then only the
                ' two keys change and Save writes them back; every other My.Settings writer here
                ' except HandleSignatureResponse follows this pattern.
                My.Settings.Reload()
                My.Settings.PostManagerAttachments = XmlService.XMLSerialize(attachments)
                My.Settings.PostManagerCostObjects = XmlService.XMLSerialize(costObjects)
                My.Settings.Save()
            End SyncLock
        End Using
    End Sub

    ''' <summary>
    ''' Empties the three PostManager caches in My.Settings and the selection fields of the
    ''' in-memory PostManager model, each under its own lock; Authenticate calls it when the account
    ''' flags do not include PostManager.
    ''' </summary>
    Private Sub ClearPostManagerSettings(ByVal settings As Model.PostManager)
        SyncLock My.Settings
            My.Settings.Reload()
            My.Settings.PostManagerAttachments = String.Empty
            My.Settings.PostManagerCostObjects = String.Empty
            My.Settings.PostManagerUserGroups = String.Empty
            My.Settings.Save()
        End SyncLock
        SyncLock settings
            settings.Group = String.Empty
            settings.PaperAllOtherPages = String.Empty
            settings.PaperFirstPage = String.Empty
            settings.CostObjectType1 = String.Empty
            settings.CostObjectType0 = String.Empty
        End SyncLock
    End Sub

    ''' <summary>
    ''' USERGROUP => for now, we only use the first group when postmanager
    ''' USERGROUP => is enabled. If the setting is missing let's first check if
    ''' USERGROUP => we even have a valid group list. In case we do not let's
    ''' USERGROUP => clear the setting since the server does not deliver any
    ''' </summary>
    Private Sub HandleUserGroupsSettings(ByVal groups As HybridService.UserGroup(), ByVal settings As PostManager)
        ' Caches the full group list first, then checks the saved settings.Group only when the
        ' PostManager flag is on. If groups arrived and the saved group is not among them, the
        ' other choices are cleared and the first server group is selected; if none arrived, a
        ' saved group is cleared entirely. A blank saved group stays blank. Either reset shows a
        ' blocking message box from inside Authenticate. A Nothing array makes the loop throw,
        ' which Authenticate wraps as a generic error.
        Dim data As New List(Of Model.PostManagerUserGroup)
        For Each group In groups
            data.Add(New Model.PostManagerUserGroup() With {.Id = group.Id, .Title = group.Title})
        Next
        SyncLock My.Settings
            My.Settings.Reload()
            My.Settings.PostManagerUserGroups = XmlService.XMLSerialize(data)
            My.Settings.Save()
        End SyncLock
        If My.Settings.PostManager Then
            If data.Count > 0 AndAlso Not String.IsNullOrWhiteSpace(settings.Group) Then
                If data.Where(Function(a) a.Id = settings.Group).FirstOrDefault Is Nothing Then
                    SyncLock settings
                        With settings
                            .CostObjectType0 = String.Empty
                            .CostObjectType1 = String.Empty
                            .PaperAllOtherPages = String.Empty
                            .PaperFirstPage = String.Empty
                            .Group = data(0).Id
                        End With
                    End SyncLock
                    MsgBox("Die PostManager-Einstellungen wurden zurück gesetzt. Bitte prüfen Sie die Einstellungen!", MsgBoxStyle.Information, "BriefManager - PostManager")
                End If
            ElseIf Not String.IsNullOrWhiteSpace(settings.Group) Then
                SyncLock settings
                    With settings
                        .CostObjectType0 = String.Empty
                        .CostObjectType1 = String.Empty
                        .Group = String.Empty
                        .PaperAllOtherPages = String.Empty
                        .PaperFirstPage = String.Empty
                    End With
                End SyncLock
                MsgBox("Die PostManager-Einstellungen wurden zurück gesetzt. Bitte prüfen Sie die Einstellungen!", MsgBoxStyle.Information, "BriefManager - PostManager")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each feature flag is the bitwise And of the Long with one HybridFlag bit; a non-zero result
    ''' converts to True and zero to False when assigned. If flags carries only the PostManager bit,
    ''' PostManager becomes True and the other three False.
    ''' </summary>
    Private Sub HandleUserFlagsSettings(ByVal flags As Long)
        SyncLock My.Settings
            My.Settings.Reload()
            My.Settings.PostManager = (flags And Definitions.HybridFlag.PostManager)
            My.Settings.DeMail = (flags And Definitions.HybridFlag.DeMail)
            My.Settings.DVPrePay = (flags And Definitions.HybridFlag.GetDVPrePayStatus)
            My.Settings.DMCode = (flags And Definitions.HybridFlag.DMCode)
            My.Settings.Save()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Caches the allowed SMS countries with their dial codes and the allowed fax countries as XML
    ''' strings, read back by GetSmsCountries, GetSmsCodes and GetFaxCountries. Both requests are
    ''' made before either is processed, and each list is saved only when its response has
    ''' ErrorNumber 0. The fax list also needs at least one country, while an empty SMS list is
    ''' saved as such and then makes GetSmsCountries return no entries instead of the default.
    ''' </summary>
    Private Sub UpdateFaxSmsSettings(ByVal settings As Model.Settings)
        Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
            Dim result As HybridService.GetAllowedSmsCountriesAndCodes_Response = biz.GetAllowedSmsCountriesAndCodes(CreateProxyAuthentication(settings.Authentication))
            Dim fResult As HybridService.GetAllowedFaxCountries_Response = biz.GetAllowedFaxCountries(CreateProxyAuthentication(settings.Authentication))
            biz.Close()
            If result IsNot Nothing AndAlso result.Result.ErrorNumber = 0 Then
                Dim vorwahlen As New List(Of SmsCountryCodes)
                For Each vorwahl In result.Countries
                    vorwahlen.Add(New SmsCountryCodes With {.Country = vorwahl.Country, .Codes = vorwahl.Codes.ToList})
                Next
                SyncLock My.Settings
                    My.Settings.Reload()
                    My.Settings.SmsCountryCodes = XmlService.XMLSerialize(vorwahlen)
                    My.Settings.Save()
                End SyncLock
            End If

            If fResult IsNot Nothing AndAlso fResult.Result.ErrorNumber = 0 AndAlso fResult.Countries.Count > 0 Then
                Dim laender As New List(Of String)
                For Each l As String In fResult.Countries
                    laender.Add(l)
                Next
                SyncLock My.Settings
                    My.Settings.Reload()
                    My.Settings.FaxCountries = XmlService.XMLSerialize(laender)
                    My.Settings.Save()
                End SyncLock
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns the remaining contingent. Endpoint and security failures become a plain Exception
    ''' with a German message, service errors an ApplicationException, anything else a
    ''' TelvoliaException, the same pattern Authenticate and CalculatePrice use.
    ''' </summary>
    Public Function GetContingent(ByVal settings As Settings) As HybridContingent
        Try
            Dim response As HybridService.GetContingent_Response
            Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                response = biz.GetContingent(CreateProxyAuthentication(settings.Authentication))
                biz.Close()
            End Using
            If response Is Nothing Then Throw New ApplicationException("no valid response from service")
            If response.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", response.Result.ErrorMessage, response.Result.ErrorCode))
            Return New HybridContingent With {.Contingent = response.Contingent}
        Catch ex As ServiceModel.EndpointNotFoundException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ServiceModel.Security.SecurityNegotiationException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        End Try
    End Function

    ''' <summary>
    ''' Calculates the price for an advertising job
    ''' </summary>
    ''' <param name="settings">the settings currently used</param>
    ''' <param name="job">the job object to send</param>
    Public Sub CalculateAdvertisingPrice(ByVal settings As Model.Settings, ByRef job As Model.AdvertisingJob)
        ' Builds the same File payload as SendAdvertisingJob but asks for a quote, then copies the
        ' Calculation breakdown onto job.Price: totals, national and international postage,
        ' production and tailoring, each as member price and VAT price, plus recipient counts and
        ' enveloping. Nothing is submitted, and unlike SendAdvertisingJob the client is disposed
        ' without an explicit Close.
        Try
            Dim fileEnt As New HybridService.File
            fileEnt.Attachments = New HybridService.ArrayOfJobAttachment
            fileEnt.NotePaper = New HybridService.NotePaper
            Dim fileJob As New FileInfo(job.File)
            With fileEnt
                .Filename = fileJob.Name
                .Color = job.Color
                .Duplex = job.Duplex
                .Enveloping = job.Enveloping
                .HeavyPaper = job.HeavyPaper
                .Borderless = job.Borderless
                Select Case job.NotePaper
                    Case 1
                        If Not String.IsNullOrWhiteSpace(job.NotePaperFirstPage) Then
                            If job.NotePaperFirstPage.ToLower.EndsWith(".pdf") Then
                                .Attachments.Add(New HybridService.JobAttachment() With {.Method = 2, .Count = 1, .CompressedAttachment = CompressionService.Compress(File.ReadAllBytes(job.NotePaperFirstPage), "eBriefPapier.pdf", 9)})
                            Else
                                .Attachments.Add(New HybridService.JobAttachment() With {.Method = 0, .Count = 1, .ServerSideAttachment = job.NotePaperFirstPage})
                            End If
                        End If
                    Case 2
                        If Not String.IsNullOrWhiteSpace(job.OwnPaper) Then
                            .NotePaper.Name = job.OwnPaper
                            .NotePaper.Weight = job.OwnPaperWeight
                        End If
                End Select

                .CompressedBytes = CompressionService.Compress(File.ReadAllBytes(job.File), fileJob.Name, 9)
                If Not String.IsNullOrWhiteSpace(job.Attachment1) Then
                    .Attachments.Add(New HybridService.JobAttachment() With {.Count = 1, .Method = 0, .CompressedAttachment = CompressionService.Compress(File.ReadAllBytes(job.Attachment1), "anlage1.pdf", 9)})
                End If
                If Not String.IsNullOrWhiteSpace(job.Attachment2) Then
                    .Attachments.Add(New HybridService.JobAttachment() With {.Count = 1, .Method = 0, .CompressedAttachment = CompressionService.Compress(File.ReadAllBytes(job.Attachment2), "anlage2.pdf", 9)})
                End If
            End With

            Dim response As HybridService.CalculateAdvertisingJob_Response
            Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                response = biz.CalculateAdvertisingJob(CreateProxyAuthentication(settings.Authentication), fileEnt, File.ReadAllBytes(job.CSV))
            End Using
            If response Is Nothing Then Throw New ApplicationException("no valid response from service")
            If response.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", response.Result.ErrorMessage, response.Result.ErrorCode))
            job.Price.Contingent = response.Contingent

            With response.Calculation
                job.Price.ChargeFull = Convert.ToDouble(.Price)
                job.Price.ChargePortoInternational = Convert.ToDouble(.International.Postage.PriceMember)
                job.Price.ChargePortoNational = Convert.ToDouble(.National.Postage.PriceMember)
                job.Price.ChargeProduction = Convert.ToDouble(.Production.Price.PriceMember)

                job.Price.ChargeFullVAT = Convert.ToDouble(.PriceVAT)
                job.Price.ChargePortoInternationalVAT = Convert.ToDouble(.International.Postage.PriceVAT)
                job.Price.ChargePortoNationalVAT = Convert.ToDouble(.National.Postage.PriceVAT)
                job.Price.ChargeProductionVAT = Convert.ToDouble(.Production.Price.PriceVAT)

                job.Price.Recipients = .Recipients
                job.Price.RecipientsInternational = .International.Recipients
                job.Price.RecipientsNational = .National.Recipients
                job.Price.Enveloping = .Enveloping

                job.Price.ChargeTailoring = Convert.ToDouble(.Tailoring.PriceMember)
                job.Price.ChargeTailoringVAT = Convert.ToDouble(.Tailoring.PriceVAT)

                ' When NotEnough reports True for the freshly filled price, Charge is set and
                ' Process cleared; SendAdvertisingJob then sends Process as Approve = False.
                If job.Price.NotEnough Then
                    job.Price.Charge = True
                    job.Price.Process = False
                End If

                ' Processing fees are added with += onto the values job.Price already holds; two
                ' fees with member prices 0.50 and 1.20 add 1.70 to ChargeProcessingFee.
                If .ProcessingFees.Any Then
                    For Each fee In .ProcessingFees
                        job.Price.ChargeProcessingFee += Convert.ToDouble(fee.Price.PriceMember)
                        job.Price.ChargeProcessingFeeVAT += Convert.ToDouble(fee.Price.PriceVAT)
                    Next
                End If
            End With
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Quotes a data-safe transfer for a security level and a file count. Every failure, including
    ''' a service error, is logged and replaced by one generic German message, so callers never see
    ''' the service's own error text.
    ''' </summary>
    Public Function CalculatePriceSafeTransfer(ByVal settings As Settings, ByVal level As Integer, ByVal files As Integer) As PriceResult
        Dim price As New PriceResult
        Try
            Using biz As New HybridService.BriefManagerSoapClient
                Dim response = biz.CalculatePriceDataSafe(CreateProxyAuthentication(settings.Authentication), level, files, 0)
                If response.Result.ErrorNumber <> 0 Then Throw New Exception(response.Result.ErrorCode & vbNewLine & response.Result.ErrorMessage)
                price.Price = response.Price
                price.PriceVAT = response.PriceVAT
            End Using
        Catch ex As Exception
            _logger.Fatal("Exception", ex)
            Throw New Exception("Fehler beim Abfragen des Preises. Bitte versuchen Sie es später erneut!")
        End Try
        Return price
    End Function

    ''' <summary>
    ''' Quotes a job without uploading it: the total page count is computed locally, the extra
    ''' channel flags pricing needs are added, and only the first page's bytes are sent with that
    ''' count to CalculatePriceShort. Test mode skips all of it and returns an unfilled PriceResult.
    ''' The fax recipient in settings may be filled in for the request, and the Finally empties it
    ''' again.
    ''' </summary>
    Public Function CalculatePrice(ByVal settings As Model.Settings, ByVal file As String, ByVal channel As Definitions.PrintModeEnum) As PriceResult
        Dim changedFax As Boolean = False
        Try
            Dim result As HybridService.CalculatePriceInput_Response
            Dim price As New PriceResult
            If Not settings.Testmode Then
                Dim pageCount As Integer = 0
                pageCount = PdfService.PageCount(file)

                'Added copies to page count
                If settings.Copies.Active AndAlso settings.Copies.Count > 0 Then
                    ' A 3-page duplex document with 2 copies rounds each copy to 4 pages, so 3 +
                    ' 4×2 = 11, then one more for the cover page gives 12. An even page count, or
                    ' any simplex document, just multiplies: 4 + 4×2 = 12.
                    If settings.Printing.Duplex AndAlso pageCount Mod 2 <> 0 Then
                        pageCount += (pageCount + 1) * settings.Copies.Count
                        pageCount += 1 ''cover page

                    Else
                        pageCount += pageCount * settings.Copies.Count
                    End If
                End If
                ''add all attachments pages
                If channel = PrintModeEnum.Print AndAlso settings.TempAttachments.Any AndAlso settings.Printing.Duplex AndAlso pageCount Mod 2 <> 0 Then
                    pageCount += 1 ''back cover page
                End If
                ' Each attachment adds its pages times its copies, rounded up to even in duplex.
                ' PostManager attachments use the cached Pages value; local ones are counted from
                ' Bytes when present and from a .pdf File path when present. A 3-page local PDF
                ' with 2 copies in duplex adds 4×2 = 8.
                For Each attach As Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Attachment In settings.TempAttachments
                    If Not String.IsNullOrWhiteSpace(attach.PostManagerId) Then
                        Dim epaperattachment = PostManagerGetAttachment(attach.PostManagerId)
                        If epaperattachment IsNot Nothing Then
                            If settings.Printing.Duplex AndAlso epaperattachment.Pages Mod 2 <> 0 Then epaperattachment.Pages += 1
                            pageCount += epaperattachment.Pages * attach.Copies
                        End If
                    End If
                    If attach.Bytes IsNot Nothing Then
                        Dim pagescount As Integer = PdfService.PageCount(attach.Bytes)
                        If settings.Printing.Duplex AndAlso pagescount Mod 2 <> 0 Then pagescount += 1
                        pageCount += pagescount * attach.Copies
                    End If
                    If Not String.IsNullOrWhiteSpace(attach.File) AndAlso attach.File.ToLower.EndsWith(".pdf") Then
                        Dim pagescount As Integer = PdfService.PageCount(attach.File)
                        If settings.Printing.Duplex AndAlso pagescount Mod 2 <> 0 Then pagescount += 1
                        pageCount += pagescount * attach.Copies
                    End If
                Next
                If channel = Definitions.PrintModeEnum.Print Then
                    ''set fax transport to creation of job, since it must be transported internal and we
                    ''dont want to expose electronig signature service to user
                    If settings.FaxTransport.Active Then
                        channel = channel Or Definitions.PrintModeEnum.Fax
                        'make a hybrid faxnumber to calculate an internationl
                        'tariff if no fax number is provided
                        If String.IsNullOrWhiteSpace(settings.FaxTransport.Recipient) Then
                            settings.FaxTransport.Recipient = "00491234"
                            changedFax = True
                        End If
                    End If
                    ' Only DeliverMethod 1 changes the mask, adding PostDeliver; every other value
                    ' leaves it as is.
                    Select Case settings.Printing.DeliverMethod
                        Case 1 ''post deliver
                            channel = channel Or PrintModeEnum.PostDeliver
                        Case Else
                    End Select
                End If
                ' Exact equality again: only a mask that is ElectronigSignature alone gets the Fax
                ' flag when SignTransport has the FToAny bit.
                If channel = PrintModeEnum.ElectronigSignature AndAlso (settings.SignTransport.Transport And SignedTransportModeEnum.FToAny) <> 0 Then
                    channel = channel Or PrintModeEnum.Fax
                    'make a hybrid faxnumber to calculate an international
                    'tariff if no fax number is provided
                    If String.IsNullOrWhiteSpace(settings.FaxTransport.Recipient) Then
                        settings.FaxTransport.Recipient = "00491234"
                        changedFax = True
                    End If
                End If
                Dim doPayform As Integer = 0
                If settings.Printing.PaymentForm Then doPayform = 2

                Dim biz As HybridService.BriefManagerSoapClient = CreateProxy()
                Try
                    ' Only the first page goes over the wire, with pageCount describing the whole
                    ' document; the attachment count and TackAttachments are passed as separate
                    ' arguments.
                    Dim b As Byte() = PdfService.GetFirstPage(file)
                    result = biz.CalculatePriceShort(CreateProxyAuthentication(settings.Authentication), b, pageCount, settings.Printing.Color, settings.Printing.Duplex, settings.Printing.Enveloping, channel, settings.TempAttachments.Count, settings.Printing.TackAttachments, settings.SmsTransport.Recipient, settings.FaxTransport.Recipient, settings.SmsTransport.Message, doPayform)
                    biz.Close()
                    b = Nothing
                Catch
                    biz.Abort()
                    Throw
                End Try
                If result Is Nothing Then Throw New ApplicationException("no valid response from service")
                If result.Result.ErrorNumber <> 0 Then Throw New ApplicationException(String.Format("{0} ({1})", result.Result.ErrorMessage, result.Result.ErrorCode))

                With price
                    .PriceVAT = result.PriceVAT
                    .Price = result.Price
                    ' The And result is used as a Boolean: any non-zero value means the signature
                    ' flag is set, so Signatures becomes 1.
                    If channel And PrintModeEnum.ElectronigSignature Then .Signatures = 1
                End With
            End If
            Return price
        Catch ex As EndpointNotFoundException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ServiceModel.Security.SecurityNegotiationException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            _logger.Error("Exception", ex)
            Throw New TelvoliaException(ErrorEnum.GenericError, ex)
        Finally
            ' Runs on every exit path, exceptions included, but acts only when this method filled
            ' in the fax recipient, so a number the user entered is never cleared.
            If changedFax Then settings.FaxTransport.Recipient = String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Reads the groups cached by HandleUserGroupsSettings; with nothing cached the list is empty
    ''' and UpdatePostManagerSettings then makes no server calls.
    ''' </summary>
    Public Function PostManagerGetUserGroups() As List(Of PostManagerUserGroup)
        If Not String.IsNullOrWhiteSpace(My.Settings.PostManagerUserGroups) Then
            Return XmlService.XMLDeSerialize(Of List(Of PostManagerUserGroup))(My.Settings.PostManagerUserGroups)
        Else
            Return New List(Of PostManagerUserGroup)
        End If
    End Function

    ''' <summary>
    ''' Finds one cached PostManager attachment by exact Id, or Nothing when the cache is empty,
    ''' yields no list, or has no match. The object is freshly deserialized, so changes to it, such
    ''' as CalculatePrice adjusting Pages, are never saved.
    ''' </summary>
    Public Function PostManagerGetAttachment(ByVal id As String) As PostManagerAttachment
        If Not String.IsNullOrWhiteSpace(My.Settings.PostManagerAttachments) Then
            Dim attachments As List(Of PostManagerAttachment) = XmlService.XMLDeSerialize(Of List(Of PostManagerAttachment))(My.Settings.PostManagerAttachments)
            If attachments IsNot Nothing Then
                Return attachments.Where(Function(a) a.Id = id).FirstOrDefault
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Keeps cached attachments that list groupId and have the given type. Type 0 returns the
    ''' filtered list as is; any other type inserts an empty PostManagerAttachment at index 0, so 3
    ''' matches give 4 items with a blank first entry. With nothing cached the result is an empty
    ''' list without that blank entry.
    ''' </summary>
    Public Function PostManagerGetAttachments(ByVal groupId As String, ByVal type As Integer) As List(Of PostManagerAttachment)
        Dim result As New List(Of PostManagerAttachment)
        If Not String.IsNullOrWhiteSpace(My.Settings.PostManagerAttachments) Then
            Dim attachments As List(Of PostManagerAttachment) = XmlService.XMLDeSerialize(Of List(Of PostManagerAttachment))(My.Settings.PostManagerAttachments)
            If attachments IsNot Nothing Then
                If type = 0 Then
                    Dim withoutEmpty As List(Of PostManagerAttachment) = attachments.Where(Function(a) a.Groups.Contains(groupId) And a.Type = type).ToList
                    Return withoutEmpty
                Else
                    Dim withoutEmpty As List(Of PostManagerAttachment) = attachments.Where(Function(a) a.Groups.Contains(groupId) And a.Type = type).ToList
                    withoutEmpty.Insert(0, New PostManagerAttachment)
                    Return withoutEmpty
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Same filter for cost objects, but a blank PostManagerCostObject is always inserted at index
    ''' 0 when the cache exists, so even zero matches give a one-item list; an empty cache gives an
    ''' empty list.
    ''' </summary>
    Public Function PostManagerGetCostObjects(ByVal groupId As String, ByVal type As Integer) As List(Of PostManagerCostObject)
        Dim result As New List(Of PostManagerCostObject)
        If Not String.IsNullOrWhiteSpace(My.Settings.PostManagerCostObjects) Then
            Dim costObjects As List(Of PostManagerCostObject) = XmlService.XMLDeSerialize(Of List(Of PostManagerCostObject))(My.Settings.PostManagerCostObjects)
            If costObjects IsNot Nothing Then
                Dim withoutEmpty As List(Of PostManagerCostObject) = costObjects.Where(Function(a) a.Groups.Contains(groupId) And a.Type = type).ToList
                withoutEmpty.Insert(0, New PostManagerCostObject)
                Return withoutEmpty
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Fetches a server-side attachment preview and returns only the first element of Preview. A
    ''' service error and an empty preview both throw a plain Exception; with no catch here,
    ''' connection errors reach the caller as the original WCF exceptions.
    ''' </summary>
    Public Function GetPostManagerAttachmentPreview(ByVal settings As Model.Settings, ByVal attachmentId As String) As Byte()
        Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
            Dim response = biz.GetAttachmentPreview(CreateProxyAuthentication(settings.Authentication), attachmentId, True)
            biz.Close()
            If response.Result.ErrorNumber <> 0 Then
                Throw New Exception(response.Result.ErrorMessage)
            Else
                If response.Preview.Count = 0 Then
                    Throw New Exception("eBriefpapier wurde auf dem Server nicht gefunden.")
                Else
                    Return response.Preview(0)
                End If
            End If
        End Using
    End Function

    ''' <summary>
    ''' Sends only the first page as uncompressed Bytes and returns the preview image; the fixed
    ''' True, True and 400 and the cached DVPrePay flag are passed unchanged. Connection failures
    ''' get the German message, everything else is rethrown.
    ''' </summary>
    Public Function GetAddressPreview(ByVal settings As Model.Settings, ByVal file As String) As Byte()
        Try
            Using biz As HybridService.BriefManagerSoapClient = CreateProxy()
                Dim hFile As New HybridService.File With {.Bytes = PdfService.GetFirstPage(file), .Filename = "preview.pdf"}
                Dim response As HybridService.PreviewDocumentFirstPage_Response = biz.PreviewDocumentFirstPage(CreateProxyAuthentication(settings.Authentication), hFile, settings.Printing.Enveloping, True, True, 400, My.Settings.DVPrePay)
                biz.Close()
                If response.Result.ErrorNumber <> 0 Then
                    Throw New Exception(response.Result.ErrorMessage)
                Else
                    Return response.PreviewImage
                End If
            End Using
        Catch ex As ServiceModel.EndpointNotFoundException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As ServiceModel.Security.SecurityNegotiationException
            Throw New Exception("Keine Verbindung zu TELVOLIA post." & vbNewLine & "Bitte prüfen Sie Ihre Internetverbindung und Firewalleinstellungen.")
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Creates a client from the default endpoint configuration; the methods that write New
    ''' BriefManagerSoapClient directly get the same kind of client.
    ''' </summary>
    Private Function CreateProxy() As HybridService.BriefManagerSoapClient
        Return New HybridService.BriefManagerSoapClient
    End Function

    ''' <summary>
    ''' Copies username and password into the service credential; a Nothing credential throws
    ''' NullReferenceException when its fields are read.
    ''' </summary>
    Private Function CreateProxyAuthentication(ByVal credential As Model.Credential) As HybridService.Credential
        Return New HybridService.Credential() With {.Username = credential.Username, .Password = credential.Password}
    End Function

    ''' <summary>
    ''' Returns the flag HandleUserFlagsSettings last saved, so it reflects the most recent
    ''' Authenticate rather than a live server check; HasDeMail below works the same way.
    ''' </summary>
    Public Function HasPostManager() As Boolean
        Return My.Settings.PostManager
    End Function

    Public Function HasDeMail() As Boolean
        Return My.Settings.DeMail
    End Function

End Class
