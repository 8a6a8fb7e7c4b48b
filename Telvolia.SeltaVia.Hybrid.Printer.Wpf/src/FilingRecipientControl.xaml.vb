Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

''' <summary>
''' Lets the user keep the list of copy e-mail addresses held in the settings' e-mail transport,
''' using add and remove buttons whose bindings reach the list through the Settings property. Init
''' hands over the settings object, so later edits change that object's list in place. Adding asks
''' for an address in a modal input window. Addresses already in the list, ignoring case, are
''' rejected, as are addresses that fail EmailValidationRule. Only then is a new entry appended.
''' </summary>
Public Class FilingRecipientUserControl
    Implements INotifyPropertyChanged

    Public Delegate Sub IsBusyEventHandler(busy As Boolean, message As String)

    Public Event IsBusy As IsBusyEventHandler

    ''' <summary>
    ''' Starts as a default instance so the bindings have a source before Init runs.
    ''' </summary>
    Private _settings As New Core.Model.Settings


    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            ' Notifying "Settings" makes the ElementName bindings re-read the address list after
            ' Init replaces the object.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(settings As Core.Model.Settings)
        Me.Settings = settings
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub PriceListClick(sender As Object, e As RoutedEventArgs)
        Process.Start("explorer.exe", "https://portal.example/PriceList/OnlineFaxEMail")
        ' Marking the click handled stops it from bubbling to parent elements.
        e.Handled = True
    End Sub


    Private Sub RemoveEntryClick(sender As Object, e As RoutedEventArgs)
        Dim dc = DirectCast(sender, FrameworkElement).DataContext
        If dc IsNot Nothing Then
            ' The Remove button's DataContext is the list item from the template, so this removes
            ' exactly that entry.
            Me.Settings.EmailTransport.EmailAddresses.Remove(dc)
        End If
    End Sub

    Private Sub AddEntryClick(sender As Object, e As RoutedEventArgs)

        Dim Dialog As New InputBoxWindow


        Dialog.Owner = Window.GetWindow(Me)
        Dialog.Question = "Bitte geben Sie die Empfänger E-Mail-Adresse an:"

        ' ShowDialog returns a Nullable(Of Boolean), and If treats both Nothing and False as a
        ' cancel, so only a confirmed input continues.
        If Dialog.ShowDialog() Then


            Dim inList = Settings.EmailTransport.EmailAddresses.Where(Function(a) a.Email.ToLower() = Dialog.Result.ToLower()).FirstOrDefault()

            If inList IsNot Nothing Then
                MsgBox($"Die eingegebene E-Mail-Adresse ""{Dialog.Result}"" ist bereits in der Auflistung vorhanden.", MsgBoxStyle.Critical, "Verteiler E-Mail-Kopien")
                Dialog.Close()
                Exit Sub
            End If

            Dim validator = New EmailValidationRule()
            ' Validation uses the UI thread's current culture. An invalid address shows the rule's
            ' error text and is not added.
            Dim v = validator.Validate(Dialog.Result, System.Threading.Thread.CurrentThread.CurrentCulture)
            If Not v.IsValid Then
                MsgBox(v.ErrorContent, MsgBoxStyle.Critical, "Verteiler E-Mail-Kopien")
                Dialog.Close()
                Exit Sub
            End If


            ' The address is stored exactly as typed, without trimming or lowercasing.
            Dim nEntry As New CopyEmailAddress With {
                .Email = Dialog.Result
            }

            Settings.EmailTransport.EmailAddresses.Add(nEntry)
        End If

        Dialog.Close()
    End Sub



End Class
