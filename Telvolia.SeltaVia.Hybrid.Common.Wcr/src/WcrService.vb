Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports log4net
Imports Syncfusion.Pdf.Parsing


Public Class WcrService
    ''' <summary>
    ''' Each instance gets this logger for its own class type. Create, both Recognize overloads and
    ''' every parser log through it, and the Debug, Info, Warn and Error entries together show which
    ''' branches were taken for a given input.
    ''' </summary>
    Private _logger As ILog = LogManager.GetLogger(GetType(WcrService))

    ''' <summary>
    ''' Registration happens before any PdfLoadedDocument is created through this instance.
    ''' </summary>
    Public Sub New()
        ' Apart from logging and licensing, the constructor sets nothing up. The result of each
        ' Create or Recognize call therefore depends only on its arguments, not on earlier calls
        ' on the same instance.
        _logger.Debug("licensing syncfusion 25.1")
        ' The key string is passed on as given and no other member reads or stores it.
        ' GetTextFromPdf, the only place that opens a PdfLoadedDocument, can run only after this
        ' constructor has finished.
        Syncfusion.Licensing.SyncfusionLicenseProvider.RegisterLicense("YOUR_SYNCFUSION_LICENSE_KEY")
    End Sub
    ''' <summary>
    ''' Lazy(Of T) is thread-safe by default, so Instance runs the constructor once. The constructor
    ''' is public, so other instances can still be created, and each registers the license again.
    ''' </summary>
    Private Shared _instance As Lazy(Of WcrService) = New Lazy(Of WcrService)(Function() New WcrService)
    ''' <summary>
    ''' Callers that use this property share one WcrService. New is still available to them, and it
    ''' builds an independent instance that behaves the same, because the logger is the only
    ''' per-instance field.
    ''' </summary>
    Public Shared ReadOnly Property Instance As WcrService
        Get
            ' The first read of Value runs the factory lambda, which calls New. Every later read
            ' returns that same object without running the constructor again.
            Return _instance.Value
        End Get
    End Property


    ''' <summary>
    ''' Reads only the first page. Any failure, including a document with no pages where Pages(0)
    ''' throws, gives an empty string.
    ''' </summary>
    Private Function GetTextFromPdf(pdf As Byte()) As String

        ' The Try covers both loading the bytes and extracting text. Any exception from either
        ' step, such as one for malformed data or for the missing first page of an empty document,
        ' ends in the empty-string return below.
        Try

            ' A failure leaves no log entry of its own because the exception is discarded, so this
            ' Info line is the only trace in the log that a PDF was read.
            _logger.Info("Try reading text from first pdf page")
            ' Using disposes the loaded document when Return leaves the block. ExtractText has
            ' already produced its string by then, so the returned text does not depend on the
            ' document staying open.
            Using doc As New PdfLoadedDocument(pdf)
                ' Only Pages(0) is read, so a BriefManager block on page two or later is never
                ' seen. The extracted text goes unchanged to Recognize(text), whose tag cleaning
                ' repairs spaces that extraction put inside tags.
                Return doc.Pages(0).ExtractText(True)
            End Using
        Catch ex As Exception
            'Swallow
        End Try

        ' This line is reached only through the Catch, because the Using block returns on success.
        ' Recognize(text) treats the empty string as blank input and returns Nothing.
        Return String.Empty
    End Function

    ''' <summary>
    ''' Builds the BriefManager block that Recognize reads, so element names and nesting must match
    ''' the parsers below. Values outside CDATA are inserted as given and must already be valid XML
    ''' text. CDATA values must not contain "]]&gt;". Returns an empty string for Nothing settings.
    ''' </summary>
    Public Function Create(settings As Result, name As String, hasPostManager As Boolean) As String

        ' A Nothing settings object yields an empty string instead of an exception. Fed back to
        ' Recognize, that text is blank and gives Nothing, so the two methods agree on the empty
        ' case.
        If settings Is Nothing Then
            Return String.Empty
        End If

        ' Each AppendLine ends its element with Environment.NewLine. The line breaks and leading
        ' spaces are layout only, because Recognize matches the block with Singleline and most
        ' parsers trim the values they keep.
        Dim _sb As New StringBuilder
        ' The root name must be exactly BriefManager. Recognize searches the text for this opening
        ' tag and its closing tag, and it throws when only one of the two is found.
        _sb.AppendLine("<BriefManager>")

        'Vars
        With settings

            ' Name is written unescaped and untrimmed when it is not blank. Recognize never reads
            ' a root Name element, so the name does not come back in the Result.
            If Not String.IsNullOrWhiteSpace(name) Then
                _sb.AppendLine(String.Format(" <Name>{0}</Name>", name))
            End If

            ' Each default like this is written back into the caller's settings object, so Create
            ' changes its input. After this line the HasValue test below is always true, and the
            ' element is always emitted.
            If Not .Testmode.HasValue Then .Testmode = False
            If .Testmode.HasValue Then
                ' Boolean.ToString gives "True" or "False". Boolean.TryParse in Recognize ignores
                ' case, so these values round-trip.
                _sb.AppendLine(String.Format(" <Testmode>{0}</Testmode>", .Testmode.ToString))
            End If

            ' Filename is written as given, without CDATA. Recognize trims it on the way back, so
            ' " report.pdf " returns as "report.pdf".
            If Not String.IsNullOrWhiteSpace(.Filename) Then
                _sb.AppendLine(String.Format(" <Filename>{0}</Filename>", .Filename))
            End If

            If Not .TackAttachments.HasValue Then .TackAttachments = False
            If .TackAttachments.HasValue Then
                ' String.Format turns the Boolean into True or False. Recognize reads
                ' TackAttachments, IgnoreConsolidatedConsignment, Optimize and Approve back with
                ' Boolean.TryParse, so each of these four flags survives a round trip.
                _sb.AppendLine(String.Format(" <TackAttachments>{0}</TackAttachments>", .TackAttachments.Value))
            End If
            If Not .IgnoreConsolidatedConsignment.HasValue Then .IgnoreConsolidatedConsignment = False
            If .IgnoreConsolidatedConsignment.HasValue Then
                _sb.AppendLine(String.Format(" <IgnoreConsolidatedConsignment>{0}</IgnoreConsolidatedConsignment>", .IgnoreConsolidatedConsignment.Value))
            End If
            If Not .Optimize.HasValue Then .Optimize = False
            If .Optimize.HasValue Then
                _sb.AppendLine(String.Format(" <Optimize>{0}</Optimize>", .Optimize.Value))
            End If
            If Not .Approve.HasValue Then .Approve = False
            If .Approve.HasValue Then
                _sb.AppendLine(String.Format(" <Approve>{0}</Approve>", .Approve.Value))
            End If
            ' CopyEmailAddresses must not be Nothing. Blank entries are dropped, and the rest are
            ' trimmed and lowercased.
            If .CopyEmailAddresses.Count > 0 Then
                ' The wrapper is written whenever the list has entries. A list holding only blank
                ' strings therefore produces an empty CopyEmailAddresses element, which Recognize
                ' reads as no addresses.
                _sb.AppendLine(" <CopyEmailAddresses>")
                For Each emailAdress As String In .CopyEmailAddresses
                    If Not String.IsNullOrWhiteSpace(emailAdress) Then
                        ' Example: " X@Y " is written as "x@y". Recognize lowercases again but
                        ' does not trim, so values written here come back exactly as written.
                        _sb.AppendLine(String.Format("   <CopyEmailAddress>{0}</CopyEmailAddress>", emailAdress.Trim.ToLower))
                    End If
                Next
                _sb.AppendLine(" </CopyEmailAddresses>")
            End If

            'Printing
            _sb.AppendLine(" <Printing>")
            ' The Printing element is always written and .Printing is dereferenced throughout, so
            ' settings.Printing must not be Nothing. A flag without a value is skipped, and
            ' ParsePrintingTag then leaves that field at whatever New Result gives it.
            If .Printing.Active.HasValue Then
                _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Printing.Active.ToString))
            End If
            If .Printing.Color.HasValue Then
                _sb.AppendLine(String.Format("   <Color>{0}</Color>", .Printing.Color.ToString))
            End If
            If .Printing.Duplex.HasValue Then
                _sb.AppendLine(String.Format("   <Duplex>{0}</Duplex>", .Printing.Duplex.ToString))
            End If
            If .Printing.Enveloping.HasValue Then
                ' Enveloping, PaymentForm and DeliverMethod are passed to String.Format as the
                ' Nullable itself, which prints the underlying value once HasValue is true.
                ' ParsePrintingTag reads Enveloping and DeliverMethod with Integer.TryParse and
                ' PaymentForm with Boolean.TryParse.
                _sb.AppendLine(String.Format("   <Enveloping>{0}</Enveloping>", .Printing.Enveloping))
            End If
            If .Printing.PaymentForm.HasValue Then
                _sb.AppendLine(String.Format("   <PaymentForm>{0}</PaymentForm>", .Printing.PaymentForm))
            End If
            If .Printing.DeliverMethod.HasValue Then
                _sb.AppendLine(String.Format("   <DeliverMethod>{0}</DeliverMethod>", .Printing.DeliverMethod))
            End If
            ' DeliverAt is always written empty. ParsePrintingTag skips blank values, so a block
            ' made here never sets Printing.DeliverAt.
            _sb.AppendLine("   <DeliverAt></DeliverAt>")
            _sb.AppendLine(" </Printing>")

            'Email
            If Not .Email.Active.HasValue Then .Email.Active = False
            ' Active was defaulted just above, so the Email block is always written. BodyHtml,
            ' BodyText and Subject go into CDATA, so markup in them needs no escaping. Recipient
            ' and Sender are plain text. A Nothing value formats as an empty element, and the
            ' parser skips it.
            If .Email.Active.HasValue Then
                _sb.AppendLine(" <Email>")
                _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Email.Active.Value.ToString))
                _sb.AppendLine(String.Format("   <BodyHtml><![CDATA[{0}]]></BodyHtml>", .Email.BodyHtml))
                _sb.AppendLine(String.Format("   <BodyText><![CDATA[{0}]]></BodyText>", .Email.BodyText))
                _sb.AppendLine(String.Format("   <Recipient>{0}</Recipient>", .Email.Recipient))
                _sb.AppendLine(String.Format("   <Sender>{0}</Sender>", .Email.Sender))
                _sb.AppendLine(String.Format("   <Subject><![CDATA[{0}]]></Subject>", .Email.Subject))
                _sb.AppendLine(" </Email>")
            End If

            'Fax
            If Not .Fax.Active.HasValue Then .Fax.Active = False
            ' The Fax block has no HasValue test at all, because Active has just been defaulted. A
            ' Nothing Recipient or Sender is written as an empty element, which ParseFaxTag skips.
            _sb.AppendLine(" <Fax>")
            _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Fax.Active.ToString()))
            _sb.AppendLine(String.Format("   <Recipient>{0}</Recipient>", .Fax.Recipient))
            _sb.AppendLine(String.Format("   <Sender>{0}</Sender>", .Fax.Sender))
            _sb.AppendLine(" </Fax>")

            'Sms
            _sb.AppendLine(" <Sms>")
            ' The Sms block is constant and reads nothing from settings. When parsed back it sets
            ' Sms.Active to False, Sms.Recipient to the fixed text written here and Sms.Type to 0,
            ' while the blank Sender and Message are skipped.
            _sb.AppendLine("   <Active>false</Active>")
            _sb.AppendLine("   <Recipient>0049</Recipient>")
            _sb.AppendLine("   <Sender></Sender>")
            _sb.AppendLine("   <Type>0</Type>")
            _sb.AppendLine("   <Message><![CDATA[]]></Message>")
            _sb.AppendLine(" </Sms>")

            'DocumentData
            _sb.AppendLine(" <DocumentData>")
            ' Identifiers are written without CDATA or trimming. ParseDocumentDataTag trims them
            ' and skips blank ones, so an Id made only of spaces comes back as the Result default
            ' instead of as spaces.
            _sb.AppendLine(String.Format("   <DocumentId>{0}</DocumentId>", .DocumentData.DocumentId))
            ' DocumentDate is always written empty. ParseDocumentDataTag skips blank values, so
            ' CDate runs only on blocks not produced by Create.
            _sb.AppendLine(String.Format("   <DocumentDate>{0}</DocumentDate>", ""))
            _sb.AppendLine(String.Format("   <BatchId>{0}</BatchId>", .DocumentData.BatchId))
            _sb.AppendLine(String.Format("   <CreditorId>{0}</CreditorId>", .DocumentData.CreditorId))
            _sb.AppendLine(String.Format("   <CustomerId>{0}</CustomerId>", .DocumentData.CustomerId))
            _sb.AppendLine(" </DocumentData>")

            'Sign
            'EmailData 111, only one recipient email 113, FaxData 112
            If Not .Sign.DocumentType.HasValue Then .Sign.DocumentType = 102
            ' DocumentType has just been given a default when it was empty, so that element always
            ' carries a number. ParseSignTag reads the other Sign values back with
            ' Integer.TryParse or Boolean.TryParse, and any that fail to parse keep their
            ' defaults.
            _sb.AppendLine(" <Sign>")
            _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Sign.Active.ToString))
            _sb.AppendLine(String.Format("   <EmailData>{0}</EmailData>", .Sign.EmailData.ToString))
            _sb.AppendLine(String.Format("   <FaxData>{0}</FaxData>", .Sign.FaxData.ToString))
            _sb.AppendLine(String.Format("   <Transport>{0}</Transport>", .Sign.Transport.ToString))
            _sb.AppendLine(String.Format("   <DocumentType>{0}</DocumentType>", .Sign.DocumentType.ToString))
            ' SignMethod is fixed at 101. The format string has no placeholder, so
            ' .Sign.SignMethod is never written. ParseSignTag stores 101 for any integer it finds.
            _sb.AppendLine(String.Format("   <SignMethod>101</SignMethod>", .Sign.SignMethod.ToString))
            _sb.AppendLine(" </Sign>")

            'Circular
            _sb.AppendLine(" <Circular>")
            ' The Circular block is always written and dereferences .Circular, so that member must
            ' exist. Active, PageCount and Attachments are formatted with ToString, and
            ' ParseCircularTag reads them back with TryParse.
            _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Circular.Active.ToString))
            ' PageMark.ToString throws NullReferenceException when PageMark is Nothing, so it must
            ' be at least an empty string. ParseCircularTag always sets it when a Circular element
            ' is present.
            _sb.AppendLine(String.Format("   <PageMark><![CDATA[{0}]]></PageMark>", .Circular.PageMark.ToString))
            _sb.AppendLine(String.Format("   <PageCount>{0}</PageCount>", .Circular.PageCount.ToString))
            _sb.AppendLine(String.Format("   <Attachments>{0}</Attachments>", .Circular.Attachments.ToString))
            _sb.AppendLine(" </Circular>")

            'Attachments
            _sb.AppendLine(" <Attachments>")
            ' The Attachments block is constant with an empty File, and settings.Attachments is
            ' not written. ParseAttachmentsTag skips entries whose File is blank, so nothing is
            ' read back from it.
            _sb.AppendLine("   <Attachment>")
            _sb.AppendLine("     <File></File>")
            _sb.AppendLine("     <Copies>1</Copies>")
            _sb.AppendLine("   </Attachment>")
            _sb.AppendLine(" </Attachments>")

            'Signature
            _sb.AppendLine(" <Signature>")
            ' Signature.Active is always written, while the other Signature fields are written
            ' only when set. SignaturePosition, SignatureTag and Signer go out without CDATA and
            ' come back trimmed.
            _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Signature.Active.ToString))
            If .Signature.SignatureMode.HasValue Then
                _sb.AppendLine(String.Format("   <SignatureMode>{0}</SignatureMode>", .Signature.SignatureMode.ToString))
            End If
            If .Signature.SignatureType.HasValue Then
                _sb.AppendLine(String.Format("   <SignatureType>{0}</SignatureType>", .Signature.SignatureType.ToString))
            End If
            If Not String.IsNullOrWhiteSpace(.Signature.SignaturePosition) Then
                _sb.AppendLine(String.Format("   <SignaturePosition>{0}</SignaturePosition>", .Signature.SignaturePosition))
            End If
            If Not String.IsNullOrWhiteSpace(.Signature.SignatureTag) Then
                _sb.AppendLine(String.Format("   <SignatureTag>{0}</SignatureTag>", .Signature.SignatureTag))
            End If
            If Not String.IsNullOrWhiteSpace(.Signature.Signer) Then
                _sb.AppendLine(String.Format("   <Signer>{0}</Signer>", .Signature.Signer))
            End If
            _sb.AppendLine(" </Signature>")

            'Filing
            If Not .Filing.Active.HasValue Then .Filing.Active = False
            ' Filing is always written. Path sits in CDATA, so characters such as & or < need no
            ' escaping. ParseFilingTag trims it, so leading or trailing spaces in a path do not
            ' survive a round trip.
            _sb.AppendLine(" <Filing>")
            _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Filing.Active.ToString))
            _sb.AppendLine(String.Format("   <Path><![CDATA[{0}]]></Path>", .Filing.Path))
            _sb.AppendLine(String.Format("   <ProofOfDelivery>{0}</ProofOfDelivery>", .Filing.ProofOfDelivery.ToString))
            _sb.AppendLine(String.Format("   <PdfA>{0}</PdfA>", .Filing.PdfA.ToString))
            _sb.AppendLine(" </Filing>")

            'PrintCopy
            If Not .PrintCopy.Active.HasValue Then .PrintCopy.Active = False
            ' PrintCopy is always written and Printer uses CDATA. ParsePrintCopyTag reads Copies
            ' back with CInt, so whatever Copies.ToString produces must be numeric text, or
            ' Recognize returns Nothing for the whole block.
            _sb.AppendLine(" <PrintCopy>")
            _sb.AppendLine(String.Format("   <Active>{0}</Active>", .PrintCopy.Active.ToString))
            _sb.AppendLine(String.Format("   <Printer><![CDATA[{0}]]></Printer>", .PrintCopy.Printer))
            _sb.AppendLine(String.Format("   <ProofOfDelivery>{0}</ProofOfDelivery>", .PrintCopy.ProofOfDelivery.ToString))
            _sb.AppendLine(String.Format("   <Copies>{0}</Copies>", .PrintCopy.Copies.ToString))
            _sb.AppendLine(" </PrintCopy>")

            ' The flag only decides how much PostManager content is written. The PostManager
            ' element itself is present in both branches.
            If hasPostManager Then
                _sb.AppendLine(" <PostManager>")
                _sb.AppendLine(String.Format("   <CostObjectType0><![CDATA[{0}]]></CostObjectType0>", .PostManager.CostObjectType0))
                _sb.AppendLine(String.Format("   <CostObjectType1><![CDATA[{0}]]></CostObjectType1>", .PostManager.CostObjectType1))
                _sb.AppendLine(String.Format("   <PaperFirstPage><![CDATA[{0}]]></PaperFirstPage>", .PostManager.PaperFirstPage))
                _sb.AppendLine(String.Format("   <PaperAllOtherPages><![CDATA[{0}]]></PaperAllOtherPages>", .PostManager.PaperAllOtherPages))
                _sb.AppendLine(String.Format("   <Group><![CDATA[{0}]]></Group>", .PostManager.Group))
                _sb.AppendLine(" </PostManager>")
            Else
                ' Without a post manager only an empty PaperFirstPage is written.
                ' ParsePostManagerTag skips blank values, so every PostManager field of a parsed
                ' Result keeps its New Result default.
                _sb.AppendLine(" <PostManager>")
                _sb.AppendLine(String.Format("   <PaperFirstPage><![CDATA[{0}]]></PaperFirstPage>", String.Empty))
                _sb.AppendLine(" </PostManager>")
            End If

            'Duplicate
            If Not .Duplicate.Active.HasValue Then .Duplicate.Active = False
            ' Duplicate is always written after the default. Active becomes True or False, and
            ' CBool in ParseDuplicate accepts either.
            If .Duplicate.Active.HasValue Then
                _sb.AppendLine(" <Duplicate>")
                _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Duplicate.Active.ToString))
                _sb.AppendLine(" </Duplicate>")
            End If

            'DeMail
            If Not .DeMail.Active.HasValue Then .DeMail.Active = False
            If .DeMail.Active.HasValue Then
                _sb.AppendLine(" <DeMail>")
                _sb.AppendLine(String.Format("   <Active>{0}</Active>", .DeMail.Active.Value.ToString))
                ' Message and Subject go into CDATA while Recipient does not. ParseDeMailTag trims
                ' all three and skips blank ones.
                _sb.AppendLine(String.Format("   <Message><![CDATA[{0}]]></Message>", .DeMail.Message))
                _sb.AppendLine(String.Format("   <Recipient>{0}</Recipient>", .DeMail.Recipient))
                _sb.AppendLine(String.Format("   <Subject><![CDATA[{0}]]></Subject>", .DeMail.Subject))
                ' Mode.Value and Confidential.Value throw InvalidOperationException when they have
                ' no value. This block is always emitted because Active is defaulted just above,
                ' so both must be set before calling Create.
                _sb.AppendLine(String.Format("   <Mode>{0}</Mode>", .DeMail.Mode.Value.ToString))
                _sb.AppendLine(String.Format("   <Confidential>{0}</Confidential>", .DeMail.Confidential.Value.ToString))
                _sb.AppendLine(" </DeMail>")
            End If

            'Copies
            If Not .Copies.Active.HasValue Then .Copies.Active = False
            ' The Copies block is always written with a non-blank Active. That is the condition
            ' ParseCopies needs before it reads Count, Text, Color and FontSize at all.
            If .Copies.Active.HasValue Then
                _sb.AppendLine(" <Copies>")
                _sb.AppendLine(String.Format("   <Active>{0}</Active>", .Copies.Active.Value.ToString))
                ' Count and FontSize are written as plain numbers and read back with
                ' Integer.Parse. Text and Color go into CDATA and come back trimmed.
                _sb.AppendLine(String.Format("   <Count>{0}</Count>", .Copies.Count))
                _sb.AppendLine(String.Format("   <Text><![CDATA[{0}]]></Text>", .Copies.Text))
                _sb.AppendLine(String.Format("   <Color><![CDATA[{0}]]></Color>", .Copies.Color))
                _sb.AppendLine(String.Format("   <FontSize>{0}</FontSize>", .Copies.FontSize))
                _sb.AppendLine(" </Copies>")
            End If

            'Delivery
            If Not .Delivery.Active.HasValue Then .Delivery.Active = False
            ' Delivery is always written once Active is defaulted. A non-blank Active is what
            ' ParseDelivery needs before it reads any other child of Delivery.
            If .Delivery.Active.HasValue Then
                _sb.AppendLine(" <Delivery>")
                _sb.AppendLine(String.Format("   <Active>{0}</Active>", IIf(.Delivery.Active.HasValue, .Delivery.Active.Value.ToString(), Boolean.FalseString)))
                _sb.AppendLine(String.Format("   <Tracking>{0}</Tracking>", IIf(.Delivery.Tracking.HasValue, .Delivery.Tracking.Value.ToString(), Boolean.FalseString)))
                _sb.AppendLine(String.Format("   <Coupon>{0}</Coupon>", IIf(.Delivery.Coupon.HasValue, .Delivery.Coupon.Value.ToString(), Boolean.FalseString)))
                _sb.AppendLine(String.Format("   <RecipientList>{0}</RecipientList>", IIf(.Delivery.RecipientList.HasValue, .Delivery.RecipientList.Value.ToString(), Boolean.FalseString)))
                ' The delivery recipient's address is written field by field in CDATA.
                ' ParseDelivery reads it only when the Recipient element has children, trimming
                ' each value and skipping blank ones.
                _sb.AppendLine("   <Recipient>")
                _sb.AppendLine(String.Format("      <Company><![CDATA[{0}]]></Company>", .Delivery.Recipient.Company))
                _sb.AppendLine(String.Format("      <FirstName><![CDATA[{0}]]></FirstName>", .Delivery.Recipient.FirstName))
                _sb.AppendLine(String.Format("      <Name><![CDATA[{0}]]></Name>", .Delivery.Recipient.Name))
                _sb.AppendLine(String.Format("      <Street><![CDATA[{0}]]></Street>", .Delivery.Recipient.Street))
                _sb.AppendLine(String.Format("      <Zip><![CDATA[{0}]]></Zip>", .Delivery.Recipient.Zip))
                _sb.AppendLine(String.Format("      <City><![CDATA[{0}]]></City>", .Delivery.Recipient.City))
                _sb.AppendLine(String.Format("      <Country><![CDATA[{0}]]></Country>", .Delivery.Recipient.Country))
                _sb.AppendLine("   </Recipient>")
                _sb.AppendLine("   <ReplyEnvelope>")
                ' ReplyEnvelope.Value throws InvalidOperationException when ReplyEnvelope has no
                ' value. It must be set whenever Delivery is written, and Delivery is always
                ' written because Active is defaulted.
                _sb.AppendLine(String.Format("      <Active>{0}</Active>", .Delivery.ReplyEnvelope.Value.ToString()))
                ' The reply envelope's Recipient is filled from .Delivery.Sender. ParseDelivery
                ' maps it back into Delivery.Sender.
                _sb.AppendLine("      <Recipient>")
                _sb.AppendLine(String.Format("         <Company><![CDATA[{0}]]></Company>", .Delivery.Sender.Company))
                _sb.AppendLine(String.Format("         <FirstName><![CDATA[{0}]]></FirstName>", .Delivery.Sender.FirstName))
                _sb.AppendLine(String.Format("         <Name><![CDATA[{0}]]></Name>", .Delivery.Sender.Name))
                _sb.AppendLine(String.Format("         <Street><![CDATA[{0}]]></Street>", .Delivery.Sender.Street))
                _sb.AppendLine(String.Format("         <Zip><![CDATA[{0}]]></Zip>", .Delivery.Sender.Zip))
                _sb.AppendLine(String.Format("         <City><![CDATA[{0}]]></City>", .Delivery.Sender.City))
                _sb.AppendLine(String.Format("         <Country><![CDATA[{0}]]></Country>", .Delivery.Sender.Country))
                _sb.AppendLine("      </Recipient>")
                _sb.AppendLine("   </ReplyEnvelope>")
                _sb.AppendLine(" </Delivery>")
            End If

        End With

        _sb.AppendLine("</BriefManager>")

        ' The result is a fragment without an XML declaration. It has the same shape Recognize
        ' later cuts out of text with its regular expression and hands to XElement.Parse.
        Return _sb.ToString
    End Function
    ''' <summary>
    ''' Only the first page's text is searched. The result is Nothing when the page has no block or
    ''' the PDF cannot be read.
    ''' </summary>
    Public Function Recognize(pdf As Byte()) As Result
        _logger.Debug("Parsing from bytes")
        ' This chains into the text overload, so a page that holds only one of the two
        ' BriefManager tags makes this overload throw XmlException as well.
        Return Me.Recognize(GetTextFromPdf(pdf))
    End Function

    ''' <summary>
    ''' Returns Nothing for blank text or when no BriefManager block is found. Throws XmlException
    ''' when only one of its tags is present.
    ''' </summary>
    Public Function Recognize(text As String) As Result
        ' GetTextFromPdf returns an empty string on any failure, so an unreadable PDF ends here
        ' with Nothing.
        If String.IsNullOrWhiteSpace(text) Then
            Return Nothing
        End If
        _logger.Debug("Parsing from text")
        ' Trim only removes outer whitespace. The tag cleaning below handles whitespace inside
        ' tags.
        text = text.Trim()

        _logger.Debug("Try reading BriefManager tag")


        _logger.Debug("Cleaning xml tags")
        ' Whitespace inside every tag is removed so that tags broken up by PDF text extraction
        ' still match. For example "</Brief Manager>" becomes "</BriefManager>". Tags that contain
        ' CDATA sections are matched whole and skipped so the spaces in their content are kept.
        For Each mtx As Match In Regex.Matches(text, "(?s:<!\[CDATA\[.*?\]\]>)|<(.*?)>")
            ' The pattern lists CDATA sections first, so a whole section is consumed as one match
            ' and angle brackets inside its content never start a tag match. For example,
            ' "<![CDATA[a < b]]>" stays intact. Any ordinary tag whose text contains "CDATA" is
            ' also left untouched.
            If Not mtx.Value.Contains("CDATA") Then
                ' Example: "<Prin ting>" becomes "<Printing>" and "</ Active >" becomes
                ' "</Active>". Every whitespace run inside the brackets is removed, not only the
                ' one where extraction split the name.
                Dim value As String = Regex.Replace(mtx.Value, "(\s+)", "")
                ' Replace changes every copy of this tag in the text. A later identical match then
                ' finds nothing left to replace, which has no effect.
                text = text.Replace(mtx.Value, value)
            End If
        Next

        ' Singleline lets "." span line breaks. The greedy group runs from the first opening tag
        ' to the last closing tag.
        Dim regexPattern As New Regex("<BriefManager>(.*)</BriefManager>", RegexOptions.Singleline)

        ' Success is false when either tag is missing, and also when the closing tag appears only
        ' before the opening one.
        Dim matcher As Match = regexPattern.Match(text)

        If (Not matcher.Success) Then
            ' When only one of the two BriefManager tags survives, this throws instead of
            ' returning Nothing. The throw sits outside the Try below, so callers see an
            ' XmlException for a broken block and Nothing when there is no block at all.
            If Regex.Match(text, "<BriefManager>", RegexOptions.Singleline).Success OrElse Regex.Match(text, "</BriefManager>", RegexOptions.Singleline).Success Then
                _logger.Error("Found invalid BriefManager tag")
                Throw New Xml.XmlException("INVALIDWCRXML")
            End If
            _logger.Info("BriefManager tag not found")
            Return Nothing
        End If

        ' Everything from XML parsing to the last parser runs inside this Try. Malformed XML, a
        ' failed CBool, CInt, CDate or Integer.Parse, or any other exception becomes a Warn log
        ' entry and a Nothing result, never a partly filled Result.
        Try
            _logger.Info("BriefManager tag found")

            ' The misspellings "Prining" and "Acive" are renamed before parsing, so blocks that
            ' use them are read as Printing and Active.
            Dim doc As XElement = XElement.Parse(
                matcher.Value.Replace("Prining", "Printing").Replace("Acive", "Active"),
                LoadOptions.PreserveWhitespace)

            ' The parsers write into nested members such as res.Printing and
            ' res.Delivery.Recipient, so they depend on New Result creating those. The
            ' CopyEmailAddresses and Attachments lists are filled in place, not replaced.
            Dim res As New Result

            ' Element finds only a direct child of the root with exactly this name. A Testmode
            ' nested deeper or written with other casing is ignored.
            Dim xTestmode As XElement = doc.Element("Testmode")
            ' Blank or unparsable values leave Testmode at its Result default. The same rule
            ' applies to the flags below.
            If xTestmode IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xTestmode.Value) Then
                _logger.Debug("Found Testmode")
                Dim val As Boolean
                ' Boolean.TryParse ignores case, so "true", "True" and "TRUE" all set Testmode.
                ' Text such as "1" or "yes" fails and leaves it unchanged.
                If Boolean.TryParse(xTestmode.Value, val) Then
                    res.Testmode = val
                End If
            End If

            Dim xFilename As XElement = doc.Element("Filename")
            If xFilename IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xFilename.Value) Then
                _logger.Debug("Found Filename")
                res.Filename = xFilename.Value.Trim()
            End If

            Dim xTackAttachments As XElement = doc.Element("TackAttachments")
            If xTackAttachments IsNot Nothing AndAlso
                Not String.IsNullOrWhiteSpace(xTackAttachments.Value) Then
                _logger.Debug("Found TackAttachments")
                Dim val As Boolean
                If Boolean.TryParse(xTackAttachments.Value, val) Then
                    res.TackAttachments = val
                End If
            End If

            Dim xIgnoreConsolidatedConsignment As XElement = doc.Element("IgnoreConsolidatedConsignment")
            If xIgnoreConsolidatedConsignment IsNot Nothing AndAlso
                Not String.IsNullOrWhiteSpace(xIgnoreConsolidatedConsignment.Value) Then
                _logger.Debug("Found IgnoreConsolidatedConsignment")
                Dim val As Boolean
                If Boolean.TryParse(xIgnoreConsolidatedConsignment.Value, val) Then
                    res.IgnoreConsolidatedConsignment = val
                End If
            End If

            Dim xOptimize As XElement = doc.Element("Optimize")
            If xOptimize IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xOptimize.Value) Then
                _logger.Debug("Found Optimize")
                Dim val As Boolean
                If Boolean.TryParse(xOptimize.Value, val) Then
                    res.Optimize = val
                End If
            End If

            Dim xApprove As XElement = doc.Element("Approve")
            If xApprove IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xApprove.Value) Then
                _logger.Debug("Found Approve")
                Dim val As Boolean
                If Boolean.TryParse(xApprove.Value, val) Then
                    res.Approve = val
                End If
            End If


            ' The tag parsers only change fields whose elements are present and parse. Any field
            ' they do not touch keeps the default from New Result.
            ParsePrintingTag(doc, res)
            ParseSignTag(doc, res)
            ParseEmailTag(doc, res)
            ParseFaxTag(doc, res)
            ParseSmsTag(doc, res)
            ParseDocumentDataTag(doc, res)
            ParseCircularTag(doc, res)
            ParseSignatureTag(doc, res)
            ParseFilingTag(doc, res)
            ParsePrintCopyTag(doc, res)
            ParseAttachmentsTag(doc, res)
            ParsePostManagerTag(doc, res)
            ParseDuplicate(doc, res)
            ParseCopies(doc, res)
            ParseDelivery(doc, res)
            ParseDeMailTag(doc, res)

            ' Copy addresses are read last. They are lowercased but not trimmed.
            Dim xCopyEmailAddresses As XElement = doc.Element("CopyEmailAddresses")
            If (xCopyEmailAddresses IsNot Nothing) Then
                For Each xCopyEmailAddress As XElement In xCopyEmailAddresses.Elements
                    ' The element name is compared in lower case, so "COPYEMAILADDRESS" is also
                    ' accepted; every other lookup in this class is case-sensitive. Duplicates are
                    ' dropped after lowercasing, so "A@b" and "a@b" give one entry.
                    If xCopyEmailAddress.Name.ToString.ToLower = "copyemailaddress" AndAlso Not String.IsNullOrWhiteSpace(xCopyEmailAddress.Value) AndAlso
                        Not res.CopyEmailAddresses.Contains(xCopyEmailAddress.Value.ToLower) Then
                        ' Values are compared only after lowercasing and before any trimming.
                        ' "a@b" and "a@b " are therefore both added as separate entries.
                        res.CopyEmailAddresses.Add(xCopyEmailAddress.Value.ToLower)
                    End If
                Next

            End If

            ' Reaching this line means every parser finished without throwing. Fields whose
            ' elements were absent keep their New Result defaults.
            Return res

        Catch ex As Exception
            ' The exception is logged and then dropped. The caller sees only Nothing, which is
            ' also the result for text with no block, so only the Warn entry, against the Info
            ' entry for a missing block, tells the two cases apart.
            _logger.Warn("Exception while processing wcr text", ex)
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Each of the five DocumentData values is taken only when its element is present and not
    ''' blank, and all are trimmed. No parser here assigns to xel or res itself, so passing them
    ''' ByRef has the same effect as ByVal.
    ''' </summary>
    Private Sub ParseDocumentDataTag(ByRef xel As XElement, ByRef res As Result)
        Dim xDocumentData As XElement = xel.Element("DocumentData")
        If (xDocumentData IsNot Nothing) Then

            Dim xDocumentId As XElement = xDocumentData.Element("DocumentId")
            If xDocumentId IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xDocumentId.Value) Then

                res.DocumentData.DocumentId = xDocumentId.Value.Trim
            End If

            Dim xDocumentDate As XElement = xDocumentData.Element("DocumentDate")
            If xDocumentDate IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xDocumentDate.Value) Then

                ' CDate uses the current culture. A value it cannot convert throws, and Recognize
                ' then returns Nothing for the whole block.
                res.DocumentData.DocumentDate = CDate(xDocumentDate.Value.Trim)
            End If

            Dim xBatchId As XElement = xDocumentData.Element("BatchId")
            If xBatchId IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xBatchId.Value) Then

                res.DocumentData.BatchId = xBatchId.Value.Trim
            End If

            Dim xCreditorId As XElement = xDocumentData.Element("CreditorId")
            If xCreditorId IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCreditorId.Value) Then

                res.DocumentData.CreditorId = xCreditorId.Value.Trim
            End If

            Dim xCustomerId As XElement = xDocumentData.Element("CustomerId")
            If xCustomerId IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCustomerId.Value) Then

                res.DocumentData.CustomerId = xCustomerId.Value.Trim
            End If
        End If
    End Sub

    Private Sub ParseCircularTag(ByRef xel As XElement, ByRef res As Result)
        Dim xCircular As XElement = xel.Element("Circular")
        If (xCircular IsNot Nothing) Then

            Dim xActive As XElement = xCircular.Element("Active")
            ' Unlike the other parsers, an unparsable value here resets the field to False or 0
            ' instead of leaving it unchanged. A missing or blank element still leaves it
            ' unchanged.
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Circular.Active = val
                Else
                    res.Circular.Active = False
                End If
            End If

            ' Unlike every other string field, PageMark is cleared to an empty string when its
            ' element is missing or blank, in the same way for both cases. A CDATA value " A1 "
            ' becomes "A1".
            Dim xPageMark As XElement = xCircular.Element("PageMark")
            If xPageMark IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPageMark.Value) Then
                Dim val As String = xPageMark.Value.Trim
                res.Circular.PageMark = val
            Else
                res.Circular.PageMark = String.Empty
            End If

            Dim xPageCount As XElement = xCircular.Element("PageCount")
            If xPageCount IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPageCount.Value) Then
                Dim val As Integer
                ' Example: "4" sets PageCount to 4, while "four" or "4.5" sets it to 0. A missing
                ' or blank PageCount leaves the earlier value.
                If Integer.TryParse(xPageCount.Value, val) Then
                    res.Circular.PageCount = val
                Else
                    res.Circular.PageCount = 0
                End If
            End If

            Dim xAttachments As XElement = xCircular.Element("Attachments")
            If xAttachments IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xAttachments.Value) Then
                Dim val As Boolean
                If Boolean.TryParse(xAttachments.Value, val) Then
                    res.Circular.Attachments = val
                Else
                    res.Circular.Attachments = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' A missing Filing element changes nothing. Each child is applied only when it is present and
    ''' non-blank and, for the three flags, only when Boolean.TryParse accepts it.
    ''' </summary>
    Private Sub ParseFilingTag(ByRef xel As XElement, ByRef res As Result)
        Dim xFiling As XElement = xel.Element("Filing")
        If (xFiling IsNot Nothing) Then
            _logger.Debug("Found Filing")
            Dim xActive As XElement = xFiling.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Filing.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Filing.Active = val
                End If
            End If

            Dim xPath As XElement = xFiling.Element("Path")
            If xPath IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPath.Value) Then
                _logger.Debug("Found Filing.Path")
                res.Filing.Path = xPath.Value.Trim
            End If

            Dim xProofOfDelivery As XElement = xFiling.Element("ProofOfDelivery")
            If xProofOfDelivery IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xProofOfDelivery.Value) Then
                _logger.Debug("Found Filing.ProofOfDelivery")
                Dim val As Boolean
                If Boolean.TryParse(xProofOfDelivery.Value, val) Then
                    res.Filing.ProofOfDelivery = val
                End If
            End If

            Dim xPdfA As XElement = xFiling.Element("PdfA")
            If xPdfA IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPdfA.Value) Then
                _logger.Debug("Found Filing.PdfA")
                Dim val As Boolean
                If Boolean.TryParse(xPdfA.Value, val) Then
                    res.Filing.PdfA = val
                End If
            End If
        End If
    End Sub

    Private Sub ParseAttachmentsTag(ByRef xel As XElement, ByRef res As Result)
        Dim xAttachments As XElement = xel.Element("Attachments")
        If (xAttachments IsNot Nothing) Then
            _logger.Debug("Found Attachments")

            ' Every child element is treated as an attachment, whatever its name. Children without
            ' a non-blank File element are skipped, and File is kept without trimming.
            For Each xAttachment As XElement In xAttachments.Elements()

                Dim xFile As XElement = xAttachment.Element("File")
                Dim xCopies As XElement = xAttachment.Element("Copies")
                If xFile IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xFile.Value) Then

                    _logger.DebugFormat("Found Attachments.Attachment => {0}", xFile.Value)
                    ' The new attachment starts with the Copies value that the Attachment type
                    ' gives it. Only a count of at least 1 replaces that value.
                    Dim att As New Attachment With {
                        .File = xFile.Value
                    }

                    ' CInt throws on non-numeric text, which makes Recognize return Nothing. CInt
                    ' also rounds, so "0.6" becomes 1 and passes the check. Values below 1 leave
                    ' Copies at the Attachment default.
                    If xCopies IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCopies.Value) AndAlso CInt(xCopies.Value) >= 1 Then
                        _logger.DebugFormat("Found Attachments.Attachment.Copies => {0}", CInt(xCopies.Value))
                        ' The same text goes through CInt in the test, in the log call and here,
                        ' and each gives the same number. For example, "2" gives 2 each time.
                        att.Copies = CInt(xCopies.Value)
                    End If

                    ' Attachments are appended in document order, so the Result list follows the
                    ' order of the children in the Attachments element.
                    res.Attachments.Add(att)
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Only Duplicate.Active is read. A missing Duplicate element or a blank Active leaves the
    ''' field at its New Result default.
    ''' </summary>
    Private Sub ParseDuplicate(ByRef xel As XElement, ByRef res As Result)
        'Duplicate
        Dim xDuplicate As XElement = xel.Element("Duplicate")
        If (xDuplicate IsNot Nothing) Then
            _logger.Debug("Found Duplicate")
            Dim xActive As XElement = xDuplicate.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Duplicate.Active")
                ' CBool accepts "True" or "False" in any case, and numbers, where any nonzero
                ' value is True. Other text throws InvalidCastException, and Recognize returns
                ' Nothing.
                res.Duplicate.Active = CBool(xActive.Value.Trim)
            End If
        End If
    End Sub

    Private Sub ParseCopies(ByRef xel As XElement, ByRef res As Result)
        'Copies - PrintCopy
        Dim xCopies As XElement = xel.Element("Copies")
        If (xCopies IsNot Nothing) Then
            _logger.Debug("Found Copies")
            Dim xActive As XElement = xCopies.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Copies.Active")
                ' Count, Text, Color and FontSize are read only when Active is present and not
                ' blank. CBool and Integer.Parse throw on bad input, which ends the whole
                ' Recognize with Nothing.
                res.Copies.Active = CBool(xActive.Value.Trim)

                Dim xCount As XElement = xCopies.Element("Count")
                If xCount IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCount.Value) Then
                    ' After Trim, Integer.Parse accepts signed whole numbers such as "-1" or "12".
                    ' Text such as "12.0" or "twelve" throws, and the whole Recognize call returns
                    ' Nothing.
                    res.Copies.Count = Integer.Parse(xCount.Value.Trim)
                End If

                Dim xText As XElement = xCopies.Element("Text")
                If xText IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xText.Value) Then
                    ' Text and Color are trimmed, so CDATA content loses its outer spaces. Inner
                    ' spaces are kept because the tag cleaning in Recognize skips CDATA sections.
                    res.Copies.Text = xText.Value.Trim()
                End If

                Dim xColor As XElement = xCopies.Element("Color")
                If xColor IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xColor.Value) Then
                    res.Copies.Color = xColor.Value.Trim()
                End If

                Dim xFontSize As XElement = xCopies.Element("FontSize")
                If xFontSize IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xFontSize.Value) Then
                    res.Copies.FontSize = Integer.Parse(xFontSize.Value.Trim)
                End If
            End If
        End If
    End Sub

    Private Sub ParseDelivery(ByRef xel As XElement, ByRef res As Result)
        'Delivery
        Dim xDelivery As XElement = xel.Element("Delivery")
        ' A Delivery element with no child elements is skipped entirely.
        If (xDelivery IsNot Nothing AndAlso xDelivery.Elements.Any) Then
            _logger.Debug("Found Delivery")
            Dim xActive As XElement = xDelivery.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Delivery.Active")
                ' The property is passed to TryParse as a ByRef argument, so VB copies TryParse's
                ' output back into it. On a failed parse that output is False, which overwrites
                ' the field instead of leaving it unchanged. Tracking, Coupon, RecipientList and
                ' ReplyEnvelope below are handled the same way.
                Boolean.TryParse(xActive.Value.Trim(), res.Delivery.Active)

                ' Tracking, Coupon, RecipientList, Recipient and ReplyEnvelope are read only
                ' inside this branch. If Active is missing or blank, none of them are taken even
                ' when present.
                Dim xTracking As XElement = xDelivery.Element("Tracking")
                If xTracking IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xTracking.Value) Then
                    Boolean.TryParse(xTracking.Value.Trim, res.Delivery.Tracking)
                End If

                Dim xCoupon As XElement = xDelivery.Element("Coupon")
                If xCoupon IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCoupon.Value) Then
                    Boolean.TryParse(xCoupon.Value.Trim, res.Delivery.Coupon)
                End If

                Dim xRecipientList As XElement = xDelivery.Element("RecipientList")
                If xRecipientList IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xRecipientList.Value) Then
                    Boolean.TryParse(xRecipientList.Value.Trim, res.Delivery.RecipientList)
                End If

                Dim xRecipient As XElement = xDelivery.Element("Recipient")
                ' The recipient address is read only when Recipient has child elements. Each of
                ' its seven fields is trimmed, and a blank one leaves the existing value.
                If xRecipient IsNot Nothing AndAlso xRecipient.Elements.Any Then
                    Dim xCompany As XElement = xRecipient.Element("Company")
                    If xCompany IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCompany.Value) Then
                        res.Delivery.Recipient.Company = xCompany.Value.Trim
                    End If

                    Dim xFirstName As XElement = xRecipient.Element("FirstName")
                    If xFirstName IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xFirstName.Value) Then
                        res.Delivery.Recipient.FirstName = xFirstName.Value.Trim
                    End If

                    Dim xName As XElement = xRecipient.Element("Name")
                    If xName IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xName.Value) Then
                        res.Delivery.Recipient.Name = xName.Value.Trim
                    End If

                    Dim xStreet As XElement = xRecipient.Element("Street")
                    If xStreet IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xStreet.Value) Then
                        res.Delivery.Recipient.Street = xStreet.Value.Trim
                    End If

                    Dim xZip As XElement = xRecipient.Element("Zip")
                    If xZip IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xZip.Value) Then
                        res.Delivery.Recipient.Zip = xZip.Value.Trim
                    End If

                    Dim xCity As XElement = xRecipient.Element("City")
                    If xCity IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCity.Value) Then
                        res.Delivery.Recipient.City = xCity.Value.Trim
                    End If

                    Dim xCountry As XElement = xRecipient.Element("Country")
                    If xCountry IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCountry.Value) Then
                        res.Delivery.Recipient.Country = xCountry.Value.Trim
                    End If

                End If

                Dim xReplyEnvelope As XElement = xDelivery.Element("ReplyEnvelope")
                ' ReplyEnvelope is handled like Recipient: an element without children is skipped.
                ' Nothing inside it is read unless Delivery.Active above was present and
                ' non-blank.
                If xReplyEnvelope IsNot Nothing AndAlso xReplyEnvelope.Elements.Any Then

                    Dim xReplyEnvelopeActive As XElement = xReplyEnvelope.Element("Active")
                    If xReplyEnvelopeActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xReplyEnvelopeActive.Value) Then

                        Boolean.TryParse(xReplyEnvelopeActive.Value.Trim, res.Delivery.ReplyEnvelope)
                        ' The reply envelope's Recipient is stored as Delivery.Sender, the reverse
                        ' of how Create writes it. The address is read only when the envelope's
                        ' Active element is present and not blank.
                        Dim xRecipient2 As XElement = xReplyEnvelope.Element("Recipient")
                        If xRecipient2 IsNot Nothing AndAlso xRecipient2.Elements.Any Then
                            Dim xCompany As XElement = xRecipient2.Element("Company")
                            If xCompany IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCompany.Value) Then
                                res.Delivery.Sender.Company = xCompany.Value.Trim
                            End If

                            Dim xFirstName As XElement = xRecipient2.Element("FirstName")
                            If xFirstName IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xFirstName.Value) Then
                                res.Delivery.Sender.FirstName = xFirstName.Value.Trim
                            End If

                            Dim xName As XElement = xRecipient2.Element("Name")
                            If xName IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xName.Value) Then
                                res.Delivery.Sender.Name = xName.Value.Trim
                            End If

                            Dim xStreet As XElement = xRecipient2.Element("Street")
                            If xStreet IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xStreet.Value) Then
                                res.Delivery.Sender.Street = xStreet.Value.Trim
                            End If

                            Dim xZip As XElement = xRecipient2.Element("Zip")
                            If xZip IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xZip.Value) Then
                                res.Delivery.Sender.Zip = xZip.Value.Trim
                            End If

                            Dim xCity As XElement = xRecipient2.Element("City")
                            If xCity IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCity.Value) Then
                                res.Delivery.Sender.City = xCity.Value.Trim
                            End If

                            Dim xCountry As XElement = xRecipient2.Element("Country")
                            If xCountry IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCountry.Value) Then
                                res.Delivery.Sender.Country = xCountry.Value.Trim
                            End If
                        End If
                    End If
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' All five PostManager values are trimmed strings taken only when non-blank. They are read in
    ''' a different order from the one Create writes them in, which has no effect because each value
    ''' goes to its own field.
    ''' </summary>
    Private Sub ParsePostManagerTag(ByRef xel As XElement, ByRef res As Result)
        Dim xPostManager As XElement = xel.Element("PostManager")
        If (xPostManager IsNot Nothing) Then
            _logger.Debug("Found PostManager")
            Dim xCostObjectType0 As XElement = xPostManager.Element("CostObjectType0")
            If xCostObjectType0 IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCostObjectType0.Value) Then
                _logger.Debug("Found PostManager.CostObjectType0")
                res.PostManager.CostObjectType0 = xCostObjectType0.Value.Trim()
            End If

            Dim xCostObjectType1 As XElement = xPostManager.Element("CostObjectType1")
            If xCostObjectType1 IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCostObjectType1.Value) Then
                _logger.Debug("Found PostManager.CostObjectType1")
                res.PostManager.CostObjectType1 = xCostObjectType1.Value.Trim()
            End If

            Dim xPaperAllOtherPages As XElement = xPostManager.Element("PaperAllOtherPages")
            If xPaperAllOtherPages IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPaperAllOtherPages.Value) Then
                _logger.Debug("Found PostManager.PaperAllOtherPages")
                res.PostManager.PaperAllOtherPages = xPaperAllOtherPages.Value.Trim()
            End If

            Dim xPaperFirstPage As XElement = xPostManager.Element("PaperFirstPage")
            If xPaperFirstPage IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPaperFirstPage.Value) Then
                _logger.Debug("Found PostManager.PaperFirstPage")
                res.PostManager.PaperFirstPage = xPaperFirstPage.Value.Trim()
            End If

            Dim xPostMGroup As XElement = xPostManager.Element("Group")
            If xPostMGroup IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPostMGroup.Value) Then
                _logger.Debug("Found PostManager.Group")
                res.PostManager.Group = xPostMGroup.Value.Trim()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Active and ProofOfDelivery use TryParse and are skipped when they cannot be parsed, but
    ''' Copies uses CInt. Within this one element, a bad flag is ignored while a bad count discards
    ''' the whole Result.
    ''' </summary>
    Private Sub ParsePrintCopyTag(ByRef xel As XElement, ByRef res As Result)
        Dim xPrintCopy As XElement = xel.Element("PrintCopy")
        If (xPrintCopy IsNot Nothing) Then
            _logger.Debug("Found PrintCopy")
            Dim xActive As XElement = xPrintCopy.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found PrintCopy.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.PrintCopy.Active = val
                End If
            End If

            Dim xPrinter As XElement = xPrintCopy.Element("Printer")
            If xPrinter IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPrinter.Value) Then
                _logger.Debug("Found PrintCopy.Printer")
                res.PrintCopy.Printer = xPrinter.Value.Trim
            End If

            Dim xProofOfDelivery As XElement = xPrintCopy.Element("ProofOfDelivery")
            If xProofOfDelivery IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xProofOfDelivery.Value) Then
                _logger.Debug("Found PrintCopy.ProofOfDelivery")
                Dim val As Boolean
                If Boolean.TryParse(xProofOfDelivery.Value, val) Then
                    res.PrintCopy.ProofOfDelivery = val
                End If
            End If

            Dim xCopies As XElement = xPrintCopy.Element("Copies")
            If xCopies IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xCopies.Value) Then
                _logger.Debug("Found PrintCopy.Copies")
                ' CInt throws on non-numeric text, and Recognize then returns Nothing.
                res.PrintCopy.Copies = CInt(xCopies.Value.Trim)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Recipient and Sender are plain trimmed strings with no format check, so any non-blank text
    ''' is accepted for them.
    ''' </summary>
    Private Sub ParseFaxTag(ByRef xel As XElement, ByRef res As Result)
        Dim xFax As XElement = xel.Element("Fax")
        If (xFax IsNot Nothing) Then
            _logger.Debug("Found Fax")
            Dim xActive As XElement = xFax.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Fax.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Fax.Active = val
                End If
            End If

            Dim xRecipient As XElement = xFax.Element("Recipient")
            If xRecipient IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xRecipient.Value) Then
                res.Fax.Recipient = xRecipient.Value.Trim
            End If

            Dim xSender As XElement = xFax.Element("Sender")
            If xSender IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSender.Value) Then
                res.Fax.Sender = xSender.Value.Trim
            End If
        End If
    End Sub


    ''' <summary>
    ''' The Sms strings are trimmed and Active uses Boolean.TryParse. Type is the only value in this
    ''' element whose bad input throws.
    ''' </summary>
    Private Sub ParseSmsTag(ByRef xel As XElement, ByRef res As Result)
        Dim xSms As XElement = xel.Element("Sms")
        If (xSms IsNot Nothing) Then
            _logger.Debug("Found Sms")
            Dim xActive As XElement = xSms.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Fax.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Sms.Active = val
                End If
            End If

            Dim xRecipient As XElement = xSms.Element("Recipient")
            If xRecipient IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xRecipient.Value) Then
                res.Sms.Recipient = xRecipient.Value.Trim
            End If

            Dim xSender As XElement = xSms.Element("Sender")
            If xSender IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSender.Value) Then
                res.Sms.Sender = xSender.Value.Trim
            End If

            Dim xType As XElement = xSms.Element("Type")
            If xType IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xType.Value) Then
                ' Integer.Parse throws on non-numeric text, so a bad Type makes Recognize return
                ' Nothing, unlike the TryParse fields that are simply skipped.
                res.Sms.Type = Integer.Parse(xType.Value.Trim)
            End If

            Dim xMessage As XElement = xSms.Element("Message")
            If xMessage IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xMessage.Value) Then
                res.Sms.Message = xMessage.Value.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' The integers Enveloping and DeliverMethod use Integer.TryParse, so "2" sets 2 while "2.0"
    ''' leaves the field as it was. The Boolean flags likewise stay unchanged on text that does not
    ''' parse.
    ''' </summary>
    Private Sub ParsePrintingTag(ByRef xel As XElement, ByRef res As Result)
        Dim xPrinting As XElement = xel.Element("Printing")
        If (xPrinting IsNot Nothing) Then
            _logger.Debug("Found Printing")
            Dim xActive As XElement = xPrinting.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Printing.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Printing.Active = val
                End If
            End If

            Dim xColor As XElement = xPrinting.Element("Color")
            If xColor IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xColor.Value) Then
                _logger.Debug("Found Printing.Color")
                Dim val As Boolean
                If Boolean.TryParse(xColor.Value, val) Then
                    res.Printing.Color = val
                End If
            End If

            Dim xDuplex As XElement = xPrinting.Element("Duplex")
            If xDuplex IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xDuplex.Value) Then
                _logger.Debug("Found Printing.Duplex")
                Dim val As Boolean
                If Boolean.TryParse(xDuplex.Value, val) Then
                    res.Printing.Duplex = val
                End If
            End If

            Dim xEnveloping As XElement = xPrinting.Element("Enveloping")
            If xEnveloping IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xEnveloping.Value) Then
                _logger.Debug("Found Printing.Enveloping")
                Dim val As Integer
                If Integer.TryParse(xEnveloping.Value, val) Then
                    res.Printing.Enveloping = val
                End If
            End If

            Dim xDeliverMethod As XElement = xPrinting.Element("DeliverMethod")
            If xDeliverMethod IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xDeliverMethod.Value) Then
                _logger.Debug("Found Printing.DeliverMethod")
                Dim val As Integer
                If Integer.TryParse(xDeliverMethod.Value, val) Then
                    res.Printing.DeliverMethod = val
                End If
            End If

            Dim xDeliverAt As XElement = xPrinting.Element("DeliverAt")
            If xDeliverAt IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xDeliverAt.Value) Then
                _logger.Debug("Found Printing.DeliverAt")
                Dim val As Date
                ' Date.TryParse uses the current culture, so the same text can parse differently
                ' on other machines. Unparsable values leave DeliverAt unchanged.
                If Date.TryParse(xDeliverAt.Value, val) Then
                    res.Printing.DeliverAt = val
                End If
            End If

            Dim xPaymentForm As XElement = xPrinting.Element("PaymentForm")
            If xPaymentForm IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xPaymentForm.Value) Then
                _logger.Debug("Found Printing.PaymentForm")
                Dim val As Boolean
                If Boolean.TryParse(xPaymentForm.Value, val) Then
                    res.Printing.PaymentForm = val
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike most parsers, this one logs nothing. Each of its six values is applied only when
    ''' present, non-blank and parseable, so a malformed Sign element never makes Recognize return
    ''' Nothing.
    ''' </summary>
    Private Sub ParseSignTag(ByRef xel As XElement, ByRef res As Result)
        Dim xSign As XElement = xel.Element("Sign")
        If (xSign IsNot Nothing) Then
            Dim xActive As XElement = xSign.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Sign.Active = val
                End If
            End If

            Dim xTransport As XElement = xSign.Element("Transport")
            If xTransport IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xTransport.Value) Then
                Dim val As Integer
                If Integer.TryParse(xTransport.Value, val) Then
                    res.Sign.Transport = val
                End If
            End If

            Dim xEmailData As XElement = xSign.Element("EmailData")
            If xEmailData IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xEmailData.Value) Then
                Dim val As Integer
                If Integer.TryParse(xEmailData.Value, val) Then
                    res.Sign.EmailData = val
                End If
            End If

            Dim xFaxData As XElement = xSign.Element("FaxData")
            If xFaxData IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xFaxData.Value) Then
                Dim val As Integer
                If Integer.TryParse(xFaxData.Value, val) Then
                    res.Sign.FaxData = val
                End If
            End If

            Dim xDocumentType As XElement = xSign.Element("DocumentType")
            If xDocumentType IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xDocumentType.Value) Then
                Dim val As Integer
                If Integer.TryParse(xDocumentType.Value, val) Then
                    res.Sign.DocumentType = val
                End If
            End If

            Dim xSignMethod As XElement = xSign.Element("SignMethod")
            If xSignMethod IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSignMethod.Value) Then
                Dim val As Integer
                If Integer.TryParse(xSignMethod.Value, val) Then
                    ' This stores 101 whatever integer is read, which matches what Create always
                    ' writes.
                    res.Sign.SignMethod = 101
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Color and Zoom are read only by this parser. The three strings are trimmed, and the integers
    ''' pass through Integer.TryParse and the range checks shown below.
    ''' </summary>
    Private Sub ParseSignatureTag(ByRef xel As XElement, ByRef res As Result)
        Dim xSignature As XElement = xel.Element("Signature")
        If (xSignature IsNot Nothing) Then

            Dim xActive As XElement = xSignature.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Signature.Active = val
                End If
            End If

            Dim xSignatureType As XElement = xSignature.Element("SignatureType")
            If xSignatureType IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSignatureType.Value) Then
                Dim val As Integer
                If Integer.TryParse(xSignatureType.Value, val) Then
                    res.Signature.SignatureType = val
                End If
            End If

            Dim xSignatureMode As XElement = xSignature.Element("SignatureMode")
            If xSignatureMode IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSignatureMode.Value) Then
                Dim val As Integer
                If Integer.TryParse(xSignatureMode.Value, val) Then
                    res.Signature.SignatureMode = val
                End If
            End If

            Dim xSignaturePosition As XElement = xSignature.Element("SignaturePosition")
            If xSignaturePosition IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSignaturePosition.Value) Then
                res.Signature.SignaturePosition = xSignaturePosition.Value.Trim
            End If

            Dim xSignatureTag As XElement = xSignature.Element("SignatureTag")
            If xSignatureTag IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSignatureTag.Value) Then
                res.Signature.SignatureTag = xSignatureTag.Value.Trim
            End If

            Dim xSigner As XElement = xSignature.Element("Signer")
            If xSigner IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSigner.Value) Then
                res.Signature.Signer = xSigner.Value.Trim
            End If

            Dim xColor As XElement = xSignature.Element("Color")
            If xColor IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xColor.Value) Then
                Dim val As Integer
                ' Only negative values are taken. Zero and positive values leave Signature.Color
                ' unchanged, and Create never writes Color.
                If Integer.TryParse(xColor.Value, val) AndAlso val < 0 Then
                    res.Signature.Color = val
                End If
            End If

            Dim xZoom As XElement = xSignature.Element("Zoom")
            If xZoom IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xZoom.Value) Then
                Dim val As Integer
                ' Zoom is accepted only from -10 to 10 inclusive; for example, 11 is ignored.
                ' Create never writes Zoom.
                If Integer.TryParse(xZoom.Value, val) AndAlso val >= -10 AndAlso val <= 10 Then
                    res.Signature.Zoom = val
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The CDATA content of BodyHtml, BodyText and Subject arrives through Value as plain text and
    ''' is then trimmed. For example, "  &lt;p&gt;Hi&lt;/p&gt;" followed by a line break comes back
    ''' as "&lt;p&gt;Hi&lt;/p&gt;". Recipient and Sender are trimmed in the same way.
    ''' </summary>
    Private Sub ParseEmailTag(ByRef xel As XElement, ByRef res As Result)
        Dim xEmail As XElement = xel.Element("Email")
        If (xEmail IsNot Nothing) Then
            _logger.Debug("Found Email")
            Dim xActive As XElement = xEmail.Element("Active")
            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found Email.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.Email.Active = val
                End If
            End If

            Dim xBodyHtml As XElement = xEmail.Element("BodyHtml")
            If xBodyHtml IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xBodyHtml.Value) Then
                _logger.Debug("Found Email.BodyHtml")
                res.Email.BodyHtml = xBodyHtml.Value.Trim
            End If

            Dim xBodyText As XElement = xEmail.Element("BodyText")
            If xBodyText IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xBodyText.Value) Then
                _logger.Debug("Found Email.BodyText")
                res.Email.BodyText = xBodyText.Value.Trim
            End If

            Dim xRecipient As XElement = xEmail.Element("Recipient")
            If xRecipient IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xRecipient.Value) Then
                _logger.Debug("Found Email.Recipient")
                res.Email.Recipient = xRecipient.Value.Trim
            End If

            Dim xSender As XElement = xEmail.Element("Sender")
            If xSender IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSender.Value) Then
                _logger.Debug("Found Email.Sender")
                res.Email.Sender = xSender.Value.Trim
            End If

            Dim xSubject As XElement = xEmail.Element("Subject")
            If xSubject IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSubject.Value) Then
                _logger.Debug("Found Email.Subject")
                res.Email.Subject = xSubject.Value.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the DeMail element with the same rules as the other parsers: blank or unparsable
    ''' values leave fields unchanged.
    ''' </summary>
    Private Sub ParseDeMailTag(ByRef xel As XElement, ByRef res As Result)
        Dim xDeMail As XElement = xel.Element("DeMail")
        If (xDeMail IsNot Nothing) Then
            _logger.Debug("Found De-Mail")
            Dim xActive As XElement = xDeMail.Element("Active")

            If xActive IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xActive.Value) Then
                _logger.Debug("Found DeMail.Active")
                Dim val As Boolean
                If Boolean.TryParse(xActive.Value, val) Then
                    res.DeMail.Active = val
                End If
            End If

            Dim xMessage As XElement = xDeMail.Element("Message")
            If xMessage IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xMessage.Value) Then
                _logger.Debug("Found DeMail.Message")
                res.DeMail.Message = xMessage.Value.Trim
            End If

            Dim xRecipient As XElement = xDeMail.Element("Recipient")
            If xRecipient IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xRecipient.Value) Then
                _logger.Debug("Found DeMail.Recipient")
                res.DeMail.Recipient = xRecipient.Value.Trim
            End If

            Dim xSubject As XElement = xDeMail.Element("Subject")
            If xSubject IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xSubject.Value) Then
                _logger.Debug("Found DeMail.Subject")
                res.DeMail.Subject = xSubject.Value.Trim
            End If

            ' Mode is the only integer in DeMail: "3" sets it, while "x" leaves it unchanged.
            ' Create requires Mode and Confidential to be set, so a Result read without them must
            ' be completed before it is passed back to Create.
            Dim xMode As XElement = xDeMail.Element("Mode")
            If xMode IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xMode.Value) Then
                _logger.Debug("Found DeMail.Mode")
                Dim val As Integer
                If Integer.TryParse(xMode.Value, val) Then
                    res.DeMail.Mode = val
                End If
            End If

            Dim xConfidential As XElement = xDeMail.Element("Confidential")
            If xConfidential IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(xConfidential.Value) Then
                _logger.Debug("Found DeMail.Confidential")
                Dim val As Boolean
                If Boolean.TryParse(xConfidential.Value, val) Then
                    res.DeMail.Confidential = val
                End If
            End If
        End If
    End Sub
End Class
