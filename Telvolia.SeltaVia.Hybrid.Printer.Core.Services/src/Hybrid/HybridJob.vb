' Base class for a hybrid print job that wraps one WCR print order and carries it through page
' verification, file attachment preparation and sending to the hybrid web service.
' PrepareJobAttachments builds four file attachments from their paths. SetWebServiceProperties
' then fills a SendJobRequest from those attachments and the order. CleanupJobAttachments and
' CleanupWebService delete the related files from the document work directory and reset the
' attachment state. _Order is the shared source for almost every value; subclasses supply the
' item-type properties, the page count, extra attachments and related jobs. PrepareCPJob builds an
' SPJob, and VerifyOrder and UpdateWCRHybridJob check page counts and record the interim print
' status.
Imports System.IO
Imports System.IO.Compression
Imports Telvolia.SeltaVia.Hybrid.Printer.Core
Imports STPadLibNET
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Util
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services.HybridService
Imports System.ServiceModel

Namespace Hybrid

    Public MustInherit Class HybridJob

        ''' <summary>
        ''' The print order behind this job; HeavyPaper, OriginalFileDescription,
        ''' SetWebServiceProperties, VerifyOrder and UpdateWCRHybridJob all read it, so it must be
        ''' set before any of them is used.
        ''' </summary>
        Public _Order As Common.Wcr.wcrPrintOrder

        Protected _ordinal As Integer
        Protected _jobSent As Boolean = False

        '
        '   Default ctor for serialization
        '
        Public Sub New()
        End Sub

        '
        ' required properties for the printing subsystem
        '
        Public Overridable ReadOnly Property HeavyPaper As Boolean
            Get
                Return Me._Order.HeavyPaper
            End Get
        End Property

        ''' <summary>
        ''' Sets the three abstract properties in one call; where their values are stored is up to
        ''' the subclass.
        ''' </summary>
        Public Sub UpdateProperties(ByVal printerOrderItemType As PrintOrderItemTypes, _
                                    ByVal originalOrderItemType As OrderItemTypes, _
                                    ByVal originalFileName As String)

            Me.PrintOrderItemType = printerOrderItemType
            Me.OriginalOrderItemType = originalOrderItemType
            Me.OriginalFileName = originalFileName

        End Sub

        Public MustOverride Property PrintOrderItemType As PrintOrderItemTypes

        Public MustOverride Property OriginalOrderItemType As OrderItemTypes

        Public MustOverride Property OriginalFileName As String

        '
        '   Properties for Hybrid Service
        '
        Public Sub SetWebServiceProperties(ByVal sendJobRequest As SendJobRequest)

            ' Runs first so Bytes, CompressedBytes and Filename hold the main part before extra
            ' attachments and order fields are added; AddRange appends, so calling this twice on
            ' one request adds the extra attachments twice.
            Me.PrepareMainJobAttachmentPart(sendJobRequest)

            sendJobRequest.Job.Attachments.AddRange(Me.AttachmentCollection)

            sendJobRequest.Job.Color = Me._Order.Color
            sendJobRequest.Job.DeliverBy = Me._Order.DeliverBy
            ' NotePaper is copied without a null check, so the order must carry a NotePaper,
            ' whereas a missing Signature is tolerated by GetWebServiceSignature.
            sendJobRequest.Job.NotePaper = Me.GetWebServiceNotePaper
            sendJobRequest.Job.PaymentForm = Me._Order.PaymentForm
            sendJobRequest.Job.SignDocumentType = Me._Order.SignDocumentType
            sendJobRequest.Job.SignMethod = Me._Order.SignMethod
            sendJobRequest.Job.Signature = Me.GetWebServiceSignature

        End Sub

        Public Sub CleanupWebService(ByVal sendJobRequest As SendJobRequest)

            Me.WebServicePathToFiles = ""

            ' sleep 1 sec. to avoid error!
            System.Threading.Thread.Sleep(1000)

            ' When a cover sheet was sent, Filename was set to an empty string, so CleanupFiles
            ' skips it and nothing is deleted here.
            Me.CleanupFiles(New String() {sendJobRequest.Job.Filename})

        End Sub


#Region "Shared file paths"

        ''' <summary>
        ''' Path for spool in and out files but also for last job directory
        ''' </summary>
        Public Property PathToFiles As String
            Get
                ' The getter ignores the stored field and derives the folder from
                ' PathToOriginalFile, e.g. "C:\spool\in\a.pdf" gives "C:\spool\in"; a null
                ' original path gives Nothing.
                Return System.IO.Path.GetDirectoryName(Me.PathToOriginalFile)
            End Get
            Set(value As String)
                Me._pathToFiles = value
            End Set
        End Property
        Private _pathToFiles As String


#End Region

#Region "Properties to Transmit a Hybrid Job to the Service"

        Public Overridable Sub PrepareJobAttachments()

            ' Each attachment is built from its path and a description; the original file's
            ' description depends on DeliverBy through OriginalFileDescription.
            Me.OriginalFileAttachment = Me.PrepareFileAttachment(Me.PathToOriginalFile, Me.OriginalFileDescription)

            Me.CoverSheetAttachment = Me.PrepareFileAttachment(Me.PathToCoverSheet, FILE_DESC_COVER)

            Me.RemarksAttachment = Me.PrepareFileAttachment(Me.PathToRemarks, FILE_DESC_REMARKS)

            Me.EnvelopeAttachment = Me.PrepareFileAttachment(Me.PathToEnvelope, FILE_DESC_ENVELOPE)

        End Sub

        ''' <summary>
        ''' Hook with no default behaviour; subclasses that need copies override it.
        ''' </summary>
        Public Overridable Sub CreateCopies()

        End Sub

        Public Sub CleanupJobAttachments()

            ' Reads the Title of all four attachments, so each one must be non-Nothing, e.g. set
            ' by PrepareJobAttachments; empty titles are skipped by CleanupFiles.
            Me.CleanupFiles(New String() _
                            {Me.OriginalFileAttachment.Title, _
                             Me.CoverSheetAttachment.Title, _
                             Me.EnvelopeAttachment.Title, _
                             Me.RemarksAttachment.Title})

            ' The objects are reset in place rather than replaced, so the Has...Attachment checks
            ' return False afterwards and a second cleanup only passes empty titles, which are
            ' skipped.
            ResetJobAttachment(Me.OriginalFileAttachment)
            ResetJobAttachment(Me.CoverSheetAttachment)
            ResetJobAttachment(Me.EnvelopeAttachment)
            ResetJobAttachment(Me.RemarksAttachment)

        End Sub

        ''' <summary>
        ''' Empties one attachment so that it no longer counts as present: it clears the title,
        ''' drops both the raw and the compressed content, and sets the count to zero.
        ''' </summary>
        Private Shared Sub ResetJobAttachment(ByVal jobAttachment As JobAttachment)

            jobAttachment.Title = ""
            jobAttachment.Attachment = Nothing
            jobAttachment.CompressedAttachment = Nothing
            jobAttachment.Count = 0

        End Sub


        Public Property OriginalFileDescription As String
            Get
                ' Only fax delivery labels the main file as a copy; every other delivery type,
                ' including unknown values, labels it as the original.
                Select Case CType(Me._Order.DeliverBy, DeliverByTypes)

                    Case DeliverByTypes.ByFax
                        Return FILE_DESC_COPY

                    Case Else
                        Return FILE_DESC_ORIGINAL

                End Select

            End Get
            Private Set(value As String)
                Me.OriginalFileDescription = value
            End Set
        End Property

#Region "Properties to keep track of files on transmitting"

        Public Property OriginalFileAttachment As JobAttachment
            Get
                Return Me._OriginalFileAttachment
            End Get
            Set(ByVal value As JobAttachment)
                Me._OriginalFileAttachment = value
            End Set
        End Property
        ''' <summary>
        ''' True only when the attachment exists and has a non-empty Title, so it turns False once
        ''' ResetJobAttachment has cleared the title.
        ''' </summary>
        ReadOnly Property HasOriginalFileAttachment As Boolean
            Get
                Return Me.OriginalFileAttachment IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.OriginalFileAttachment.Title)
            End Get
        End Property
        Private _OriginalFileAttachment As JobAttachment


        Public Property CoverSheetAttachment As JobAttachment
            Get
                Return Me._CoverSheetAttachment
            End Get
            Set(ByVal value As JobAttachment)
                Me._CoverSheetAttachment = value
            End Set
        End Property
        Private _CoverSheetAttachment As JobAttachment
        ''' <summary>
        ''' Decides in PrepareMainJobAttachmentPart whether the cover sheet or the original file
        ''' supplies the main job contents.
        ''' </summary>
        ReadOnly Property HasCoverSheetAttachment As Boolean
            Get
                Return Me.CoverSheetAttachment IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.CoverSheetAttachment.Title)
            End Get
        End Property

        Public Property RemarksAttachment As JobAttachment
            Get
                Return Me._RemarksAttachment
            End Get
            Set(ByVal value As JobAttachment)
                Me._RemarksAttachment = value
            End Set
        End Property
        Private _RemarksAttachment As JobAttachment
        ReadOnly Property HasRemarksAttachment As Boolean
            Get
                Return Me.RemarksAttachment IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.RemarksAttachment.Title)
            End Get
        End Property


        Public Property EnvelopeAttachment As JobAttachment
            Get
                Return Me._EnvelopeAttachment
            End Get
            Set(ByVal value As JobAttachment)
                Me._EnvelopeAttachment = value
            End Set
        End Property
        Private _EnvelopeAttachment As JobAttachment
        ReadOnly Property HasEnvelopeAttachment As Boolean
            Get
                Return Me.EnvelopeAttachment IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.EnvelopeAttachment.Title)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Overridable so subclasses can report another file; the base returns PathToOriginalFile,
        ''' and VerifyOrder logs this value.
        ''' </summary>
        Public Overridable ReadOnly Property OriginalFilePath As String
            Get
                Return Me.PathToOriginalFile
            End Get
        End Property
        Public Property PathToOriginalFile As String
            Get
                Return Me._pathToOriginalFile
            End Get
            Set(value As String)
                Me._pathToOriginalFile = value
            End Set
        End Property
        Private _pathToOriginalFile As String


        Public Property CoverSheetFilename As String
        Public Property PathToCoverSheet As String
            Get
                Return Me._pathToCoverSheet
            End Get
            Set(value As String)
                Me._pathToCoverSheet = value
            End Set
        End Property
        Private _pathToCoverSheet As String
        ''' <summary>
        ''' Checks only that a path string is set, not that the file exists; HasPathToEnvelope and
        ''' HasPathToRemarks follow the same rule.
        ''' </summary>
        ReadOnly Property HasPathToCoverSheet As Boolean
            Get
                Return Not String.IsNullOrEmpty(Me.PathToCoverSheet)
            End Get
        End Property


        Public Property EnvelopeFilename As String
        Public Property PathToEnvelope As String
            Get
                Return Me._pathToEnvelope
            End Get
            Set(value As String)
                Me._pathToEnvelope = value
            End Set
        End Property
        Private _pathToEnvelope As String
        ReadOnly Property HasPathToEnvelope As Boolean
            Get
                Return Not String.IsNullOrEmpty(Me.PathToEnvelope)
            End Get
        End Property

        Public Property RemarksFilename As String
        Public Property PathToRemarks As String
            Get
                Return Me._pathToRemarks
            End Get
            Set(value As String)
                Me._pathToRemarks = value
            End Set
        End Property
        Private _pathToRemarks As String
        ReadOnly Property HasPathToRemarks As Boolean
            Get
                Return Not String.IsNullOrEmpty(Me.PathToRemarks)
            End Get
        End Property

        '
        ' last time we received the job file from the server
        '
        Public Property WebServicePathToFiles As String

#End Region

#Region "Methods to Transmit a job with the service"

        Protected Overridable Sub PrepareMainJobAttachmentPart(ByVal sendJobRequest As SendJobRequest)

            ' Cleared first so a reused request carries no bytes from an earlier job before the
            ' new contents are included.
            sendJobRequest.Job.Bytes = Nothing
            sendJobRequest.Job.CompressedBytes = Nothing

            'For better override: 
            sendJobRequest.Job.Filename = IIf(Me.HasCoverSheetAttachment, "", Me.OriginalFileAttachment.Title)

            ' IIf evaluates both branches, so OriginalFileAttachment must be non-Nothing even when
            ' a cover sheet exists. With a cover sheet, Filename is empty and the cover sheet
            ' supplies the contents. Otherwise, the original's title and contents are used.
            Me.IncludeFileContentsOnWebService(sendJobRequest, IIf(Me.HasCoverSheetAttachment, Me.CoverSheetAttachment, Me.OriginalFileAttachment))

        End Sub

        ''' <summary>
        ''' Names are relative to the document work directory. It pauses one second before deleting,
        ''' skips null or empty names, and a name with no file behind it does not raise an error
        ''' from File.Delete.
        ''' </summary>
        Public Sub CleanupFiles(ByVal filesToDelete() As String)

            System.Threading.Thread.Sleep(1000)

            For Each oneFile In filesToDelete

                If String.IsNullOrEmpty(oneFile) Then
                    Continue For
                End If

                System.IO.File.Delete(System.IO.Path.Combine(Common.cGeneralUtils.DocumentWorkDir(), oneFile))

            Next

        End Sub

#End Region


        ''' <summary>
        ''' Builds the SPJob for one order item in the work directory, tags it with an external id
        ''' made from the delivery type and print order id, and records the order item id when it is
        ''' positive.
        ''' </summary>
        Protected Overridable Function PrepareCPJob(ByVal orderItemId As Integer, _
                                                      ByVal filename As String, _
                                                      ByVal deliverBy As DeliverByTypes, _
                                                      ByVal printOrderId As Integer, _
                                                      ByVal interimsate As Boolean, _
                                                      ByVal path As String, _
                                                      ByVal backupPath As String, _
                                                      ByVal printFormat As String, _
                                                      ByVal autoSendPath As String) As SPJob

            Dim cPjob As SPJob = Nothing

            ' The format name is used as a key into the configured print formats, so an unknown
            ' name fails here before any job is built.
            Dim applicationlPrintFormat = cApplicationUtils.PrintFormats()(printFormat)

            'ANLAGE
            Dim bANLAGE As STPadLibNETClass = New STPadLibNETClass
            Dim tempFile As String = System.IO.Path.Combine(Common.cGeneralUtils.DocumentWorkDir, filename)
            ' Replaces the last three characters of the name, e.g. "letter.pdf" becomes
            ' "letter.ANL"; a filename shorter than three characters makes Substring throw.
            Dim tempANLFile As String = System.IO.Path.Combine(Common.cGeneralUtils.DocumentWorkDir, String.Concat(filename.Substring(0, filename.Length - 3), "ANL"))

            'see also Logic.Printer.File.PrepareEnvelope
            If deliverBy = DeliverByTypes.ByMail AndAlso orderItemId = PrintOrder.EnvelopeOrderItemId Then
                cPjob = New SPJob(tempFile, path, backupPath, applicationlPrintFormat, autoSendPath, interimsate)
            Else
                cPjob = New SPJob(tempFile, path, backupPath, applicationlPrintFormat, autoSendPath, interimsate)
            End If

            ' BE CAREFUL !!! This code will crash the application, if you take it to high !!!!
            ' only deposit stuff here, which is absolutely uncritical!!!
            Dim externalId As String = DeliverByTypes.ByUnknown.ToString + PrintOrder.AddJobSeparator + CStr(printOrderId)

            ' Mail jobs keep the ByUnknown prefix; other types use their own name, e.g. ByFax with
            ' print order 42 gives "ByFax", the separator, then "42".
            If Not (deliverBy = DeliverByTypes.ByMail) Then
                externalId = deliverBy.ToString + PrintOrder.AddJobSeparator + CStr(printOrderId)
            End If

            cPjob.ExternalID = externalId
            ' Only positive ids are stored, so a zero or negative orderItemId leaves the job
            ' without the order item property.
            If orderItemId > 0 Then

                cPjob.Properties.Add("ZallanexSeltaViaHybrid." + cApplicationUtils.HybridJobOrderItemIdPropertyName,
                    orderItemId)

            End If

            Return cPjob

        End Function


#Region "Update the WCR Job"

        Public Function VerifyOrder() As Integer
            ' The value 1003 is returned whenever the page check fails; 0 means the pages matched
            ' the order.
            Dim overallRetval As Integer = 1003

            Dim permittedDeliveryTypes As PrintOrderItemTypes() = cApplicationUtils.PermittedDeliveryTypes(Me._Order.DeliverBy)

            ' An item type that the order's delivery type does not permit throws before any pages
            ' are counted.
            If Not permittedDeliveryTypes.Contains(Me.PrintOrderItemType) Then
                Throw New InvalidDeliveryType(Me.PrintOrderItemType, Me._Order.DeliverBy)
            End If

            ' get the total pages and check that pagecount
            ' in WCR for Hybrid part is 0
            Dim totalPages As Integer = Me.TotalPages()

            cLog.Write("HybridJob.VerifyOrder: Original File <" + Me.OriginalFilePath + ">")

            ' The page count from the subclass is checked against the order; the result decides
            ' between 0 and 1003.
            If cPage.CheckPages(totalPages, Me._Order) Then
                overallRetval = 0
            End If

            Return overallRetval
        End Function


        ''' <summary>
        ''' Supplies the page count that VerifyOrder checks against the order.
        ''' </summary>
        Protected MustOverride Function TotalPages() As Int32

        ''' <summary>
        ''' Looks up the print order record first, then updates the WCR job, and finally marks the
        ''' record's print status as interim. If no record is found, entity.Id fails only after the
        ''' WCR update has already run.
        ''' </summary>
        Public Sub UpdateWCRHybridJob(ByVal _logGuid As String, _
                                                ByVal totalPages As Int32)

            '
            '   Get the wcrPrintOrder.LocalJobIdent from Print Order Entity
            '   This value should correspond to the one for which this function is called
            '
            Dim entity = cDatabaseUtils.GetPrintOrderByLocalJobIdentAndExternalJobId(cApplicationUtils.ApplicationLocalJobIdent, Me._Order.ExternalJobId, _logGuid)
            '
            '   update the number of pages
            '
            UpdateHybridJobInWCR(Me._Order, _logGuid)

            '  update print status to interims
            cTelvoliaDB.UpdatePrintStatus(entity.Id, 0, False, True, entity.PrintErrorStatus, "UpdateWCRHybridJob", _logGuid)

        End Sub

#End Region

#Region "Exact Fulfillment: Get Webservice classes"

        ''' <summary>
        ''' Copies only the name and weight from the order into a new web service NotePaper.
        ''' </summary>
        Private Function GetWebServiceNotePaper() As NotePaper

            Dim notePaper = New NotePaper()

            notePaper.Name = Me._Order.NotePaper.Name
            notePaper.Weight = Me._Order.NotePaper.Weight

            Return notePaper

        End Function

        ''' <summary>
        ''' The null-conditional reads mean an order without a signature still yields a Signature
        ''' object, with every field Nothing; Type and Zoom pass through as Int32? so null stays
        ''' null.
        ''' </summary>
        Private Function GetWebServiceSignature() As Signature

            Dim signature = New Signature()

            signature.Data = Me._Order.Signature?.Data
            signature.Image = Me._Order.Signature?.Image
            signature.Name = Me._Order.Signature?.Name
            signature.Position = Me._Order.Signature?.Position
            signature.Tag = Me._Order.Signature?.Tag
            signature.Type = CType(Me._Order.Signature?.Type, Int32?)
            signature.Zoom = CType(Me._Order.Signature?.Zoom, Int32?)

            Return signature

        End Function

        ''' <summary>
        ''' Each call to the base version returns a new empty list; subclasses override it to supply
        ''' the extra attachments that SetWebServiceProperties appends after the main part.
        ''' </summary>
        Protected Overridable ReadOnly Property AttachmentCollection As ArrayOfJobAttachment
            Get
                Return New ArrayOfJobAttachment
            End Get
        End Property

#End Region

#Region "Get other jobs from the Specific Job"

        ''' <summary>
        ''' Lets a specific job return its related job for another order item type, such as the
        ''' cover sheet or envelope part.
        ''' </summary>
        Public MustOverride Function GetJobByOrderItemTyp(ByVal orderItemType As OrderItemTypes) As HybridJob

#End Region

    End Class

End Namespace
