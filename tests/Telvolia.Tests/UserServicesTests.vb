Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Threading
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Xunit

''' <summary>
''' Runs the per-user stores (presets, address book, collections), the folder watcher and the
''' updater against the machine's registry and database, with a unique name for each item.
''' </summary>
Public Class UserServicesTests

    <Fact>
    Public Sub PresetIsSavedListedLoadedAndDeleted()
        Dim service = PresetService.Instance
        Dim name = "Test " & Guid.NewGuid().ToString()
        Dim settings As New Settings
        settings.Authentication.Password = "geheim"
        settings.Printing.Color = True
        ' The preset holds both a password and a plain flag, so the round trip checks a secret
        ' value and an ordinary one.
        service.InsertPreset(New Preset With {.Name = name, .Settings = settings})

        Assert.Contains(name, service.GetPresetNames())
        ' The presets hold passwords, so only ciphertext reaches the registry.
        Assert.DoesNotContain("geheim", CStr(Microsoft.Win32.Registry.GetValue(SettingsService.RegistryName & "Presets", "Presets", "")))
        ' Once loaded, the password is plain again, so the encryption seen in the registry is
        ' undone on reading.
        Dim loaded = service.GetPresetByName(name)
        Assert.Equal("geheim", loaded.Settings.Authentication.Password)
        Assert.True(loaded.Settings.Printing.Color)

        ' IsDefault is changed on the loaded copy and written back with UpdatePreset; reading by
        ' name again shows the change was stored, not only held in memory.
        loaded.IsDefault = True
        service.UpdatePreset(loaded)
        Assert.True(service.GetPresetByName(name).IsDefault)

        ' After DeletePreset, both the name list and the lookup by name must forget the preset,
        ' and GetPresetByName then returns Nothing.
        service.DeletePreset(name)
        Assert.DoesNotContain(name, service.GetPresetNames())
        Assert.Null(service.GetPresetByName(name))
    End Sub

    <Fact>
    Public Sub AddressBookEntryAndGroupAreCreatedChangedListedAndDeleted()
        Dim service = AdressBookService.Instance
        Dim groupEntry As New AddressbookGroupEntry With {.Name = "Kunden"}
        ' InsertGroup has to leave the new Id on groupEntry, because the entry below is linked to
        ' the group through it.
        service.InsertGroup(groupEntry)
        Dim entry As New AddressbookEntry With {.Name = "Muster", .Email = "muster@example.org", .GroupId = groupEntry.Id}
        service.InsertEntry(entry)

        ' GetEntries yields ids as strings, hence the ToString.
        Assert.Contains(entry.Id.ToString(), service.GetEntries())
        ' The first group, with no Id, stands for all entries.
        Dim groups = service.GetGroupEntries()
        Assert.Equal(Guid.Empty, groups(0).Id)
        Assert.Contains(groups, Function(g) g.Id = groupEntry.Id AndAlso g.Name = "Kunden")

        entry.Name = "Beispiel"
        service.UpdateEntry(entry)
        groupEntry.Name = "Lieferanten"
        service.UpdateGroup(groupEntry)
        ' The updates are read back through GetEntryById and the group list, not from the objects
        ' changed above.
        Assert.Equal("Beispiel", service.GetEntryById(entry.Id).Name)
        Assert.Contains(service.GetGroupEntries(), Function(g) g.Id = groupEntry.Id AndAlso g.Name = "Lieferanten")

        ' Deleting a group keeps its entries, without a group.
        service.DeleteGroup(groupEntry.Id)
        ' Both calls are made: the group disappears from the list, and the entry is left with
        ' Guid.Empty as its GroupId.
        service.DeleteGroupFromEntries(groupEntry.Id)
        Assert.DoesNotContain(service.GetGroupEntries(), Function(g) g.Id = groupEntry.Id)
        Assert.Equal(Guid.Empty, service.GetEntryById(entry.Id).GroupId)

        service.DeleteEntry(entry.Id)
        Assert.DoesNotContain(entry.Id.ToString(), service.GetEntries())
        Assert.Null(service.GetEntryById(entry.Id))
    End Sub

    <Fact>
    Public Sub CollectionIsCreatedAppendedListedAndRemoved()
        Dim service = CollectingService.Instance
        ' Collections are listed per user name, so the settings carry the Windows user name used
        ' for the lookup below.
        Dim settings As New Settings With {.Username = Tools.GetWindowsUsername()}
        Dim name = "Sammlung " & Guid.NewGuid().ToString()
        ' The paths are only stored and read back; the first one is checked against
        ' collection.File.
        service.Create(name, settings, "/tmp/erster.pdf")

        Dim collection = service.GetCollections(settings.Username).Where(Function(c) c.Name = name).Single()
        Assert.Equal("/tmp/erster.pdf", collection.File)
        service.Append(collection, settings, "/tmp/zweiter.pdf")
        ' There are two rows: the collection's head and the appended document, which CountRows
        ' finds through its SubId.
        Assert.Equal(2, CountRows(collection.Id))

        ' Removing takes the appended documents along.
        service.Remove(collection)
        Assert.DoesNotContain(service.GetCollections(settings.Username), Function(c) c.Name = name)
        ' Since the count covers both Id and SubId, zero means neither the head nor any appended
        ' row remains.
        Assert.Equal(0, CountRows(collection.Id))
    End Sub

    ''' <summary>
    ''' Rows of one collection in StorageService's database (at the path it uses): its head and the
    ''' documents appended.
    ''' </summary>
    Private Shared Function CountRows(id As Guid) As Integer
        Dim database = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "TELVOLIACENTER\BMSERVER\Storage.sdf")
        ' The path sits in single quotes inside the connection string, so spaces in the folder
        ' name do not split it.
        Using conn As New SqlCeConnection("Data Source = '" & database & "';")
            conn.Open()
            ' One query counts the head by its Id and every appended row whose SubId points to it;
            ' the Guid goes in as a parameter.
            Using command As New SqlCeCommand("SELECT COUNT(*) FROM [Collecting] WHERE Id = @Id OR SubId = @Id", conn)
                command.Parameters.Add(New SqlCeParameter("Id", id))
                ' ExecuteScalar returns the count as an object, hence CInt.
                Return CInt(command.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Against the provider's stand-in that tests/run starts (account tester:geheim).
    ''' </summary>
    <Fact>
    Public Sub WatchedFolderSendsItsNewPdfWithThePresetAndReportsIt()
        ' A new, empty folder, so the only file the watcher can find is the one written below.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim preset As New Preset With {.Name = "Stapel " & Guid.NewGuid().ToString(), .Settings = New Settings}
        preset.Settings.Authentication.Username = "tester"
        preset.Settings.Authentication.Password = "geheim"
        ' The watcher refers to its preset by name, so the preset must be stored before the
        ' watcher starts; Finally deletes it again.
        PresetService.Instance.InsertPreset(preset)
        Dim service = WatcherService.Instance
        Dim watcher As New Watcher With {.Folder = folder, .Preset = preset.Name, .Interval = 100}
        Dim reported As String = Nothing
        Dim done As New ManualResetEvent(False)
        ' The handler keeps only the first shown message from this watcher and ignores other
        ' watchers and messages with show False; setting done releases the waiting test thread.
        Dim handler As WatcherService.MessageEventHandler = Sub(id, f, message, show)
                                                                If id = watcher.Id AndAlso show AndAlso reported Is Nothing Then
                                                                    reported = message
                                                                    done.Set()
                                                                End If
                                                            End Sub
        AddHandler service.Message, handler
        service.Add(watcher)
        Try
            ' The PDF is written only after Start, so the watcher meets it as a new file.
            service.Start(watcher)
            Using doc As New PdfSharp.Pdf.PdfDocument()
                doc.AddPage()
                doc.Save(Path.Combine(folder, "brief.pdf"))
            End Using
            ' Waits up to 30 seconds for the report; a False result fails the test instead of
            ' leaving it hanging.
            Assert.True(done.WaitOne(30000))
            Assert.StartsWith("brief.pdf gesendet, Auftrag ", reported)
            Assert.Equal(1, watcher.SuccessCount)
            ' Once sent, the file is gone from the folder, and SuccessCount on the test's own
            ' Watcher object has counted it.
            Assert.False(File.Exists(Path.Combine(folder, "brief.pdf")))
        Finally
            ' Stop comes before Remove, then the handler and the preset are removed, so a failed
            ' assertion still leaves no running watcher behind.
            service.Stop(watcher)
            service.Remove(watcher)
            RemoveHandler service.Message, handler
            PresetService.Instance.DeletePreset(preset.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Against the update server of the provider's stand-in, which tests/run starts offering a
    ''' newer version and a setup file.
    ''' </summary>
    <Fact>
    Public Sub UpdateIsFoundAndDownloadedWithProgress()
        ' A new UpdateService for this test, so the handlers added below are tied to this instance
        ' alone.
        Dim service As New UpdateService
        Dim info = service.IsUpdateAvailable()
        Assert.True(info.Available)
        ' Version compares part by part, so the offered version must be strictly newer than the
        ' current one.
        Assert.True(New Version(info.Version) > New Version(info.Current))

        Dim progress = 0
        Dim script As String = Nothing
        ' AutoResetEvent resets itself after each WaitOne, so the second wait below needs a second
        ' Complete and cannot pass on the first.
        Dim done As New AutoResetEvent(False)
        ' The handler only counts calls, and any progress event at all is enough.
        AddHandler service.Progress, Sub(percentage, received, total) progress += 1
        AddHandler service.Complete, Sub(updateScript)
                                         script = updateScript
                                         done.Set()
                                     End Sub
        ' Called with True and no folder, Complete passes the path of the downloaded file, whose
        ' length must equal the size announced by IsUpdateAvailable.
        service.DownloadUpdate(True, "")
        Assert.True(done.WaitOne(20000))
        Assert.True(progress > 0)
        Assert.Equal(info.Size, New FileInfo(script).Length)

        ' Saved to a folder, there is nothing to start.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        ' Called with False and a folder, the file is saved there as Setup.exe, and its length is
        ' checked the same way.
        service.DownloadUpdate(False, folder)
        Assert.True(done.WaitOne(20000))
        Assert.Equal("", script)
        Assert.Equal(info.Size, New FileInfo(Path.Combine(folder, "Setup.exe")).Length)
    End Sub

End Class
