''' <summary>
''' On load, fills the about box with the product name and running version.
''' </summary>
Public Class about

    Private Sub about_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Application.ProductName
        Label2.Text = "Version " & Application.ProductVersion
    End Sub
End Class
