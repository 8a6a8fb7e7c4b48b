' A WPF dialog that gathers SMS recipients through an embedded send control and passes them to a
' shared service, either to price the job or to send it. The send and price commands each start a
' BackgroundWorker. Its DoWork method calls the service, and its completion handler shows a
' message box, clears IsBusy and makes WPF re-evaluate the commands. IsBusy and IsBusyContent
' raise PropertyChanged so bound UI can show progress, and the service's SendingTo event updates
' the busy text for each recipient. SetSettings has to run before the window loads, because the
' Loaded handler reads the credentials from those settings.
Imports System.Windows
Imports System.Windows.Input
Imports System.ComponentModel
Imports System.IO

Partial Public Class SmsDialog
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Declared WithEvents so that the SendingTo handler at the end of the class is wired up once
    ''' New assigns the shared instance.
    ''' </summary>
    Private WithEvents _telvoliaService As Core.Services.TelvoliaService
    Public Event UserShown()

    ''' <summary>
    ''' Backing field for IsBusy. The CanExecute handlers read IsBusy to disable the send, cancel
    ''' and price commands while a worker runs.
    ''' </summary>
    Private _isWorking As Boolean = False
        Private _isBusyContent As String = "Bitte warten..."
        ''' <summary>
        ''' Notifies only on an actual change, so assigning the same value again, as SendSms and the
        ''' SendingTo handler do, raises no extra PropertyChanged.
        ''' </summary>
        Public Property IsBusy As Boolean
            Get
                Return _isWorking
            End Get
            Set(value As Boolean)
                If value <> _isWorking Then
                    _isWorking = value
                    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusy"))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Uses the same compare-before-notify rule. Until a worker sets its own text, the default
        ''' wait message is shown.
        ''' </summary>
        Public Property IsBusyContent As String
            Get
                Return _isBusyContent
            End Get
            Set(value As String)
                If value <> _isBusyContent Then
                    _isBusyContent = value
                    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusyContent"))
                End If
            End Set
        End Property

        Private _settings As Core.Model.Settings
    ''' <summary>
    ''' Unlike IsBusy, this setter notifies on every assignment, even when the same instance is
    ''' assigned again, so bindings are re-read after the configuration dialog is handed the
    ''' settings.
    ''' </summary>
    Public Property Settings() As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' Stores the settings and initializes the send control with them. CheckCredentials later reads
    ''' _settings.Authentication, so this call must come before Loaded.
    ''' </summary>
    Public Sub SetSettings(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
        Me.SmsSendControl1.Init(settings)
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Sending is allowed only while idle and while the send control reports no input error.
    ''' </summary>
    Private Sub CommandSend_CanExecute(sender As System.Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Not IsBusy AndAlso Not SmsSendControl1.IsInError
        e.Handled = True
    End Sub

    ''' <summary>
    ''' IsBusy is set on the UI thread before the worker starts, so send and cancel appear disabled
    ''' the next time the commands are requeried.
    ''' </summary>
    Private Sub CommandSend_Executed(sender As System.Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim backgroundWorker As New BackgroundWorker
        AddHandler backgroundWorker.DoWork, AddressOf SendSms
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf SendSmsCompleted
        IsBusy = True
        backgroundWorker.RunWorkerAsync()
        e.Handled = True
    End Sub

    Private Sub CommandCancel_CanExecute(sender As System.Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Not IsBusy
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Cancel is enabled only while idle, so this command cannot close the window during a send or
    ''' price run.
    ''' </summary>
    Private Sub CommandCancel_Executed(sender As System.Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Me.Close()
        e.Handled = True
    End Sub

    Private Sub CommandCalculatePrice_CanExecute(sender As System.Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Not IsBusy AndAlso Not SmsSendControl1.IsInError
        e.Handled = True
    End Sub

    Private Sub CommandCalculatePrice_Executed(sender As System.Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim backgroundWorker As New BackgroundWorker
        AddHandler backgroundWorker.DoWork, AddressOf CalculatePrice
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf CalculatePriceCompleted
        backgroundWorker.RunWorkerAsync()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The service's price result travels through e.Result to
    ''' CalculatePriceCompleted, and any exception arrives there as e.Error.
    ''' </summary>
    Private Sub CalculatePrice(sender As Object, e As DoWorkEventArgs)
        IsBusyContent = "Die Auftrags-Kosten werden berechnet."
        IsBusy = True

        e.Result = _telvoliaService.CalculatePriceSms(_settings, SmsSendControl1.Recipients.ToList)
    End Sub

        ''' <summary>
        ''' e.Result is an Object, so PriceVAT and Price are read by late binding. With English
        ''' culture, a PriceVAT of 1234.5 formats as "1,234.50 €"; the group and decimal marks
        ''' follow the current culture.
        ''' </summary>
        Private Sub CalculatePriceCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
            If e.Error IsNot Nothing Then
                MsgBox(e.Error.Message, MsgBoxStyle.Critical, "BriefManager - SMS-Dialog")
            Else
                If _settings.Testmode Then
                    MsgBox(String.Format("Die Kosten für diesen Auftrag im Testmodus betragen:" & Environment.NewLine & "{0:#,##0.00} € (Netto: {1:#,##0.00} €).", e.Result.PriceVAT, e.Result.Price), MsgBoxStyle.Information, "BriefManager - Kosten berechnen")
                Else
                    MsgBox(String.Format("Die Kosten für diesen Auftrag betragen:" & Environment.NewLine & "{0:#,##0.00} € (Netto: {1:#,##0.00} €).", e.Result.PriceVAT, e.Result.Price), MsgBoxStyle.Information, "BriefManager - Kosten berechnen")
                End If
            End If

            ' Clearing IsBusy alone does not make WPF ask CanExecute again.
            ' InvalidateRequerySuggested forces that check so the buttons re-enable.
            IsBusy = False
            CommandManager.InvalidateRequerySuggested()
        End Sub

        ''' <summary>
        ''' In test mode the user must confirm first. Answering No sets Result to False, and the
        ''' completion handler then shows neither an error nor a success message.
        ''' </summary>
        Private Sub SendSms(sender As Object, e As DoWorkEventArgs)
            IsBusyContent = "SMS wird versendet..."

            IsBusy = True
            If Settings.Testmode AndAlso MsgBox("Möchten Sie die SMS im Testmodus versenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BriefManager - SMS-Versand") = MsgBoxResult.No Then
                IsBusy = False
                e.Result = False
                Return
            End If

            e.Result = True
            ' The Windows user name is written into the shared settings before every send.
            _settings.Username = Core.Services.Tools.GetWindowsUsername
            _telvoliaService.SendJobSms(_settings, SmsSendControl1.Recipients.ToList)
        End Sub

        Private Sub SendSmsCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
            If e.Error IsNot Nothing Then
                MsgBox("Fehler beim Senden:" & Environment.NewLine & e.Error.Message, MsgBoxStyle.Critical, "BriefManager - SMS-Dialog")
            Else
                ' Result is True only when the send path was taken. An exception from SendJobSms
                ' shows up as e.Error instead, which the branch above handles.
                If e.Result Then
                    MsgBox("Die SMS wurde erfolgreich an das TELVOLIA CENTER übergeben.", MsgBoxStyle.Information, "BriefManager - SMS-Dialog")
                End If
            End If

            IsBusy = False
            CommandManager.InvalidateRequerySuggested()
        End Sub

    Public Sub New()
    InitializeComponent()
        ' Every dialog uses the service's single shared instance rather than creating its own.
        _telvoliaService = Core.Services.TelvoliaService.Instance
    End Sub

        Private Sub CommandConfiguration_CanExecute(sender As System.Object, e As System.Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    Private Sub CommandConfiguration_Executed(sender As System.Object, e As System.Windows.Input.ExecutedRoutedEventArgs)
        Dim configDialog As New ConfigurationDialog With {.Owner = Me}
        Dim tmpSetting = Settings
        configDialog.SetSettings(tmpSetting)
        Settings = tmpSetting
        configDialog.ShowDialog()
        configDialog.Close()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Centers the window on the maximized primary screen size. For example, a width of 1920 and a
    ''' window width of 600 give Left = 960 - 300 = 660. If the icon fails to load, the exception is
    ''' swallowed and the dialog still opens.
    ''' </summary>
    Private Sub SmsDialog_Loaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Loaded
        Me.Left = SystemParameters.MaximizedPrimaryScreenWidth / 2 - Me.Width / 2
        Me.Top = SystemParameters.MaximizedPrimaryScreenHeight / 2 - Me.Height / 2

        Try
            Using resourceStream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = System.Windows.Media.Imaging.BitmapFrame.Create(resourceStream, System.Windows.Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, System.Windows.Media.Imaging.BitmapCacheOption.OnLoad)
                resourceStream.Dispose()
            End Using
        Catch ex As Exception
        End Try
        RaiseEvent UserShown()
        Me.CheckCredentials()
    End Sub

    ''' <summary>
    ''' Offers the configuration dialog when the user name or password is empty or only whitespace.
    ''' If the user declines, nothing changes and the send command stays enabled.
    ''' </summary>
    Private Sub CheckCredentials()
        If String.IsNullOrWhiteSpace(_settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(_settings.Authentication.Password) Then
            If MsgBox("Sie haben noch keine Zugangsdaten eingegeben." & Environment.NewLine & "Möchten Sie jetzt die Zugangsdaten eingeben?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "BriefManager - Zugangsdaten") = MsgBoxResult.Yes Then
                Dim configDialog As New ConfigurationDialog With {.Owner = Me}
                Dim tmpSetting = Settings
                configDialog.SetSettings(tmpSetting)
                Settings = tmpSetting
                configDialog.ShowDialog()
                configDialog.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The service raises this for each recipient while it sends, replacing the busy text with the
    ''' send message followed by that recipient.
    ''' </summary>
    Private Sub _telvoliaService_SendingTo(recipient As String) Handles _telvoliaService.SendingTo
        IsBusyContent = "SMS wird versendet an " & recipient
        IsBusy = True
    End Sub
End Class
