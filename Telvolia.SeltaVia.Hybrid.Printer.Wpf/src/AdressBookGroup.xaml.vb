' Dialog for creating or renaming an address book group, exposed as Group with change notification
' for bindings. Every text change copies the box's text into Group.Name. The OK command reads that
' name and stays disabled while it is empty or whitespace. Choosing OK sets DialogResult to True,
' which closes the dialog. On Loaded the window tries to load its icon and ignores any failure.
Imports System.Windows
Imports System.Windows.Media
Imports System.ComponentModel

Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Windows.Controls

Public Class AdressBookGroup
    Inherits Window
    Implements INotifyPropertyChanged

#Region "Variables"

    Private _group As New AddressbookGroupEntry

#End Region

#Region "Properties"

    ''' <summary>
    ''' De te wijzigen groep
    ''' </summary>
    ''' <returns>AddressbookGroupEntry</returns>
    Public Property Group() As AddressbookGroupEntry
        Get
            Return _group
        End Get
        Set(ByVal value As AddressbookGroupEntry)
            _group = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Group"))
        End Set
    End Property

#End Region

#Region "Command handlers"

    Private Sub CommandAdressBookGroupOk_CanExecute(sender As Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Group IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(Group.Name)
        e.Handled = True
    End Sub

    Private Sub CommandAdressBookGroupOk_Executed(sender As Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        ' For a window shown with ShowDialog this closes it and makes ShowDialog return True.
        DialogResult = True
        e.Handled = True
    End Sub

#End Region

#Region " Events "

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    Private Sub AdressBookGroup_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Try
            ' OnLoad caching copies the icon before the stream is disposed; errors leave the
            ' default icon.
            Using program_logo_cc_sizes = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Icon = Imaging.BitmapFrame.Create(program_logo_cc_sizes, Imaging.BitmapCreateOptions.IgnoreColorProfile, Imaging.BitmapCacheOption.OnLoad)
                program_logo_cc_sizes.Dispose()
            End Using
        Catch ex As Exception
            ' 1811: Nothing to do, icon is not essential
        End Try

    End Sub

    Private Sub TextBox_TextChanged_1(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        ' Late-bound read of the event source's Text; updating on each keystroke lets the OK
        ' command's CanExecute see the current name.
        Group.Name = e.Source.Text
    End Sub

#End Region

End Class
