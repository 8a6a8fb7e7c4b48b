Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services
Imports Microsoft.VisualBasic.ApplicationServices
Public Class InfoPanel
    Inherits UserControl
    Implements INotifyPropertyChanged

#Region "Reload Event"

    ''' <summary>
    ''' Raised only at the end of a successful import, so the host can reread the settings, presets
    ''' and watcher entries the import has just replaced.
    ''' </summary>
    Public Event Reload()

#End Region

#Region "Private Fields"

    ''' <summary>
    ''' Stays Nothing until the control is loaded, so the three properties below return placeholder
    ''' values until then.
    ''' </summary>
    Private _app As ApplicationBase

    Private _telvoliaService As TelvoliaService
#End Region

#Region "Constructor"

    Public Sub New()
        InitializeComponent()

        ' Kept for the import, which asks it whether a post manager exists and which user groups
        ' it offers.
        _telvoliaService = TelvoliaService.Instance
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Bound for display and refreshed by the Loaded handler; returns a placeholder in the designer
    ''' or before load.
    ''' </summary>
    Public ReadOnly Property Version As String
        Get
            If (Helper.IsInDesignMode OrElse _app Is Nothing) Then
                Return "0.0.0.0"
            End If
            Return _app.Info.Version.Major & "." & _app.Info.Version.Minor & IIf(_app.Info.Version.Build > 0, "." & _app.Info.Version.Build, "")
        End Get
    End Property

    Public ReadOnly Property Product As String
        Get
            If (Helper.IsInDesignMode OrElse _app Is Nothing) Then
                Return "Development"
            End If
            Return _app.Info.ProductName
        End Get
    End Property

    Public ReadOnly Property Copyright As String
        Get
            If (Helper.IsInDesignMode OrElse _app Is Nothing) Then
                Return "(c) 2012 Development GmbH"
            End If
            Return _app.Info.Copyright
        End Get
    End Property

#End Region

#Region "Load Events"

    Private Sub InfoControl_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        ' Created here rather than in the constructor, then each bound property is announced as
        ' changed so bindings replace the placeholders with the real values.
        _app = New ApplicationBase
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Version)))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Copyright)))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Product)))
    End Sub

#End Region

#Region "Menu Events"

    ''' <summary>
    ''' Each menu handler starts explorer with a fixed address and ignores any failure, so a failed
    ''' launch never reaches the user; marking the event handled stops it from routing further.
    ''' </summary>
    Private Sub UrlPortal(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://letters.example")
        Catch ex As Exception
            ' Ignore
        End Try
        e.Handled = True
    End Sub

    Private Sub UrlFaq(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://letters.example/Static/FAQ")
        Catch ex As Exception
            ' Ignore
        End Try
        e.Handled = True
    End Sub

    Private Sub UrlPriceList(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://portal.letters.example/PriceList/PrintAndDelivery")
        Catch ex As Exception
            ' Ignore
        End Try
        e.Handled = True
    End Sub

    Private Sub UrlOverview(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://portal.letters.example/Jobs/Overview")
        Catch ex As Exception
            ' Ignore
        End Try
        e.Handled = True
    End Sub

    Private Sub UrlMediathek(sender As Object, e As RoutedEventArgs)
        Try
            Process.Start("explorer.exe", "https://letters.example/Static/Mediathek")
        Catch ex As Exception
            ' Ignore
        End Try
        e.Handled = True
    End Sub

#End Region

#Region "Button Click Events"

    ''' <summary>
    ''' Export writes the current settings, every preset looked up by name, and all watcher entries
    ''' as one serialized and encrypted object; import must decrypt with the same passphrase to read
    ''' it back.
    ''' </summary>
    Private Sub Button_Click_Export(sender As Object, e As RoutedEventArgs)
        Try
            Using sfd = New System.Windows.Forms.SaveFileDialog()
                sfd.Filter = "BriefManager Settings (*.bms)|*.bms"

                If sfd.ShowDialog() = Forms.DialogResult.OK Then
                    Dim output = New BriefManagerSettings()
                    output.Settings = SettingsService.Load(String.Empty)

                    For Each preset In PresetService.Instance.GetPresetNames()
                        output.Presets.Add(PresetService.Instance.GetPresetByName(preset))
                    Next

                    For Each w In WatcherService.Instance.GetEntries
                        output.Watcher.Add(w)
                    Next

                    ' The file is written only after serialization and encryption succeed, so an
                    ' exception in those steps leaves no file and shows the error message.
                    Dim encryptedXml = EncryptionService.Encrypt(XmlService.XMLSerialize(output), "<export-passphrase>")

                    IO.File.WriteAllText(sfd.FileName, encryptedXml)

                    MsgBox("Die Einstellungen wurden erfolgreich exportiert.", vbInformation, "BriefManager - Export")
                End If
            End Using
        Catch ex As Exception
            MsgBox("Fehler beim Exportieren der Einstellungen!", vbCritical, "BriefManager - Export")
        End Try
    End Sub

    ''' <summary>
    ''' Import replaces the stored settings, presets and watcher entries with the file's content,
    ''' optionally putting credentials the user enters into the settings and every preset.
    ''' </summary>
    Private Sub Button_Click_Import(sender As Object, e As RoutedEventArgs)
        Try
            Using ofd = New System.Windows.Forms.OpenFileDialog()
                ofd.Filter = "BriefManager Settings (*.bms)|*.bms"
                ofd.CheckFileExists = True
                ofd.CheckPathExists = True

                If ofd.ShowDialog() = Forms.DialogResult.OK Then
                    Dim input As BriefManagerSettings
                    Dim inputSettings = New Settings
                    Dim inputCheckAuth = False
                    Dim inputCheckPostManager = False

                    ' Cancelling the credential window returns before the file is read, so nothing
                    ' is changed.
                    If MsgBox("Möchten Sie neue Zugangsdaten für alle Einstellungen eingeben?", vbQuestion + vbYesNo, "BriefManager - Import") = vbYes Then
                        Dim authImport = New ImportAuthWindow With {
                                .Owner = Window.GetWindow(Me),
                                .WindowStartupLocation = WindowStartupLocation.CenterOwner
                            }

                        ' The window fills inputSettings, whose username and password are copied
                        ' into the settings and presets below when inputCheckAuth is set.
                        authImport.Init(inputSettings)

                        If Not authImport.ShowDialog() = True Then
                            MsgBox("Import abgebrochen!", vbInformation, "BriefManager - Import")
                            Return
                        Else
                            inputCheckAuth = True
                        End If
                    End If

                    Dim encryptedXml = IO.File.ReadAllText(ofd.FileName)
                    ' A wrong passphrase or malformed content throws here and lands in the catch
                    ' before anything is saved.
                    input = XmlService.XMLDeSerialize(Of BriefManagerSettings)(EncryptionService.Decrypt(encryptedXml, "<export-passphrase>"))

                    If inputCheckAuth Then
                        input.Settings.Authentication.Username = inputSettings.Authentication.Username
                        input.Settings.Authentication.Password = inputSettings.Authentication.Password

                        ' This decides whether presets get the post manager from inputSettings: it
                        ' is set to True when no post manager exists or the user picks one in the
                        ' window, and set to False when the file's group is among the user groups.
                        inputCheckPostManager = _telvoliaService.HasPostManager()
                        If Not inputCheckPostManager Then
                            input.Settings.PostManager = New PostManager
                            inputCheckPostManager = True
                        ElseIf (From g In _telvoliaService.PostManagerGetUserGroups Where g.Id = input.Settings.PostManager.Group).FirstOrDefault Is Nothing Then
                            Dim postmanagerImport = New ImportPostManagerWindow()

                            postmanagerImport.Init(inputSettings)
                            postmanagerImport.Owner = Window.GetWindow(Me)
                            postmanagerImport.WindowStartupLocation = WindowStartupLocation.CenterOwner

                            If Not postmanagerImport.ShowDialog() = True Then
                                MsgBox("Import abgebrochen!", vbInformation, "BriefManager - Import")
                                Return
                            Else
                                input.Settings.PostManager = inputSettings.PostManager
                            End If
                        Else
                            ' The file's group exists, so the settings and presets keep their own
                            ' post manager.
                            inputCheckPostManager = False
                        End If
                    End If

                    ' The import overwrites rather than merges: settings are saved, then all
                    ' presets and watcher entries are cleared and re-added; an exception after
                    ' this point leaves the earlier steps in place.
                    SettingsService.Save(input.Settings)
                    PresetService.Instance.ClearPresets()

                    For Each p In input.Presets
                        If inputCheckAuth Then
                            p.Settings.Authentication.Username = inputSettings.Authentication.Username
                            p.Settings.Authentication.Password = inputSettings.Authentication.Password

                            If inputCheckPostManager Then
                                p.Settings.PostManager = inputSettings.PostManager
                            End If
                        End If

                        PresetService.Instance.InsertPreset(p)
                    Next

                    WatcherService.Instance.ClearEntries()
                    For Each w In input.Watcher
                        WatcherService.Instance.Add(w)
                    Next

                    ' Raised before the message box so the host has reloaded by the time the user
                    ' reads it.
                    RaiseEvent Reload()
                    MsgBox("Die Einstellungen wurden erfolgreich importiert." + vbNewLine + "Sie müssen den Computer neu starten, um den Import abzuschließen.", vbInformation, "BriefManager - Import")
                End If
            End Using
        Catch ex As Exception
            MsgBox("Fehler beim Importieren der Einstellungen!", vbCritical, "BriefManager - Import")
        End Try
    End Sub

#End Region

#Region "Properties Changed"

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

#End Region
End Class
