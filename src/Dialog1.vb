Public Class Dialog1

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Try
            If New AxactiveLock1884.AxActiveLock().Register(txtLicenceKey.Text) Then
                isRegisteredUser = True
                ObjMDI.RegisterToolMenu.Visible = False
                ObjMDI.UnregisterToolMenu.Visible = True
                Me.Close()
            Else
                ' A refused key leaves the dialog open for another try.
                MsgBox("The licence key was not accepted.", MsgBoxStyle.OkOnly, "Register")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub Dialog1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The main window was hidden when this dialog opened.
        ObjMDI.Show()
    End Sub
End Class
