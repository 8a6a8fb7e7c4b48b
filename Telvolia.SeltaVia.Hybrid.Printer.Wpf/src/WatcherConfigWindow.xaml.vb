Imports System.Windows

''' <summary>
''' Configuration window with no code beyond its markup.
''' </summary>
Public Class WatcherConfigWindow
    Inherits Window

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
End Class
