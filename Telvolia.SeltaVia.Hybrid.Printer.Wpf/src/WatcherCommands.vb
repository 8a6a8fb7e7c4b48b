Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos für den Überwachungsordner
''' </summary>
''' <remarks></remarks>
Public Class WatcherCommands : Inherits Window
	''' <summary>
	''' neuen Überwachungsordner hinzufügen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAddFolder = New RoutedCommand("CommandAddFolder", GetType(WatcherCommands))
	''' <summary>
	''' Ordner editieren
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandEditFolder = New RoutedCommand("CommandEditFolder", GetType(WatcherCommands))
	''' <summary>
	''' Ordner entfernen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandRemoveFolder = New RoutedCommand("CommandRemoveFolder", GetType(WatcherCommands))

	''' <summary>
	''' starte Druckauftraege automatisch - Start
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandStart = New RoutedCommand("CommandStart", GetType(WatcherCommands))
	''' <summary>
	''' starte Druckauftraege automatisch - Stopp
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandStop = New RoutedCommand("CommandStop", GetType(WatcherCommands))
	''' <summary>
	''' starte Druckauftraege automatisch - Pause
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandPause = New RoutedCommand("CommandPause", GetType(WatcherCommands))

	''' <summary>
	''' alle starten
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandStartAll = New RoutedCommand("CommandStartAll", GetType(WatcherCommands))
	''' <summary>
	''' alle stoppen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandStopAll = New RoutedCommand("CommandStopAll", GetType(WatcherCommands))

	''' <summary>
	''' Entry übernehmen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandOkEntry = New RoutedCommand("CommandOkEntry", GetType(WatcherCommands))

	''' <summary>
	''' Pausenzeit ändern
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandConfigTime = New RoutedCommand("CommandConfigTime", GetType(WatcherCommands))

End Class
