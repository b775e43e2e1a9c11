''' <summary>
''' Shows the product's name and version, and leads to the registration dialog.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProductName.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        frmRegister.ShowDialog()
    End Sub

End Class
