Imports System.IO

Public NotInheritable Class FAboutBoxvb

    Private Sub FAboutBoxvb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            ' An empty Title falls back to the assembly name.
            applicationTitle = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' Replaces the title set in the designer.
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.lblProduct.Text = My.Application.Info.ProductName
        Me.lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Needed when the form is shown modeless, since the button's Cancel result only closes a
        ' modal dialog.
        Me.Close()
    End Sub

End Class
