''' <summary>
''' Lets the user pick a copy printer. At construction it wraps the names from
''' Core.Services.Tools.GetPrinters in PrinterEntry objects inside a ListCollectionView for binding.
''' A name written to PrinterEntry is copied straight into Settings.CopyPrinter.Name. Settings
''' should be supplied through Init before a selection is made, since the setter writes into
''' whichever Settings object is held at that moment.
''' </summary>
Public Class PrinterSelectionControl
	Implements System.ComponentModel.INotifyPropertyChanged

	Private _printerEntries As System.Windows.Data.ListCollectionView
	Private _printer As String
	Private _settings As New Core.Model.Settings

	Public Property Settings As Core.Model.Settings
		Get
			Return _settings
		End Get
		Set(value As Core.Model.Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	Public Sub Init(settings As Core.Model.Settings)
		Me.Settings = settings
	End Sub

	Public Sub New()


		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		Dim printers As New List(Of PrinterEntry)
		' The printer list is read once here; printers added later do not appear until a new
		' control is built.
		For Each printer As String In Core.Services.Tools.GetPrinters()
			printers.Add(New PrinterEntry(printer))
		Next
		Me.PrinterEntries = New System.Windows.Data.ListCollectionView(printers)
	End Sub

	Public ReadOnly Property IsInError As Boolean
		Get
			' Counts both no selection (-1) and the first list entry (0) as an error.
			Return cboPrinter.SelectedIndex <= 0
		End Get
	End Property

	Public Property PrinterEntries As System.Windows.Data.ListCollectionView
		Get
			Return _printerEntries
		End Get
		Set(ByVal value As System.Windows.Data.ListCollectionView)
			_printerEntries = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("PrinterEntries"))
		End Set
	End Property

	Public Property PrinterEntry As String
		Get
			Return _printer
		End Get
		Set(ByVal value As String)
			_printer = value
			Settings.CopyPrinter.Name = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("PrinterEntry"))
		End Set
	End Property

	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

End Class

Public Class PrinterEntry
	Public Property Name As String

	Public Sub New(name As String)
		Me.Name = name
	End Sub

End Class
