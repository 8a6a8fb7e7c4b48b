' Stand-in for Xceed's WPF toolkit (Xceed.Wpf.Toolkit): only the controls and members Printer.Wpf uses; they construct and hold values, nothing more.
Namespace Xceed.Wpf.Toolkit

    Public Class BusyIndicator
        Inherits ContentControl

        Public Shared ReadOnly IsBusyProperty As DependencyProperty = DependencyProperty.Register("IsBusy", GetType(Boolean), GetType(BusyIndicator), New PropertyMetadata(False))
        Public Shared ReadOnly BusyContentProperty As DependencyProperty = DependencyProperty.Register("BusyContent", GetType(Object), GetType(BusyIndicator))

        Public Property IsBusy As Boolean
            Get
                Return CBool(GetValue(IsBusyProperty))
            End Get
            Set(value As Boolean)
                SetValue(IsBusyProperty, value)
            End Set
        End Property

        Public Property BusyContent As Object
            Get
                Return GetValue(BusyContentProperty)
            End Get
            Set(value As Object)
                SetValue(BusyContentProperty, value)
            End Set
        End Property
    End Class

    Public Class IntegerUpDown
        Inherits Control

        Public Shared ReadOnly ValueProperty As DependencyProperty = DependencyProperty.Register("Value", GetType(Integer?), GetType(IntegerUpDown), New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf OnValueChanged))

        Public Property Value As Integer?
            Get
                Return CType(GetValue(ValueProperty), Integer?)
            End Get
            Set(value As Integer?)
                SetValue(ValueProperty, value)
            End Set
        End Property

        Public Property Minimum As Integer?
        Public Property Increment As Integer?
        Public Property AllowSpin As Boolean = True

        ''' <summary>
        ''' A plain event here, raised from the Value property's change callback. In Xceed's
        ''' toolkit, ValueChanged is a routed event that bubbles up the element tree.
        ''' </summary>
        Public Event ValueChanged As RoutedPropertyChangedEventHandler(Of Object)

        Private Shared Sub OnValueChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
            CType(d, IntegerUpDown).RaiseValueChanged(e.OldValue, e.NewValue)
        End Sub

        Private Sub RaiseValueChanged(oldValue As Object, newValue As Object)
            RaiseEvent ValueChanged(Me, New RoutedPropertyChangedEventArgs(Of Object)(oldValue, newValue))
        End Sub
    End Class

    Public Enum ColorMode
        ColorPalette
        ColorCanvas
    End Enum

    Public Class ColorItem
        Public Sub New(color As Color?, name As String)
            Me.Color = color
            Me.Name = name
        End Sub

        Public Property Color As Color?
        Public Property Name As String
    End Class

    Public Class ColorPicker
        Inherits Control

        Public Property StandardColors As New ObservableCollection(Of ColorItem)
        Public Property StandardColorsHeader As String
        Public Property ColorMode As ColorMode = ColorMode.ColorPalette
    End Class

    Public Class WatermarkTextBox
        Inherits TextBox

        Public Property Watermark As Object
    End Class

    Public Enum WizardPageType
        Exterior
        Interior
        Blank
    End Enum

    Public Class WizardPage
        Inherits ContentControl

        Public Shared ReadOnly PreviousPageProperty As DependencyProperty = DependencyProperty.Register("PreviousPage", GetType(WizardPage), GetType(WizardPage))
        Public Shared ReadOnly NextPageProperty As DependencyProperty = DependencyProperty.Register("NextPage", GetType(WizardPage), GetType(WizardPage))

        Public Property PreviousPage As WizardPage
            Get
                Return CType(GetValue(PreviousPageProperty), WizardPage)
            End Get
            Set(value As WizardPage)
                SetValue(PreviousPageProperty, value)
            End Set
        End Property

        Public Property NextPage As WizardPage
            Get
                Return CType(GetValue(NextPageProperty), WizardPage)
            End Get
            Set(value As WizardPage)
                SetValue(NextPageProperty, value)
            End Set
        End Property

        Public Property PageType As WizardPageType = WizardPageType.Exterior
        Public Property Title As String
        Public Property Description As String
    End Class

    Public Class Wizard
        Inherits ItemsControl

        Public Shared ReadOnly BackButtonContentProperty As DependencyProperty = DependencyProperty.Register("BackButtonContent", GetType(Object), GetType(Wizard))
        Public Shared ReadOnly NextButtonContentProperty As DependencyProperty = DependencyProperty.Register("NextButtonContent", GetType(Object), GetType(Wizard))

        Public Property BackButtonContent As Object
            Get
                Return GetValue(BackButtonContentProperty)
            End Get
            Set(value As Object)
                SetValue(BackButtonContentProperty, value)
            End Set
        End Property

        Public Property NextButtonContent As Object
            Get
                Return GetValue(NextButtonContentProperty)
            End Get
            Set(value As Object)
                SetValue(NextButtonContentProperty, value)
            End Set
        End Property

        Public Property HelpButtonContent As Object
        Public Property FinishButtonVisibility As Visibility
        Public Property CancelButtonVisibility As Visibility

        Private _currentPage As WizardPage
        Public Property CurrentPage As WizardPage
            Get
                Return _currentPage
            End Get
            Set(value As WizardPage)
                ' PageChanged fires on every set here, even when the same page is set again.
                ' Xceed's Wizard keeps CurrentPage in a dependency property and raises PageChanged
                ' only on an actual change; this stub also never moves to another page by itself.
                _currentPage = value
                RaiseEvent PageChanged(Me, New RoutedEventArgs())
            End Set
        End Property

        ''' <summary>
        ''' Help and Next are never raised here, since the stub has no buttons. Xceed's Wizard
        ''' raises them when its Help and Next buttons are clicked.
        ''' </summary>
        Public Event Help As RoutedEventHandler
        Public Event [Next] As RoutedEventHandler
        Public Event PageChanged As RoutedEventHandler
    End Class

End Namespace
