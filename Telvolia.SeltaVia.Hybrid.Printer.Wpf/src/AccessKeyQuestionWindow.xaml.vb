' Asks for a password and closes with a positive dialog result only when it equals the AccessKey
' assigned before the window was shown.
Imports System.Windows

Public Class AccessKeyQuestionWindow

  Private _accessKey As String

  Public WriteOnly Property AccessKey As String
    Set(ByVal value As String)
      _accessKey = value
    End Set
  End Property

  Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
    If pass.Password = _accessKey Then
      Me.DialogResult = True
    Else
      MsgBox("Kennwort ungültig!", MsgBoxStyle.Critical, "BriefManager - Zugangskontrolle")
    End If
  End Sub
End Class
