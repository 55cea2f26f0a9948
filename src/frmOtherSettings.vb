''' <summary>
''' Edits an alternate mobile number kept under the value name "AltMob" in the per-user application
''' registry key, and copies it into MainModule.AltMobileno on load and on save.
''' </summary>
Public Class frmOtherSettings

    Private Sub frmOtherSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            MainModule.AltMobileno = CStr(Application.UserAppDataRegistry.GetValue("AltMob"))
            txtAltMobileno.Text = MainModule.AltMobileno
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If txtAltMobileno.Text <> "" Then
                ' The registry is written before the shared variable, so if SetValue throws,
                ' neither changes and the dialog stays open with the error shown.
                Application.UserAppDataRegistry.SetValue("AltMob", txtAltMobileno.Text)
                MainModule.AltMobileno = txtAltMobileno.Text


                Me.Close()
            Else
                MsgBox("Please Enter Mobile Number...")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
