Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Mögliche Aktionen im ConfigurationViewModel
''' </summary>
''' <remarks></remarks>
Public Class ConfigurationDialogCommands : Inherits Window
	''' <summary>
	''' Zertifikate - Hybrid authentifizieren
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAuthenticateHybrid = New RoutedCommand("CommandAuthenticateHybrid", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Zertifikate - Hybrid Kontingent
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandContingentHybrid = New RoutedCommand("CommandContingentHybrid", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Zertifikate - Postfach
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCreditHybrid = New RoutedCommand("CommandCreditHybrid", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Zertifikate - Signatur authentifizieren
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAuthenticateSign = New RoutedCommand("CommandAuthenticateSign", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Zertifikate - Signatur Kontingent
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandContingentSign = New RoutedCommand("CommandContingentSign", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Zertifikate - De Mail Guthaben
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCreditSign = New RoutedCommand("CommandCreditSign", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' neue Preset laden
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetLoad = New RoutedCommand("CommandPresetLoad", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Neue Vorgabe erstellen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetNew = New RoutedCommand("CommandPresetNew", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Vorgabe speichern
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetSave = New RoutedCommand("CommandPresetSave", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Vorgabe umbenennen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetRename = New RoutedCommand("CommandPresetRename", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Vorgabe löschen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetDelete = New RoutedCommand("CommandPresetDelete", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Wcr aufrufen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetWcr = New RoutedCommand("CommandPresetWcr", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Vorgabe als Standard setzen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetSetDefault = New RoutedCommand("CommandPresetSetDefault", GetType(ConfigurationDialogCommands))
	''' <summary>
	''' Vorgabe als Standard entfernen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPresetRemoveDefault = New RoutedCommand("CommandPresetRemoveDefault", GetType(ConfigurationDialogCommands))
End Class
