' A dialog that lists the attachments of the configured PostManager group, lets the user select
' some, and previews one on request. Init must run after construction to load the list from the
' shared TelvoliaService instance. Adding only sets DialogResult True and leaves the selection in
' GridAttachments. Previews are fetched on a BackgroundWorker, with IsBusy and IsBusyContent
' raised for binding while the request runs, and the result is shown in a modal AddressPreview.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Media.Imaging
Imports Telvolia.SeltaVia.Hybrid.Printer.Core

Public Class PostManagerAddAttachments
	Inherits Window
	Implements INotifyPropertyChanged

	''' <summary>
	''' A fresh Settings object keeps the property non-null until Init replaces it.
	''' </summary>
	Private _settings As Core.Model.Settings = New Model.Settings()
	Private _telvoliaService As Services.TelvoliaService
	Private _isBusy As Boolean
	Private _isBusyContent As String
	Private _attachments As ListCollectionView


	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged


	Public Property IsBusy As Boolean
		Get
			Return _isBusy
		End Get
		Set(value As Boolean)
			_isBusy = value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusy"))
		End Set
	End Property


	Public Property IsBusyContent As String
		Get
			Return _isBusyContent
		End Get
		Set(value As String)
			_isBusyContent = value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsBusyContent"))
		End Set
	End Property

	Public Property Attachments As ListCollectionView
		Get
			Return _attachments
		End Get
		Set(value As ListCollectionView)
			_attachments = value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Attachments"))
		End Set
	End Property

	''' <summary>
	''' EnableButton is computed from the grid and has no setter, so the SelectionChanged handler
	''' raises its notification explicitly.
	''' </summary>
	Public ReadOnly Property EnableButton As Boolean
		Get
			Return Me.GridAttachments.SelectedItems.Count > 0
		End Get
	End Property

	Public Property Settings As Model.Settings
		Get
			Return _settings
		End Get
		Set(value As Model.Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	Public Sub New()
		' Dieser Aufruf ist erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
		_telvoliaService = Services.TelvoliaService.Instance
	End Sub

	Public Sub Init(settings As Model.Settings)
		Me.Settings = settings

		' This fetches the group's attachments with a second argument of 0 and wraps them in a new
		' view, replacing any earlier list.
		Me.Attachments = New ListCollectionView(Me._telvoliaService.PostManagerGetAttachments(Me.Settings.PostManager.Group, 0))

		' The selection is cleared so nothing is preselected after the list loads.
		Me.GridAttachments.SelectedItems.Clear()
	End Sub

	Private Sub ShowAttachment(sender As Object, e As RoutedEventArgs)
		' The button's Tag identifies the attachment and becomes the worker's argument.
		Dim myButton As Button = DirectCast(sender, Button)

		Dim worker As New BackgroundWorker
		AddHandler worker.DoWork, AddressOf PreviewAttachment
		AddHandler worker.RunWorkerCompleted, AddressOf PreviewAttachmentCompleted

		worker.RunWorkerAsync(myButton.Tag)

		' Marking the event handled stops the routed click from bubbling to parent elements.
		e.Handled = True
	End Sub

	Private Sub PreviewAttachment(sender As Object, e As DoWorkEventArgs)
		SetBusy("Anlage wird abgerufen.")

		' e.Argument is the Tag from ShowAttachment. An exception thrown here reaches the
		' completed handler as e.Error.
		e.Result = _telvoliaService.GetPostManagerAttachmentPreview(Me.Settings, e.Argument)
	End Sub

	Private Sub PreviewAttachmentCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)

		' On success the fetched image goes into an AddressPreview owned by this window. On
		' failure a message box appears instead. In both cases the busy state is cleared
		' afterwards.
		If e.Error Is Nothing Then
			Dim win As New AddressPreview
			win.SetImage(e.Result)
			win.Owner = Window.GetWindow(Me)
			win.ShowDialog()
			win.Close()
		Else
			MsgBox("Fehler beim Abrufen der Anlage.", MsgBoxStyle.Critical, "BriefManager - Anlage anzeigen")
		End If

		RemoveBusy()
	End Sub

	Private Sub AddSelectedButton(sender As Object, e As RoutedEventArgs)
		Me.DialogResult = True
	End Sub

	Private Sub GridAttachments_SelectionChanged_1(sender As Object, e As SelectionChangedEventArgs)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EnableButton"))
	End Sub

	Private Sub PostManagerAddAttachments_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		Try
			Using stream As Stream = Application.GetResourceStream(New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")).Stream
				Me.Icon = BitmapFrame.Create(stream, BitmapCreateOptions.IgnoreColorProfile, BitmapCacheOption.OnLoad)
				stream.Dispose()
			End Using
		Catch ex As Exception

		End Try
	End Sub

	Private Sub SetBusy(message As String)
		' The displayed text is a fixed wait line, a line break, and then the specific message,
		' for example the wait line followed by "Anlage wird abgerufen.".
		Me.IsBusyContent = "Bitte haben Sie einen Augenblick Geduld." & Environment.NewLine & message
		Me.IsBusy = True
	End Sub

	Private Sub RemoveBusy()
		' Only the flag is reset; IsBusyContent keeps its last text until the next SetBusy.
		Me.IsBusy = False
	End Sub

End Class
