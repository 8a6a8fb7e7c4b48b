' Holds a Settings object, listens to its Changed event, reports whether the copies text box
' should be enabled, and fills a color picker. The constructor gives the picker a white-to-black
' gray palette. Each Settings change switches the picker between free color selection and that
' palette, depending on Settings.Printing.Color. Changes of the copy count set Copies.Active and
' notify TextboxEnabled so the binding rereads it.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports System.ComponentModel
Partial Public Class CopiesSmallControl
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new Settings moves the Changed handler from the
    ''' old object to the new one.
    ''' </summary>
    Private WithEvents _settings As New Settings

    Public ReadOnly Property TextboxEnabled() As Boolean
        Get
            ' Returns False while no Settings is assigned, so the text box stays disabled until
            ' one is.
            Return If(Settings Is Nothing, False, Settings.Copies.Count > 0)
        End Get
    End Property

    Public Property Settings As Settings
        Get
            Return _settings
        End Get
        Set(ByVal _value As Settings)
            _settings = _value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(ByRef settings As Settings)
        Me.Settings = settings
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Application.Current.Dispatcher.BeginInvoke(
            Sub()
                clrPicker.StandardColors.Clear()
                clrPicker.StandardColors.Add(New Xceed.Wpf.Toolkit.ColorItem(Color.FromRgb(255, 255, 255), "Weiß"))
                ' Adds eight grays, 225 down to 50 in steps of 25, between white and black, giving
                ' ten palette entries in all.
                For i As Integer = 225 To 50 Step -25
                    clrPicker.StandardColors.Add(New Xceed.Wpf.Toolkit.ColorItem(Color.FromRgb(i, i, i), "Grau " & i))
                Next
                clrPicker.StandardColors.Add(New Xceed.Wpf.Toolkit.ColorItem(Color.FromRgb(0, 0, 0), "Schwarz"))
            End Sub)
        clrPicker.StandardColorsHeader = "Im Schwarz-Weiß-Druck" & vbNewLine & "stehen keine Farben zur Verfügung."

    End Sub

    ''' <summary>
    ''' Takes a single Object argument in the shape of a thread pool callback; a state that is not a
    ''' Settings makes DirectCast throw.
    ''' </summary>
    Public Sub InitThreaded(state As Object)
        Me.Settings = DirectCast(state, Settings)
    End Sub

    Private Sub IntegerUpDown_ValueChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))
        Settings.Copies.Active = Settings.Copies.Count > 0
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TextboxEnabled"))
    End Sub

    Private Sub _settings_Changed(price As Boolean) Handles _settings.Changed
        Application.Current.Dispatcher.BeginInvoke(
            Sub()
                ' Assigns only when the mode differs: color printing gets the free canvas,
                ' black-and-white printing gets the gray palette.
                If _settings.Printing.Color = True AndAlso clrPicker.ColorMode <> Xceed.Wpf.Toolkit.ColorMode.ColorCanvas Then
                    clrPicker.ColorMode = Xceed.Wpf.Toolkit.ColorMode.ColorCanvas
                ElseIf _settings.Printing.Color = False AndAlso clrPicker.ColorMode <> Xceed.Wpf.Toolkit.ColorMode.ColorPalette Then
                    clrPicker.ColorMode = Xceed.Wpf.Toolkit.ColorMode.ColorPalette
                End If
            End Sub)
    End Sub
End Class
