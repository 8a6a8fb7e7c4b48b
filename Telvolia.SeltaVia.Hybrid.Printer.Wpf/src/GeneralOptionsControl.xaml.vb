Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

''' <summary>
''' Options panel with no logic beyond the designer initialisation.
''' </summary>
Public Class GeneralOptionsControl
    Inherits UserControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


End Class
