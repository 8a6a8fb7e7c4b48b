Imports System.Xml
Imports Telvolia.SeltaVia.Hybrid.Common
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Syncfusion.Pdf.Interactive
Imports System.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Properties

''' <summary>
''' Holds only shared members: the logger, two base registry paths and stateless helpers, so no
''' instance is ever needed.
''' </summary>
Public Class SettingsService

    ''' <summary>
    ''' Used only by Load, which logs any exception at Fatal level before it falls back to fresh
    ''' settings.
    ''' </summary>
    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(SettingsService))

    ''' <summary>
    ''' Per-user base path. Load and Save append the printer name as a subkey and keep the XML in
    ''' that subkey's value named Settings, so the trailing backslash is part of the key format.
    ''' </summary>
    Public Shared ReadOnly Property RegistryName As String
        Get
            Return "HKEY_CURRENT_USER\Software\Contoso Software\Hybrid\"
        End Get
    End Property

    ''' <summary>
    ''' Machine-wide base path. SaveServer and LoadServer append a fixed subkey to it, so all users
    ''' of the machine share one ServerSettings value.
    ''' </summary>
    Public Shared ReadOnly Property ServerRegistryName As String
        Get
            Return "HKEY_LOCAL_MACHINE\Software\Contoso Software\Hybrid\"
        End Get
    End Property

    ''' <summary>
    ''' Copies newSettings into the existing settings object field by field, so the target's nested
    ''' objects stay the same instances and anything holding them sees the new values. Only the
    ''' members listed here are copied. Others, such as SmsTransport, Username, DocumentData,
    ''' TempAttachments and Delivery.Coupon, keep the target's current values. Both arguments and
    ''' every nested object read here must be non-null.
    ''' </summary>
    Public Shared Sub SetSettings(ByRef settings As Settings, newSettings As Settings)

        With settings
            .Access = newSettings.Access
            .AccessKey = newSettings.AccessKey
            .Approve = newSettings.Approve
            .IsOptimizeEnabled = newSettings.IsOptimizeEnabled
            .CheckForUpdates = newSettings.CheckForUpdates
            .Feedback = newSettings.Feedback
            .Filename = newSettings.Filename
            .IgnoreConsolidatedConsignment = newSettings.IgnoreConsolidatedConsignment
            .PresetName = newSettings.PresetName
            .PrinterName = newSettings.PrinterName
            .ShowOverview = newSettings.ShowOverview
            .ShowPreview = newSettings.ShowPreview
            .ShowSettings = newSettings.ShowSettings
            .Testmode = newSettings.Testmode
            .UseDefaultSettings = newSettings.UseDefaultSettings

            .Printing.Color = newSettings.Printing.Color
            .Printing.Duplex = newSettings.Printing.Duplex
            .Printing.Enveloping = newSettings.Printing.Enveloping
            .Printing.DeliverMethod = newSettings.Printing.DeliverMethod
            .Printing.PaymentForm = newSettings.Printing.PaymentForm
            .Printing.TackAttachments = newSettings.Printing.TackAttachments

            .Archive.Enabled = newSettings.Archive.Enabled
            .Archive.Path = newSettings.Archive.Path
            .Archive.PdfA = newSettings.Archive.PdfA
            .Archive.Sign = newSettings.Archive.Sign
            .Archive.TimeStamp = newSettings.Archive.TimeStamp

            .Authentication.Username = newSettings.Authentication.Username
            .Authentication.Password = newSettings.Authentication.Password

            .Circular.Active = newSettings.Circular.Active
            .Circular.Attachments = newSettings.Circular.Attachments
            .Circular.PageCount = newSettings.Circular.PageCount
            .Circular.PageMark = newSettings.Circular.PageMark

            .CopyPrinter.Active = newSettings.CopyPrinter.Active
            .CopyPrinter.Copies = newSettings.CopyPrinter.Copies
            .CopyPrinter.IncludeAttachments = newSettings.CopyPrinter.IncludeAttachments
            .CopyPrinter.Name = newSettings.CopyPrinter.Name
            .CopyPrinter.Sort = newSettings.CopyPrinter.Sort
            .CopyPrinter.Stamp = newSettings.CopyPrinter.Stamp

            .EmailRecipient.Active = newSettings.EmailRecipient.Active
            .EmailRecipient.BodyHtml = newSettings.EmailRecipient.BodyHtml
            .EmailRecipient.BodyText = newSettings.EmailRecipient.BodyText
            .EmailRecipient.Data = newSettings.EmailRecipient.Data
            .EmailRecipient.Recipient = newSettings.EmailRecipient.Recipient
            .EmailRecipient.Sender = newSettings.EmailRecipient.Sender
            .EmailRecipient.Subject = newSettings.EmailRecipient.Subject

            .EmailTransport.Active = newSettings.EmailTransport.Active
            ' The target's address list is emptied and refilled rather than replaced. It keeps its
            ' own list instance but gets the same entries in the same order, including any
            ' duplicates in the source.
            .EmailTransport.EmailAddresses.Clear()
            For Each emailAddress In newSettings.EmailTransport.EmailAddresses
                .EmailTransport.EmailAddresses.Add(emailAddress)
            Next

            .FaxTransport.Active = newSettings.FaxTransport.Active
            .FaxTransport.Data = newSettings.FaxTransport.Data
            .FaxTransport.Recipient = newSettings.FaxTransport.Recipient
            .FaxTransport.Sender = newSettings.FaxTransport.Sender

            .Signature.Active = newSettings.Signature.Active
            .Signature.Color = newSettings.Signature.Color
            .Signature.Data = newSettings.Signature.Data
            .Signature.Image = newSettings.Signature.Image
            .Signature.SignatureImage = newSettings.Signature.SignatureImage
            .Signature.SignatureMode = newSettings.Signature.SignatureMode
            .Signature.SignaturePosition = newSettings.Signature.SignaturePosition
            .Signature.SignatureTag = newSettings.Signature.SignatureTag
            .Signature.SignatureType = newSettings.Signature.SignatureType
            .Signature.Signer = newSettings.Signature.Signer
            .Signature.Zoom = newSettings.Signature.Zoom

            .SignTransport.Active = newSettings.SignTransport.Active
            .SignTransport.DocumentType = newSettings.SignTransport.DocumentType
            .SignTransport.EmailData = newSettings.SignTransport.EmailData
            .SignTransport.FaxData = newSettings.SignTransport.FaxData
            .SignTransport.SignMethod = newSettings.SignTransport.SignMethod
            .SignTransport.Transport = newSettings.SignTransport.Transport

            .Smtp.Active = newSettings.Smtp.Active
            .Smtp.Hostname = newSettings.Smtp.Hostname
            .Smtp.Username = newSettings.Smtp.Username
            .Smtp.Password = newSettings.Smtp.Password
            .Smtp.Port = newSettings.Smtp.Port
            .Smtp.ReplyTo = newSettings.Smtp.ReplyTo
            .Smtp.ReturnTo = newSettings.Smtp.ReturnTo
            .Smtp.Sender = newSettings.Smtp.Sender
            .Smtp.Ssl = newSettings.Smtp.Ssl
            .Smtp.Tls = newSettings.Smtp.Tls

            .PostManager.Group = newSettings.PostManager.Group
            .PostManager.PaperFirstPage = newSettings.PostManager.PaperFirstPage
            .PostManager.PaperAllOtherPages = newSettings.PostManager.PaperAllOtherPages
            .PostManager.CostObjectType0 = newSettings.PostManager.CostObjectType0
            .PostManager.CostObjectType1 = newSettings.PostManager.CostObjectType1

            .DeMail.Active = newSettings.DeMail.Active
            .DeMail.Confidential = newSettings.DeMail.Confidential
            .DeMail.Message = newSettings.DeMail.Message
            .DeMail.Mode = newSettings.DeMail.Mode
            .DeMail.Recipient = newSettings.DeMail.Recipient
            .DeMail.Subject = newSettings.DeMail.Subject

            .Copies.Active = newSettings.Copies.Active
            .Copies.Color = newSettings.Copies.Color
            .Copies.Count = newSettings.Copies.Count
            .Copies.FontSize = newSettings.Copies.FontSize
            .Copies.Text = newSettings.Copies.Text

            .Delivery.Active = newSettings.Delivery.Active
            .Delivery.RecipientList = newSettings.Delivery.RecipientList
            .Delivery.ReplyEnvelope = newSettings.Delivery.ReplyEnvelope
            .Delivery.Tracking = newSettings.Delivery.Tracking
            .Delivery.Recipient.Company = newSettings.Delivery.Recipient.Company
            .Delivery.Recipient.Address = newSettings.Delivery.Recipient.Address
            .Delivery.Recipient.City = newSettings.Delivery.Recipient.City
            .Delivery.Recipient.Country = newSettings.Delivery.Recipient.Country
            .Delivery.Recipient.FirstName = newSettings.Delivery.Recipient.FirstName
            .Delivery.Recipient.Name = newSettings.Delivery.Recipient.Name
            .Delivery.Recipient.Zip = newSettings.Delivery.Recipient.Zip
            .Delivery.Sender.Company = newSettings.Delivery.Sender.Company
            .Delivery.Sender.Address = newSettings.Delivery.Sender.Address
            .Delivery.Sender.City = newSettings.Delivery.Sender.City
            .Delivery.Sender.Country = newSettings.Delivery.Sender.Country
            .Delivery.Sender.FirstName = newSettings.Delivery.Sender.FirstName
            .Delivery.Sender.Name = newSettings.Delivery.Sender.Name
            .Delivery.Sender.Zip = newSettings.Delivery.Sender.Zip

            .Duplicate.Active = newSettings.Duplicate.Active
            ' WcrResult is cleared instead of copied, so a result built from the earlier values is
            ' not carried over.
            .WcrResult = Nothing

            .FunctionVisibility.Config = newSettings.FunctionVisibility.Config
            .FunctionVisibility.Email = newSettings.FunctionVisibility.Email
            .FunctionVisibility.Fax = newSettings.FunctionVisibility.Fax
            .FunctionVisibility.Info = newSettings.FunctionVisibility.Info
            .FunctionVisibility.PostManager = newSettings.FunctionVisibility.PostManager
            .FunctionVisibility.Print = newSettings.FunctionVisibility.Print
            .FunctionVisibility.Signature = newSettings.FunctionVisibility.Signature
            .FunctionVisibility.SignEPost = newSettings.FunctionVisibility.SignEPost
            .FunctionVisibility.SMS = newSettings.FunctionVisibility.SMS
            .FunctionVisibility.ContingentPrice = newSettings.FunctionVisibility.ContingentPrice
        End With
    End Sub


    Public Shared Sub Remove(printerName As String)
        If String.IsNullOrWhiteSpace(printerName) Then
            printerName = "BriefManager"
        End If
    End Sub
    Public Shared Sub Create(printerName As String)

    End Sub
    ''' <summary>
    ''' Returns the stored settings for printerName, or new Settings for that name when nothing is
    ''' stored or reading fails. A blank name is replaced by a fixed default name, both for the
    ''' registry subkey and for the fallback object.
    ''' </summary>
    Public Shared Function Load(printerName As String) As Settings
        Try
            If String.IsNullOrWhiteSpace(printerName) Then
                printerName = "BriefManager"
            End If
            ' Registry.GetValue returns Nothing when the key does not exist and the given default
            ' when only the value is missing. The check below treats both as nothing stored.
            Dim settingsString As String = CStr(My.Computer.Registry.GetValue(RegistryName + printerName, "Settings", String.Empty))
            If Not String.IsNullOrWhiteSpace(settingsString) Then
                ' Deserialization or decryption errors land in the Catch, so a corrupt stored
                ' value yields default settings rather than an exception.
                Dim loadedSettings = XmlService.XMLDeSerialize(Of Settings)(settingsString)
                ' Only non-blank secrets are decrypted, which matches Save encrypting only
                ' non-blank ones. For example, a whitespace-only password is stored and loaded
                ' unchanged.
                If Not String.IsNullOrWhiteSpace(loadedSettings.Authentication.Password) Then
                    loadedSettings.Authentication.Password = EncryptionService.Decrypt(loadedSettings.Authentication.Password, "")
                End If
                If Not String.IsNullOrWhiteSpace(loadedSettings.Smtp.Password) Then
                    loadedSettings.Smtp.Password = EncryptionService.Decrypt(loadedSettings.Smtp.Password, "")
                End If
                If Not String.IsNullOrWhiteSpace(loadedSettings.AccessKey) Then
                    loadedSettings.AccessKey = EncryptionService.Decrypt(loadedSettings.AccessKey, "")
                End If

                ' From here on, per-job state is reset so nothing from the last stored job reaches
                ' a new one. Attachments, preset, user and file names, circular options and
                ' document data start empty, and the delivery time is set to the moment of
                ' loading.
                loadedSettings.TempAttachments.Clear()

                loadedSettings.Printing.TackAttachments = False
                loadedSettings.Printing.DeliverAt = DateTime.Now

                loadedSettings.PresetName = String.Empty
                loadedSettings.Username = String.Empty
                loadedSettings.Filename = String.Empty

                loadedSettings.Circular = New CircularJobOptions

                loadedSettings.DocumentData = New DocumentData

                loadedSettings.WcrResult = Nothing
                Return loadedSettings
            End If
        Catch ex As Exception
            If _logger.IsFatalEnabled Then _logger.Fatal("Exception", ex)
        End Try
        ' Reached when the stored XML is blank or after a logged exception. It uses the name after
        ' the default substitution above.
        Return New Settings(printerName)
    End Function

    ''' <summary>
    ''' Only Testmode and the fax, email and SMS sender values come from the argument. Everything
    ''' else comes from what is stored under the default name, including the per-job fields Load has
    ''' just reset, and is written back. The target key is the loaded object's PrinterName, not
    ''' settings.PrinterName.
    ''' </summary>
    Public Shared Sub SavePartial(ByVal settings As Settings)
        Dim newSettings = Load(String.Empty)
        newSettings.Testmode = settings.Testmode
        newSettings.FaxTransport.Sender = settings.FaxTransport.Sender
        newSettings.EmailRecipient.Sender = settings.EmailRecipient.Sender
        newSettings.SmsTransport.Sender = settings.SmsTransport.Sender
        Save(newSettings)
    End Sub

    ''' <summary>
    ''' Encrypts the secrets on the caller's object itself, serializes and writes it, then puts the
    ''' captured plaintext back so the object reads as before. If serialization or the registry
    ''' write throws, the restore lines are not reached and the object keeps the encrypted values.
    ''' </summary>
    Public Shared Sub Save(ByVal settings As Settings)
        Dim password = settings.Authentication.Password
        Dim smtpPassword = settings.Smtp.Password
        Dim accessKey = settings.AccessKey

        ' Blank or whitespace-only values are written as they are, and Load relies on this when it
        ' skips decrypting them.
        If Not String.IsNullOrWhiteSpace(password) Then settings.Authentication.Password = EncryptionService.Encrypt(settings.Authentication.Password, "")
        If Not String.IsNullOrWhiteSpace(smtpPassword) Then settings.Smtp.Password = EncryptionService.Encrypt(settings.Smtp.Password, "")
        If Not String.IsNullOrWhiteSpace(accessKey) Then settings.AccessKey = EncryptionService.Encrypt(settings.AccessKey, "")

        Dim xml = XmlService.XMLSerialize(settings)
        ' Unlike Load, this does not substitute a default name, so PrinterName must be the same
        ' name Load is later given. A blank name writes to the base key itself.
        My.Computer.Registry.SetValue(RegistryName + settings.PrinterName, "Settings", xml, Microsoft.Win32.RegistryValueKind.String)

        ' Restoring from the captured locals returns exactly the caller's original strings,
        ' including blank ones, without a second pass through EncryptionService.
        settings.Authentication.Password = password
        settings.Smtp.Password = smtpPassword
        settings.AccessKey = accessKey
    End Sub

    ''' <summary>
    ''' Parses settings to WcrResult
    ''' </summary>
    ''' <param name="settings"></param>
    ''' <returns></returns>
    Public Shared Function ToWcr(ByVal settings As Settings) As Wcr.Result
        ' Builds a new Wcr.Result from the settings without changing them. Some names differ
        ' between the two: Archive.TimeStamp becomes Filing.ProofOfDelivery, CopyPrinter.Stamp
        ' becomes PrintCopy.ProofOfDelivery, and each address's Address becomes Street.
        Dim result As New Wcr.Result

        With result

            .Approve = settings.Approve
            .Optimize = settings.IsOptimizeEnabled
            .IgnoreConsolidatedConsignment = settings.IgnoreConsolidatedConsignment

            ' Copy addresses are added only when email transport is active, and each entry
            ' contributes just its Email value. With the transport off, the stored list is
            ' ignored.
            If settings.EmailTransport.Active Then
                For Each copyAddress In settings.EmailTransport.EmailAddresses
                    .CopyEmailAddresses.Add(copyAddress.Email)
                Next
            End If

            .Email.Active = settings.EmailRecipient.Active
            .Email.BodyHtml = settings.EmailRecipient.BodyHtml
            .Email.BodyText = settings.EmailRecipient.BodyText
            .Email.Recipient = settings.EmailRecipient.Recipient
            .Email.Sender = settings.EmailRecipient.Sender
            .Email.Subject = settings.EmailRecipient.Subject

            .Fax.Active = settings.FaxTransport.Active
            .Fax.Recipient = settings.FaxTransport.Recipient
            .Fax.Sender = settings.FaxTransport.Sender

            .Filing.Active = settings.Archive.Enabled
            .Filing.Path = settings.Archive.Path
            .Filing.PdfA = settings.Archive.PdfA
            .Filing.ProofOfDelivery = settings.Archive.TimeStamp

            .PrintCopy.Active = settings.CopyPrinter.Active
            .PrintCopy.Copies = settings.CopyPrinter.Copies
            .PrintCopy.IncludeAttachments = settings.CopyPrinter.IncludeAttachments
            .PrintCopy.Printer = settings.CopyPrinter.Name
            .PrintCopy.ProofOfDelivery = settings.CopyPrinter.Stamp

            .Sign.Active = settings.SignTransport.Active
            .Sign.DocumentType = settings.SignTransport.DocumentType
            .Sign.EmailData = settings.SignTransport.EmailData
            .Sign.FaxData = settings.SignTransport.FaxData
            .Sign.SignMethod = settings.SignTransport.SignMethod
            .Sign.Transport = settings.SignTransport.Transport

            .Signature.Active = settings.Signature.Active
            .Signature.Color = settings.Signature.Color
            .Signature.Zoom = settings.Signature.Zoom
            .Signature.SignatureImage = settings.Signature.SignatureImage
            .Signature.SignatureMode = settings.Signature.SignatureMode
            .Signature.SignaturePosition = settings.Signature.SignaturePosition
            .Signature.SignatureTag = settings.Signature.SignatureTag
            .Signature.SignatureType = settings.Signature.SignatureType
            .Signature.Signer = settings.Signature.Signer

            ' Attachment tacking is fixed to False here, whatever Printing.TackAttachments holds
            ' in the settings.
            .TackAttachments = False
            .Testmode = settings.Testmode

            ' Printing is marked active unconditionally, while the other channels follow their own
            ' Active flags.
            .Printing.Active = True
            .Printing.Color = settings.Printing.Color
            .Printing.Duplex = settings.Printing.Duplex
            .Printing.Enveloping = settings.Printing.Enveloping
            .Printing.DeliverMethod = settings.Printing.DeliverMethod
            .Printing.PaymentForm = settings.Printing.PaymentForm

            .PostManager.Group = settings.PostManager.Group
            .PostManager.CostObjectType0 = settings.PostManager.CostObjectType0
            .PostManager.CostObjectType1 = settings.PostManager.CostObjectType1
            .PostManager.PaperAllOtherPages = settings.PostManager.PaperAllOtherPages
            .PostManager.PaperFirstPage = settings.PostManager.PaperFirstPage

            .Duplicate.Active = settings.Duplicate.Active

            .DeMail.Active = settings.DeMail.Active
            .DeMail.Confidential = settings.DeMail.Confidential
            .DeMail.Message = settings.DeMail.Message
            .DeMail.Mode = settings.DeMail.Mode
            .DeMail.Recipient = settings.DeMail.Recipient
            .DeMail.Subject = settings.DeMail.Subject

            .Copies.Active = settings.Copies.Active
            .Copies.Color = settings.Copies.Color
            .Copies.Count = settings.Copies.Count
            .Copies.FontSize = settings.Copies.FontSize
            .Copies.Text = settings.Copies.Text

            .Circular.Active = settings.Circular.Active
            .Circular.PageCount = settings.Circular.PageCount
            .Circular.PageMark = settings.Circular.PageMark
            .Circular.Attachments = settings.Circular.Attachments

            .Delivery.Active = settings.Delivery.Active
            .Delivery.RecipientList = settings.Delivery.RecipientList
            .Delivery.ReplyEnvelope = settings.Delivery.ReplyEnvelope
            .Delivery.Tracking = settings.Delivery.Tracking
            ' Coupon is mapped here even though SetSettings does not copy it between Settings
            ' objects.
            .Delivery.Coupon = settings.Delivery.Coupon
            .Delivery.Recipient.Company = settings.Delivery.Recipient.Company
            .Delivery.Recipient.Street = settings.Delivery.Recipient.Address
            .Delivery.Recipient.City = settings.Delivery.Recipient.City
            .Delivery.Recipient.Country = settings.Delivery.Recipient.Country
            .Delivery.Recipient.FirstName = settings.Delivery.Recipient.FirstName
            .Delivery.Recipient.Name = settings.Delivery.Recipient.Name
            .Delivery.Recipient.Zip = settings.Delivery.Recipient.Zip
            .Delivery.Sender.Company = settings.Delivery.Sender.Company
            .Delivery.Sender.Street = settings.Delivery.Sender.Address
            .Delivery.Sender.City = settings.Delivery.Sender.City
            .Delivery.Sender.Country = settings.Delivery.Sender.Country
            .Delivery.Sender.FirstName = settings.Delivery.Sender.FirstName
            .Delivery.Sender.Name = settings.Delivery.Sender.Name
            .Delivery.Sender.Zip = settings.Delivery.Sender.Zip
        End With

        Return result
    End Function
    ''' <summary>
    ''' A Nothing argument is ignored without any message. Unlike Save, nothing is encrypted.
    ''' Writing under HKEY_LOCAL_MACHINE usually needs administrative rights, so callers without
    ''' them get an exception from the registry call.
    ''' </summary>
    Public Shared Sub SaveServer(ByVal settings As ServerSettings)
        If settings IsNot Nothing Then
            Dim xml = XmlService.XMLSerialize(settings)
            My.Computer.Registry.SetValue(ServerRegistryName & "BMServer", "Settings", xml, Microsoft.Win32.RegistryValueKind.String)
        End If
    End Sub
    ''' <summary>
    ''' Returns a fresh ServerSettings when no value is stored. Unlike Load there is no Catch, so
    ''' malformed XML reaches the caller as an exception.
    ''' </summary>
    Public Shared Function LoadServer() As ServerSettings
        Dim serverSettings As New ServerSettings
        Dim setting = My.Computer.Registry.GetValue(ServerRegistryName & "BMServer", "Settings", String.Empty)
        If Not String.IsNullOrWhiteSpace(CStr(setting)) Then
            serverSettings = XmlService.XMLDeSerialize(Of Model.ServerSettings)(CStr(setting))
        End If
        Return serverSettings
    End Function

End Class
