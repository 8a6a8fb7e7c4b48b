' Shows a window listing print jobs and keeps it in step with job data that its owner supplies
' through the GetEntries event. The owner calls Init with the server settings and the admin flag
' before the window loads. On load, a one-second timer starts if Settings.AutoUpdate is on. Each
' tick, like the refresh command, runs HandleEntries on the UI thread to merge the fetched jobs
' into an observable collection behind the bound view. Row and menu actions do not change jobs
' themselves; they raise the Enable, Disable, Reset and Delete events with the selected job's Id
' for the owner to act on.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Timers
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Markup
Imports System.Windows.Media.Imaging
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Xceed.Wpf.Toolkit

Public Class SpoolerWindow
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The handler fills or replaces the passed list, and all carries ShowAllUsers. With no handler
    ''' the list stays empty, and the next refresh then removes every row.
    ''' </summary>
    Public Event GetEntries(ByRef entries As List(Of PrintJob), all As Boolean)
    Public Event DisableEntry(id As String)
    Public Event EnableEntry(id As String)
    Public Event ResetEntry(id As String)
    Public Event DeleteEntry(id As String)

    ''' <summary>
    ''' A System.Timers timer created with a 1000 ms interval in New but not started there;
    ''' CheckAutoUpdater starts and stops it.
    ''' </summary>
    Private WithEvents _updater As Timer
    ''' <summary>
    ''' True while HandleEntries runs; CanRefreshClick reads it to disable the refresh command.
    ''' </summary>
    Private _refreshing As Boolean = False
    Private WithEvents _settings As ServerSettings
    ''' <summary>
    ''' Backing store for Entries, which is its default view, so bindings to Entries see each add
    ''' and remove made here.
    ''' </summary>
    Private _entriesCollection As New ObservableCollection(Of PrintJob)
    Private _entries As ListCollectionView
    Private _newEntries As Integer = 0
    Private _updatedEntries As Integer = 0
    Private _isBusy As Boolean = False
    Private _isBusyContent As String
    Private _entry As PrintJob
    Private _showAllUsers As Boolean
    Private _visibleAllUsers As Visibility = Visibility.Collapsed
    Private _isAdmin As Boolean

    Public Property Settings As ServerSettings
        Get
            Return _settings
        End Get
        Set
            ' Assigning the WithEvents field moves the AutoUpdate handler from the old settings
            ' object to the new one.
            _settings = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Settings)))
        End Set
    End Property

    Public Property Entries As ListCollectionView
        Get
            Return _entries
        End Get
        Set
            _entries = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Entries)))
        End Set
    End Property

    Public Property NewEntries As Integer
        Get
            Return _newEntries
        End Get
        Set
            _newEntries = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(NewEntries)))
        End Set
    End Property

    Public Property UpdatedEntries As Integer
        Get
            Return _updatedEntries
        End Get
        Set
            _updatedEntries = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(UpdatedEntries)))
        End Set
    End Property

    Public Property IsBusy As Boolean
        Get
            Return _isBusy
        End Get
        Set
            _isBusy = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(IsBusy)))
        End Set
    End Property

    Public Property IsBusyContent As String
        Get
            Return _isBusyContent
        End Get
        Set
            _isBusyContent = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(IsBusyContent)))
        End Set
    End Property

    Public Property Entry As PrintJob
        Get
            Return _entry
        End Get
        Set
            _entry = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Entry)))
        End Set
    End Property

    Public Property ShowAllUsers As Boolean
        Get
            Return _showAllUsers
        End Get
        Set
            _showAllUsers = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ShowAllUsers)))
        End Set
    End Property

    Public Property VisibleAllUsers As Visibility
        Get
            Return _visibleAllUsers
        End Get
        Set
            _visibleAllUsers = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(VisibleAllUsers)))
        End Set
    End Property

    Public Property IsAdmin As Boolean
        Get
            Return _isAdmin
        End Get
        Set
            _isAdmin = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(IsAdmin)))
        End Set
    End Property


    ''' <summary>
    ''' Must run before the window loads, because the Loaded handler reads Settings.AutoUpdate.
    ''' Admins see all users' jobs by default and get the all-users control made visible; for other
    ''' users it stays collapsed.
    ''' </summary>
    Public Sub Init(settings As ServerSettings, isAdmin As Boolean)

        Me.Settings = settings
        ' The default view wraps _entriesCollection, so later changes to the collection show
        ' through Entries.
        Me.Entries = CType(CollectionViewSource.GetDefaultView(_entriesCollection), ListCollectionView)
        Me.IsAdmin = isAdmin
        Me.ShowAllUsers = isAdmin
        If isAdmin Then
            Me.VisibleAllUsers = Visibility.Visible
        End If

    End Sub

    Private Sub SpoolerWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        ' A missing or unreadable icon resource is ignored, and the timer check below still runs.
        Try
            Using ico = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = BitmapFrame.Create(ico, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
                ico.Dispose()
            End Using
        Catch ex As Exception

        End Try

        ' Starts the timer here only when auto-update is on.
        CheckAutoUpdater()

    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub MenuItem_Click_1(sender As Object, e As RoutedEventArgs)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Set when the window starts closing, so a tick already in flight neither refreshes nor
    ''' restarts the timer.
    ''' </summary>
    Private _closing As Boolean = False
    ''' <summary>
    ''' Ticks arrive on a thread-pool thread, so the refresh itself runs on the dispatcher. The
    ''' timer is stopped while a refresh runs so ticks never overlap. Errors are swallowed so the
    ''' timer keeps going.
    ''' </summary>
    Private Sub _updater_Elapsed(sender As Object, e As ElapsedEventArgs) Handles _updater.Elapsed

        Try
            If _closing Then
                Return
            End If
            _updater.Stop()
            Me.Dispatcher.Invoke(Sub() HandleEntries(), System.Windows.Threading.DispatcherPriority.Normal)
        Catch ex As Exception

        Finally
            ' Restarted unless the window is closing or auto-update is off; a stopped timer stays
            ' stopped only because of this check.
            If Not _closing AndAlso Settings.AutoUpdate Then
                _updater.Start()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Merges the jobs from GetEntries into _entriesCollection by Id. Removals and additions are
    ''' queued with BeginInvoke, so they run after this method returns, while matching rows are
    ''' updated in place at once. Example: the rows are A and B and the fetch returns B and C. A is
    ''' queued for removal, B's fields are copied and UpdatedEntries becomes 1, and C is queued, so
    ''' NewEntries reaches 1 when that add runs.
    ''' </summary>
    Private Sub HandleEntries(Optional manual As Boolean = False)

        If manual Then
            ' Only manual refreshes show the busy overlay; timer ticks refresh silently.
            SetBusy("Spooler wird aktualisiert.")
        End If

        Try

            _refreshing = True

            Dim jobs = New List(Of PrintJob)

            ' jobs is passed ByRef, so a handler may hand back a different list.
            RaiseEvent GetEntries(jobs, Me.ShowAllUsers)

            Dim delete = New List(Of String)
            ' Ids are gathered before any removal is queued, so the collection is not changed
            ' during this enumeration.
            For Each job In _entriesCollection
                If (From e In jobs Where e.Id = job.Id).FirstOrDefault Is Nothing Then
                    delete.Add(job.Id)
                End If
            Next

            For Each del In delete
                Dim exist = (From e In _entriesCollection Where e.Id = del).FirstOrDefault
                Application.Current.Dispatcher.BeginInvoke(
                Sub() _entriesCollection.Remove(exist))
            Next

            ' Reset on each pass; NewEntries then counts up as the queued additions run.
            Me.NewEntries = 0
            Me.UpdatedEntries = 0
            For Each job In jobs
                Dim exist = (From e In _entriesCollection Where e.Id = job.Id).FirstOrDefault

                If exist Is Nothing Then
                    ' A RetryAt of DateTime.MinValue is treated as no retry time and is cleared
                    ' before display.
                    If (job.RetryAt IsNot Nothing AndAlso job.RetryAt = DateTime.MinValue) Then
                        job.RetryAt = Nothing
                    End If
                    Application.Current.Dispatcher.BeginInvoke(
                        Sub()
                            _entriesCollection.Add(job)
                            Me.NewEntries += 1
                        End Sub)
                Else
                    ' Fields are copied onto the existing object rather than replacing it, so the
                    ' row and the selected Entry keep the same instance.
                    exist.Threaded = job.Threaded
                    exist.Complete = job.Complete
                    exist.Failed = job.Failed
                    exist.Disabled = job.Disabled
                    exist.Running = job.Running
                    exist.RetryAt = job.RetryAt
                    If (exist.RetryAt IsNot Nothing AndAlso exist.RetryAt = DateTime.MinValue) Then
                        exist.RetryAt = Nothing
                    End If
                    exist.RetryCount = job.RetryCount
                    exist.RetryMessage = job.RetryMessage
                    exist.CompletedAt = job.CompletedAt
                    exist.CreatedAt = job.CreatedAt
                    exist.DisabledAt = job.DisabledAt
                    exist.FailedAt = job.FailedAt
                    exist.LastChangedAt = job.LastChangedAt
                    exist.RunningAt = job.RunningAt
                    exist.JobId = job.JobId
                    exist.ErrCode = job.ErrCode
                    exist.ErrMessage = job.ErrMessage
                    exist.Priority = job.Priority
                    exist.RetryCount = job.RetryCount
                    Me.UpdatedEntries += 1
                End If
            Next

        Catch ex As Exception
            ' Errors go to the caller; RefreshClick and the timer handler both swallow them.
            Throw
        Finally
            ' The busy overlay and _refreshing are cleared here even when GetEntries throws.
            If manual Then
                RemoveBusy()
            End If
            _refreshing = False
        End Try

    End Sub

    Private Sub _settings_PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Handles _settings.PropertyChanged

        ' NameOf yields just "AutoUpdate", which matches the raised property name.
        If e.PropertyName = NameOf(_settings.AutoUpdate) Then
            CheckAutoUpdater()
        End If

    End Sub

    ''' <summary>
    ''' Starting a running Timer or stopping a stopped one has no effect, so this can run on load
    ''' and again on every AutoUpdate change.
    ''' </summary>
    Private Sub CheckAutoUpdater()

        If Settings.AutoUpdate Then
            If _updater IsNot Nothing Then
                _updater.Start()
            End If
        Else
            If _updater IsNot Nothing Then
                _updater.Stop()
            End If
        End If

    End Sub

    Public Sub New()

        InitializeComponent()
        ' The interval is in milliseconds: one refresh per second while auto-update is on.
        _updater = New Timer(1000)

    End Sub

    Private Sub RefreshClick(sender As Object, e As RoutedEventArgs)

        ' Errors from a manual refresh are swallowed here; HandleEntries has already cleared the
        ' busy overlay in its Finally block.
        Try
            HandleEntries(True)
        Catch ex As Exception

        Finally
            e.Handled = True
        End Try

    End Sub

    Private Sub SetBusy(message As String)

        ' The fixed notice and the given message are joined with a line break.
        Me.IsBusyContent = "Bitte haben Sie einen Augenblick Geduld." & vbCrLf & message
        Me.IsBusy = True

    End Sub
    Private Sub RemoveBusy()

        Me.IsBusy = False

    End Sub
    Private Sub CanRefreshClick(sender As Object, e As CanExecuteRoutedEventArgs)

        ' The refresh command stays disabled while a refresh runs.
        e.CanExecute = Not _refreshing
        e.Handled = True

    End Sub

    Private Sub GridEntries_PreviewExecuted_1(sender As Object, e As ExecutedRoutedEventArgs)

        If e.Command Is DataGrid.DeleteCommand Then
            ' Handled is always True, so the grid does not remove the row itself. The row goes
            ' away through the refresh after DeleteEntry.
            If Not Me.Entry.Threaded Then
                DeleteEntryAction()
            End If
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms. The owner deletes the job through DeleteEntry, and
    ''' the manual refresh that follows drops its row.
    ''' </summary>
    Private Function DeleteEntryAction() As Boolean

        If MsgBox("Möchten Sie den Auftrag wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                  "BriefManager - Auftrag löschen") = MsgBoxResult.Yes Then
            RaiseEvent DeleteEntry(Me.Entry.Id)
            HandleEntries(True)
            Return True
        End If
        Return False

    End Function

    Private Sub MenuItem_Click_2(sender As Object, e As RoutedEventArgs)

        ' Enable, disable and reset only raise events; the row shows the change on the next
        ' refresh.
        RaiseEvent EnableEntry(Me.Entry.Id)
        e.Handled = True

    End Sub

    Private Sub MenuItem_Click_3(sender As Object, e As RoutedEventArgs)

        RaiseEvent DisableEntry(Me.Entry.Id)
        e.Handled = True

    End Sub

    Private Sub MenuItem_Click_4(sender As Object, e As RoutedEventArgs)

        RaiseEvent ResetEntry(Me.Entry.Id)
        e.Handled = True

    End Sub

    Private Sub MenuItem_Click_5(sender As Object, e As RoutedEventArgs)

        ' The click counts as handled only when the delete was confirmed.
        e.Handled = DeleteEntryAction()

    End Sub

    Private Sub RowDblClick(sender As Object, e As MouseButtonEventArgs)

        Try
            If sender Is Nothing Then Return
            ' The row's DataContext is the PrintJob it shows; a failed cast lands in the Catch.
            Dim item = CType(CType(sender, DataGridRow).DataContext, PrintJob)
            ' Explorer opens the file with its associated program.
            If File.Exists(item.SourceFile) Then
                Process.Start("explorer.exe", item.SourceFile)
            Else
                MsgBox("Die gewünschte Datei existiert nicht mehr.", MsgBoxStyle.Information, "BriefManager - Spooler")
            End If

        Catch ex As Exception

        End Try
        e.Handled = True

    End Sub

    Private Sub SpoolerWindow_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Set before stopping, so the Finally block in the Elapsed handler does not start the
        ' timer again.
        _closing = True
        _updater.Stop()
        _updater.Dispose()

    End Sub

End Class
