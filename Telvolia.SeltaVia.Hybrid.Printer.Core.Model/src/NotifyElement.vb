Imports System.Runtime.Serialization
Imports System.Windows.Forms

''' <summary>
''' One balloon message the print server keeps for the tray controller. Time is the display
''' time in milliseconds.
''' </summary>
<DataContract>
Public Class NotifyElement

    <DataMember>
    Public Property Icon As ToolTipIcon = ToolTipIcon.None
    <DataMember>
    Public Property Message As String = String.Empty
    <DataMember>
    Public Property Time As Integer = 0
    <DataMember>
    Public Property Title As String = String.Empty
    <DataMember>
    Public Property Username As String = String.Empty

End Class
