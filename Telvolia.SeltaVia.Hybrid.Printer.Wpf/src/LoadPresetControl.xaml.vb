' Builds a list of presets from the preset service and lets the user apply one preset's settings
' onto a shared Settings object. Index 0 of the list is always a blank preset. Applying a preset
' always raises PresetLoading, copies the preset's settings with SettingsService.SetSettings, then
' raises PresetLoaded. The constructor calls LoadPresets before any caller can run Init. So a
' default preset found at construction is applied to the control's own Settings instance, and
' LoadDefaultPreset can apply it again after Init.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class LoadPresetControl
    Inherits UserControl
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Starts as a fresh instance so that loading during construction has a target; Init replaces
    ''' it with the caller's object, which later becomes the target of every SetSettings call.
    ''' </summary>
    Private _settings As New Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Settings
    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Event PresetLoaded()
    Public Event PresetLoading()
    Private _presetService As Telvolia.SeltaVia.Hybrid.Printer.Core.Services.PresetService
    Private _presetEntries As ListCollectionView

    Private _presetEntry As Preset

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _presetService = Telvolia.SeltaVia.Hybrid.Printer.Core.Services.PresetService.Instance
        LoadPresets()
    End Sub

    Public Sub Init(ByRef settings As Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Settings)
        _settings = settings
    End Sub

    Public Sub LoadPresets()
        Dim defaultEntry As Preset = Nothing
        Dim presets = New List(Of Preset)
        ' A blank placeholder at index 0; CanExecute demands SelectedIndex > 0, so this entry can
        ' never be loaded.
        presets.Add(New Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Preset())
        For Each strEntry As String In _presetService.GetPresetNames()
            Dim preset = _presetService.GetPresetByName(strEntry)
            ' Presets with a blank name are never taken as default; if several are marked default,
            ' the last one enumerated wins.
            If Not String.IsNullOrWhiteSpace(preset.Name) Then
                If preset.IsDefault = True Then defaultEntry = preset
            End If
            presets.Add(preset)
        Next
        ' A new view replaces the old one, so the change notification is needed for bindings to
        ' pick up the new list.
        _presetEntries = New ListCollectionView(presets)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PresetEntries"))
        If Not defaultEntry Is Nothing Then
            PresetEntry = defaultEntry
            RaiseEvent PresetLoading()
            Core.Services.SettingsService.SetSettings(_settings, defaultEntry.Settings)
            RaiseEvent PresetLoaded()
        End If
    End Sub

    Public ReadOnly Property PresetEntries As ListCollectionView
        Get
            Return _presetEntries
        End Get
    End Property

    Public Property PresetEntry As Preset
        Get
            Return _presetEntry
        End Get
        Set(value As Preset)
            _presetEntry = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PresetEntry"))
        End Set
    End Property

    Private Sub CommandLoadPreset_CanExecute(sender As Object, e As CanExecuteRoutedEventArgs)
        ' Count > 1 means at least one real preset exists besides the placeholder.
        e.CanExecute = PresetEntries IsNot Nothing AndAlso PresetEntries.Count > 1 AndAlso cboPresetList.SelectedIndex > 0
        e.Handled = True
    End Sub


    Private Sub CommandLoadPreset_Executed(sender As Object, e As ExecutedRoutedEventArgs)
        ' Reads the view's CurrentItem rather than PresetEntry, and records the preset name before
        ' its settings are copied.
        _settings.PresetName = PresetEntries.CurrentItem.Name
        RaiseEvent PresetLoading()
        Core.Services.SettingsService.SetSettings(_settings, PresetEntries.CurrentItem.Settings)
        RaiseEvent PresetLoaded()
        e.Handled = True
    End Sub

    Private Sub LoadPresetControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub

    Public Sub LoadDefaultPreset()
        ' Unlike LoadPresets, the first matching default wins here, and a default whose Settings
        ' is Nothing is skipped.
        For Each p As Telvolia.SeltaVia.Hybrid.Printer.Core.Model.Preset In PresetEntries
            If Not String.IsNullOrWhiteSpace(p.Name) AndAlso p.IsDefault AndAlso p.Settings IsNot Nothing Then
                PresetEntry = p
                RaiseEvent PresetLoading()
                Core.Services.SettingsService.SetSettings(_settings, p.Settings)
                RaiseEvent PresetLoaded()
                Exit For
            End If
        Next
    End Sub

    Private Sub cboPresetList_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboPresetList.SelectionChanged

    End Sub
End Class
