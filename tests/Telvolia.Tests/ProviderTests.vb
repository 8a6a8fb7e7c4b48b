Imports System.IO
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Xunit

''' <summary>
''' TelvoliaService and SignService against the provider's stand-in, which tests/run starts with the
''' accounts kunde:geheim (1000 EUR, for these tests alone, as they follow its balance) and leer:leer
''' (0 EUR); prices follow its tariff (stubs/ProviderServer/Tariff.vb).
''' </summary>
Public Class ProviderTests

    ''' <summary>
    ''' TelvoliaService.Instance is one shared object, so every test here talks to the same service.
    ''' The balance checks rely on xUnit running the tests of one class one after another. That way
    ''' no other test in this class moves the kunde balance between a test's "before" and "after"
    ''' readings.
    ''' </summary>
    Private ReadOnly _service As TelvoliaService = TelvoliaService.Instance

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so AutoInstall is switched off
    ''' before every test, ahead of any call that could show a balloon.
    ''' </summary>
    Public Sub New()
        ' SendAdvertisingJob shows a tray balloon; with no message loop here, a WinForms context it
        ' installed on the test thread would hold later WCF replies back (Mono).
        Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    <Fact>
    Public Sub AuthenticateStoresTheAccountsListsAndRefusesAWrongPassword()
        ' Authenticate has to succeed first, because the list calls below read what it stored for
        ' the account. A wrong password afterwards must throw, not return False.
        Assert.True(_service.Authenticate(Login("kunde", "geheim")))
        Assert.Equal({"G1", "G2"}, _service.PostManagerGetUserGroups().Select(Function(g) g.Id))
        Assert.Equal({"", "P1"}, _service.PostManagerGetAttachments("G1", 1).Select(Function(a) a.Id))
        Assert.Equal({"", "K2"}, _service.PostManagerGetCostObjects("G2", 1).Select(Function(c) c.Id))
        Assert.Contains("0043", TelvoliaService.GetSmsCountries(1))
        Assert.Contains("0151", TelvoliaService.GetSmsCodes("0049"))
        Assert.Contains("0041", TelvoliaService.GetFaxCountries())

        ' A refused login comes back as an ApplicationException whose message carries the (AUTH)
        ' marker, and the test checks only that marker.
        Dim ex = Assert.Throws(Of ApplicationException)(Function() _service.Authenticate(Login("kunde", "falsch")))
        Assert.Contains("(AUTH)", ex.Message)
    End Sub

    <Fact>
    Public Sub LetterCostsWhatWasQuotedAndLowersTheContingent()
        Dim settings = Login("kunde", "geheim")
        Dim file = MakePdf(2)
        ' The quote is taken for the same two-page file that is sent below, so the charged price
        ' and the drop in balance can both be checked against it.
        Dim quote = _service.CalculatePrice(settings, file, PrintModeEnum.Print)
        ' With precision 2, xUnit compares both values rounded to two decimals, so the quote has
        ' to match only to the cent.
        Assert.Equal(1.05, quote.Price, 2)
        Assert.Equal(1.25, quote.PriceVAT, 2)

        ' Reading the balance just before sending lets the test check a drop of 1.05 rather than a
        ' fixed figure, which earlier tests on the same account would already have changed.
        Dim before = _service.GetContingent(settings).Contingent
        Dim result = _service.SendJobSoap(settings, file, PrintModeEnum.Print, False)
        Assert.True(result.Success, result.ErrorDescription)
        Assert.NotEmpty(result.JobId)
        Assert.Equal(quote.Price, result.Price, 2)
        Assert.Equal(before - 1.05, _service.GetContingent(settings).Contingent, 2)

        ' An account with nothing left does not raise an exception here: SendJobSoap returns a
        ' result with Error set and the reason in ErrorDescription.
        Dim poor = _service.SendJobSoap(Login("leer", "leer"), file, PrintModeEnum.Print, False)
        Assert.True(poor.Error)
        Assert.Contains("Guthaben", poor.ErrorDescription)
    End Sub

    <Fact>
    Public Sub FaxSmsAndCircularJobsGetAJobIdAndAreCharged()
        Dim settings = Login("kunde", "geheim")
        settings.FaxTransport.Recipient = "0049301234567"
        settings.SmsTransport.Recipient = "00491511234567"
        settings.SmsTransport.Message = "Ihr Brief ist unterwegs."
        ' One Settings object holds the fax, SMS and circular fields together, and the
        ' PrintModeEnum passed to SendJobSoap picks which channel each job goes through.
        settings.Circular.PageCount = 1

        Dim fax = _service.SendJobSoap(settings, MakePdf(2), PrintModeEnum.Fax, False)
        Assert.NotEmpty(fax.JobId)
        Assert.Equal(0.24, fax.Price, 2)
        Dim sms = _service.SendJobSoap(settings, MakePdf(1), PrintModeEnum.SmsPremium, False)
        Assert.NotEmpty(sms.JobId)
        Assert.Equal(0.09, sms.Price, 2)
        ' Two one-page letters.
        Dim circular = _service.SendJobSoap(settings, MakePdf(2), PrintModeEnum.Circular, False)
        Assert.True(circular.Success, circular.ErrorDescription)
        Assert.NotEqual(fax.JobId, circular.JobId)
        ' Each result carries the balance after its job, so the circular's charge is read as the
        ' difference from the SMS job just before it: 1.90 for the two letters.
        Assert.Equal(sms.Contingent - 1.9, circular.Contingent, 2)
    End Sub

    <Fact>
    Public Sub SmsGoesToEveryRecipientAtItsQuotedPrice()
        Dim settings = Login("kunde", "geheim")
        settings.SmsTransport.Message = "Termin morgen 10 Uhr"
        ' Type 1 is the standard SMS.
        settings.SmsTransport.Type = 1
        Dim recipients As New List(Of String) From {"00491601234567", "00436641234567"}
        ' The quote covers the whole list, 0.14 for these two recipients, and the balance later
        ' falls by exactly that amount.
        Assert.Equal(0.14, _service.CalculatePriceSms(settings, recipients).Price, 2)

        Dim sent As New List(Of String)
        ' The handler is kept in a variable so that RemoveHandler in Finally detaches the very
        ' delegate that was added; if it stayed attached, the shared service would keep adding to
        ' this list in later tests.
        Dim handler As TelvoliaService.SendingToEventHandler = Sub(r) sent.Add(r)
        AddHandler _service.SendingTo, handler
        Dim before = _service.GetContingent(settings).Contingent
        Try
            Assert.True(_service.SendJobSms(settings, recipients).Success)
        Finally
            RemoveHandler _service.SendingTo, handler
        End Try
        ' The list comparison goes element by element, so SendingTo must fire once for each
        ' recipient, in the order given.
        Assert.Equal(recipients, sent)
        Assert.Equal(before - 0.14, _service.GetContingent(settings).Contingent, 2)

        ' A country the provider does not serve.
        Dim ex = Assert.Throws(Of ApplicationException)(Function() _service.SendJobSms(settings, New List(Of String) From {"0033612345678"}))
        ' Unlike the refusals of SendJobSoap, an SMS to a country the provider cannot deliver to
        ' throws an exception, with (SMS) in its message.
        Assert.Contains("(SMS)", ex.Message)
    End Sub

    <Fact>
    Public Sub SafeTransferIsQuotedAndSentOrRefusedWithoutRecipient()
        Dim settings = Login("kunde", "geheim")
        settings.DataSafe.Level = 2
        ' The quote needs no DataSafe recipient; only sending does, as the next calls show.
        Assert.Equal(2.0, _service.CalculatePriceSafeTransfer(settings, 2, 2).Price, 2)

        Dim files As New List(Of String) From {MakePdf(1), MakePdf(3)}
        ' Without a recipient the transfer is refused through CCError on the result, not by an
        ' exception, and Success stays False.
        Dim refused = _service.SendSafeTransfer(settings, files)
        Assert.True(refused.CCError)
        Assert.False(refused.Success)

        settings.DataSafe.Recipient = "empfaenger@example.org"
        Dim result = _service.SendSafeTransfer(settings, files)
        Assert.True(result.Success, result.CCErrorDescription)
        Assert.NotEmpty(result.JobId)
        ' The sent job is checked on PriceVat, 2.38 here, while the quote above was checked on
        ' Price at 2.00.
        Assert.Equal(2.38, result.PriceVat, 2)
    End Sub

    <Fact>
    Public Sub AdvertisingJobIsQuotedPerRegionAndSent()
        Dim settings = Login("kunde", "geheim")
        Dim csv = Path.GetTempFileName()
        File.WriteAllText(csv, "Name;Land" & vbLf & "Muster GmbH;DE" & vbLf & "Beispiel AG;AT" & vbLf)
        Dim job As New AdvertisingJob With {.File = MakePdf(1), .CSV = csv}

        ' CalculateAdvertisingPrice fills job.Price in place rather than returning it. Of the
        ' CSV's three lines, only the two data rows count as recipients, and one of them is
        ' international.
        _service.CalculateAdvertisingPrice(settings, job)
        Assert.Equal(2, job.Price.Recipients)
        Assert.Equal(1, job.Price.RecipientsInternational)
        ' Postage 0.85 + 1.10, production 2 x 0.10, tailoring 2 x 0.02, processing fee 5.00.
        Assert.Equal(7.19, job.Price.ChargeFull, 2)
        ' The parts add up as 0.85 + 1.10 + 0.20 + 0.04 + 5.00 = 7.19, and the 5.00 fee is also
        ' reported on its own.
        Assert.Equal(5.0, job.Price.ChargeProcessingFee, 2)

        Dim before = _service.GetContingent(settings).Contingent
        _service.SendAdvertisingJob(settings, job)
        ' The acceptance balloon's tray icon is never disposed, and Mono's finalizer would remove it
        ' only after the display is gone, failing the run: take it down here, on its own thread.
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        ' The private static windows table of Hwnd is read through reflection; GetValue takes
        ' Nothing because the field is static. Its keys are copied with ToList, so disposing does
        ' not change the collection while it is being walked.
        Dim hwnds = CType(GetType(Windows.Forms.Form).Assembly.GetType("System.Windows.Forms.Hwnd").GetField("windows", flags).GetValue(Nothing), Collections.Hashtable)
        For Each handle In hwnds.Keys.Cast(Of IntPtr)().ToList()
            Dim form = Windows.Forms.Control.FromHandle(handle)
            ' The null-conditional steps skip handles with no control, controls with no owner
            ' field, and owners that are not a NotifyIcon, so only tray icons are disposed.
            TryCast(form?.GetType().GetField("owner", flags)?.GetValue(form), Windows.Forms.NotifyIcon)?.Dispose()
        Next
        ' Checked after the cleanup, the balance has dropped by exactly the quoted 7.19.
        Assert.Equal(before - 7.19, _service.GetContingent(settings).Contingent, 2)
    End Sub

    <Fact>
    Public Sub AddressPreviewIsAnImage()
        Dim png = _service.GetAddressPreview(Login("kunde", "geheim"), MakePdf(2))
        ' Only the first four bytes are compared, element by element, as the sign that the preview
        ' came back as an image.
        Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, png.Take(4))
    End Sub

    <Fact>
    Public Sub SignServiceChecksTheAccountAndTellsItsContingent()
        Dim settings = Login("kunde", "geheim")
        ' SignService authenticates with the SignTransport credentials, set here to the same
        ' account, so its contingent must match TelvoliaService's to the cent.
        settings.SignTransport.Username = "kunde"
        settings.SignTransport.Password = "geheim"
        Assert.True(SignService.Instance.Authenticate(settings))
        Assert.Equal(_service.GetContingent(settings).Contingent, SignService.Instance.GetContingent(settings), 2)

        ' Only the sign password changes, while Authentication still holds the right one, so the
        ' exception can only come from the SignTransport credentials.
        settings.SignTransport.Password = "falsch"
        Assert.Throws(Of ApplicationException)(Function() SignService.Instance.Authenticate(settings))
    End Sub

    ''' <summary>
    ''' Builds fresh Settings with only the login filled in; unlike ServerTests.Login, it sets no
    ''' Username.
    ''' </summary>
    Private Shared Function Login(user As String, password As String) As Settings
        Dim settings As New Settings
        settings.Authentication.Username = user
        settings.Authentication.Password = password
        Return settings
    End Function

End Class
