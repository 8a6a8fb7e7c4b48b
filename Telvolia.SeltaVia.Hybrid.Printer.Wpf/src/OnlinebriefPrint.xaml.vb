' Hosts the Onlinebrief print options. Init builds a fixed list of four signable document types,
' hands the settings to the embedded email control, and then stores the settings, raising
' PropertyChanged so that bindings on DocumentTypes and Settings refresh. Whether the email
' control is shown is decided once, in the Loaded handler, from EmailVisibility. The control's
' error state comes entirely from that email control, and a hyperlink handler opens link targets
' through explorer.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Data
Imports System.Windows.Media
Imports System.Windows.Navigation
Imports Telvolia.SeltaVia.Hybrid.Printer.Core
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Model

Public Class OnlinebriefPrintControl
    Inherits UserControl
    Implements INotifyPropertyChanged

    Public Event ShowSignatureAuthentication()

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises no PropertyChanged and is read only in the Loaded handler, so it must be set before
    ''' the control loads; a later change neither shows nor hides the email control.
    ''' </summary>
    Public Property EmailVisibility As Boolean
        Get
            Return _email_visible
        End Get
        Set(value As Boolean)
            _email_visible = value
        End Set
    End Property

    Public Property DocumentTypes As ListCollectionView
        Get
            Return _documentTypes
        End Get
        Set(value As ListCollectionView)
            _documentTypes = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DocumentTypes"))

        End Set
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

    Private _settings As Model.Settings = New Model.Settings
    Private _email_visible As Boolean = False
    Private _documentTypes As ListCollectionView

    ''' <summary>
    ''' The email control is initialised before Settings is assigned, so it already holds the
    ''' settings when bindings react to the Settings change. Each call builds a new
    ''' ListCollectionView, replacing any earlier list.
    ''' </summary>
    Public Sub Init(ByRef settings As Model.Settings)
        Dim list As List(Of SignDocument)
        list = New List(Of SignDocument)
        list.Add(New SignDocument() With {.Title = "Onlinebrief", .Value = SignDocumentType.Letter})
        list.Add(New SignDocument() With {.Title = "Rechnung", .Value = SignDocumentType.Invoice})
        list.Add(New SignDocument() With {.Title = "Fahrtenbuch", .Value = SignDocumentType.Protocol})
        list.Add(New SignDocument() With {.Title = "Telinotar", .Value = SignDocumentType.Telinotar})

        DocumentTypes = New ListCollectionView(list)
        EmailControl1.Init(settings)
        Me.Settings = settings

    End Sub

    Private Sub Hyperlink_RequestNavigate_1(sender As Object, e As RequestNavigateEventArgs)
        Try
            System.Diagnostics.Process.Start("explorer.exe", e.Uri.AbsoluteUri)
        Catch ex As Exception

        End Try

        ' Marking the event handled stops WPF from navigating by itself, whether or not starting
        ' explorer succeeded; an exception from the launch is caught and dropped.
        e.Handled = True
    End Sub

    Public ReadOnly Property IsInError As Boolean
        Get
            Return EmailControl1.IsInError
        End Get
    End Property

    ''' <summary>
    ''' Walks up the visual tree one parent at a time until it finds a TabControl named
    ''' tabConfigurationDialog, which gets index 2, or tabPrintDialog, which gets index 9. Other tab
    ''' controls are passed over, and reaching the root ends the walk with nothing selected.
    ''' </summary>
    Private Sub SelectTab(obj As Object, Optional count As Integer = 0)
        Dim parent As DependencyObject = VisualTreeHelper.GetParent(DirectCast(obj, DependencyObject))
        If parent IsNot Nothing Then
            If TypeOf parent Is TabControl Then
                Dim tb As TabControl = CType(parent, TabControl)
                If Not String.IsNullOrWhiteSpace(tb.Name) AndAlso tb.Name = "tabConfigurationDialog" Then
                    tb.SelectedIndex = 2
                ElseIf Not String.IsNullOrWhiteSpace(tb.Name) AndAlso tb.Name = "tabPrintDialog" Then
                    tb.SelectedIndex = 9
                Else
                    SelectTab(parent, count + 1)
                End If
            Else
                SelectTab(parent, count + 1)
            End If

        End If
    End Sub

    Private Sub OnlinebriefPrint_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        If EmailVisibility Then
            EmailControl1.Visibility = Windows.Visibility.Visible
        Else
            EmailControl1.Visibility = Windows.Visibility.Collapsed
        End If
    End Sub
End Class
