' Declares the routed commands for editing pages in the PDF preview, each identified by its name
' and the owner type PdfPreviewCommands.
Imports System.Windows
Imports System.Windows.Input

''' <summary>
''' Kommandos zur Bearbeitung der Pdf-Dokumente
''' </summary>
''' <remarks></remarks>
Public Class PdfPreviewCommands : Inherits Window
	''' <summary>
	''' Handlers attach through CommandBinding entries for these instances, and the class itself
	''' adds no behaviour.
	''' </summary>
	Public Shared CommandAddEmptyPage = New RoutedCommand("CommandAddEmptyPage", GetType(PdfPreviewCommands))
	Public Shared CommandRemoveCurrentPage = New RoutedCommand("CommandRemoveCurrentPage", GetType(PdfPreviewCommands))
	Public Shared CommandRotateCurrentPage = New RoutedCommand("CommandRotateCurrentPage", GetType(PdfPreviewCommands))
End Class
