' A WPF panel lets the user choose whether the signature image from the shared SignatureService is
' stored in the print settings. It exposes bindable flags derived from those settings. Init must
' run after construction: it assigns Settings and caches HasImage from the service. Until then,
' HasImage stays False. The radio-button handlers write or clear Settings.Signature.SignatureImage
' and then re-raise the two derived flags, because nothing else notifies bindings of them.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Partial Public Class SignaturePrintPanel
	Inherits UserControl
	Implements INotifyPropertyChanged

	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Private _signatureService As SignatureService
	Private _settings As New Settings
	''' <summary>
	''' The setter announces only "Settings", so Init separately raises the flags computed from it.
	''' </summary>
	Property Settings As Settings
		Get
			Return _settings
		End Get
		Set(ByVal value As Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	Public Sub Init(ByRef newSettings As Settings)
		Me.Settings = newSettings
		' This is a snapshot taken once per Init, so later changes in the service are not seen
		' until Init is called again.
		_hasImage = _signatureService.HasImage()
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("HasImage"))
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsImageSet"))
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsNotImageSet"))
	End Sub

	Private _hasImage As Boolean = False
	Public ReadOnly Property HasImage As Boolean
		Get
			Return _hasImage
		End Get
	End Property

	''' <summary>
	''' Computed on each read, so a whitespace-only path also counts as not set.
	''' </summary>
	Public ReadOnly Property IsImageSet As Boolean
		Get
			Return (Not String.IsNullOrWhiteSpace(Settings.Signature.SignatureImage))
		End Get
	End Property

	Public ReadOnly Property IsNotImageSet As Boolean
		Get
			Return (String.IsNullOrWhiteSpace(Settings.Signature.SignatureImage))
		End Get
	End Property

	Private Sub rdbUseImage_Checked_1(sender As Object, e As RoutedEventArgs)
		' The image is copied from the service at the moment of checking, not taken from the
		' HasImage snapshot.
		Settings.Signature.SignatureImage = _signatureService.GetImage()
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsNotImageSet"))
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsImageSet"))
	End Sub

	Private Sub rdbUseImage_Unchecked_1(sender As Object, e As RoutedEventArgs)
		Settings.Signature.SignatureImage = String.Empty
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsNotImageSet"))
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsImageSet"))
	End Sub

	''' <summary>
	''' Re-raising on load refreshes bindings against whatever Settings holds when the control
	''' appears.
	''' </summary>
	Private Sub SignaturePrintControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsNotImageSet"))
		RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("IsImageSet"))
	End Sub

	Public Sub New()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		_signatureService = SignatureService.Instance
	End Sub
End Class
