' Lets the user view and change the login URL kept in the two-line file named by
' MainModule.PORT_FILE, whose first line is the port number and second the URL. Loading shows the
' second line, and saving rewrites both lines and updates MainModule.ObjLoginUrl.
Imports System.IO

Public Class frmLoginUrlSetting

    Private Sub frmLoginUrlSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Try
                Dim LoginUrl_info As New FileInfo(MainModule.PORT_FILE)
                If LoginUrl_info.Exists Then
                    Dim fin As New StreamReader(MainModule.PORT_FILE)
                    ' The first read takes the port-number line, and the second read below
                    ' replaces it, so the box ends up holding the URL.
                    txtLoginUrl.Text = fin.ReadLine()
                    txtLoginUrl.Text = fin.ReadLine()
                    fin.Close()
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If txtLoginUrl.Text <> "" Then

                ' If the file is missing, nothing is saved, the dialog stays open and says so.
                If File.Exists(MainModule.PORT_FILE) Then
                    ' StreamWriter replaces the whole file, so the port is written back first to
                    ' keep the line order the load step relies on.
                    Dim fin As New StreamWriter(MainModule.PORT_FILE)
                    fin.WriteLine(MainModule.ObjPortNumber)
                    fin.WriteLine(txtLoginUrl.Text)
                    MainModule.ObjLoginUrl = txtLoginUrl.Text
                    fin.Close()
                    Me.Close()
                Else
                    MsgBox("File Not Exist", MsgBoxStyle.OkOnly, "Error")
                End If
            Else
                MsgBox("Please Enter Login URL...", MsgBoxStyle.OkOnly, "Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
