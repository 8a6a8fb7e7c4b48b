' Lets the user choose a new password by typing it twice, and the caller reads AccessKey after
' ShowDialog returns true. The click handler rejects blank or unequal entries with a message and
' keeps the window open. The Loaded handler loads the window icon from the application's
' resources.
Imports System.Windows

Public Class AccessKeyWindow

  Public ReadOnly Property AccessKey As String
    Get
      Return pass1.Password
    End Get
  End Property

  Private Sub Button_Click_1(sender As Object, e As RoutedEventArgs)
    If String.IsNullOrWhiteSpace(pass1.Password) OrElse String.IsNullOrWhiteSpace(pass2.Password) Then
      MsgBox("Sie müssen beide Kennwortfelder eingeben!", MsgBoxStyle.Critical,
             "BriefManager - Zugangskontrolle")
      Return
    End If
    If pass1.Password <> pass2.Password Then
      MsgBox("Die beiden Kennwörter stimmen nicht überein!", MsgBoxStyle.Critical,
             "BriefManager - Zugangskontrolle")
      Return
    End If
    ' Setting DialogResult closes the dialog, so this is reached only when both boxes hold the
    ' same non-blank text.
    Me.DialogResult = True
  End Sub

  Private Sub AccessKeyWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
    Try
      Dim iconUri = New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")
      Using s = Application.GetResourceStream(iconUri).Stream
        Icon = System.Windows.Media.Imaging.BitmapFrame.Create(s,
                                                               System.Windows.Media.Imaging.
                                                               BitmapCreateOptions.
                                                               IgnoreColorProfile,
                                                               System.Windows.Media.Imaging.BitmapCacheOption.OnLoad)
        s.Dispose()
      End Using
    Catch ex As Exception
      ' Any failure while loading the icon is ignored, so the window still opens with its default
      ' icon.
      Return
    End Try
  End Sub

End Class
