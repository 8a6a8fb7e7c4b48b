Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos für die Adressbuchverwaltung
''' </summary>
''' <remarks></remarks>
Public Class AdressbookCommands : Inherits Window
	''' <summary>
	''' Adresse übernehmen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookUse = New RoutedCommand("CommandAdressBookUse", GetType(CommonCommands))
	''' <summary>
	''' neue Adresse anlegen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookNew = New RoutedCommand("CommandAdressBookNew", GetType(CommonCommands))
	''' <summary>
	''' Adresseingabe übernehmen (ins Adressarray)
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookEntryOk = New RoutedCommand("CommandAdressBookEntryOk", GetType(CommonCommands))
	''' <summary>
	''' Neue Gruppe anlegen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookGroupNew = New RoutedCommand("CommandAdressBookGroupNew", GetType(CommonCommands))
	''' <summary>
	''' umbenennen einer Gruppe
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookGroupEdit = New RoutedCommand("CommandAdressBookGroupEdit", GetType(CommonCommands))
	''' <summary>
	''' Gruppe löschen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookGroupDelete = New RoutedCommand("CommandAdressBookGroupDelete", GetType(CommonCommands))
	''' <summary>
	''' Namen der Gruppe speichern
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandAdressBookGroupOk = New RoutedCommand("CommandAdressBookGroupOk", GetType(CommonCommands))
End Class
