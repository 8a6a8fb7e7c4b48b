Imports System.Timers
Imports System.Windows

Partial Public Class ArchivementPopup
    Private WithEvents _timer As Timer

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Initialiseert de notificatie componenten
    ''' </summary>
    Private Sub ArchivementPopup_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Anchors the popup to the bottom-right corner, so Width and Height must be fixed numbers.
        ' With Auto sizing they are NaN. Example: 1920 screen width minus Width 300 gives Left
        ' 1620.
        Me.Left = SystemParameters.FullPrimaryScreenWidth - Me.Width
        Me.Top = SystemParameters.FullPrimaryScreenHeight - Me.Height

        ' Start autoclose timer
        _timer = New Timer(5000)
        _timer.Start()
    End Sub

    ''' <summary>
    ''' Sluit taak wanneer de timer is verlopen
    ''' </summary>
    Private Sub _timer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles _timer.Elapsed
        ' Stop first so the timer closes the window only once and does not fire again every five
        ' seconds.
        _timer.Stop()
        ' Elapsed runs on a thread-pool thread, so Close has to be sent to the window's own
        ' thread.
        Me.Dispatcher.Invoke(Threading.DispatcherPriority.Normal, New Action(AddressOf CloseMe))
    End Sub

    ''' <summary>
    ''' Sluit me
    ''' </summary>
    Private Sub CloseMe()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stelt de tekst van de notificatie in
    ''' </summary>
    Public Sub SetMessage(message As String)
        ' Lets callers on any thread set the text. The caller waits until it is applied.
        Me.Dispatcher.Invoke(Threading.DispatcherPriority.Normal, New Action(Sub()
                                                                                 txtText.Text = message
                                                                             End Sub))
    End Sub
End Class
