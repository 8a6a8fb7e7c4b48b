' Collects standalone helpers for the printer client: human-readable byte sizes, the per-user
' Windows "Run" startup entry, copying a WCR tag result onto the settings model, the current
' Windows account name, a numeric-text check, fax number normalisation and the list of installed
' printers. The helpers share no state apart from the logger. HandleWcrResult is the largest: it
' overlays only the values the result actually carries, so settings already loaded keep their
' values wherever the result is silent.
Imports System.Text
Imports System.Data.SqlServerCe
Imports log4net
Imports Telvolia.SeltaVia.Hybrid.Common.Wcr

Public Module Tools
    Private _logger As ILog = LogManager.GetLogger(GetType(Tools))

    Public Function ReadableSize(bytes As Long) As String
        If bytes = 0 Then
            Return "0 B"
        End If

        Dim sizes As String() = New String() {"B", "KB", "MB", "GB", "TB", "PB"}
        ' The base-1024 logarithm picks the unit index. For 1536 bytes, log1024 is about 1.06, so
        ' i is 1 and the text is 1536/1024 = 1.5, shown as "1.5 KB". For 1000 bytes, i is 0 and
        ' the text is "1000 B". Zero is handled first because the logarithm of 0 is negative
        ' infinity.
        Dim i As Integer = System.Convert.ToInt32(Math.Floor(Math.Log(bytes, 1024)))
        Return Math.Round((bytes / Math.Pow(1024, i)), 1).ToString() & " " & sizes(i)
    End Function

    Public Function IsStartUp(appName As String) As String
        Dim rkAppRun As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

        ' check if shortcut is in registry
        Dim [exists] As Boolean
        ' The key is opened read-only under HKEY_CURRENT_USER, so only the current user's startup
        ' entries are checked. The Boolean result is converted to the declared String return type.
        Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(rkAppRun)
        [exists] = regKey.GetValue(appName) IsNot Nothing
        regKey.Close()

        Return [exists]
    End Function

    Public Sub SetStartUp(appName As String, executable As String, [enable] As Boolean)
        Try
            Dim rkAppRun As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
            ' The key is opened writable (True) because values are set or deleted. DeleteValue
            ' with False does not complain when the value is already absent. Any exception,
            ' including one from a missing key, is caught and ignored, so the caller gets no
            ' indication of failure.
            Dim regKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(rkAppRun, True)

            If [enable] Then
                ' add to run on register
                regKey.SetValue(appName, executable, Microsoft.Win32.RegistryValueKind.String)
            Else
                ' remove from startup
                regKey.DeleteValue(appName, False)
            End If

            ' free memory
            regKey.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A Nothing result leaves settings untouched. Otherwise the result is stored on settings and
    ''' its fields are copied section by section. Nullable values are applied only when they carry a
    ''' value, so absent fields keep the existing setting.
    ''' </summary>
    Public Sub HandleWcrResult(result As Result, ByRef settings As Model.Settings)
        If result IsNot Nothing Then
            _logger.Info("Processing wcr tag results")
            settings.WcrResult = result

            If settings.WcrResult IsNot Nothing Then
                With settings.WcrResult
                    For Each attachment In .Attachments
                        Dim pageCount = 1

                        Try
                            ' A page count that cannot be read only logs a warning, and the
                            ' attachment is still added with the default of one page. Attachments
                            ' are appended to TempAttachments rather than replacing what is
                            ' already there.
                            pageCount = Services.PdfService.PageCount(attachment.File)
                        Catch ex As Exception
                            _logger.Warn("Exception while reading page count from attachment file", ex)
                        End Try

                        settings.TempAttachments.Add(New Model.Attachment With {
                                                     .File = attachment.File,
                                                     .Copies = attachment.Copies.Value,
                                                     .Pages = pageCount})
                    Next

                    If .TackAttachments.HasValue Then settings.Printing.TackAttachments = .TackAttachments.Value
                    If .Testmode.HasValue Then settings.Testmode = .Testmode.Value
                    ' GetValueOrDefault is False for both Nothing and False, so this flag and
                    ' Optimize below can only be switched on here, never switched off.
                    If .IgnoreConsolidatedConsignment.GetValueOrDefault Then settings.IgnoreConsolidatedConsignment = .IgnoreConsolidatedConsignment.Value

                    ' optimize
                    If .Optimize.GetValueOrDefault Then settings.IsOptimizeEnabled = .Optimize.Value

                    ' approve
                    If .Approve.HasValue Then settings.Approve = .Approve.Value

                    ' filename
                    If Not String.IsNullOrWhiteSpace(.Filename) Then settings.Filename = .Filename

                    ' duplicate
                    If .Duplicate.Active.HasValue Then settings.Duplicate.Active = .Duplicate.Active.Value

                    ' copies
                    If .Copies.Active.HasValue Then
                        ' Color and Text are copied even when they are Nothing. Deactivating
                        ' copies also forces Count to 0, so an earlier count does not carry over.
                        settings.Copies.Active = .Copies.Active.Value

                        If settings.Copies.Active Then
                            settings.Copies.Color = .Copies.Color
                            If .Copies.Count.HasValue Then settings.Copies.Count = .Copies.Count.Value
                            If .Copies.FontSize.HasValue Then settings.Copies.FontSize = .Copies.FontSize.Value
                            settings.Copies.Text = .Copies.Text
                        Else
                            settings.Copies.Count = 0
                        End If
                    End If

                    ' copy email addresses
                    If .CopyEmailAddresses.Count > 0 Then
                        ' Any addresses present switch email transport on. They are added to the
                        ' existing list, so calling this twice lists the same address twice.
                        settings.EmailTransport.Active = True
                        For Each mail As String In .CopyEmailAddresses
                            settings.EmailTransport.EmailAddresses.Add(New Model.CopyEmailAddress With {
                                                                       .Email = mail})
                        Next
                    End If

                    ' circular
                    If .Circular.Active.HasValue Then
                        ' Here and in the later transport sections, plain reference fields such as
                        ' PageMark, Printer, Sender, Recipient and Path are copied unconditionally
                        ' once Active has a value. A missing value therefore clears the existing
                        ' setting, unlike the nullable fields, which are skipped.
                        settings.Circular.Active = .Circular.Active.Value
                        If .Circular.Attachments.HasValue Then settings.Circular.Attachments = .Circular.Attachments.Value
                        If .Circular.PageCount.HasValue Then settings.Circular.PageCount = .Circular.PageCount.Value
                        settings.Circular.PageMark = .Circular.PageMark
                    End If

                    ' signature
                    If .Signature.Active.HasValue Then
                        settings.Signature.Active = .Signature.Active.Value
                        If .Signature.Color.HasValue Then settings.Signature.Color = .Signature.Color.Value
                        settings.Signature.SignatureImage = .Signature.SignatureImage
                        If .Signature.SignatureMode.HasValue Then settings.Signature.SignatureMode = .Signature.SignatureMode.Value
                        settings.Signature.SignaturePosition = .Signature.SignaturePosition
                        settings.Signature.SignatureTag = .Signature.SignatureTag
                        If .Signature.SignatureType.HasValue Then settings.Signature.SignatureType = .Signature.SignatureType.Value
                        settings.Signature.Signer = .Signature.Signer
                        If .Signature.Zoom.HasValue Then settings.Signature.Zoom = .Signature.Zoom.Value
                    End If

                    ' Document identifiers are copied only when they contain non-whitespace text,
                    ' so blanks never overwrite stored IDs.
                    If Not String.IsNullOrWhiteSpace(.DocumentData.BatchId) Then settings.DocumentData.BatchId = .DocumentData.BatchId
                    If Not String.IsNullOrWhiteSpace(.DocumentData.CreditorId) Then settings.DocumentData.CreditorId = .DocumentData.CreditorId
                    If Not String.IsNullOrWhiteSpace(.DocumentData.CustomerId) Then settings.DocumentData.CustomerId = .DocumentData.CustomerId
                    ' The date is stored as text produced by the current culture's default date
                    ' format.
                    If .DocumentData.DocumentDate.HasValue Then settings.DocumentData.DocumentDate = .DocumentData.DocumentDate.ToString
                    If Not String.IsNullOrWhiteSpace(.DocumentData.DocumentId) Then settings.DocumentData.DocumentId = .DocumentData.DocumentId

                    ' print copy
                    If .PrintCopy.Active.HasValue Then
                        settings.CopyPrinter.Active = .PrintCopy.Active.Value
                        If .PrintCopy.Copies.HasValue Then settings.CopyPrinter.Copies = .PrintCopy.Copies.Value
                        If .PrintCopy.IncludeAttachments.HasValue Then settings.CopyPrinter.IncludeAttachments = .PrintCopy.IncludeAttachments.Value
                        settings.CopyPrinter.Name = .PrintCopy.Printer
                        If .PrintCopy.ProofOfDelivery.HasValue Then settings.CopyPrinter.Stamp = .PrintCopy.ProofOfDelivery.Value
                    End If

                    ' sms
                    If .Sms.Active.HasValue Then
                        settings.SmsTransport.Active = .Sms.Active.Value
                        settings.SmsTransport.Message = .Sms.Message
                        settings.SmsTransport.Sender = .Sms.Sender
                        settings.SmsTransport.Recipient = .Sms.Recipient
                        If .Sms.Type.HasValue Then settings.SmsTransport.Type = .Sms.Type.Value
                    End If

                    ' fax
                    If .Fax.Active.HasValue Then
                        settings.FaxTransport.Active = .Fax.Active.Value
                        settings.FaxTransport.Sender = .Fax.Sender
                        settings.FaxTransport.Recipient = .Fax.Recipient
                    End If

                    ' email
                    If .Email.Active.HasValue Then
                        settings.EmailRecipient.Active = .Email.Active.Value
                        settings.EmailRecipient.BodyHtml = .Email.BodyHtml
                        settings.EmailRecipient.BodyText = .Email.BodyText
                        settings.EmailRecipient.Recipient = .Email.Recipient
                        settings.EmailRecipient.Sender = .Email.Sender
                        settings.EmailRecipient.Subject = .Email.Subject
                    End If

                    ' filing
                    If .Filing.Active.HasValue Then
                        settings.Archive.Enabled = .Filing.Active.Value
                        settings.Archive.Path = .Filing.Path
                        If .Filing.PdfA.HasValue Then settings.Archive.PdfA = .Filing.PdfA.Value
                        If .Filing.ProofOfDelivery.HasValue Then settings.Archive.TimeStamp = .Filing.ProofOfDelivery.Value
                    End If

                    ' sign
                    If .Sign.Active.HasValue Then
                        settings.SignTransport.Active = .Sign.Active.Value
                        If .Sign.DocumentType.HasValue Then settings.SignTransport.DocumentType = .Sign.DocumentType.Value
                        If .Sign.SignMethod.HasValue Then settings.SignTransport.SignMethod = .Sign.SignMethod.Value
                        If .Sign.Transport.HasValue Then settings.SignTransport.Transport = .Sign.Transport.Value
                    End If

                    ' print
                    If .Printing.Active.HasValue Then
                        settings.Printing.Active = .Printing.Active.Value
                        If .Printing.Color.HasValue Then settings.Printing.Color = .Printing.Color.Value
                        If .Printing.DeliverAt.HasValue Then settings.Printing.DeliverAt = .Printing.DeliverAt.Value
                        If .Printing.DeliverMethod.HasValue Then settings.Printing.DeliverMethod = .Printing.DeliverMethod.Value
                        If .Printing.Duplex.HasValue Then settings.Printing.Duplex = .Printing.Duplex.Value
                        If .Printing.Enveloping.HasValue Then settings.Printing.Enveloping = .Printing.Enveloping.Value
                        If .Printing.PaymentForm.HasValue Then settings.Printing.PaymentForm = .Printing.PaymentForm.Value
                    End If

                    ' post manager
                    If .PostManager.CostObjectType0 IsNot Nothing Then settings.PostManager.CostObjectType0 = .PostManager.CostObjectType0
                    ' Post manager fields have no Active switch. Each one is applied on its own
                    ' whenever it is not Nothing.
                    If .PostManager.CostObjectType1 IsNot Nothing Then settings.PostManager.CostObjectType1 = .PostManager.CostObjectType1
                    If .PostManager.PaperAllOtherPages IsNot Nothing Then settings.PostManager.PaperAllOtherPages = .PostManager.PaperAllOtherPages
                    If .PostManager.PaperFirstPage IsNot Nothing Then settings.PostManager.PaperFirstPage = .PostManager.PaperFirstPage
                    If .PostManager.Group IsNot Nothing Then settings.PostManager.Group = .PostManager.Group
                End With
            End If
        End If
    End Sub

    Public Function GetWindowsUsername() As String
        Try
            _logger.Debug("Try reading windows username")

            If (Not String.IsNullOrWhiteSpace(Environment.UserDomainName)) Then
                Return Environment.UserDomainName & "\" & Environment.UserName
            Else
                Return Environment.UserName
            End If
        Catch ex As Exception
            _logger.Warn("Exception")
        End Try

        Return "anonymous"
    End Function

    Public Function NumbersOnly(text As String) As Boolean
        ' The pattern matches any run of characters other than digits, dots and hyphens. "12.5-3"
        ' therefore passes, "12a" fails, and an empty string passes because nothing matches. Digit
        ' order and dot position are not checked.
        Dim rgx As New System.Text.RegularExpressions.Regex("[^0-9.-]+")
        Return Not rgx.IsMatch(text)
    End Function

    Public Function FixFaxNumber(number As String) As String
        number = number.Replace("+", "")

        ' Zeros are prepended until the number starts with "00". "+4930123" becomes "4930123" and
        ' then "004930123". "030123" becomes "0030123". An empty string ends as "00".
        Do Until number.StartsWith("00")
            number = "0" & number
        Loop

        Return number
    End Function

    Public Function GetPrinters() As List(Of String)
        Dim printers As New List(Of String)

        For Each printerName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ' Blank names and the printer named "TELVOLIA post" are left out of the list.
            If Not String.IsNullOrWhiteSpace(printerName) AndAlso printerName <> "TELVOLIA post" Then
                printers.Add(printerName)
            End If
        Next

        ' When at least one printer is listed, index 0 holds an empty string ahead of the names.
        ' An empty list is returned as it is.
        If printers.Count > 0 Then
            printers.Insert(0, "")
        End If

        Return printers
    End Function
End Module
