Namespace Global.Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions

    ''' <summary>
    ''' Send channels as bits. Several names share one value: Hybridbrief, TRUNK_CHANNEL and Print
    ''' are the letter; SIGNED_TRANSPORT is ElectronigSignature; SignEPost is ElectronigSignature
    ''' Or EBRIEF (the online letter, whose EBRIEF bit the service drops when the signed transport
    ''' carries no e-mail); O2Sms is SmsPremium and SipgateSms SmsStandard (transport type 0 and
    ''' 1); DeMailIntern is the confirmed and DeMailExtern the plain De-Mail (mode 1 and other);
    ''' COPY_PRINTER is CopyPrinter. EasyPrint is None: with no channel given the service collects
    ''' the bits from the active settings. Fax, EMail, DataSafe and Circular keep the print server
    ''' proxy's values.
    ''' </summary>
    <Flags>
    Public Enum PrintModeEnum
        None = 0
        EasyPrint = 0
        Print = 1
        Hybridbrief = 1
        TRUNK_CHANNEL = 1
        Fax = 2
        EMail = 4
        ElectronigSignature = 8
        SIGNED_TRANSPORT = 8
        EBRIEF = 16
        SignEPost = 24
        PostDeliver = 64
        SmsPremium = 256
        O2Sms = 256
        SmsStandard = 512
        SipgateSms = 512
        DeMailSend = 1024
        DeMailExtern = 1024
        DeMailConfirmedSend = 2048
        DeMailIntern = 2048
        DataSafe = 4096
        SwisscomSign = 8192
        CopyPrinter = 16384
        COPY_PRINTER = 16384
        Circular = 65536
    End Enum

    ''' <summary>
    ''' The channels BMService tests a job's PrintModeEnum channel for. Fax is PrintModeEnum's fax
    ''' bit. Printing with a custom file name has no PrintModeEnum member: it is a bit of its own that
    ''' no PrintModeEnum value carries, so a plain letter (Print) keeps its file name in the messages.
    ''' </summary>
    Public Enum Channel
        Fax = PrintModeEnum.Fax
        Print_With_CustomFilename = 32768
    End Enum

    ''' <summary>
    ''' Member names are the resource keys of ErrorEnum.resx. GenericError is 999, the code that
    ''' TelvoliaService wraps unexpected faults in.
    ''' </summary>
    Public Enum ErrorEnum
        NO_ERROR = 0
        UsernameIsMissing = 1
        PasswordIsMissing = 2
        GenericError = 999
    End Enum

    Public Enum DraftModeEnum
        FirstPageFront = 0
        FirstPageBack = 1
        LastPageFront = 2
        LastPageBack = 3
        EveryPageFront = 4
        EveryPageBack = 5
        Never = 6
    End Enum

    <Flags>
    Public Enum FeedbackEnum
        None = 0
        WebSettings = 1
        EMailReceived = 2
        EMailFailure = 4
        EMailCompleted = 8
        EMailAll = 14
        PostBackReceived = 16
        PostBackFailure = 32
        PostBackCompleted = 64
        PostBackAll = 112
        SmsReceived = 128
        SmsFailure = 256
        SmsCompleted = 512
        SmsAll = 896
        FaxReceived = 1024
        FaxFailure = 2048
        FaxCompleted = 4096
        FaxAll = 7168
        JobWaiting = 8192
        JobApproved = 16384
        JobCancelled = 32768
        ApproveAll = 57344
        JobDeleted = 65536
        JobConverted = 131072
    End Enum

    Public Enum DataEnum
        Input = 0
        Placeholder = 1
    End Enum

    ''' <summary>
    ''' Account flags as the provider reports them in one Long.
    ''' </summary>
    <Flags>
    Public Enum HybridFlag As Long
        PostManager = 1
        DeMail = 2
        GetDVPrePayStatus = 4
        DMCode = 8
    End Enum

    Public Enum ViewModeEnum
        Standard
        Advanced
        Certified
    End Enum

    Public Enum SignDocumentType
        Letter = 0
        Invoice = 1
        Protocol = 2
        Telinotar = 3
    End Enum

    ''' <summary>
    ''' Bits of SignTransport.Transport. FToAny (16) adds a fax to the signed transport.
    ''' </summary>
    <Flags>
    Public Enum SignedTransportModeEnum
        None = 0
        FToAny = 16
    End Enum

    Public Enum RegisteredLetter
        None = 0
        [Throw] = 1
    End Enum

    Public Enum ArchivementActionEnum
        None
    End Enum

    Public Enum DeliveryPostTypeEnum
        None
    End Enum

End Namespace
