' Provides a drop-target window for sending files securely. Dropping files on one of three labels
' picks a level from 1 to 3, and the files then pass through a modal input dialog to the shared
' service's SendSafeTransfer. The drag handlers only change label borders and check each drop.
' HandleDrop sets the busy state and starts a BackgroundWorker whose work runs the whole
' dialog-and-send sequence on the dispatcher; the busy state clears when the worker completes.
' Window position is read from and saved to application settings, and the layout switches between
' two content panels depending on width.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports Telvolia.SeltaVia.Hybrid.Printer.Core
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services


Public Class SafeTransferWindow
    Implements INotifyPropertyChanged

    Public Event UserShown()
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _settings As Settings
    ''' <summary>
    ''' Always returns the shared Instance, so every send from this window goes through that one
    ''' service object.
    ''' </summary>
    Private ReadOnly Property TelvoliaService() As TelvoliaService
        Get
            Return TelvoliaService.Instance
        End Get
    End Property
    Private _telvolia_service As TelvoliaService

    Private _isWorking As Boolean = False
    Public Property IsBusy() As Boolean
        Get
            Return _isWorking
        End Get
        Set(ByVal value As Boolean)
            ' Notifies only on a real change, so setting the same busy value twice raises no
            ' second PropertyChanged.
            If (value <> _isWorking) Then
                _isWorking = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusy"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Default text shown until SetBusy replaces it with the standard prefix plus a message.
    ''' </summary>
    Private _isBusyContent As String = "Bitte warten..."
    Public Property IsBusyContent() As String
        Get
            Return _isBusyContent
        End Get
        Set(ByVal value As String)
            If value <> _isBusyContent Then
                _isBusyContent = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusyContent"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike IsBusy, this notifies on every assignment, even of the same object. It must be set
    ''' before the window loads, because CheckCredentials reads Settings.Authentication during
    ''' Loaded.
    ''' </summary>
    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    ''' <summary>
    ''' ByRef only passes the reference into the property setter; the caller's variable is never
    ''' reassigned here.
    ''' </summary>
    Public Sub SetSettings(ByRef settings As Settings)
        Me.Settings = settings
    End Sub

    ''' <summary>
    ''' Steps run in order: icon and notifications, UserShown, position restore, then the credential
    ''' prompt, so the prompt appears with the window already placed.
    ''' </summary>
    Private Sub SafeTransferWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded

        Try
            Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = Media.Imaging.BitmapFrame.Create(stream, Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, Media.Imaging.BitmapCacheOption.OnLoad)
                stream.Dispose()
            End Using

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsAutoStart"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("AutoStartIcon"))
        Catch ex As Exception

        End Try

        ' This is raised after the Try block, so listeners get it whether or not the icon loaded.
        RaiseEvent UserShown()

        ' An empty stored position leaves the size and location from the XAML unchanged.
        SetPosition(My.Settings.SafeTransferPosition)
        CheckCredentials()
    End Sub


    Private Sub SafeTransferWindow_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The lock serializes this save with any other code that locks the same My.Settings
        ' object.
        SyncLock My.Settings
            My.Settings.SafeTransferPosition = GetPosition()
            My.Settings.Save()
        End SyncLock
    End Sub


    Private Function GetPosition() As String
        ' Produces Top:Left:Width:Height, the exact order SetPosition reads back, for example
        ' "120:300:800:600".
        Return $"{Top}:{Left}:{Me.Width}:{Me.Height}"
    End Function

    Private Sub SetPosition([position] As String)
        If String.IsNullOrWhiteSpace([position]) Then Return

        ' For "120:300:800:600" this sets Top 120, Left 300, Width 800 and Height 600, which
        ' assigns Width before SizeChanged picks the layout.
        Dim values = [position].Split(":")
        Top = CType(values(0), Double)
        Left = CType(values(1), Double)
        Me.Width = CType(values(2), Double)
        Me.Height = CType(values(3), Double)
    End Sub

    Private Sub CheckCredentials()
        ' A blank user name or a blank password alone is enough to show the prompt.
        If String.IsNullOrWhiteSpace(Settings.Authentication.Username) OrElse String.IsNullOrWhiteSpace(Settings.Authentication.Password) Then
            Dim result = MsgBox("Sie haben noch keine Zugangsdaten eingegeben." & Environment.NewLine & "Möchten Sie jetzt die Zugangsdaten eingeben?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "BriefManager - Zugangsdaten")
            If result = MsgBoxResult.Yes Then
                ' Nothing is passed as the event args, and MenuItem_Click_Settings checks for this
                ' before setting Handled.
                MenuItem_Click_Settings(Me, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three drop handlers differ only in the level they pass to HandleDrop: 1, 2 or 3.
    ''' </summary>
    Private Sub Label_PreviewDrop1(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = e.Data.GetData(DataFormats.FileDrop)
            If paths IsNot Nothing AndAlso paths.Any Then
                HandleDrop(paths.ToList, 1)
            End If
        End If
        ' The border is reset whether or not the drop carried usable files, which undoes AddBorder
        ' from drag enter.
        RemoveBorder(CType(sender, Controls.Label))

        e.Handled = True
    End Sub

    Private Sub Label_PreviewDrop2(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = e.Data.GetData(DataFormats.FileDrop)
            If paths IsNot Nothing AndAlso paths.Any Then
                HandleDrop(paths.ToList, 2)
            End If
        End If
        RemoveBorder(CType(sender, Controls.Label))

        e.Handled = True
    End Sub

    Private Sub Label_PreviewDrop3(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = e.Data.GetData(DataFormats.FileDrop)
            If paths IsNot Nothing AndAlso paths.Any Then
                HandleDrop(paths.ToList, 3)
            End If
        End If
        RemoveBorder(CType(sender, Controls.Label))

        e.Handled = True
    End Sub


    ''' <summary>
    ''' Decides the cursor effect for the whole drag. The drop is offered as Link only when every
    ''' path is an existing file and the combined size stays within the limit; otherwise the effect
    ''' stays None.
    ''' </summary>
    Private Sub Label_PreviewDragEnter(sender As Object, e As DragEventArgs)
        AddBorder(CType(sender, Controls.Label))

        e.Effects = DragDropEffects.None

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = e.Data.GetData(DataFormats.FileDrop)
            If paths IsNot Nothing AndAlso paths.Any Then
                Dim totalsize As Long = 0
                Dim allFiles As Boolean = True
                For Each path In paths
                    ' Directories and vanished paths fail File.Exists, so a folder anywhere in the
                    ' drop refuses the whole drop.
                    If Not System.IO.File.Exists(path) Then
                        allFiles = False
                        Exit For
                    End If
                    Dim file = New System.IO.FileInfo(path)
                    totalsize += file.Length
                Next
                ' Two files of 30,000,000 bytes each total 60,000,000, which exceeds 52428800, so
                ' the effect remains None.
                If allFiles AndAlso totalsize <= 52428800 Then
                    e.Effects = DragDropEffects.Link
                End If
            End If
        End If

        e.Handled = True
    End Sub

    Private Sub Label_PreviewDragLeave(sender As Object, e As DragEventArgs)
        RemoveBorder(CType(sender, Controls.Label))

        e.Handled = True
    End Sub

    Private Sub RemoveBorder(ByRef sender As Controls.Label)
        ' Thickness 1 is the resting border and thickness 2 marks a label under an active drag.
        sender.BorderThickness = New Thickness(1)
    End Sub

    Private Sub AddBorder(ByRef sender As Controls.Label)
        sender.BorderThickness = New Thickness(2)
    End Sub

    ''' <summary>
    ''' Files and level are packed into one ArrayList, with files at index 0 and level at index 1,
    ''' the indices HandleDropThreaded reads from e.Argument.
    ''' </summary>
    Private Sub HandleDrop(files As List(Of String), level As Integer)
        SetBusy("Arbeite...")

        Dim worker As New BackgroundWorker()
        AddHandler worker.DoWork, AddressOf HandleDropThreaded
        AddHandler worker.RunWorkerCompleted, AddressOf HandleDropThreadedComplete
        worker.RunWorkerAsync(New ArrayList From {files, level})
    End Sub

    Private Sub HandleDropThreaded(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Windows and dialogs must be created on the UI thread, so all the work is queued to the
        ' dispatcher. Invoke waits for it, so the worker completes after the send.
        Application.Current.Dispatcher.Invoke((Sub()
                                                        ' Topmost is cleared while the dialog and message
                                                        ' boxes are shown, and the saved value is restored
                                                        ' after the result message.
                                                        Dim tempTopMost = Me.Topmost
                                                        Me.Topmost = False
                                                        Dim sendInputWindow As New SafeTransferInputWindow
                                                        sendInputWindow.Owner = Me
                                                        sendInputWindow.WindowStartupLocation = WindowStartupLocation.CenterOwner

                                                        ' The level, subject and body are written into the
                                                        ' shared Settings object on every drop, so they
                                                        ' overwrite earlier values before the input window
                                                        ' receives them.
                                                        Me.Settings.DataSafe.Level = CInt(e.Argument(1))
                                                        Me.Settings.EmailRecipient.Subject = "Sicherer Versand von Dokumenten"
                                                        Me.Settings.EmailRecipient.BodyText = "Hallo," & vbCrLf & "Anbei erhalten Sie die sicher versendeten Dokumente..."

                                                        sendInputWindow.SetSettings(Me.Settings)
                                                        sendInputWindow.SetFiles(e.Argument(0), CInt(e.Argument(1)))
                                                        sendInputWindow.ShowActivated = True
                                                        ' ShowDialog returns a nullable Boolean, so Case
                                                        ' True matches only an explicit True; False or
                                                        ' Nothing both show the cancel message.
                                                        Select Case sendInputWindow.ShowDialog()
                                                            Case True
                                                                ' The send runs inside the dispatcher call, so the
                                                                ' window stays busy until the service returns.
                                                                Dim sendresult = Me.TelvoliaService.SendSafeTransfer(Me.Settings, e.Argument(0))
                                                                If sendresult.Success = True Then
                                                                    MsgBox("Übergabe des Auftrages an TELVOLIA post erfolgreich.", MsgBoxStyle.Information, "SafeTransfer")
                                                                ElseIf sendresult.CCError = True Then
                                                                    MsgBox("Fehler bei der Übergabe an TELVOLIA post." & vbCrLf & sendresult.CCErrorDescription, MsgBoxStyle.Critical, "SafeTransfer")
                                                                Else
                                                                    MsgBox("Fehler bei der Übergabe an TELVOLIA post." & vbCrLf & sendresult.ErrorDescription, MsgBoxStyle.Critical, "SafeTransfer")
                                                                End If
                                                            Case Else
                                                                MsgBox("Versand abgebrochen.", MsgBoxStyle.Information, "SafeTransfer")
                                                        End Select
                                                        Me.Topmost = tempTopMost
                                                    End Sub))
    End Sub

    ''' <summary>
    ''' RunWorkerCompleted is raised on the thread that started the worker, so clearing IsBusy here
    ''' updates bindings on the UI thread.
    ''' </summary>
    Private Sub HandleDropThreadedComplete(sender As Object, e As RunWorkerCompletedEventArgs)
        DisableBusy()
    End Sub

    Private Sub MenuItem_Click_Settings(sender As Object, e As RoutedEventArgs)
        Dim dialog As New ConfigurationDialog()
        ' The dialog receives the same Settings object, so credential edits are visible to later
        ' sends and to CheckCredentials.
        dialog.SetSettings(Me.Settings)
        dialog.Owner = Me
        dialog.ShowDialog()
        dialog.Close()
        If e IsNot Nothing Then e.Handled = True
    End Sub

    Private Sub SetBusy(message As String)
        ' The message is appended on a new line after the fixed prefix.
        Me.IsBusyContent = "Bitte haben Sie einen Augenblick Geduld." & vbCrLf & message
        Me.IsBusy = True
    End Sub

    Private Sub DisableBusy()
        Me.IsBusy = False
    End Sub

    Private Sub MenuItem_Click_Close(sender As Object, e As RoutedEventArgs)
        Me.Close()
    End Sub

    Private Sub SafeTransferWindow_SizeChanged(sender As Object, e As SizeChangedEventArgs) Handles MyBase.SizeChanged
        ' A width of 650 selects the small panel and the tool-window style; exactly 700 or more
        ' selects the big panel.
        If Me.Width < 700 Then
            SmallMainContent.Visibility = Visibility.Visible
            BigMainContent.Visibility = Visibility.Collapsed
            WindowStyle = Windows.WindowStyle.ToolWindow
        Else
            SmallMainContent.Visibility = Visibility.Collapsed
            BigMainContent.Visibility = Visibility.Visible
            WindowStyle = Windows.WindowStyle.SingleBorderWindow
        End If

    End Sub
End Class
