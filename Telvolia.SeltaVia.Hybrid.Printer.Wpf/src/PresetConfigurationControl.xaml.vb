' A WPF control for managing named presets of the shared print Settings: creating, loading,
' saving, renaming and deleting them, marking one as default, and showing WCR text built from a
' preset. Init must receive the Settings object first; it stores it and passes it on to every
' embedded child control. The Loaded handler fetches PresetService and builds the preset list, so
' the preset commands rely on the control having loaded. Each command handler checks the selected
' Preset and the _isBusy flag. Busy and signature events from child controls are passed up to the
' host.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Media
Imports Telvolia.SeltaVia.Hybrid.Common.Wcr
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports log4net

''' <summary>
''' Interaction logic for PresetConfigurationControl.xaml
''' </summary>
Partial Public Class PresetConfigurationControl
    Inherits UserControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Used only by the two default-flag handlers, which log the exception before showing an error
    ''' box.
    ''' </summary>
    Private Shared ReadOnly _logger As ILog = LogManager.GetLogger(GetType(PresetConfigurationControl))

    Public Event ReloadSettings(ByVal settings As Settings)
    ''' <summary>
    ''' Carries a busy flag and a status message; the message is String.Empty when busy is cleared.
    ''' </summary>
    Public Event IsBusy(ByVal busy As Boolean, ByVal message As String)

    Public Event ShowSignatureAuthentication()

    ''' <summary>
    ''' Raised at the end of every LoadPresets rebuild, so listeners can refresh anything that
    ''' depends on the preset list.
    ''' </summary>
    Public Event PresetEntriesChanged()
    ''' <summary>
    ''' Raised after a preset has been loaded into the current Settings, so the host can persist the
    ''' result.
    ''' </summary>
    Public Event SaveSettings()

    Private _telvoliaService As TelvoliaService

    Private _wcrService As WcrService

    Private _presetService As PresetService

    ''' <summary>
    ''' Stays Nothing until the first LoadPresets call; every rebuild replaces it with a new view
    ''' rather than changing the old one.
    ''' </summary>
    Private _presets As ListCollectionView

    ''' <summary>
    ''' True only between SetBusy and DisableBusy; every CanExecute handler below checks it, so
    ''' preset commands are disabled while WCR text is being built.
    ''' </summary>
    Private _isBusy As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so that _settings_Changed runs on Settings.Changed; VB moves that
    ''' handler to the new object whenever the Settings setter replaces it.
    ''' </summary>
    Private WithEvents _settings As New Settings()

    Property Settings As Settings
        Get
            Return _settings
        End Get
        Set
            _settings = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Settings)))
        End Set
    End Property

    ReadOnly Property Presets As ListCollectionView
        Get
            Return _presets
        End Get
    End Property

    Private _deliverMethods As ListCollectionView

    Property DeliverMethods As ListCollectionView
        Get
            Return _deliverMethods
        End Get
        Set
            _deliverMethods = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(DeliverMethods)))
        End Set
    End Property


    ''' <summary>
    ''' Nothing while no preset is selected; the command handlers also require Preset.Settings to be
    ''' set before they act.
    ''' </summary>
    Private _preset As Preset = Nothing

    Property Preset As Preset
        Get
            Return _preset
        End Get
        Set
            _preset = Value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Preset)))
        End Set
    End Property

    ''' <summary>
    ''' The delivery choices are built before Settings is assigned, so bindings to DeliverMethods
    ''' already have items when the Settings change is announced. Every child receives the same
    ''' Settings instance, so their edits all go to one object.
    ''' </summary>
    Public Sub Init(ByRef settings As Settings)
        Dim deliverMethodList As List(Of ListItemInteger) = New List(Of ListItemInteger)
        deliverMethodList.Add(New ListItemInteger With {.Title = "kein Einschreiben", .Value = Core.Definitions.RegisteredLetter.None})
        deliverMethodList.Add(New ListItemInteger With {.Title = "Einschreiben (Einwurf)", .Value = Core.Definitions.RegisteredLetter.Throw})
        DeliverMethods = New ListCollectionView(deliverMethodList)
        Me.Settings = settings
        PrintSettingsPrint1.Init(settings)
        PostManagerControl1.Init(settings)
        OnlinebriefPrint1.Init(settings)
        SmtpConfigurationControl1.Init(settings)
        FilingSenderControl1.Init(settings)
        FilingRecipientControl1.Init(settings)
        SignaturePrintControl1.Init(settings)
        DeMailConfigurationControl1.Init(settings)
        CopiesConfigurationControl1.Init(settings)
        Me.copiesControl1.Init(settings)
        ' These two values depend on _telvoliaService, which is assigned in the constructor and
        ' not by a property setter, so bindings are told to read them again here.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(HasPostManager)))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(HasDeMail)))
    End Sub

    ReadOnly Property HasPostManager As Boolean
        Get
            ' Returns False instead of failing when no service instance is available.
            If _telvoliaService Is Nothing Then Return False
            Return _telvoliaService.HasPostManager()
        End Get
    End Property

    ReadOnly Property HasDeMail As Boolean
        Get
            If _telvoliaService Is Nothing Then Return False
            Return _telvoliaService.HasDeMail()
        End Get
    End Property

    ''' <summary>
    ''' The preset service is not fetched here; the Loaded handler gets it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        _telvoliaService = TelvoliaService.Instance
        _wcrService = WcrService.Instance

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CommandPresetLoad_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetLoad_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        ' Loading replaces the current settings with the preset's settings, so the user must
        ' confirm with Yes first.
        Dim result As MsgBoxResult = MsgBox("Alle aktuellen Einstellungen gehen verloren." & Environment.NewLine & "Möchten Sie die Voreinstellung wirklich laden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "BriefManager - Voreinstellungen")

        If result = MsgBoxResult.Yes Then
            ' The first argument is the target: here the current Settings are filled from the
            ' preset, and the reverse call below fills a preset from the current Settings.
            SettingsService.SetSettings(Settings, Preset.Settings)
            RaiseEvent SaveSettings()
        End If

        e.Handled = True
    End Sub

    Private Sub CommandPresetNew_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetNew_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim objWin As New InputBoxWindow
        objWin.Owner = Window.GetWindow(Me)
        objWin.Title = "Neue Voreinstellung"
        objWin.Question = "Bitte geben Sie einen Namen für die neue Voreinstellung an:"

        If objWin.ShowDialog() Then
            ' Names identify presets, so an existing preset with the entered name stops creation.
            Dim presetObject As Object = _presetService.GetPresetByName(objWin.Result)

            If Not presetObject Is Nothing Then
                MsgBox("schon vorhanden", MsgBoxStyle.Critical, "Neue Voreinstellung speichern")
                Exit Sub
            End If

            ' The new preset gets its own new Settings instance, filled from the current settings,
            ' rather than holding a reference to the shared object.
            Dim p As New Preset With {.Name = objWin.Result, .Settings = New Settings()}
            SettingsService.SetSettings(p.Settings, Settings)
            _presetService.InsertPreset(p)
            ' The list is rebuilt before the selection is set, so the new preset is among the
            ' reloaded entries.
            LoadPresets()
            Preset = p
        End If

        objWin.Close()
        e.Handled = True
    End Sub

    Private Sub CommandPresetSave_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetSave_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        ' Writes the current settings into the selected preset, then persists it through
        ' UpdatePreset.
        SettingsService.SetSettings(Preset.Settings, Settings)
        _presetService.UpdatePreset(Preset)
        MsgBox("Die Einstellung in der Voreinstellung wurden aktualisiert.", MsgBoxStyle.Information, "BriefManager - Voreinstellungen")
        e.Handled = True
    End Sub

    Private Sub CommandPresetRename_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetRename_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Dim objWin As New InputBoxWindow
        objWin.Owner = Window.GetWindow(Me)
        objWin.Title = "Voreinstellung umbennen"
        objWin.Question = "Bitte geben Sie den neuen Namen für die ausgewählte Voreinstellung an:"
        ' The dialog opens with the current name filled in.
        objWin.Result = Preset.Name

        If objWin.ShowDialog() Then
            Dim presetObject As Object = _presetService.GetPresetByName(objWin.Result)

            ' A match on the preset's own name is allowed, so confirming an unchanged name, for
            ' example "A" to "A", does not count as a duplicate.
            If Not presetObject Is Nothing AndAlso objWin.Result <> Preset.Name Then
                MsgBox("schon vorhanden", MsgBoxStyle.Critical, "Voreinstellung umbennen")
                Exit Sub
            End If
            ' Renaming is done as a delete under the old name and an insert under the new one,
            ' because the service looks presets up and deletes them by name.
            _presetService.DeletePreset(Preset.Name)
            Preset.Name = objWin.Result
            _presetService.InsertPreset(Preset)
            LoadPresets()
            ' Assigning the property to itself runs its setter, which raises PropertyChanged so
            ' bindings show the new name after the list rebuild.
            Preset = Preset
        End If

        objWin.Close()
        e.Handled = True
    End Sub

    Private Sub CommandPresetDelete_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetDelete_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        _presetService.DeletePreset(Preset.Name)
        LoadPresets()
        e.Handled = True
    End Sub

    Private Sub CommandPresetSetDefault_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' This handler needs IsDefault to be False, and RemoveDefault needs it to be True, so for
        ' a valid selection only one of the two commands is enabled.
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Not Preset.IsDefault AndAlso Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetRemoveDefault_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Preset.IsDefault AndAlso Not _isBusy
        e.Handled = True
    End Sub

    Private Sub CommandPresetWcr_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        e.CanExecute = Not Preset Is Nothing AndAlso Not Preset.Settings Is Nothing AndAlso Not _isBusy
        e.Handled = True
    End Sub

    ''' <summary>
    ''' First clears the flag on every listed preset that has it and saves each one, then flags and
    ''' saves the selection, so that the selected preset is the only default in the list. A failure
    ''' partway is logged and reported, and the changes already saved stay in place.
    ''' </summary>
    Private Sub CommandPresetSetDefault_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Try
            Dim p As Preset
            For Each p In Presets
                ' Entries whose Name is Nothing, empty or whitespace are never written back
                ' through UpdatePreset.
                If Not String.IsNullOrWhiteSpace(p.Name) Then
                    If p.IsDefault Then
                        p.IsDefault = False
                        _presetService.UpdatePreset(p)
                    End If
                End If
            Next p

            Preset.IsDefault = True
            _presetService.UpdatePreset(Preset)
        Catch e2 As Exception
            _logger.Error("Exception", e2)
            MsgBox("Fehler beim Speichern der Standard-Einstellung.", MsgBoxStyle.Critical, "BriefManager - Voreinstellungen")
        End Try

        e.Handled = True
    End Sub

    Private Sub CommandPresetRemoveDefault_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        Try
            Dim p As Preset
            For Each p In Presets
                If Not String.IsNullOrWhiteSpace(p.Name) Then
                    If p.IsDefault Then
                        p.IsDefault = False
                        _presetService.UpdatePreset(p)
                    End If
                End If
            Next p

            ' The selected Preset may be a different object from the matching list entry, so its
            ' flag is checked and saved on its own; if it is the same object, the loop has already
            ' cleared it and this step is skipped.
            If Preset.IsDefault Then
                Preset.IsDefault = False
                _presetService.UpdatePreset(Preset)
            End If
        Catch e2 As Exception
            _logger.Error("Exception", e2)
            MsgBox("Fehler beim Speichern der Standard-Einstellung.", MsgBoxStyle.Critical, "BriefManager - Voreinstellungen")
        End Try

        e.Handled = True
    End Sub

    Private Sub CommandPresetWcr_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        ' Setting busy first disables every preset command until the modal result window closes
        ' and DisableBusy runs.
        SetBusy("Weißtext wird erstellt.")

        ' The text is built from the selected preset's settings as converted by ToWcr, together
        ' with its name and whether PostManager is available.
        Dim wcr As String = _wcrService.Create(SettingsService.ToWcr(Preset.Settings), Preset.Name, _telvoliaService.HasPostManager)
        Dim result As New ResultWcr()
        result.Owner = Window.GetWindow(Me)
        result.TextContent = wcr
        result.ShowDialog()

        DisableBusy()
        e.Handled = True
    End Sub

    Private Sub PresetConfigurationControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        _presetService = PresetService.Instance

        ' Loaded can fire more than once, for example when the control re-enters the visual tree,
        ' so the list is only built the first time.
        If _presets Is Nothing Then
            LoadPresets()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new list that starts with an empty Preset, followed by each stored preset fetched
    ''' by name; two stored names "A" and "B" give three entries: blank, A, B.
    ''' </summary>
    Sub LoadPresets()
        Dim list As New List(Of Preset)
        list.Add(New Preset())

        For Each presetname As String In _presetService.GetPresetNames()
            Dim presetItem As Preset = _presetService.GetPresetByName(presetname)
            list.Add(presetItem)
        Next

        _presets = New ListCollectionView(list)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Presets)))
        RaiseEvent PresetEntriesChanged()
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' One handler relays IsBusy from both child controls unchanged; it does not set _isBusy, so a
    ''' busy child does not disable the preset commands.
    ''' </summary>
    Private Sub PostManagerControl1_IsBusy(busy As Boolean, message As String) Handles PostManagerControl1.IsBusy, SmtpConfigurationControl1.IsBusy
        RaiseEvent IsBusy(busy, message)
    End Sub

    Private Sub OnlinebriefPrint1_ShowSignatureAuthentication() Handles OnlinebriefPrint1.ShowSignatureAuthentication
        RaiseEvent ShowSignatureAuthentication()
    End Sub

    Private Sub SetBusy(message As String)
        _isBusy = True
        RaiseEvent IsBusy(True, message)
    End Sub

    Private Sub DisableBusy()
        _isBusy = False
        RaiseEvent IsBusy(False, String.Empty)
    End Sub

    ''' <summary>
    ''' Holds the last computed error state, so that an ErrorBrush change is only announced when
    ''' that state flips.
    ''' </summary>
    Private _inError As Boolean = False

    ''' <summary>
    ''' When Circular is active, exactly one of the WCR text and a page count above zero must be
    ''' given. For example, text with 0 pages or no text with 3 pages is valid, while text with 2
    ''' pages or no text with 0 pages is an error. Missing controls or an exception give False.
    ''' </summary>
    ReadOnly Property IsInError As Boolean
        Get
            Dim inError As Boolean = False

            ' This early return happens before the Try block, so _inError keeps its old value
            ' while Circular is inactive.
            If Not Settings.Circular.Active Then
                Return False
            End If

            Try
                If txtPages Is Nothing OrElse txtWcr Is Nothing Then
                    inError = False
                ElseIf Not String.IsNullOrWhiteSpace(txtWcr.Text) AndAlso txtPages.Value > 0 Then
                    inError = True
                ElseIf String.IsNullOrWhiteSpace(txtWcr.Text) AndAlso txtPages.Value = 0 Then
                    inError = True
                End If
            Catch ex As Exception
            Finally
                ' Reading ErrorBrush can raise its own change notification here; the next read
                ' finds the same value, so the notifications stop.
                If Not _inError = inError Then
                    _inError = inError
                    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ErrorBrush)))
                End If
            End Try

            Return inError
        End Get
    End Property

    ''' <summary>
    ''' A new brush is created on each read: red while IsInError is True and black otherwise.
    ''' </summary>
    ReadOnly Property ErrorBrush As Brush
        Get
            If IsInError Then
                Return New SolidColorBrush(Color.FromRgb(255, 0, 0))
            Else
                Return New SolidColorBrush(Color.FromRgb(0, 0, 0))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Any change to the settings makes bindings read ErrorBrush again, and that read evaluates
    ''' IsInError again.
    ''' </summary>
    Private Sub _settings_Changed() Handles _settings.Changed
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(ErrorBrush)))
    End Sub

End Class
