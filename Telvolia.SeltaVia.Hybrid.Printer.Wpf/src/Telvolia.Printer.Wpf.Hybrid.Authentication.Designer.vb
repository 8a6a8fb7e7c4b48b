'''<summary>
'''HttpSignCredentialControl
'''</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Public Class HttpSignCredentialControl
    Inherits Global.System.Windows.Controls.UserControl
    Implements Global.System.Windows.Markup.IComponentConnector
    
    
    #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",49)
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents HttpSignCredential As Global.Telvolia.SeltaVia.Hybrid.Printer.Wpf.HttpSignCredentialControl
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",208)
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtUsername As Global.System.Windows.Controls.TextBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",227)
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents txtPassword As Global.Telvolia.SeltaVia.Hybrid.Printer.Wpf.BindablePasswordBox
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",239)
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents ButtonCheckCredentials As Global.System.Windows.Controls.Button
    
    #End ExternalSource
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Public Sub InitializeComponent() Implements Global.System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As Global.System.Uri = New Global.System.Uri("/Telvolia.Printer.Wpf;component/usercontrols/authentication/httpsign"& _ 
                "credential.xaml", Global.System.UriKind.Relative)
        
        #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",1)
        Global.System.Windows.Application.LoadComponent(Me, resourceLocater)
        
        #End ExternalSource
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never),  _
     Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1021:AvoidOutParameters"),  _
     Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Sub System_Windows_Markup_IComponentConnector_Connect(ByVal connectionId As Integer, ByVal target As Object) Implements Global.System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.HttpSignCredential = CType(target,Global.Telvolia.SeltaVia.Hybrid.Printer.Wpf.HttpSignCredentialControl)
            Return
        End If
        If (connectionId = 2) Then
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",131)
            AddHandler CType(target,Global.System.Windows.Input.CommandBinding).CanExecute, New Global.System.Windows.Input.CanExecuteRoutedEventHandler(AddressOf Me.CommandAuthenticateSign_CanExecute)
            
            #End ExternalSource
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",131)
            AddHandler CType(target,Global.System.Windows.Input.CommandBinding).Executed, New Global.System.Windows.Input.ExecutedRoutedEventHandler(AddressOf Me.CommandAuthenticateSign_Executed)
            
            #End ExternalSource
            Return
        End If
        If (connectionId = 3) Then
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",132)
            AddHandler CType(target,Global.System.Windows.Input.CommandBinding).CanExecute, New Global.System.Windows.Input.CanExecuteRoutedEventHandler(AddressOf Me.CommandContingentSign_CanExecute)
            
            #End ExternalSource
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",132)
            AddHandler CType(target,Global.System.Windows.Input.CommandBinding).Executed, New Global.System.Windows.Input.ExecutedRoutedEventHandler(AddressOf Me.CommandContingentSign_Executed)
            
            #End ExternalSource
            Return
        End If
        If (connectionId = 4) Then
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",133)
            AddHandler CType(target,Global.System.Windows.Input.CommandBinding).CanExecute, New Global.System.Windows.Input.CanExecuteRoutedEventHandler(AddressOf Me.CommandCreditSign_CanExecute)
            
            #End ExternalSource
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",133)
            AddHandler CType(target,Global.System.Windows.Input.CommandBinding).Executed, New Global.System.Windows.Input.ExecutedRoutedEventHandler(AddressOf Me.CommandCreditSign_Executed)
            
            #End ExternalSource
            Return
        End If
        If (connectionId = 5) Then
            Me.txtUsername = CType(target,Global.System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 6) Then
            Me.txtPassword = CType(target,Global.Telvolia.SeltaVia.Hybrid.Printer.Wpf.BindablePasswordBox)
            Return
        End If
        If (connectionId = 7) Then
            Me.ButtonCheckCredentials = CType(target,Global.System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 8) Then
            
            #ExternalSource("..\..\..\Authentification\Telvolia.Printer.Wpf.Hybrid.Authentication.xaml",224)
            AddHandler CType(target,Global.System.Windows.Documents.Hyperlink).Click, New Global.System.Windows.RoutedEventHandler(AddressOf Me.Hyperlink_Click_1)
            
            #End ExternalSource
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
