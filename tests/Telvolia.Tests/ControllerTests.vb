Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Server.Controller
Imports Xunit

''' <summary>
''' The tray controller (Printer.Server.Controller) against BMService hosted as ServerTests host it; the controller reaches it through its own
''' proxy (the config's PrintServer.IBMService endpoint). Module1 is Friend and its handlers private: called by name.
''' </summary>
<Collection("Server")>
Public Class ControllerTests
    Implements IClassFixture(Of ServerHost)

    ''' <summary>
    ''' Resolved by name from the assembly and namespace of FSettings. Call and the property and
    ''' field reads below all bind with NonPublic Or Static, so they reach only Module1's shared
    ''' members.
    ''' </summary>
    Private Shared ReadOnly Module1 As Type = GetType(FSettings).Assembly.GetType(GetType(FSettings).Namespace & ".Module1")
    Private ReadOnly _server As Telvolia.SeltaVia.Hybrid.Printer.Server.Service.IBMService
    ''' <summary>
    ''' Queue stamps this Windows user name on each job, and the tests match queue entries and
    ''' balloon notes against it.
    ''' </summary>
    Private ReadOnly _user As String = Tools.GetWindowsUsername()

    Public Sub New(host As ServerHost)
        ' No message loop runs here: a WinForms context on the test thread would hold WCF replies back (Mono).
        WindowsFormsSynchronizationContext.AutoInstall = False
        _server = host.Server
        ' xUnit builds a new instance for each Fact, so every test starts from 3 threads and a 500
        ' interval. The settings test asserts exactly these values before it changes them.
        _server.SaveSettings(New ServerSettings With {.PrintInterval = 500, .MaxThreads = 3})
    End Sub

    <Fact>
    Public Sub SettingsFormShowsTheServersSettingsAndItsSaveReachesTheServer()
        ' Each tick closes every open WinForms form other than the settings form. A WinForms timer
        ' ticks only while its thread dispatches messages.
        Using form As New FSettings(), closer As New Timer With {.Interval = 200}
            ' The form tells of its save (and of a failed load) in a message box: closed as it shows.
            AddHandler closer.Tick, Sub() Application.OpenForms.OfType(Of Form).Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
            closer.Start()
            form.Show()
            ' Compared as Decimal, the type of NumericUpDown.Value, so 3 and 500 are the values
            ' the constructor saved.
            Assert.Equal({3D, 500D}, {Find(Of NumericUpDown)(form, "txtThreads").Value, Find(Of NumericUpDown)(form, "txtInterval").Value})
            Find(Of NumericUpDown)(form, "txtThreads").Value = 4
            ' PerformClick runs the save handler at once, so the new thread count reaches the
            ' server before the form is disposed and the settings are read back.
            Find(Of Button)(form, "btnSave").PerformClick()
        End Using
        Assert.Equal({4, 500}, {_server.GetSettings().MaxThreads, _server.GetSettings().PrintInterval})

        Using about As New FAboutBoxvb()
            about.Show()
            ' Checks only that the about box's picture box received an image.
            Assert.NotNull(Find(Of PictureBox)(about, "imgCC").Image)
        End Using
    End Sub

    <Fact>
    Public Sub SpoolerEntriesComeBackIntoTheModelAndTheSpoolerHandlersReachTheServer()
        ' With sending paused, the job stays queued while the entry checks below run.
        _server.PauseSending()
        Dim job = Queue(PrintModeEnum.Print Or PrintModeEnum.EMail)
        job.Settings.Drafts.Add(New ServerAttDraft With {.DraftMode = DraftModeEnum.Never})
        Assert.True(_server.AddPrintJob(job))

        ' Single fails the test unless exactly one entry carries this job's source file.
        Dim entry = Entries().Single(Function(j) j.SourceFile = job.SourceFile)
        Assert.Equal(job.Channel, entry.Channel)
        Assert.Equal({_user, "Vorlage"}, {entry.Settings.Username, entry.Settings.PresetName})

        ' The handler's effect is checked only by reading the queue again through Entries.
        [Call]("Spooler_DisableEntry", entry.Id)
        Assert.True(Entries().Single(Function(j) j.Id = entry.Id).Disabled)
        [Call]("Spooler_DeleteEntry", entry.Id)
        Assert.DoesNotContain(Entries(), Function(j) j.Id = entry.Id)
    End Sub

    <Fact>
    Public Sub PauseAndResumeFromTheMenuChangeIsSendingAndTheMenuShowsTheResourceImages()
        [Call]("CreateMenuEntries")
        [Call]("CreateIcon")
        ' Read through GetProperty: _contextMenuStrip is a shared property despite its field-like
        ' name.
        Dim menu = CType(Module1.GetProperty("_contextMenuStrip", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), ContextMenuStrip)
        Assert.All(menu.Items.OfType(Of ToolStripMenuItem), Sub(i) Assert.NotNull(i.Image))

        [Call]("PauseSending", Nothing, EventArgs.Empty)
        Assert.False(_server.IsSending())
        ' Items 3 and 4 act as the pause and resume entries. After pausing, item 3 is disabled and
        ' item 4 enabled; after resuming, the reverse holds.
        Assert.Equal({False, True}, {menu.Items(3).Enabled, menu.Items(4).Enabled})
        [Call]("ResumeSending", Nothing, EventArgs.Empty)
        Assert.True(_server.IsSending())
        Assert.Equal({True, False}, {menu.Items(3).Enabled, menu.Items(4).Enabled})
    End Sub

    <Fact>
    Public Sub TheServersNotificationsForTheUserReachTheBalloonQueue()
        ' Sending is resumed so the server tries this job. Because the user has no account, the
        ' send fails and leaves a notification for the user.
        _server.ResumeSending()
        Dim job = Queue(PrintModeEnum.Print)
        Assert.True(_server.AddPrintJob(job))
        Dim balloons = CType(Module1.GetField("_notifyQueue", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Queue(Of NotifyElement))
        ' Polls every 200 ms for up to 30 seconds. GetNotifyEntries fills _notifyQueue each time,
        ' and the loop ends on a matching message or the deadline; after a timeout, First throws
        ' and the test fails.
        Dim until = DateTime.Now.AddSeconds(30)
        Do Until balloons.Any(Function(n) n.Message.Contains(job.Filename)) OrElse DateTime.Now > until
            Threading.Thread.Sleep(200)
            [Call]("GetNotifyEntries")
        Loop

        Dim note = balloons.First(Function(n) n.Message.Contains(job.Filename))
        Assert.Equal(_user, note.Username)
        ' The balloon shows for the ToolTipTime that the server settings hold.
        Assert.Equal(_server.GetSettings().ToolTipTime, note.Time)
        Assert.NotEmpty(note.Title)
        ' Removes the job so it does not stay in the queue of the server shared by the "Server"
        ' collection.
        [Call]("Spooler_DeleteEntry", Entries().Single(Function(j) j.SourceFile = job.SourceFile).Id)
    End Sub

    ''' <summary>A job of the Windows user without an account, so that sending it fails.</summary>
    Private Function Queue(channel As PrintModeEnum) As PrintJob
        Return New PrintJob With {.Channel = channel, .SourceFile = MakePdf(), .Settings = New Settings With {.Username = _user, .PresetName = "Vorlage"}}
    End Function

    ''' <summary>The user's queue as Module1.Spooler_GetEntries hands it to the spooler window.</summary>
    Private Function Entries() As List(Of PrintJob)
        ' The handler fills the list passed as the first argument, so element 0 of the returned
        ' array is the user's queue after the call.
        Return CType([Call]("Spooler_GetEntries", New List(Of PrintJob), True)(0), List(Of PrintJob))
    End Function

    Private Shared Function [Call](name As String, ParamArray args As Object()) As Object()
        ' The return value of Invoke is dropped. Reflection writes ByRef results back into args,
        ' which is returned so callers can read what the method filled in. A wrong name leaves
        ' GetMethod with Nothing, and the Invoke then throws.
        Module1.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, args)
        Return args
    End Function

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        ' Searches child controls at every depth; Single requires exactly one match, and the cast
        ' fails if the control is of another type.
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

End Class
