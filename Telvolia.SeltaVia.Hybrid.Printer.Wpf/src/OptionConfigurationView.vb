' Exposes the Settings object for the option configuration view and a screen-width check that
' gates the preview. Replacing Settings raises PropertyChanged, and reading IsScreenSizeOk can
' change the settings and the preview check box.
Imports System.ComponentModel
Imports System.Windows

Partial Public Class OptionConfigurationView
    Implements INotifyPropertyChanged

    Public ReadOnly Property IsScreenSizeOk As Boolean
        Get
            ' Each read compares the maximum window width with 1280. At 1024, for example, it
            ' returns False, turns ShowPreview off and sets a tooltip explaining the limit.
            ' Nothing here sets ShowPreview back to True.
            Dim screenOk = Forms.SystemInformation.MaxWindowTrackSize.Width >= 1280
            If Not screenOk Then
                Settings.ShowPreview = False
                PreviewCheckbox.ToolTip = "Für die Vorschau benötigen Sie eine Bildschirmauflösung mit mindestens 1280 Pixel Breite."
            End If
            Return screenOk
        End Get
    End Property

    Private _settings As Core.Model.Settings = New Core.Model.Settings

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property Settings As Core.Model.Settings
        Get
            Return _settings
        End Get
        Set(value As Core.Model.Settings)
            _settings = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Settings"))
        End Set
    End Property

    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings
    End Sub

End Class
