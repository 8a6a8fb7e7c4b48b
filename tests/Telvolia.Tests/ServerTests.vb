Imports System.IO
Imports System.ServiceModel
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Server.Service
Imports Xunit

''' <summary>
''' BMService hosted as the daemon hosts it (a ServiceHost at the address of the config's BMService endpoint), against
''' the provider's stand-in (accounts tester:geheim and leer:leer). The queue and the server settings are the machine's,
''' so the class runs alone and gives back the settings it found.
''' </summary>
<CollectionDefinition("Server", DisableParallelization:=True)>
Public Class ServerCollection
End Class

Public Class ServerHost
    Implements IDisposable

    Private ReadOnly _factory As New ChannelFactory(Of IBMService)("BMService")
    Private _host As ServiceHost
    Private ReadOnly _found As ServerSettings
    Public ReadOnly Server As IBMService = _factory.CreateChannel()

    Public Sub New()
        Start()
        _found = Server.GetSettings()
    End Sub

    Public Sub Start()
        OnOwnThread(Sub()
                        _host = New ServiceHost(GetType(BMService), _factory.Endpoint.Address.Uri)
                        _host.Open()
                    End Sub)
    End Sub

    ''' <summary>
    ''' Runs a host's start on a thread of its own, as the daemon's service thread runs it: with no synchronization context,
    ''' and apart from the tests' threads, because Mono's ServiceHost.Open leaves an open transaction on its thread, which
    ''' queue connections opened there would join and hold locked.
    ''' </summary>
    Public Shared Sub OnOwnThread(start As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               Try
                                                   start()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>Pausing first stops the closed host's service from sending.</summary>
    Public Sub [Stop]()
        Server.PauseSending()
        _host.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.SaveSettings(_found)
        [Stop]()
    End Sub
End Class

<Collection("Server")>
Public Class ServerTests
    Implements IClassFixture(Of ServerHost)

    Private ReadOnly _host As ServerHost
    Private ReadOnly _server As IBMService

    Public Sub New(host As ServerHost)
        _host = host
        _server = host.Server
        _server.SaveSettings(New ServerSettings With {.PrintInterval = 100})
        _server.ResumeSending()
    End Sub

    <Fact>
    Public Sub SendJobQueuesOnTheServerAndSendsDirectlyWhenTheServerIsDown()
        _server.PauseSending()
        Dim settings = Login("tester", "geheim")
        Assert.True(TelvoliaService.Instance.SendJob(settings, MakePdf(), PrintModeEnum.Print).Success)
        Dim queued = Assert.Single(_server.GetPrintQueueEntriesByUsername(settings.Username))
        Assert.Empty(queued.JobId)

        _host.Stop()
        Try
            Dim direct = TelvoliaService.Instance.SendJob(settings, MakePdf(), PrintModeEnum.Print)
            Assert.True(direct.Success AndAlso direct.JobId <> "", direct.ErrorDescription)
        Finally
            _host.Start()
        End Try
        ' The queue is the machine's: a print server started later would send what a test leaves in it.
        Assert.True(_server.DisablePrintJob(queued.Id) AndAlso _server.DeletePrintJob(queued.Id))
    End Sub

    <Fact>
    Public Sub TheDaemonSendsWhatWasLeftQueuedWhenItStartsWithNoCall()
        _server.PauseSending()
        Dim letter = Queue(Login("tester", "geheim"))
        _host.Stop()
        Dim daemon As New StartedDaemon()
        Try
            ServerHost.OnOwnThread(AddressOf daemon.Start)
            ' Read from the queue itself: a call to the daemon would create a service made on the first call.
            Dim sent = WaitDone(Function() StorageService.Instance.GetEntries(letter.Settings.Username).Single(), 15)
            Assert.True(sent.Complete, sent.ErrMessage)
            Assert.NotEmpty(sent.JobId)
        Finally
            daemon.Stop()
            _host.Start()
        End Try
    End Sub

    ''' <summary>The print server's daemon, started and stopped as the service control manager does; stopping pauses its service first.</summary>
    Private Class StartedDaemon
        Inherits Telvolia.SeltaVia.Hybrid.Printer.Server.HostDaemon.Daemon

        Public Sub Start()
            OnStart(Nothing)
        End Sub

        Public Sub [Stop]()
            Using factory As New ChannelFactory(Of IBMService)("BMService", New EndpointAddress("http://localhost:55777/BMService"))
                factory.CreateChannel().PauseSending()
            End Using
            OnStop()
        End Sub
    End Class

    <Fact>
    Public Sub TimerSendsInsideWorkingHoursWhileNotPausedAndARefusedJobFails()
        _server.SaveSettings(New ServerSettings With {.PrintInterval = 100, .WorkStart = Date.MinValue, .WorkEnd = Date.MinValue})
        Dim letter = Queue(Login("tester", "geheim"))
        Dim refused = Queue(Login("leer", "leer"))
        Threading.Thread.Sleep(500)
        Assert.False(Entry(letter).Threaded)

        _server.PauseSending()
        Assert.False(_server.IsSending())
        _server.SaveSettings(New ServerSettings With {.PrintInterval = 100})
        Threading.Thread.Sleep(500)
        Assert.False(Entry(letter).Threaded)

        _server.ResumeSending()
        Assert.True(_server.IsSending())
        Dim sent = WaitDone(letter), failed = WaitDone(refused)

        Assert.True(sent.Complete, sent.ErrMessage)
        Assert.NotEmpty(sent.JobId)
        Dim note = Assert.Single(_server.GetNotifyEntriesByUsername(letter.Settings.Username))
        Assert.Contains(sent.JobId, note.Message)
        Assert.Contains(letter.Filename, note.Message)

        Assert.True(failed.Failed)
        Assert.Contains("Guthaben", failed.ErrMessage)
        Assert.Contains("Guthaben", Assert.Single(_server.GetNotifyEntriesByUsername(refused.Settings.Username)).Message)

        _server.PauseSending()
        Assert.True(_server.ResetPrintJob(failed.Id))
        Assert.False(Entry(refused).Failed)
        Assert.False(_server.ResetPrintJob(failed.Id))
        Assert.True(_server.DisablePrintJob(failed.Id) AndAlso _server.DeletePrintJob(failed.Id))
    End Sub

    <Fact>
    Public Sub DisableEnableAndDeleteChangeAQueuedJobAndTheListsShowIt()
        _server.PauseSending()
        Dim printed = Login("tester", "geheim")
        printed.DeleteSource = True
        Dim job = Queue(printed)
        Dim other = Queue(Login("tester", "geheim"))
        Assert.Equal(job.Id, Assert.Single(_server.GetPrintQueueEntriesByUsername(job.Settings.Username)).Id)
        Assert.Subset(_server.GetPrintQueueEntries().Select(Function(j) j.Id).ToHashSet(), New HashSet(Of String)({job.Id, other.Id}))

        Assert.False(_server.EnablePrintJob(job.Id))
        Assert.False(_server.DeletePrintJob(job.Id))
        Assert.True(_server.DisablePrintJob(job.Id))
        Assert.True(Entry(job).Disabled)
        Assert.False(_server.DisablePrintJob(job.Id))
        Assert.True(_server.EnablePrintJob(job.Id))
        Assert.False(Entry(job).Disabled)

        Assert.True(_server.DisablePrintJob(job.Id))
        Assert.True(_server.DeletePrintJob(job.Id))
        Assert.Empty(_server.GetPrintQueueEntriesByUsername(job.Settings.Username))
        Assert.False(File.Exists(job.SourceFile))
        Assert.True(_server.DisablePrintJob(other.Id) AndAlso _server.DeletePrintJob(other.Id))
        ' Its settings keep the source, as for a /SENDTO file.
        Assert.True(File.Exists(other.SourceFile))

        Dim unknown = Guid.NewGuid().ToString()
        Assert.False(_server.DisablePrintJob(unknown) OrElse _server.EnablePrintJob(unknown) OrElse _server.ResetPrintJob(unknown) OrElse _server.DeletePrintJob(unknown))
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBack()
        Dim saved As New ServerSettings With {.PrintInterval = 150, .MaxThreads = 3, .CleanComplete = 12, .Hostname = "bm",
                                              .WorkStart = New Date(1900, 1, 1, 7, 30, 0), .WorkEnd = New Date(1900, 1, 1, 18, 0, 0)}
        Assert.True(_server.SaveSettings(saved))
        _server.ReloadSettings()
        Dim read = _server.GetSettings()
        Assert.Equal({150, 3, 12}, {read.PrintInterval, read.MaxThreads, read.CleanComplete})
        Assert.Equal({"bm", "07:30", "18:00"}, {read.Hostname, read.WorkStart.ToString("HH:mm"), read.WorkEnd.ToString("HH:mm")})
    End Sub

    ''' <summary>Queues a letter through the server and returns it with the id the queue gave it.</summary>
    Private Function Queue(settings As Settings) As PrintJob
        Dim job As New PrintJob With {.Settings = settings, .Channel = PrintModeEnum.Print, .SourceFile = MakePdf()}
        Assert.True(_server.AddPrintJob(job))
        Dim queued = Assert.Single(_server.GetPrintQueueEntriesByUsername(settings.Username))
        job.Id = queued.Id
        Return job
    End Function

    Private Function Entry(job As PrintJob) As PrintJob
        Return _server.GetPrintQueueEntriesByUsername(job.Settings.Username).Single()
    End Function

    Private Function WaitDone(job As PrintJob) As PrintJob
        Return WaitDone(Function() Entry(job), 30)
    End Function

    ''' <summary>Reads a job until it is complete or failed, or the seconds have passed.</summary>
    Private Shared Function WaitDone(read As Func(Of PrintJob), seconds As Integer) As PrintJob
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            Dim e = read()
            If e.Complete OrElse e.Failed OrElse DateTime.Now > until Then Return e
            Threading.Thread.Sleep(100)
        Loop
    End Function

    Private Shared Function Login(user As String, password As String) As Settings
        Dim settings As New Settings With {.Username = "user-" & Guid.NewGuid().ToString("N")}
        settings.Authentication.Username = user
        settings.Authentication.Password = password
        Return settings
    End Function

End Class
