' Exposes a settings object for data binding and asks for an access key when access is switched
' on. Init swaps in the settings and raises PropertyChanged so that bindings follow the new
' object. After a binding update, a modal key window either stores its key on success or turns
' Access back off.
Imports System.ComponentModel
Imports System.Windows
''' <summary>
''' Interaction logic for AccessControl.xaml
''' </summary>
Partial Public Class AccessControl
    Implements INotifyPropertyChanged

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


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Init(ByRef settings As Core.Model.Settings)
        Me.Settings = settings


    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Sub CheckBox_SourceUpdated_1(sender As Object, e As Data.DataTransferEventArgs)
        If _settings.Access Then
            Dim accessKeyWindow = New AccessKeyWindow
            accessKeyWindow.Owner = Window.GetWindow(Me)
            ' ShowDialog returns a nullable Boolean. Only True stores the key, so a cancelled or
            ' dismissed prompt leaves Access off.
            If accessKeyWindow.ShowDialog Then
                Me.Settings.AccessKey = accessKeyWindow.AccessKey
            Else
                Me.Settings.Access = False
            End If
            accessKeyWindow.Close()
        End If
        e.Handled = True
    End Sub
End Class
