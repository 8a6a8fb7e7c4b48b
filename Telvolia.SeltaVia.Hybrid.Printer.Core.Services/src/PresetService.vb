Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

''' <summary>
''' Singleton that keeps the user's named presets. All presets are stored as one encrypted XML
''' list in the user's registry key, next to the settings, and every call reads it anew, so
''' another process's changes are seen at once.
''' </summary>
Public Class PresetService

    Private Shared _instance As New Lazy(Of PresetService)(Function() New PresetService())

    Public Shared ReadOnly Property Instance As PresetService
        Get
            Return _instance.Value
        End Get
    End Property

    Private ReadOnly Property KeyName As String
        Get
            Return SettingsService.RegistryName + "Presets"
        End Get
    End Property

    Public Function GetPresetNames() As List(Of String)
        Return Load().Select(Function(p) p.Name).ToList()
    End Function

    ''' <summary>
    ''' Returns Nothing when no preset has that name.
    ''' </summary>
    Public Function GetPresetByName(name As String) As Preset
        Return Load().Where(Function(p) p.Name = name).FirstOrDefault
    End Function

    Public Sub InsertPreset(preset As Preset)
        Dim list = Load()
        list.Add(preset)
        Save(list)
    End Sub

    ''' <summary>
    ''' Replaces the stored preset of the same name.
    ''' </summary>
    Public Sub UpdatePreset(preset As Preset)
        Dim list = Load()
        Dim index = list.FindIndex(Function(p) p.Name = preset.Name)
        If index >= 0 Then
            list(index) = preset
            Save(list)
        End If
    End Sub

    Public Sub DeletePreset(name As String)
        Dim list = Load()
        list.RemoveAll(Function(p) p.Name = name)
        Save(list)
    End Sub

    Public Sub ClearPresets()
        Save(New List(Of Preset))
    End Sub

    Private Function Load() As List(Of Preset)
        Return LoadRegistryList(Of Preset)(KeyName, "Presets", "")
    End Function

    ''' <summary>
    ''' The whole list is encrypted, as the presets hold the account and SMTP passwords.
    ''' </summary>
    Private Sub Save(list As List(Of Preset))
        SaveRegistryList(KeyName, "Presets", list, "")
    End Sub

End Class
