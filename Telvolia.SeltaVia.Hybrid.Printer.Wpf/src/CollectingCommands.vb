Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos für die Verwaltung der Sammelversände
''' </summary>
''' <remarks></remarks>
Public Class CollectingCommands : Inherits Window
	''' <summary>
	''' Sammeldatei abbrechen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCancel = New RoutedCommand("CommandCancel", GetType(CollectingCommands))
	''' <summary>
	''' Sammeldatei erzeugen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCreate = New RoutedCommand("CommandCreate", GetType(CollectingCommands))
	''' <summary>
	''' Sammeldatei anhängen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAppend = New RoutedCommand("CommandAppend", GetType(CollectingCommands))
End Class
