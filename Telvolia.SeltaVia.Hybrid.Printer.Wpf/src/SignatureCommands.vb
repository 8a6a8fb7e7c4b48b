' Declares the routed commands of the electronic signature view, all owned by SignatureCommands.
Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos zur Anzeige der elektronischen Unterschrift
''' </summary>
''' <remarks></remarks>
Public Class SignatureCommands : Inherits Window
	''' <summary>
	''' Shares its name with the cancel commands of other classes but is a separate instance, so
	''' bindings must reference SignatureCommands.CommandCancel.
	''' </summary>
	Public Shared CommandCancel = New RoutedCommand("CommandCancel", GetType(SignatureCommands))
	Public Shared CommandUseSignature = New RoutedCommand("CommandUseSignature", GetType(SignatureCommands))

	Public Shared CommandGetSignature = New RoutedCommand("CommandGetSignature", GetType(SignatureCommands))
End Class
