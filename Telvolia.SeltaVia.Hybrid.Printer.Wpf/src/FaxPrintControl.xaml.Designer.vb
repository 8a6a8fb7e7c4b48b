'''<summary>
'''FaxPrintPanel
'''</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FaxPrintPanel
    Inherits System.Windows.Controls.UserControl
    Implements System.Windows.Markup.IComponentConnector

    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents FaxPrintControl As Telvolia.SeltaVia.Hybrid.Printer.Wpf.FaxPrintPanel

    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtSender As System.Windows.Controls.TextBox

    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents FaxCountry As System.Windows.Controls.ComboBox

    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtRecipient As System.Windows.Controls.TextBox

    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents imgAdressbook As System.Windows.Controls.Image

    Private _contentLoaded As Boolean

    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As System.Uri = New System.Uri("/Telvolia.Printer.Wpf;component/usercontrols/fax/faxprintcontrol.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.FaxPrintControl = CType(target,Telvolia.SeltaVia.Hybrid.Printer.Wpf.FaxPrintPanel)
            Return
        End If
        If (connectionId = 2) Then
            AddHandler CType(target,System.Windows.Input.CommandBinding).CanExecute, New System.Windows.Input.CanExecuteRoutedEventHandler(AddressOf Me.CommandAdressBook_CanExecute)
            AddHandler CType(target,System.Windows.Input.CommandBinding).Executed, New System.Windows.Input.ExecutedRoutedEventHandler(AddressOf Me.CommandAdressBook_Executed)
            Return
        End If
        If (connectionId = 3) Then
            Me.txtSender = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 4) Then
            Me.FaxCountry = CType(target,System.Windows.Controls.ComboBox)
            AddHandler Me.FaxCountry.SelectionChanged, New System.Windows.Controls.SelectionChangedEventHandler(AddressOf Me.FaxCountry_SelectionChanged_1)
            Return
        End If
        If (connectionId = 5) Then
            Me.txtRecipient = CType(target,System.Windows.Controls.TextBox)
            Me.txtRecipient.AddHandler(System.Windows.DataObject.PastingEvent, New System.Windows.DataObjectPastingEventHandler(AddressOf Me.TextBox_Pasting_1))
            AddHandler Me.txtRecipient.PreviewTextInput, New System.Windows.Input.TextCompositionEventHandler(AddressOf Me.TextBox_PreviewTextInput_1)
            AddHandler Me.txtRecipient.TextChanged, New System.Windows.Controls.TextChangedEventHandler(AddressOf Me.txtRecipient_TextChanged_1)
            Return
        End If
        If (connectionId = 6) Then
            Me.imgAdressbook = CType(target,System.Windows.Controls.Image)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
