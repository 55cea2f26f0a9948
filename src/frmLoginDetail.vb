''' <summary>
''' Edits the login details. Loading fills the boxes and the check box from MainModule. Save needs
''' both a user name and a password; it stores all three values encrypted in the user's application
''' registry key and only then updates the shared MainModule values.
''' </summary>
Public Class frmLoginDetail

    Private Sub frmLoginDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtUser.Text = MainModule.DthUser
            txtPassword.Text = MainModule.DthPassword
            chkRetryLogin.Checked = MainModule.DthRetryLogin
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' And evaluates both sides. An empty user or password shows a message and leaves the
            ' form open with nothing saved.
            If txtUser.Text <> "" And txtPassword.Text <> "" Then
                ' Stored encrypted under the names that MDIParent1_Load reads back.
                Application.UserAppDataRegistry.SetValue("IPADD", Sencrypt(txtUser.Text))
                Application.UserAppDataRegistry.SetValue("PORT", Sencrypt(txtPassword.Text))
                ' The check state is saved as its Boolean text, such as "True", before it is
                ' encrypted.
                Application.UserAppDataRegistry.SetValue("CHR", Sencrypt(chkRetryLogin.Checked.ToString()))
                MainModule.DthUser = txtUser.Text
                MainModule.DthPassword = txtPassword.Text
                MainModule.DthRetryLogin = chkRetryLogin.Checked
                Me.Close()
            Else
                MsgBox("Please Enter User Name and Password...", MsgBoxStyle.OkOnly, "Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
