''' <summary>
''' Fills the About box's two labels from the application's product name and assembly version when
''' it loads.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.ProductName
        Label2.Text = "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
