Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

''' <summary>
''' Singleton that keeps the user's address book: entries and groups, each stored as one XML list
''' in the user's registry key, next to the settings. Every call reads the lists anew.
''' </summary>
Public Class AdressBookService

    Private Shared _instance As New Lazy(Of AdressBookService)(Function() New AdressBookService())

    Public Shared ReadOnly Property Instance As AdressBookService
        Get
            Return _instance.Value
        End Get
    End Property

    Private ReadOnly Property KeyName As String
        Get
            Return SettingsService.RegistryName + "AddressBook"
        End Get
    End Property

    ''' <summary>
    ''' The Ids of all entries, as strings.
    ''' </summary>
    Public Function GetEntries() As List(Of String)
        Return Load(Of AddressbookEntry)("Entries").Select(Function(e) e.Id.ToString()).ToList()
    End Function

    Public Function GetEntryById(id As Guid) As AddressbookEntry
        Return Load(Of AddressbookEntry)("Entries").Where(Function(e) e.Id = id).FirstOrDefault
    End Function

    Public Sub InsertEntry(entry As AddressbookEntry)
        Dim list = Load(Of AddressbookEntry)("Entries")
        list.Add(entry)
        Save("Entries", list)
    End Sub

    Public Sub UpdateEntry(entry As AddressbookEntry)
        Dim list = Load(Of AddressbookEntry)("Entries")
        Dim index = list.FindIndex(Function(e) e.Id = entry.Id)
        If index >= 0 Then
            list(index) = entry
            Save("Entries", list)
        End If
    End Sub

    Public Sub DeleteEntry(id As Guid)
        Dim list = Load(Of AddressbookEntry)("Entries")
        list.RemoveAll(Function(e) e.Id = id)
        Save("Entries", list)
    End Sub

    ''' <summary>
    ''' The first group, with an empty Id, stands for all entries (no group); the stored groups
    ''' follow it.
    ''' </summary>
    Public Function GetGroupEntries() As List(Of AddressbookGroupEntry)
        Dim list As New List(Of AddressbookGroupEntry)
        list.Add(New AddressbookGroupEntry With {.Id = Guid.Empty, .Name = "Alle"})
        list.AddRange(Load(Of AddressbookGroupEntry)("Groups"))
        Return list
    End Function

    Public Sub InsertGroup(groupEntry As AddressbookGroupEntry)
        Dim list = Load(Of AddressbookGroupEntry)("Groups")
        list.Add(groupEntry)
        Save("Groups", list)
    End Sub

    Public Sub UpdateGroup(groupEntry As AddressbookGroupEntry)
        Dim list = Load(Of AddressbookGroupEntry)("Groups")
        Dim index = list.FindIndex(Function(g) g.Id = groupEntry.Id)
        If index >= 0 Then
            list(index) = groupEntry
            Save("Groups", list)
        End If
    End Sub

    Public Sub DeleteGroup(id As Guid)
        Dim list = Load(Of AddressbookGroupEntry)("Groups")
        list.RemoveAll(Function(g) g.Id = id)
        Save("Groups", list)
    End Sub

    ''' <summary>
    ''' Entries of the group are kept and go back to no group.
    ''' </summary>
    Public Sub DeleteGroupFromEntries(id As Guid)
        Dim list = Load(Of AddressbookEntry)("Entries")
        For Each entry In list.Where(Function(e) e.GroupId = id)
            entry.GroupId = Guid.Empty
        Next
        Save("Entries", list)
    End Sub

    Private Function Load(Of T)(name As String) As List(Of T)
        Return LoadRegistryList(Of T)(KeyName, name)
    End Function

    Private Sub Save(Of T)(name As String, list As List(Of T))
        SaveRegistryList(KeyName, name, list)
    End Sub

End Class
