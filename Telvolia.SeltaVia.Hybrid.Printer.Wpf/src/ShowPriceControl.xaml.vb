' Shows the expected cost of a print job in the text block tb, recomputing it on a background
' worker whenever the held Settings report a price-relevant change. UpdatePrice starts at most one
' worker at a time; a request made while one runs sets a pending flag, and the completion handler
' then starts one more run, so a burst of changes collapses into a single recalculation. The
' worker never touches tb directly but queues each update to the application dispatcher. InitFile
' must be called first so the job file and Settings are in place before the first price request.
Imports System.Windows
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Extensions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.Windows.Documents
Imports System.Windows.Markup

Public Class ShowPriceControl
	Implements System.ComponentModel.INotifyPropertyChanged

	Private WithEvents _settings As New Core.Model.Settings


	Private _is_calculating As Boolean = False
	Private _waiting_calc As Boolean = False
	Private _file As String = String.Empty

	''' <summary>
	''' When True, Changed events from Settings are ignored; a direct UpdatePrice or InitFile call
	''' still computes.
	''' </summary>
	Private _ignore_changes As Boolean = False

	Public Property IgnoreChanges As Boolean
		Get
			Return _ignore_changes
		End Get
		Set(value As Boolean)
			_ignore_changes = value
		End Set
	End Property

	''' <summary>
	''' Replaced only when the worker ends with an unhandled error.
	''' </summary>
	Private _display_text As String = "Auftragskosten ..."

	Public Property DisplayText As String
		Get
			Return _display_text
		End Get
		Set(value As String)
			_display_text = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("DisplayText"))
		End Set
	End Property

	Private ReadOnly Property TelvoliaService As Core.Services.TelvoliaService
		Get
			Return Core.Services.TelvoliaService.Instance
		End Get
	End Property

	Public Property Settings As Core.Model.Settings
		Get
			Return _settings
		End Get
		Set(value As Core.Model.Settings)
			_settings = value
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("Settings"))
		End Set
	End Property

	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	Public Sub InitFile(ByRef settings As Core.Model.Settings, file As String)
		_file = file
		Me.Settings = settings
		UpdatePrice()
	End Sub

	''' <summary>
	''' The flag tells whether the change affects the price; other changes are ignored here.
	''' </summary>
	Private Sub _settings_Changed(price As Boolean) Handles _settings.Changed
		If IgnoreChanges Then
			Return
		End If
		If price Then
			UpdatePrice()
		End If

	End Sub

	Public Sub UpdatePrice()
		' Three requests during one run set the flag three times but lead to just one follow-up
		' run.
		If _is_calculating = True Then
			_waiting_calc = True
		Else
			_is_calculating = True
			Dim worker = New System.ComponentModel.BackgroundWorker()
			AddHandler worker.DoWork, AddressOf CalculatePrice
			AddHandler worker.RunWorkerCompleted, AddressOf CalculatePriceCompleted
			worker.RunWorkerAsync()
		End If

	End Sub

	Private Sub CalculatePrice(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
		Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																tb.Inlines.Clear()
																tb.Text = "Kosten werden berechnet..."
															End Sub)
		' Branches are checked in order: test mode, then circular letter, then whether contingent
		' pricing is shown; only the last case calls the service.
		If Settings.Testmode Then
			e.Result = "Im Testmodus wird der Auftrag durch unser System verarbeitet, jedoch nicht an den Empfänger versendet."
			Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																	tb.Inlines.Clear()
																	tb.Inlines.Add(New Documents.Run(CType(e.Result, String)) With {.Foreground = Windows.Media.Brushes.Red})
																End Sub)
		Else
			If Settings.Circular.Active Then
				e.Result = "Die Kosten für einen Serienbrief werden Ihnen nach der Übertragung im Portal angezeigt."
				Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																		tb.Inlines.Clear()
																		tb.Inlines.Add(New Documents.Run(CType(e.Result, String)) With {.Foreground = Windows.Media.Brushes.Green})
																	End Sub)
			Else
				If Not Settings.FunctionVisibility.ContingentPrice Then
					e.Result = "Die Kosten für diesen Auftrag werden Ihnen im Portal angezeigt."
					Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																			tb.Inlines.Clear()
																			tb.Inlines.Add(New Documents.Run(CType(e.Result, String)) With {.Foreground = Windows.Media.Brushes.Green})
																		End Sub)

				Else
					Try
						' Any exception from the service call lands in the Catch and shows a red
						' prompt, so it never reaches e.Error.
						Dim price As Core.Model.PriceResult = TelvoliaService.CalculatePrice(Settings, _file, PrintModeEnum.Print)

						' When Signatures is above 1 nothing is queued, so the "calculating" text
						' stays visible.
						If price.Signatures <= 1 Then
							Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																					tb.Inlines.Clear()
																					tb.Inlines.Add("Die Kosten für diesen Auftrag betragen: ")
																					' Amounts use the current culture, e.g. 1234.5 shows
																					' as 1.234,50 under German settings.
																					tb.Inlines.Add(New Documents.Run($"{price.PriceVAT:#,##0.00} € ") With {.FontWeight = FontWeights.Bold})
																					tb.Inlines.Add("(")
																					tb.Inlines.Add(New Documents.Run($"{price.Price:#,##0.00} € ") With {.FontWeight = FontWeights.Bold})
																					tb.Inlines.Add("Netto")
																					tb.Inlines.Add(").")
																					tb.Inlines.Add(New LineBreak)
																					tb.Inlines.Add("Preis inkl. Porto.")
																				End Sub)
						End If

					Catch ex As Exception
						e.Result = "Bitte prüfen Sie die Auftragsparameter."
						Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																				tb.Inlines.Clear()
																				tb.Inlines.Add(New Documents.Run(CType(e.Result, String)) With {.Foreground = Windows.Media.Brushes.Red})
																			End Sub)
					End Try
				End If

			End If
		End If

	End Sub

	Private Sub CalculatePriceCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

		' Only exceptions raised outside the Try above arrive here.
		If Not e.Error Is Nothing Then
			DisplayText = "Es ist ein Fehler beim Abfragen der Kosten aufgetreten."
			Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																	tb.Inlines.Clear()
																	tb.Text = DisplayText
																End Sub)
		End If

		' The busy flag is cleared before the pending check, so the follow-up UpdatePrice starts a
		' new worker instead of setting the pending flag again.
		_is_calculating = False
		If _waiting_calc = True Then
			_waiting_calc = False
			UpdatePrice()
		End If

	End Sub

End Class
