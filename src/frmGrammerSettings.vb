''' <summary>
''' Edits the success and fail grammar texts. Loading copies the shared MainModule values into the
''' boxes. Save writes each box to its own file, then updates the shared values and closes.
''' </summary>
Public Class frmGrammerSettings

    Private Sub frmGrammerSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtSuccessGrammer.Text = MainModule.StrGrammerSuc
            txtFailGrammer.Text = MainModule.StrGrammerFail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' checkRegex reads the shared values, so the new grammars apply at once.
            IO.File.WriteAllText(MainModule.GRAMMER_FILE, txtSuccessGrammer.Text)
            ' If this write throws, the shared values stay unchanged and the form stays open,
            ' though the success file may already hold the new text.
            IO.File.WriteAllText(MainModule.FAILGRAMMER_FILE, txtFailGrammer.Text)
            MainModule.StrGrammerSuc = txtSuccessGrammer.Text
            MainModule.StrGrammerFail = txtFailGrammer.Text
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
