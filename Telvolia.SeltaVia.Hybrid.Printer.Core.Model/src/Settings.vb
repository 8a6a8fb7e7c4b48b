Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

''' <summary>
''' All options of one job or printer. Changed(price) is raised when an option of its own or of a
''' part really changes, before the new value is stored; price is True for what the price
''' calculation reads (test mode, copies and printing as those parts report it, the extra
''' attachments, fax, SMS and signed transport, circular letter, login and function visibility)
''' and False for the rest. PropertyChanged fires on every assignment of an own property.
''' Replacing a part raises only PropertyChanged; the new part's changes are followed from then on.
''' </summary>
<Serializable>
<DataContract>
Public Class Settings
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps the subscriber delegates out of a binary stream of this Serializable
    ''' class. The data contract ignores events because they carry no DataMember.
    ''' </summary>
    <NonSerialized> Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Besides the own setters, four handlers raise this event: TempAttachmentsChanged and the
    ''' three PartChanged subs. Each real change in a hooked part therefore yields one Changed here.
    ''' </summary>
    <NonSerialized> Public Event Changed(price As Boolean)

    ''' <summary>
    ''' Keeps every field initializer. Each part is created and assigned to its WithEvents field,
    ''' which hooks its Changed event before the constructor body runs.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Writes the backing field directly, so setting the printer name here raises neither Changed
    ''' nor PropertyChanged.
    ''' </summary>
    Public Sub New(printerName As String)
        _printerName = printerName
    End Sub

    Private _access As Boolean = False
    <DataMember>
    Public Property Access As Boolean
        Get
            Return _access
        End Get
        Set(value As Boolean)
            ' Own properties other than Testmode raise Changed(False): they are not read by the
            ' price calculation.
            If _access <> value Then RaiseEvent Changed(False)
            _access = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Access)))
        End Set
    End Property

    Private _accessKey As String = String.Empty
    <DataMember>
    Public Property AccessKey As String
        Get
            Return _accessKey
        End Get
        Set(value As String)
            ' An empty key and Nothing compare as equal under VB's string <>, so moving between
            ' them raises no Changed.
            If _accessKey <> value Then RaiseEvent Changed(False)
            _accessKey = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(AccessKey)))
        End Set
    End Property

    Private _approve As Boolean = False
    <DataMember>
    Public Property Approve As Boolean
        Get
            Return _approve
        End Get
        Set(value As Boolean)
            If _approve <> value Then RaiseEvent Changed(False)
            _approve = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Approve)))
        End Set
    End Property

    Private _checkForUpdates As Boolean = False
    <DataMember>
    Public Property CheckForUpdates As Boolean
        Get
            Return _checkForUpdates
        End Get
        Set(value As Boolean)
            If _checkForUpdates <> value Then RaiseEvent Changed(False)
            _checkForUpdates = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(CheckForUpdates)))
        End Set
    End Property

    Private _deleteSource As Boolean = False
    <DataMember>
    Public Property DeleteSource As Boolean
        Get
            Return _deleteSource
        End Get
        Set(value As Boolean)
            If _deleteSource <> value Then RaiseEvent Changed(False)
            _deleteSource = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DeleteSource)))
        End Set
    End Property

    ''' <summary>
    ''' The whole flag value is compared at once. For example, None (0) to EMailAll (14) differs and
    ''' raises Changed(False); assigning 14 again raises only PropertyChanged.
    ''' </summary>
    Private _feedback As FeedbackEnum = FeedbackEnum.None
    <DataMember>
    Public Property Feedback As FeedbackEnum
        Get
            Return _feedback
        End Get
        Set(value As FeedbackEnum)
            ' Adding or removing any single Feedback bit changes the combined number, so each such
            ' edit counts as a change.
            If _feedback <> value Then RaiseEvent Changed(False)
            _feedback = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Feedback)))
        End Set
    End Property

    Private _filename As String = String.Empty
    <DataMember>
    Public Property Filename As String
        Get
            Return _filename
        End Get
        Set(value As String)
            If _filename <> value Then RaiseEvent Changed(False)
            _filename = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Filename)))
        End Set
    End Property

    Private _ignoreConsolidatedConsignment As Boolean = False
    <DataMember>
    Public Property IgnoreConsolidatedConsignment As Boolean
        Get
            Return _ignoreConsolidatedConsignment
        End Get
        Set(value As Boolean)
            If _ignoreConsolidatedConsignment <> value Then RaiseEvent Changed(False)
            _ignoreConsolidatedConsignment = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(IgnoreConsolidatedConsignment)))
        End Set
    End Property

    Private _isOptimizeEnabled As Boolean = False
    <DataMember>
    Public Property IsOptimizeEnabled As Boolean
        Get
            Return _isOptimizeEnabled
        End Get
        Set(value As Boolean)
            If _isOptimizeEnabled <> value Then RaiseEvent Changed(False)
            _isOptimizeEnabled = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(IsOptimizeEnabled)))
        End Set
    End Property

    Private _presetName As String = String.Empty
    <DataMember>
    Public Property PresetName As String
        Get
            Return _presetName
        End Get
        Set(value As String)
            If _presetName <> value Then RaiseEvent Changed(False)
            _presetName = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(PresetName)))
        End Set
    End Property

    Private _printerName As String = String.Empty
    <DataMember>
    Public Property PrinterName As String
        Get
            Return _printerName
        End Get
        Set(value As String)
            ' The constructor that takes printerName bypasses this setter, so only later
            ' assignments are reported.
            If _printerName <> value Then RaiseEvent Changed(False)
            _printerName = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(PrinterName)))
        End Set
    End Property

    Private _showOverview As Boolean = False
    <DataMember>
    Public Property ShowOverview As Boolean
        Get
            Return _showOverview
        End Get
        Set(value As Boolean)
            If _showOverview <> value Then RaiseEvent Changed(False)
            _showOverview = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ShowOverview)))
        End Set
    End Property

    Private _showPreview As Boolean = False
    <DataMember>
    Public Property ShowPreview As Boolean
        Get
            Return _showPreview
        End Get
        Set(value As Boolean)
            If _showPreview <> value Then RaiseEvent Changed(False)
            _showPreview = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ShowPreview)))
        End Set
    End Property

    ''' <summary>
    ''' ShowSettings is the only own Boolean that starts True; every other own Boolean starts False.
    ''' </summary>
    Private _showSettings As Boolean = True
    <DataMember>
    Public Property ShowSettings As Boolean
        Get
            Return _showSettings
        End Get
        Set(value As Boolean)
            If _showSettings <> value Then RaiseEvent Changed(False)
            _showSettings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ShowSettings)))
        End Set
    End Property

    Private _testmode As Boolean = False
    <DataMember>
    Public Property Testmode As Boolean
        Get
            Return _testmode
        End Get
        Set(value As Boolean)
            ' Testmode is the only own property whose change raises Changed(True).
            If _testmode <> value Then RaiseEvent Changed(True)
            _testmode = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Testmode)))
        End Set
    End Property

    Private _useDefaultSettings As Boolean = False
    <DataMember>
    Public Property UseDefaultSettings As Boolean
        Get
            Return _useDefaultSettings
        End Get
        Set(value As Boolean)
            If _useDefaultSettings <> value Then RaiseEvent Changed(False)
            _useDefaultSettings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(UseDefaultSettings)))
        End Set
    End Property

    Private _username As String = String.Empty
    <DataMember>
    Public Property Username As String
        Get
            Return _username
        End Get
        Set(value As String)
            If _username <> value Then RaiseEvent Changed(False)
            _username = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Username)))
        End Set
    End Property

    ''' <summary>
    ''' Assigning to a WithEvents field detaches the handlers from the old part and attaches them to
    ''' the new one. Setting Nothing therefore stops all Changed forwarding for this part.
    ''' </summary>
    Private WithEvents _archive As New Archive
    <DataMember>
    Public Property Archive As Archive
        Get
            Return _archive
        End Get
        Set(value As Archive)
            ' No comparison is made here, so replacing Archive never raises Changed, even when the
            ' new part holds different values.
            _archive = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Archive)))
        End Set
    End Property

    ''' <summary>
    ''' Changes inside Authentication reach Settings through PartChanged as Changed(True).
    ''' </summary>
    Private WithEvents _authentication As New Credential
    <DataMember>
    Public Property Authentication As Credential
        Get
            Return _authentication
        End Get
        Set(value As Credential)
            _authentication = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Authentication)))
        End Set
    End Property

    Private WithEvents _circular As New CircularJobOptions
    <DataMember>
    Public Property Circular As CircularJobOptions
        Get
            Return _circular
        End Get
        Set(value As CircularJobOptions)
            _circular = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Circular)))
        End Set
    End Property

    ''' <summary>
    ''' Copies and Printing report their own price flag, and PartChangedWithPrice passes it on
    ''' unchanged.
    ''' </summary>
    Private WithEvents _copies As New Copies
    <DataMember>
    Public Property Copies As Copies
        Get
            Return _copies
        End Get
        Set(value As Copies)
            _copies = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Copies)))
        End Set
    End Property

    ''' <summary>
    ''' CopyPrinter, DataSafe, DeMail and Delivery are forwarded by PartChangedNoPrice as
    ''' Changed(False).
    ''' </summary>
    Private WithEvents _copyPrinter As New Printer
    <DataMember>
    Public Property CopyPrinter As Printer
        Get
            Return _copyPrinter
        End Get
        Set(value As Printer)
            _copyPrinter = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(CopyPrinter)))
        End Set
    End Property

    Private WithEvents _dataSafe As New DataSafe
    <DataMember>
    Public Property DataSafe As DataSafe
        Get
            Return _dataSafe
        End Get
        Set(value As DataSafe)
            _dataSafe = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DataSafe)))
        End Set
    End Property

    Private WithEvents _deMail As New DeMail
    <DataMember>
    Public Property DeMail As DeMail
        Get
            Return _deMail
        End Get
        Set(value As DeMail)
            _deMail = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DeMail)))
        End Set
    End Property

    Private WithEvents _delivery As New Delivery
    <DataMember>
    Public Property Delivery As Delivery
        Get
            Return _delivery
        End Get
        Set(value As Delivery)
            _delivery = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Delivery)))
        End Set
    End Property

    ''' <summary>
    ''' Not declared WithEvents, so edits inside DocumentData raise nothing on Settings. Only
    ''' replacing the whole object is reported, and then only through PropertyChanged.
    ''' </summary>
    Private _documentData As New DocumentData
    <DataMember>
    Public Property DocumentData As DocumentData
        Get
            Return _documentData
        End Get
        Set(value As DocumentData)
            _documentData = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DocumentData)))
        End Set
    End Property

    Private WithEvents _duplicate As New Duplicate
    <DataMember>
    Public Property Duplicate As Duplicate
        Get
            Return _duplicate
        End Get
        Set(value As Duplicate)
            _duplicate = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Duplicate)))
        End Set
    End Property

    Private WithEvents _emailRecipient As New EmailRecipient
    <DataMember>
    Public Property EmailRecipient As EmailRecipient
        Get
            Return _emailRecipient
        End Get
        Set(value As EmailRecipient)
            _emailRecipient = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(EmailRecipient)))
        End Set
    End Property

    Private WithEvents _emailTransport As New EmailTransport
    <DataMember>
    Public Property EmailTransport As EmailTransport
        Get
            Return _emailTransport
        End Get
        Set(value As EmailTransport)
            _emailTransport = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(EmailTransport)))
        End Set
    End Property

    ''' <summary>
    ''' Replacing FaxTransport rehooks PartChanged to the new instance. Later edits to the old
    ''' instance no longer reach Settings.
    ''' </summary>
    Private WithEvents _faxTransport As New FaxTransport
    <DataMember>
    Public Property FaxTransport As FaxTransport
        Get
            Return _faxTransport
        End Get
        Set(value As FaxTransport)
            _faxTransport = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(FaxTransport)))
        End Set
    End Property

    Private WithEvents _functionVisibility As New FunctionVisiblity
    <DataMember>
    Public Property FunctionVisibility As FunctionVisiblity
        Get
            Return _functionVisibility
        End Get
        Set(value As FunctionVisiblity)
            _functionVisibility = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(FunctionVisibility)))
        End Set
    End Property

    Private WithEvents _postManager As New PostManager
    <DataMember>
    Public Property PostManager As PostManager
        Get
            Return _postManager
        End Get
        Set(value As PostManager)
            _postManager = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(PostManager)))
        End Set
    End Property

    ''' <summary>
    ''' Printing is handled by PartChangedWithPrice, so the part itself decides whether its change
    ''' counts for the price.
    ''' </summary>
    Private WithEvents _printing As New Printing
    <DataMember>
    Public Property Printing As Printing
        Get
            Return _printing
        End Get
        Set(value As Printing)
            _printing = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Printing)))
        End Set
    End Property

    Private WithEvents _signTransport As New SignTransport
    <DataMember>
    Public Property SignTransport As SignTransport
        Get
            Return _signTransport
        End Get
        Set(value As SignTransport)
            _signTransport = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SignTransport)))
        End Set
    End Property

    Private WithEvents _signature As New Signature
    <DataMember>
    Public Property Signature As Signature
        Get
            Return _signature
        End Get
        Set(value As Signature)
            _signature = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Signature)))
        End Set
    End Property

    Private WithEvents _smsTransport As New SmsTransport
    <DataMember>
    Public Property SmsTransport As SmsTransport
        Get
            Return _smsTransport
        End Get
        Set(value As SmsTransport)
            _smsTransport = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SmsTransport)))
        End Set
    End Property

    Private WithEvents _smtp As New Smtp
    <DataMember>
    Public Property Smtp As Smtp
        Get
            Return _smtp
        End Get
        Set(value As Smtp)
            _smtp = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Smtp)))
        End Set
    End Property

    ''' <summary>
    ''' A plain List with no change events. Add, Remove or Clear on Attachments raises nothing here;
    ''' only assigning a new list raises PropertyChanged.
    ''' </summary>
    Private _attachments As New List(Of ServerAttDraft)
    <DataMember>
    Public Property Attachments As List(Of ServerAttDraft)
        Get
            Return _attachments
        End Get
        Set(value As List(Of ServerAttDraft))
            _attachments = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Attachments)))
        End Set
    End Property

    Private _attachmentsLocal As New List(Of LocalAttachment)
    <DataMember>
    Public Property AttachmentsLocal As List(Of LocalAttachment)
        Get
            Return _attachmentsLocal
        End Get
        Set(value As List(Of LocalAttachment))
            _attachmentsLocal = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(AttachmentsLocal)))
        End Set
    End Property

    ''' <summary>
    ''' Drafts uses the same element type as Attachments but is a separate list, so an entry added
    ''' to one does not appear in the other.
    ''' </summary>
    Private _drafts As New List(Of ServerAttDraft)
    <DataMember>
    Public Property Drafts As List(Of ServerAttDraft)
        Get
            Return _drafts
        End Get
        Set(value As List(Of ServerAttDraft))
            _drafts = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Drafts)))
        End Set
    End Property

    ''' <summary>
    ''' Like the other three lists, DraftsLocal is observed only on replacement, never on edits to
    ''' its contents.
    ''' </summary>
    Private _draftsLocal As New List(Of LocalDraft)
    <DataMember>
    Public Property DraftsLocal As List(Of LocalDraft)
        Get
            Return _draftsLocal
        End Get
        Set(value As List(Of LocalDraft))
            _draftsLocal = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DraftsLocal)))
        End Set
    End Property

    ''' <summary>
    ''' Attachments added for this job. Adding, removing or clearing raises Changed(True); edits
    ''' inside an attachment do not.
    ''' </summary>
    Private WithEvents _tempAttachments As New ObservableCollection(Of Attachment)
    ''' <summary>
    ''' Assigning a new collection moves the CollectionChanged hook to it but raises no Changed. For
    ''' example, swapping a three-item collection for an empty one raises only PropertyChanged.
    ''' </summary>
    <DataMember>
    Public Property TempAttachments As ObservableCollection(Of Attachment)
        Get
            Return _tempAttachments
        End Get
        Set(value As ObservableCollection(Of Attachment))
            _tempAttachments = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(TempAttachments)))
        End Set
    End Property

    ''' <summary>
    ''' The tags read from the document, or Nothing when none were read.
    ''' </summary>
    Private _wcrResult As Common.Wcr.Result
    ''' <summary>
    ''' Replacing WcrResult raises only PropertyChanged and no Changed.
    ''' </summary>
    <DataMember>
    Public Property WcrResult As Common.Wcr.Result
        Get
            Return _wcrResult
        End Get
        Set(value As Common.Wcr.Result)
            _wcrResult = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(WcrResult)))
        End Set
    End Property

    ''' <summary>
    ''' Runs for every collection action (Add, Remove, Replace, Move and the Reset from Clear), and
    ''' each one raises Changed(True).
    ''' </summary>
    Private Sub TempAttachmentsChanged(sender As Object, e As NotifyCollectionChangedEventArgs) Handles _tempAttachments.CollectionChanged
        RaiseEvent Changed(True)
    End Sub

    ''' <summary>
    ''' Only Copies and Printing report their own price flag, so their value is passed through as it
    ''' comes.
    ''' </summary>
    Private Sub PartChangedWithPrice(price As Boolean) Handles _copies.Changed, _printing.Changed
        RaiseEvent Changed(price)
    End Sub

    ''' <summary>
    ''' These six parts carry no price flag of their own, and any real change in them is raised as
    ''' Changed(True).
    ''' </summary>
    Private Sub PartChanged() Handles _authentication.Changed, _
        _circular.Changed, _
        _faxTransport.Changed, _
        _functionVisibility.Changed, _
        _signTransport.Changed, _
        _smsTransport.Changed
        RaiseEvent Changed(True)
    End Sub

    ''' <summary>
    ''' Changes in these eleven parts are raised as Changed(False), so they never prompt a price
    ''' update.
    ''' </summary>
    Private Sub PartChangedNoPrice() Handles _archive.Changed, _
        _copyPrinter.Changed, _
        _dataSafe.Changed, _
        _deMail.Changed, _
        _delivery.Changed, _
        _duplicate.Changed, _
        _emailRecipient.Changed, _
        _emailTransport.Changed, _
        _postManager.Changed, _
        _signature.Changed, _
        _smtp.Changed
        ' Moving a part into another handler's Handles list changes whether its edits count for
        ' the price.
        RaiseEvent Changed(False)
    End Sub

End Class
