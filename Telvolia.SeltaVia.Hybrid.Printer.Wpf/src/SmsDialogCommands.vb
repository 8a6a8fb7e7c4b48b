Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos zur Bearbeitung des SMS-Dialoges
''' </summary>
''' <remarks></remarks>
Public Class SmsDialogCommands : Inherits Window
	''' <summary>
	''' Sms versenden
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandSend = New RoutedCommand("CommandSend", GetType(SmsDialogCommands))
	''' <summary>
	''' Sms verwürfen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCancel = New RoutedCommand("CommandCancel", GetType(SmsDialogCommands))
	''' <summary>
	''' Kosten berechnen
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandCalculatePrice = New RoutedCommand("CommandCalculatePrice", GetType(SmsDialogCommands))

	''' <summary>
	''' zur Konfiguration wechseln
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandConfiguration = New RoutedCommand("CommandConfiguration", GetType(SmsDialogCommands))
End Class
