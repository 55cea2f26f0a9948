''' <summary>
''' Confirms unregistering the licence. OK calls the licence control's Unregister, then clears
''' isRegisteredUser and swaps which of the main window's Register and Unregister menu items is
''' visible. Any exception shows its message and leaves the dialog open.
''' </summary>
Public Class Dialog2

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Try
            ' The flag and menus change only if Unregister returns without throwing.
            Call New AxactiveLock1884.AxActiveLock().Unregister()
            isRegisteredUser = False
            ObjMDI.RegisterToolMenu.Visible = True
            ObjMDI.UnregisterToolMenu.Visible = False
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub Dialog2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The main window was hidden when this dialog opened.
        ObjMDI.Show()
    End Sub
End Class
