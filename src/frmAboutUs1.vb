''' <summary>
''' On load, shows the application's product name and version in a label, and closes when asked.
''' </summary>
Public Class frmAboutUs1

    Private Sub frmAboutUs1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblProduct.Text = Application.ProductName & " " & Application.ProductVersion
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
