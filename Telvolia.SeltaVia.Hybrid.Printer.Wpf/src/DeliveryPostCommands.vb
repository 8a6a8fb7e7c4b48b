Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Routed commands for the goods list. Each command's owner type is this class, so bindings
''' must name DeliveryPostCommands, even where other classes declare commands with the same
''' name.
''' </summary>
Public Class DeliveryPostCommands : Inherits Window
	''' <summary>
	''' Neuer Eintrag in Warenliste
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandNew = New RoutedCommand("CommandNew", GetType(DeliveryPostCommands))
	''' <summary>
	''' Eintrag - Auftrag verwerfen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCancel = New RoutedCommand("CommandCancel", GetType(DeliveryPostCommands))
	''' <summary>
	''' Warenfliste aktualisieren
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandRefresh = New RoutedCommand("CommandRefresh", GetType(DeliveryPostCommands))
	''' <summary>
	''' Eintrag in Warenliste löschen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandDelete = New RoutedCommand("CommandDelete", GetType(DeliveryPostCommands))
	''' <summary>
	''' Eintrag freigeben
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandApprove = New RoutedCommand("CommandApprove", GetType(DeliveryPostCommands))
End Class
