''' <summary>
''' Bundles one Settings object with preset and watcher lists, all created non-null.
''' </summary>
Public Class BriefManagerSettings
  Public Property Settings As Settings = New Settings
  Public Property Presets As List(Of Preset) = New List(Of Preset)
  Public Property Watcher As List(Of Watcher) = New List(Of Watcher)

End Class
