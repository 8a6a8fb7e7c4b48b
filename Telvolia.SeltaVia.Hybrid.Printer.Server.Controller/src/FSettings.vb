' A Windows form for viewing and editing the print server's settings through the service client.
' Load reads the settings from the service, copies them into a local ServerSettings model and
' pushes each value into a control. Each value handler writes its control's new value back into
' that model and sets the dirty flag. Save copies the model into the service's own settings type,
' sends it and asks the service to reload. Close checks the dirty flag first, and Reset writes
' default values into the controls so their handlers carry them into the model.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports log4net


Public Class FSettings
    ''' <summary>
    ''' Set by every value handler; cleared after loading and after a successful save.
    ''' </summary>
    Private _changed As Boolean = False
    ''' <summary>
    ''' Working copy of the settings: replaced on load, changed by the value handlers, and sent as a
    ''' whole on save, so fields without a control keep the values the service returned.
    ''' </summary>
    Private _settings As New ServerSettings
    Private _logger As ILog = LogManager.GetLogger(GetType(FSettings))

    ''' <summary>
    ''' Fills the form in two stages: the service call builds _settings, then the controls are set
    ''' from it.
    ''' </summary>
    Private Sub FSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Using Proxy As New Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.BMServiceClient()
                Proxy.Open()

                Dim settings As Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.ServerSettings = Proxy.GetSettings()
                ' The service's ServerSettings and the Core.Model ServerSettings are separate
                ' classes with matching property names, so every field is copied by hand; a field
                ' added to one must be added here and in btnSave_Click.
                _settings = New ServerSettings() With {
                    .AutoUpdate = settings.AutoUpdate,
                    .CleanComplete = settings.CleanComplete,
                    .CleanFailure = settings.CleanFailure,
                    .Hostname = settings.Hostname,
                    .LoggingLevel = settings.LoggingLevel,
                    .LoggingPath = settings.LoggingPath,
                    .MaxRetries = settings.MaxRetries,
                    .MaxThreads = settings.MaxThreads,
                    .NotifyHideInterval = settings.NotifyHideInterval,
                    .NotifyInterval = settings.NotifyInterval,
                    .Port = settings.Port,
                    .PrintInterval = settings.PrintInterval,
                    .ShowBallonTips = settings.ShowBallonTips,
                    .ToolTipTime = settings.ToolTipTime,
                    .WorkEnd = settings.WorkEnd,
                    .WorkStart = settings.WorkStart
                    }

                ' Closes the channel normally before the Using block disposes the client.
                Proxy.Close()
            End Using
        Catch ex As Exception
            ' Any failure while opening the client or reading the settings is logged and shown to
            ' the user, and the form is asked to close.
            _logger.Fatal("Exception", ex)
            MsgBox("Fehler beim Laden der Servereinstellungen." & vbNewLine & "Bitte prüfen Sie ob der BriefManager-Server Dienst gestartet ist!", MsgBoxStyle.Critical, "BriefManager - Server")
            Me.Close()
        End Try

        'Collect local hostnames / IP's
        cboHostname.Items.Clear()
        Dim ipAddress As System.Net.IPAddress
        ' The loopback address is always added as the first entry, so selecting index 0 below
        ' selects it; the local host's DNS addresses follow in the order they are returned.
        cboHostname.Items.Add("127.0.0.1")
        For Each ipAddress In System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList
            cboHostname.Items.Add(ipAddress.ToString())
        Next
        cboHostname.SelectedIndex = 0

        'Set the values to the current settings
        chkShowTip.Checked = _settings.ShowBallonTips

        ' Assigning a control's value can raise its ValueChanged handler, which writes the same
        ' value back into _settings and sets _changed.
        txtThreads.Value = _settings.MaxThreads
        txtInterval.Value = _settings.PrintInterval
        txtRetries.Value = _settings.MaxRetries
        txtTipTime.Value = _settings.ToolTipTime
        txtCleanComplete.Value = _settings.CleanComplete
        txtCleanFailure.Value = _settings.CleanFailure
        dtStart.Value = _settings.WorkStart
        dtEnd.Value = _settings.WorkEnd
        ' Clears the flag that the assignments above may have set, so opening and closing the form
        ' without edits raises no save prompt.
        _changed = False
    End Sub

    Private Sub cboHostname_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboHostname.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Convert.ToInt32 turns the control's value into the integer that the model stores; the other
    ''' numeric handlers below follow the same pattern.
    ''' </summary>
    Private Sub txtThreads_ValueChanged(sender As Object, e As EventArgs) Handles txtThreads.ValueChanged
        _changed = True
        _settings.MaxThreads = Convert.ToInt32(txtThreads.Value)
    End Sub

    Private Sub txtInterval_ValueChanged(sender As Object, e As EventArgs) Handles txtInterval.ValueChanged
        _changed = True
        _settings.PrintInterval = Convert.ToInt32(txtInterval.Value)
    End Sub

    Private Sub txtPort_ValueChanged(sender As Object, e As EventArgs) Handles txtPort.ValueChanged

    End Sub

    ''' <summary>
    ''' When there are unsaved changes, Cancel keeps the form open, Yes runs the save handler
    ''' directly, and any other answer closes without saving. Save errors are handled inside
    ''' btnSave_Click, so the form then closes either way.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If _changed Then
            Dim result As MsgBoxResult = MsgBox("Änderungen speichern?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel)

            Select Case result
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    btnSave_Click(Me, Nothing)
                Case Else
            End Select
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends the whole working copy, not only the edited fields. _changed is cleared only after
    ''' both service calls succeed; on an exception the error is logged and shown, and the Exit Sub
    ''' skips the success message.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Using Proxy As New Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.BMServiceClient()
                Proxy.Open()
                Proxy.SaveSettings(New Telvolia.SeltaVia.Hybrid.Printer.Server.Controller.PrintServer.ServerSettings() With {
                    .AutoUpdate = _settings.AutoUpdate,
                    .CleanComplete = _settings.CleanComplete,
                    .CleanFailure = _settings.CleanFailure,
                    .Hostname = _settings.Hostname,
                    .LoggingLevel = _settings.LoggingLevel,
                    .LoggingPath = _settings.LoggingPath,
                    .MaxRetries = _settings.MaxRetries,
                    .MaxThreads = _settings.MaxThreads,
                    .NotifyHideInterval = _settings.NotifyHideInterval,
                    .NotifyInterval = _settings.NotifyInterval,
                    .Port = _settings.Port,
                    .PrintInterval = _settings.PrintInterval,
                    .ShowBallonTips = _settings.ShowBallonTips,
                    .ToolTipTime = _settings.ToolTipTime,
                    .WorkEnd = _settings.WorkEnd,
                    .WorkStart = _settings.WorkStart
                })

                ' Called after SaveSettings so that the service applies the values it has just
                ' stored.
                Proxy.ReloadSettings()
                Proxy.Close()
            End Using
            _changed = False

        Catch ex As Exception
            _logger.Fatal("Exception", ex)
            MsgBox("Fehler beim Speichern der Servereinstellungen." & vbNewLine & "Bitte prüfen Sie ob der BriefManager-Server Dienst gestartet ist!", MsgBoxStyle.Critical, "BriefManager - Server")
            Exit Sub
        End Try

        MsgBox("Die Einstellungen wurden übernommen und aktiviert.", MsgBoxStyle.Information, "TELVOLIA post - BriefManager Server - Spooler")
    End Sub

    ''' <summary>
    ''' Defaults are written into the controls, not into _settings, so only controls whose change
    ''' handlers update _settings carry them into the model. _changed is set explicitly because a
    ''' control that already holds its default raises no change event.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        'Set Values to default
        txtThreads.Value = 2
        txtInterval.Value = 1000
        txtPort.Value = 55888
        cboHostname.SelectedIndex = 0
        chkShowTip.Checked = True
        ' Together with dtEnd, this gives a window from 00:00:00 to 23:59:59, which covers the
        ' whole day. The date part 1900-01-01 is fixed.
        dtStart.Value = New Date(1900, 1, 1, 0, 0, 0)
        dtEnd.Value = New Date(1900, 1, 1, 23, 59, 59)

        _changed = True
    End Sub

    Private Sub chkShowTip_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowTip.CheckedChanged
        _changed = True
        _settings.ShowBallonTips = chkShowTip.Checked
    End Sub

    Private Sub txtRetries_ValueChanged(sender As Object, e As EventArgs) Handles txtRetries.ValueChanged
        _changed = True
        _settings.MaxRetries = Convert.ToInt32(txtRetries.Value)
    End Sub

    Private Sub txtTipTime_ValueChanged(sender As Object, e As EventArgs) Handles txtTipTime.ValueChanged
        _changed = True
        _settings.ToolTipTime = Convert.ToInt32(txtTipTime.Value)
    End Sub

    Private Sub txtCleanComplete_ValueChanged(sender As Object, e As EventArgs) Handles txtCleanComplete.ValueChanged
        _changed = True
        _settings.CleanComplete = Convert.ToInt32(txtCleanComplete.Value)
    End Sub

    Private Sub txtCleanFailure_ValueChanged(sender As Object, e As EventArgs) Handles txtCleanFailure.ValueChanged
        _changed = True
        _settings.CleanFailure = Convert.ToInt32(txtCleanFailure.Value)
    End Sub

    ''' <summary>
    ''' The picker's full DateTime, date part included, is stored as the start of the working
    ''' window.
    ''' </summary>
    Private Sub dtStart_ValueChanged(sender As Object, e As EventArgs) Handles dtStart.ValueChanged
        _changed = True
        _settings.WorkStart = dtStart.Value
    End Sub

    Private Sub dtEnd_ValueChanged(sender As Object, e As EventArgs) Handles dtEnd.ValueChanged
        _changed = True
        _settings.WorkEnd = dtEnd.Value
    End Sub
End Class
