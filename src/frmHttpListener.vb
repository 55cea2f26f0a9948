Public Class frmHttpListener

    Private Sub frmHttpListener_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtPort.Text = ReadFromFile(MainModule.PORT_FILE)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If txtPort.Text <> "" Then
                ' Writing replaces the whole file, so the login URL is written back on line two.
                ' The new port applies at the next Start.
                Dim fin As New IO.StreamWriter(MainModule.PORT_FILE)
                fin.WriteLine(txtPort.Text)
                fin.WriteLine(MainModule.ObjLoginUrl)
                fin.Close()
                MainModule.ObjPortNumber = txtPort.Text
                Me.Close()
            Else
                MsgBox("Please Enter Port Number...", MsgBoxStyle.OkOnly, "Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
