' A WPF dialog for a SafeTransfer job that shows the files it was given with their sizes, shows a
' security level, takes a recipient e-mail address and can report the job's price. The caller
' supplies Settings and then SetFiles before showing the window, and both raise PropertyChanged so
' that bound controls refresh. OK writes the address into Settings.DataSafe.Recipient and closes
' with DialogResult True. Escape closes the window without setting DialogResult.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Windows
Imports System.Windows.Input
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class SafeTransferInputWindow
    Implements INotifyPropertyChanged
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _files As New List(Of String)
    Private _security_level As Integer = 1
    Private _settings As Settings
    Private _telvolia_service As TelvoliaService

    ''' <summary>
    ''' Builds one line per file from its name and its size on disk, read through FileInfo on each
    ''' get, so "a.pdf" of 2048 bytes gives "a.pdf (2048 bytes)". An empty list gives the fixed
    ''' message instead.
    ''' </summary>
    Public ReadOnly Property FilesList As String
        Get
            If Not _files.Any Then Return "Keine Dateien übergeben!"
            Dim result As New StringBuilder
            For Each file In _files
                Dim info As New FileInfo(file)
                result.AppendLine($"{info.Name} ({info.Length} bytes)")
            Next
            Return result.ToString()
        End Get
    End Property

    Public ReadOnly Property SecurityLevel As String
        Get
            Return $"Stufe: {_security_level.ToString()}"
        End Get
    End Property

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(value As Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(Settings)))
        End Set
    End Property

    ''' <summary>
    ''' Goes through the Settings property so that the change notification is raised.
    ''' </summary>
    Public Sub SetSettings(ByRef newSettings As Settings)
        Me.Settings = newSettings
    End Sub

    ''' <summary>
    ''' The list reference is stored as given. Both display properties are computed on read, so they
    ''' are notified here by name.
    ''' </summary>
    Public Sub SetFiles(files As List(Of String), level As Integer)
        _files = files
        _security_level = level
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(FilesList)))
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(SecurityLevel)))
    End Sub

    Private Sub Button_Click_Ok(sender As Object, e As RoutedEventArgs)
        ' The address is written into the shared Settings object, so the caller can read it after
        ' the dialog returns True.
        Settings.DataSafe.Recipient = EmailInputTextBox.Text
        Me.DialogResult = True
        Me.Close()
    End Sub

    Private Sub Button_Click_Costs(sender As Object, e As RoutedEventArgs)
        Try
            ' Test mode skips the service and reports zero. Otherwise the price depends on
            ' settings, level and file count, and 1234.5 formats as "1,234.50" under an English
            ' culture.
            If Me.Settings.Testmode Then
                MsgBox("Die Kosten für diesen Auftrag in " & SecurityLevel & " im Testmodus betragen 0.00 €", vbInformation, "SafeTransfer")
            Else
                Dim price_result As PriceResult = _telvolia_service.CalculatePriceSafeTransfer(Settings, _security_level, _files.Count)
                Dim price As String = $"{price_result.PriceVAT:#,##0.00} € (Netto: {price_result.Price:#,##0.00} €)."
                MsgBox("Die Kosten für diesen Auftrag in " & SecurityLevel & " betragen " & price, vbInformation, "SafeTransfer")
            End If
            e.Handled = True
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' PreviewKeyDown tunnels from the window down, so Escape closes the window even while the
    ''' e-mail box has focus.
    ''' </summary>
    Private Sub Window_PreviewKeyDown(sender As Object, e As KeyEventArgs)
        If e.Key = Key.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub SafeTransferInputWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' The service is only fetched here, so the cost button depends on the window having
        ' loaded.
        _telvolia_service = TelvoliaService.Instance
        Me.EmailInputTextBox.Focus()
    End Sub

    Private Sub Button_Click_AdrBook(sender As Object, e As RoutedEventArgs)
        MsgBox("Adressbuch", MsgBoxStyle.Information)
    End Sub
End Class
