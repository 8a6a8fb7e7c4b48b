' Hosts a settings editor window around a configuration control, tracks whether the shared
' Settings object has unsaved edits, and writes it through SettingsService on save, on reload or
' when closing. The Changed flag is set from the Settings object's Changed event and cleared after
' each save or once the control finishes initializing, and it decides whether the save command is
' enabled. IsBusy and IsBusyContent raise PropertyChanged so bound overlays can show progress
' messages forwarded from the control. On load the window is centred and may first ask for an
' access key. An update check then runs on a thread pool thread and marshals any prompt back to
' the dispatcher. The remaining classes are binding converters that map flags, radio choices,
' validation errors and a comma-separated signature position to and from control values.
#Region " Imports "

Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports System.Threading
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports log4net
Imports System.Windows.Threading

#End Region

Public Class ConfigurationDialog
    Implements System.ComponentModel.INotifyPropertyChanged

#Region " Private Consts and Members "

    Private Shared _logger As ILog = LogManager.GetLogger(GetType(ConfigurationDialog))

    ''' <summary>
    ''' Declared WithEvents so that _settings_Changed fires on edits. Assigning a new instance in
    ''' SetSettings or ReloadSettings moves the handler to that instance, so later edits to the old
    ''' object no longer mark the dialog as changed.
    ''' </summary>
    Private WithEvents _settings As New Settings
    ''' <summary>
    ''' Created in the constructor but filled only on the first read of UpdateService, which happens
    ''' inside CheckForUpdate on a pool thread.
    ''' </summary>
    Private _updateService As Lazy(Of UpdateService)

#End Region ' Private Consts and Members

#Region " Public Properties and Events "

    Public ReadOnly Property UpdateService As UpdateService
        Get
            Return _updateService.Value
        End Get
    End Property

    ''' <summary>
    ''' Raised from Loaded before the access-key prompt, so listeners run even if the user is then
    ''' refused.
    ''' </summary>
    Public Event UserShown()

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

#Region " IgnoreUpdate "

    ''' <summary>
    ''' A private data member for IgnoreUpdate property.
    ''' </summary>
    Private _ignore_update As Boolean = False

    ''' <summary>
    ''' When True, Loaded queues no update check. It raises no change notification and is read only
    ''' in Loaded, so it must be set before the window loads.
    ''' </summary>
    Public Property IgnoreUpdate() As Boolean
        Get
            Return _ignore_update
        End Get
        Set(ByVal value As Boolean)
            _ignore_update = value
        End Set
    End Property

#End Region ' IgnoreUpdate

#Region " Changed "

    ''' <summary>
    ''' A private data member for the Changed property.
    ''' </summary>
    Private _changed As Boolean = False

    ''' <summary>
    ''' True once Settings has raised Changed since the last save or initialization. PropertyChanged
    ''' fires only on an actual flip, so repeated edits notify once.
    ''' </summary>
    Public Property Changed() As Boolean
        Get
            Return _changed
        End Get
        Set(ByVal value As Boolean)
            If Not _changed.Equals(value) Then
                _changed = value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Changed"))
            End If
        End Set
    End Property

#End Region ' Changed

#Region " IsBusy "

    ''' <summary>
    ''' A private data member for the IsBusy property.
    ''' </summary>
    Private _isBusy As Boolean = False
    ''' <summary>
    ''' Bound busy indicator, switched by SetBusy and DisableBusy in response to the control's
    ''' Initializing, InitializingComplete and IsBusy events.
    ''' </summary>
    Public Property IsBusy() As Boolean
        Get
            Return _isBusy
        End Get
        Set(ByVal value As Boolean)
            If Not value = _isBusy Then
                _isBusy = value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsBusy"))
            End If
        End Set
    End Property

#End Region ' IsBusy

#Region " IsBusyContent "

    ''' <summary>
    ''' A private data member for the IsBusyContent property.
    ''' </summary>
    Private _isBusyContent As String = "Bitte warten..."

    ''' <summary>
    ''' Starts with a generic wait text; SetBusy replaces it with a fixed prefix plus the caller's
    ''' message.
    ''' </summary>
    Public Property IsBusyContent() As String
        Get
            Return _isBusyContent
        End Get
        Set(ByVal value As String)
            If Not value = _isBusyContent Then
                _isBusyContent = value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsBusyContent"))
            End If
        End Set
    End Property

#End Region ' IsBusyContent

#End Region ' Public Properties and Events

#Region " Constructors "

    Public Sub New()
        InitializeComponent()
        _updateService = New Lazy(Of UpdateService)
    End Sub

#End Region ' Constructors

#Region " Private Methods "

    ''' <summary>
    ''' Passes the same Settings instance to the control, so edits made there change the object this
    ''' dialog saves. Without this call the dialog works on a default-constructed Settings.
    ''' </summary>
    Public Sub SetSettings(ByRef settings As Settings)
        _settings = settings
        ConfigurationControl1.SetSettings(settings)
    End Sub

    Private Sub CommandCancel_CanExecute(ByVal sender As Object, ByVal e As Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Closes without calling SettingsService.Save, so unsaved edits are not written.
    ''' </summary>
    Private Sub CommandCancel_Executed(ByVal sender As Object, ByVal e As Windows.Input.ExecutedRoutedEventArgs)
        e.Handled = True

        If MsgBox("Möchten Sie die Konfiguration wirklich beenden?",
                  MsgBoxStyle.OkCancel Or MsgBoxStyle.Question,
                  "BriefManager - Konfiguration") = MsgBoxResult.Ok Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Save stays disabled until an edit sets Changed, and is disabled again after a save.
    ''' </summary>
    Private Sub CommandSave_CanExecute(ByVal sender As Object, ByVal e As Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = Me.Changed
        e.Handled = True
    End Sub

    ''' <summary>
    ''' If Save throws, Changed is not cleared and the command stays enabled.
    ''' </summary>
    Private Sub CommandSave_Executed(ByVal sender As Object, ByVal e As Windows.Input.ExecutedRoutedEventArgs)
        SettingsService.Save(_settings)
        Me.Changed = False
        e.Handled = True
    End Sub

    Private Sub CommandSaveAndClose_CanExecute(ByVal sender As Object, ByVal e As Windows.Input.CanExecuteRoutedEventArgs)
        e.CanExecute = True
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Only prompts when there are unsaved edits. A Cancel answer keeps the window open, a Yes
    ''' answer saves before closing, and any other answer closes without saving.
    ''' </summary>
    Private Sub CommandSaveAndClose_Executed(ByVal sender As Object, ByVal e As Windows.Input.ExecutedRoutedEventArgs)
        e.Handled = True

        If Me.Changed Then
            Select Case MsgBox("Sie haben nicht gespeicherte Änderungen. Möchten Sie diese jetzt speichern?",
                               MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question,
                               "BriefManager - Konfiguration")
                Case MsgBoxResult.Yes
                    SettingsService.Save(_settings)

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        End If

        Close()
    End Sub

    Private Sub ConfigurationControl1_Close() Handles ConfigurationControl1.Close
        Close()
    End Sub

    Private Sub ConfigurationControl1_Initializing() Handles ConfigurationControl1.Initializing
        SetBusy("Einstellungen werden visualisiert.")
    End Sub

    ''' <summary>
    ''' Changed is reset after initialization so the dialog starts unchanged, whatever Changed
    ''' events were raised before this point.
    ''' </summary>
    Private Sub ConfigurationControl1_InitializingComplete(ByVal elapsed As TimeSpan) Handles ConfigurationControl1.InitializingComplete
        DisableBusy()
        Me.Changed = False
    End Sub

    ''' <summary>
    ''' Content is set before IsBusy so the overlay shows the new text as it appears. For example,
    ''' message "X" gives the fixed sentence, a line break and then "X".
    ''' </summary>
    Private Sub SetBusy(ByVal message As String)
        Me.IsBusyContent = "Bitte haben Sie einen Augenblick Geduld." & vbNewLine & message
        Me.IsBusy = True
    End Sub

    Private Sub DisableBusy()
        Me.IsBusy = False
    End Sub

    ''' <summary>
    ''' Marking the exception handled stops the dispatcher from ending the process; only this window
    ''' is closed after the message.
    ''' </summary>
    Private Sub HandleUnhandledException(ByVal sender As Object, ByVal e As System.Windows.Threading.DispatcherUnhandledExceptionEventArgs)
        MsgBox("Die Anwendung wird beendet, da ein Fehler aufgetreten ist:" & vbNewLine & e.Exception.Message)
        e.Handled = True
        Close()
    End Sub

    Private Sub _settings_Changed() Handles _settings.Changed
        Me.Changed = True
    End Sub

    ''' <summary>
    ''' Two independent checks that together act as an if/else on busy.
    ''' </summary>
    Private Sub ConfigurationControl1_IsBusy(ByVal busy As Boolean, ByVal message As String) Handles ConfigurationControl1.IsBusy
        If busy = True Then SetBusy(message)
        If busy = False Then DisableBusy()
    End Sub

    ''' <summary>
    ''' Adopts the settings supplied by the control, persists them at once and re-initializes the
    ''' control with the same instance. Changed is cleared last, so any Changed event raised during
    ''' Save or Init is overwritten.
    ''' </summary>
    Private Sub ConfigurationControl1_ReloadSettings(ByVal settings As Settings) Handles ConfigurationControl1.ReloadSettings
        _settings = settings
        SettingsService.Save(_settings)
        ConfigurationControl1.Init(_settings)
        Me.Changed = False
    End Sub

    Private Sub ConfigurationControl1_SaveSettings() Handles ConfigurationControl1.SaveSettings
        SettingsService.Save(_settings)
        Me.Changed = False
    End Sub

    Private Sub ConfigurationDialog_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

        ' Positionierung in die Mitte.
        Me.Left = SystemParameters.MaximizedPrimaryScreenWidth / 2 - Me.Width / 2
        ' Example: a maximized screen height of 1040 and a window height of 600 give Top = 520 -
        ' 300 = 220.
        Me.Top = SystemParameters.MaximizedPrimaryScreenHeight / 2 - Me.Height / 2

        Try
            ' Any failure while loading the icon is swallowed and the window keeps its default
            ' icon. BitmapCacheOption.OnLoad reads the whole image during Create, so the stream
            ' can be disposed right after.
            Using iconStream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
                Me.Icon = System.Windows.Media.Imaging.BitmapFrame.Create(iconStream, Windows.Media.Imaging.BitmapCreateOptions.IgnoreColorProfile, Windows.Media.Imaging.BitmapCacheOption.OnLoad)
                iconStream.Dispose()
            End Using

        Catch ex As Exception

        End Try

        RaiseEvent UserShown()

        If _settings.Access = True Then

            ' The prompt is modal and owned by this window. It receives the stored access key and
            ' decides itself whether the entry matches.
            Dim result As Nullable(Of Boolean) _
                    = New AccessKeyQuestionWindow() With {
                        .AccessKey = _settings.AccessKey,
                        .Owner = Me
                    }.ShowDialog()

            ' Inverts the dialog result so True means "close". ShowDialog True becomes False and
            ' loading continues; False becomes True, and Nothing stays Nothing. Both of those
            ' close the window.
            result = If(result.HasValue, New Nullable(Of Boolean)(Not (result.Value)), Nothing)

            If Not result.HasValue OrElse result.Value Then
                Me.Close()
                Return
            End If
        End If

        ' Update überprüfen.
        If Me.IgnoreUpdate = False Then
            ' Runs on a pool thread so the update query does not block the UI thread during load.
            ThreadPool.QueueUserWorkItem(AddressOf CheckForUpdate)
        End If
    End Sub

    ''' <summary>
    ''' Runs off the UI thread, and any exception from the query or from queuing the prompt is
    ''' swallowed, so a failed check leaves the dialog running with no message.
    ''' </summary>
    Private Sub CheckForUpdate()
        'handle ensure method didn't kill the entire application when error occured
        If _settings.CheckForUpdates Then

            Try

                Dim updateInfo = Me.UpdateService.IsUpdateAvailable()
                If updateInfo.Available Then

                    ' WPF windows must be created and shown on the dispatcher thread, so the
                    ' prompt is queued there asynchronously.
                    Dispatcher.BeginInvoke(
                                Sub()
                                    Dim updaterWindow = New UpdaterWindow() With {
                                        .Owner = Me,
                                        .UpdateInfo = updateInfo
                                    }
                                    updaterWindow.ShowDialog()

                                    ' A True result from the updater closes the configuration
                                    ' dialog as well.
                                    If updaterWindow.Result Then
                                        Me.Close()
                                    End If

                                    updaterWindow.Close()
                                End Sub)

                End If

            Catch ex As Exception

            End Try

        End If

    End Sub

#End Region ' Private Methods

End Class ' Window

#Region " Converter "

''' <summary>
''' Binds one checkbox per FeedbackEnum bit. Convert remembers the whole flag value and reports
''' whether the parameter's bit is set; for example, value 5 with parameter 4 gives True, and with
''' parameter 2 gives False. ConvertBack toggles that bit on the remembered value: 5 Xor 4 = 1.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToFeedbackConverter
    Implements IValueConverter

#Region " Private Members "

    ''' <summary>
    ''' Shared by every binding that uses the same converter instance, so ConvertBack works on
    ''' whichever value Convert saw last.
    ''' </summary>
    Private _target As FeedbackEnum = 0

#End Region ' Private Members

#Region " Implementation of IValueConverter "

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        _target = CInt(value)

        Return (CInt(parameter) And _target) <> 0
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        _target = _target Xor CType(parameter, FeedbackEnum)

        Return _target
    End Function

#End Region ' Implementation of IValueConverter

End Class ' BooleanToFeedbackConverter

''' <summary>
''' Binds a pair of radio buttons to a 0/1 value. Convert returns True when the value equals the
''' parameter 0 or 1, and False for any other parameter.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToSmsTypeConverter
    Implements IValueConverter

#Region " Implementation of IValueConverter "

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Select Case parameter
            Case 1
                If (value = parameter) Then
                    Return True
                Else
                    Return False
                End If
            Case 0
                If (value = parameter) Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                Return False
        End Select

    End Function

    ''' <summary>
    ''' A checked button returns its own parameter, and an unchecked one returns the opposite
    ''' option: parameter 1 unchecked gives 0, and parameter 0 unchecked gives 1. Any other
    ''' parameter gives 0.
    ''' </summary>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

        Select Case parameter
            Case 1
                If (CBool(value)) Then
                    Return parameter
                Else
                    Return 0
                End If
            Case 0
                If (CBool(value)) Then
                    Return parameter
                Else
                    Return 1
                End If
            Case Else
                Return 0
        End Select


    End Function

#End Region ' Implementation of IValueConverter

End Class

''' <summary>
''' One-way converter that shows the first validation error's content, or an empty string when the
''' list is null or empty. ConvertBack throws.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class ErrorsToString
    Implements IValueConverter

#Region " Implementation of IValueConverter "

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        If (value Is Nothing) Then
            Return String.Empty
        End If

        Dim errors = DirectCast(value, IList(Of ValidationError))

        If (errors.Count = 0) Then
            Return String.Empty
        Else
            Return errors(0).ErrorContent
        End If


    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException("no implemented")
    End Function

#End Region

End Class

''' <summary>
''' Radio-style converter for signature type. Convert remembers the bound value and returns True
''' only when it equals the parameter as an Integer; because Equals is used, a value of another
''' numeric type never matches.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class BooleanToSignatureTypeConverter
    Implements IValueConverter
    Dim _value As Integer = 0

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        _value = value
        Return value.Equals(CInt(parameter))

    End Function

    ''' <summary>
    ''' True writes the button's parameter. False writes back the last converted value, leaving the
    ''' setting as it was.
    ''' </summary>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

        If (value) Then
            Return parameter
        Else
            Return _value
        End If

    End Function
End Class

''' <summary>
''' The bound value is a "page,left,top" string that three controls edit one part at a time. Convert
''' on an empty value returns 1, and a page of 0 is shown as 1. For example, "0,15,30" gives Page
''' "1", Left "15" and Top "30".
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class IntegerToSignaturePositionConverter
    Implements IValueConverter
    Dim _value As String = "0,0,0"

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        If (String.IsNullOrWhiteSpace(CStr(value))) Then Return 1

        _value = CStr(value)
        Dim arr() As String = _value.Split(",")

        Select Case parameter
            Case "Page"
                If CDbl(arr(0)) = 0 Then arr(0) = 1
                Return arr(0)

            Case "Top"
                Return arr(2)

            Case "Left"
                Return arr(1)

            Case Else
                Return 1
        End Select

    End Function

    ''' <summary>
    ''' Rebuilds the string from the last converted value, replacing one part. For example, stored
    ''' "2,15,30" with Top set to 45 gives "2,15,45". A stored page of 0 is written as 1, and an
    ''' unknown parameter returns the stored string unchanged.
    ''' </summary>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack


        Dim arr() As String = _value.Split(",")
        Dim formatString As String = "{0},{1},{2}"

        If CDbl(arr(0)) = 0 Then arr(0) = 1

        Select Case parameter
            Case "Page"
                _value = String.Format(formatString, value, arr(1), arr(2))
                Exit Select

            Case "Top"
                _value = String.Format(formatString, arr(0), arr(1), value)
                Exit Select

            Case "Left"
                _value = String.Format(formatString, arr(0), value, arr(2))
                Exit Select
        End Select

        Return _value

    End Function
End Class
''' <summary>
''' Reads the default value registered for IsInDesignModeProperty on FrameworkElement, which is
''' False at run time. A designer host that overrides this default makes the method return True.
''' </summary>
Public Class Helper
    Public Shared Function IsInDesignMode() As Boolean

        Dim propDesc = System.ComponentModel.DependencyPropertyDescriptor _
            .FromProperty(System.ComponentModel.DesignerProperties.IsInDesignModeProperty,
                          GetType(FrameworkElement))

        Return CBool(propDesc.Metadata.DefaultValue)
    End Function
End Class
#End Region

#Region "InvertedBooleanConverter"

''' <summary>
''' Negates the bound value in both directions through late-bound Not, so Boolean input gives its
''' inverse.
''' </summary>
<Localizability(LocalizationCategory.NeverLocalize)>
Public NotInheritable Class InvertedBooleanConverter
    Implements IValueConverter

#Region " Implementation of IValueConverter "

    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Return Not value
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Return Not value
    End Function

#End Region

End Class

#End Region
