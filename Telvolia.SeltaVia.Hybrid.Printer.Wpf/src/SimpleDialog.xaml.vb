' A WPF window that hosts a logon control and takes a file path and a Settings object from its
' caller. The caller hands over the path through SetFile and the settings through SetSettings.
' When the window loads, it raises UserShown so listeners can react once it is displayed. A
' successful login collapses the logon control.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Threading
Imports Telvolia.SeltaVia.Hybrid.Printer.Core
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Services

Public Class SimpleDialog
    Inherits Window
    Implements INotifyPropertyChanged

    Public Event UserShown()
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Dim WithEvents _settings As Settings = Nothing
    Private _telvoliaService As TelvoliaService
    Private _file As String = String.Empty
    Private _original_file As String = String.Empty

    Private _isBusy As Boolean
    Private _isBusyContent As String

    Private Shared _logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(SimpleDialog))
    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _telvoliaService = TelvoliaService.Instance
    End Sub
    Public Property IsBusy As Boolean
        Get
            Return _isBusy
        End Get
        Set(value As Boolean)
            _isBusy = value
        End Set
    End Property

    Public Property IsBusyContent As String
        Get
            Return _isBusyContent
        End Get
        Set(value As String)
            _isBusyContent = value
        End Set
    End Property
    ''' <summary>
    ''' Both fields receive the same path, so _original_file keeps the value exactly as it was
    ''' passed in.
    ''' </summary>
    Public Sub SetFile(ByVal file As String)
        _file = file
        _original_file = file
    End Sub
    ''' <summary>
    ''' Assigning to the WithEvents field attaches this window's handlers for _settings to the new
    ''' instance.
    ''' </summary>
    Public Sub SetSettings(ByRef settings As Settings)
        _settings = settings
    End Sub

    Private Sub SimpleDialog_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        RaiseEvent UserShown()
    End Sub

    Private Sub SimpleLogonUserControl_LoginSuccess() Handles ctlLogon.LoginSuccess
        ' Collapsed removes the control from layout as well as from view.
        ctlLogon.Visibility = Visibility.Collapsed
    End Sub
    Private Sub SimpleLogonUserControl_LoginError(message As String) Handles ctlLogon.LoginError

    End Sub

    ''' <summary>
    ''' The runtime supplies this body from user32.dll; it moves and resizes a native window by
    ''' handle.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll")> Public Shared Function MoveWindow(ByVal hWnd As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Boolean) As Boolean
    End Function

End Class
