''' <summary>
''' Code-behind class for this window, adding no members of its own.
''' </summary>
Public Class PrintDialogSelectorSecondWindow
End Class
