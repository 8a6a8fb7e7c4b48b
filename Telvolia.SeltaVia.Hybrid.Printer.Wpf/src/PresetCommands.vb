''' <summary>
''' Commands of the preset configuration. They are the CommandPreset* commands of
''' ConfigurationDialogCommands under the names PresetConfigurationControl.xaml uses.
''' </summary>
Public NotInheritable Class PresetCommands
	Public Shared ReadOnly Load As RoutedCommand = ConfigurationDialogCommands.CommandPresetLoad
	Public Shared ReadOnly [New] As RoutedCommand = ConfigurationDialogCommands.CommandPresetNew
	Public Shared ReadOnly Save As RoutedCommand = ConfigurationDialogCommands.CommandPresetSave
	Public Shared ReadOnly Rename As RoutedCommand = ConfigurationDialogCommands.CommandPresetRename
	Public Shared ReadOnly Delete As RoutedCommand = ConfigurationDialogCommands.CommandPresetDelete
	Public Shared ReadOnly Wcr As RoutedCommand = ConfigurationDialogCommands.CommandPresetWcr
	Public Shared ReadOnly SetDefault As RoutedCommand = ConfigurationDialogCommands.CommandPresetSetDefault
	Public Shared ReadOnly RemoveDefault As RoutedCommand = ConfigurationDialogCommands.CommandPresetRemoveDefault
End Class
