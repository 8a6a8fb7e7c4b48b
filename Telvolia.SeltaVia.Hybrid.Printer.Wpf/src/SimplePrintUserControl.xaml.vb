' Its only code builds the XAML-defined content through InitializeComponent.
Partial Public Class SimplePrintUserControl
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
