Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' allgemeine oder gemeinsame Komandos
''' </summary>
''' <remarks></remarks>
Public Class CommonCommands : Inherits Window
	''' <summary>
	''' Adressbuch oeffnen
	''' </summary>
	''' <remarks>im AdressbookViewModel verarbeitet</remarks>
	Public Shared CommandAdressBook = New RoutedCommand("CommandAdressBook", GetType(CommonCommands))
	''' <summary>
	''' erste Seite aus EPaper einfügen
	''' </summary>
	''' <remarks>im Print- und SmsViewModel verarbeitet</remarks>
	Public Shared CommandShowEPaperFirst = New RoutedCommand("CommandShowEPaperFirst", GetType(CommonCommands))
	''' <summary>
	''' weitere Seiten aus EPaper einfügen
	''' </summary>
	''' <remarks>im Print- und SmsViewModel verarbeitet</remarks>
	Public Shared CommandShowEPaperOther = New RoutedCommand("CommandShowEPaperOther", GetType(CommonCommands))
	''' <summary>
	''' Anlage anzeigen
	''' </summary>
	''' <remarks>PrintVM, SmsVM, GroupVM, CollectingVM</remarks>
	Public Shared CommandShowAttachment = New RoutedCommand("CommandShowAttachment", GetType(CommonCommands))
	''' <summary>
	''' Empfänger hinzufügen
	''' </summary>
	''' <remarks>im GroupTreeComponent</remarks>
	Public Shared CommandAddRecipient = New RoutedCommand("CommandAddRecipient", GetType(CommonCommands))
End Class
