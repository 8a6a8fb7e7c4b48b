' Init maps the Ssl and Tls flags onto the security combo box, and the combo box's selection
' handler writes them back. The check button runs a background worker and reports its start and
' end through IsBusy.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class SmtpConfigurationView
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Raised with True and a status message when the check starts, and with False and an empty
    ''' message when it ends.
    ''' </summary>
    Public Event IsBusy(busy As Boolean, message As String)

    Private _settings As Core.Model.Settings = New Core.Model.Settings

    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
        ' Ssl wins over Tls, so index 2 is chosen even when both are set. BeginInvoke defers the
        ' selection until the dispatcher works through its queue.
        If Settings.Smtp.Ssl Then
            Dispatcher.BeginInvoke(
            Sub()
                cboSecurity.SelectedIndex = 2
            End Sub)
        ElseIf Settings.Smtp.Tls Then
            Dispatcher.BeginInvoke(
            Sub()
                cboSecurity.SelectedIndex = 1
            End Sub)
        Else
            Dispatcher.BeginInvoke(
            Sub()
                cboSecurity.SelectedIndex = 0
            End Sub)
        End If
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


    Private Sub CheckSmtpSettingsClick(sender As Object, e As RoutedEventArgs)
        RaiseEvent IsBusy(True, "E-Mail-Server-Daten (SMTP) werden geprüft...")
        Dim bgWorker = New System.ComponentModel.BackgroundWorker()
        AddHandler bgWorker.DoWork, AddressOf CheckSmtp
        AddHandler bgWorker.RunWorkerCompleted, AddressOf CheckSmtpCompleted
        bgWorker.RunWorkerAsync()
    End Sub

    Private Sub CheckSmtp(sender As Object, e As ComponentModel.DoWorkEventArgs)
        System.Threading.Thread.Sleep(1000)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread that started the worker, so the busy state is cleared before the
    ''' message box appears.
    ''' </summary>
    Private Sub CheckSmtpCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs)
        RaiseEvent IsBusy(False, String.Empty)
        MsgBox("Daten gültig ... oder auch nicht ;)")
    End Sub

    Private Sub ComboBox_SelectionChanged_1(sender As Object, e As SelectionChangedEventArgs)
        ' Each index sets both flags, so at most one stays True: 0 clears both, 1 leaves only Tls
        ' and 2 leaves only Ssl.
        Select Case sender.SelectedIndex
            Case 0
                Settings.Smtp.Ssl = False
                Settings.Smtp.Tls = False
            Case 1
                Settings.Smtp.Tls = True
                Settings.Smtp.Ssl = False
            Case 2
                Settings.Smtp.Ssl = True
                Settings.Smtp.Tls = False
        End Select
    End Sub
End Class
