Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos des Druckdialog
''' </summary>
''' <remarks></remarks>
Public Class PrintDialogCommands : Inherits Window
	''' <summary>
	''' Commands of the print dialog. Cancel shares its name with the cancel commands of
	''' other dialogs, but each is a separate RoutedCommand instance, so a binding must name
	''' this class.
	''' </summary>
	Public Shared Wcr = New RoutedCommand("CommandWcr", GetType(PrintDialogCommands))
	Public Shared Send = New RoutedCommand("CommandSend", GetType(PrintDialogCommands))
	Public Shared CalculatePrice = New RoutedCommand("CommandCalculatePrice", GetType(PrintDialogCommands))
	Public Shared Preview = New RoutedCommand("CommandPreview", GetType(PrintDialogCommands))
	Public Shared Cancel = New RoutedCommand("CommandCancel", GetType(PrintDialogCommands))
	Public Shared CommandSaveAndClose = New RoutedCommand("CommandSaveAndClose", GetType(PrintDialogCommands))

	''' <summary>
	''' Daten sichern
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandSave = New RoutedCommand("CommandSave", GetType(PrintDialogCommands))
	''' <summary>
	''' Einstellungen laden
	''' </summary>
	''' <remarks></remarks>
	Public Shared CommandLoadPreset = New RoutedCommand("CommandLoadPreset", GetType(PrintDialogCommands))

	Public Shared CommandAddAttachment = New RoutedCommand("CommandAddAttachment", GetType(PrintDialogCommands))
	Public Shared CommandAddPostManagerAttachment = New RoutedCommand("CommandAddPostManagerAttachment", GetType(PrintDialogCommands))
	''' <summary>
	''' Page navigation inside the print dialog's preview. These are separate instances from the
	''' PdfPreviewCommands set, so handlers for one set do not fire for the other.
	''' </summary>
	Public Shared CommandPdfPreviewPageUp = New RoutedCommand("CommandPdfPreviewPageUp", GetType(PrintDialogCommands))
	Public Shared CommandPdfPreviewPageDown = New RoutedCommand("CommandPdfPreviewPageDown", GetType(PrintDialogCommands))

	''' <summary>
	''' Druckdaten in Sammeldatei einfügen
	''' </summary>
	''' <remarks></remarks>
	Public Shared Collect = New RoutedCommand("CommandCollect", GetType(PrintDialogCommands))
End Class
