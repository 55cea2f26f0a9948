' Lets the user switch token and IP-list checking on or off, edit a token and a list of IP
' entries, and save them. On load, the two flags and the token are read from the per-user
' application registry. The form then calls readIPFromFile and copies the shared ipList into the
' list box. Save writes the flags and token back to the registry and to the shared variables
' objToken, ObjIpSecurity and ObjTokenSecurity, then rewrites IP_FILE and ipList from the list
' box. The two checkbox handlers keep each panel enabled in step with its checkbox.
Imports System.IO
Public Class frmSecuritySettings

    Private Sub frmSecuritySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '-------------------------------Token--------------------------------------------------
            Try
                ' Save stores this flag under TokenSec. Any exception here is swallowed, so it
                ' skips only the rest of the token section and the IP section still loads.
                ObjTokenSecurity = Application.UserAppDataRegistry.GetValue("TokenSec")
                If ObjTokenSecurity = True Then
                    ChkTokenSec.Checked = True
                    pnlToken.Enabled = True
                    objToken = Application.UserAppDataRegistry.GetValue("Token")
                Else
                    pnlToken.Enabled = False
                    ChkTokenSec.Checked = False
                End If
                ' The stored token fills the text box even when token checking is off, so it
                ' survives a later Save.
                txtToken.Text = Application.UserAppDataRegistry.GetValue("Token")
            Catch ex As Exception

            End Try
            '==========================
            Try
                ' The list box is cleared and refilled from ipList, so it mirrors what
                ' readIPFromFile loaded.
                readIPFromFile()
                Dim i As Integer
                lstip.Items.Clear()
                For i = 0 To ipList.Count - 1
                    lstip.Items.Add(ipList.Item(i))
                Next
                '-------------------------------IP--------------------------------------------------
                ObjIpSecurity = Application.UserAppDataRegistry.GetValue("IPSec")
                If ObjIpSecurity = True Then
                    chkIPSec.Checked = True
                    pnlIp.Enabled = True
                Else
                    pnlIp.Enabled = False
                    chkIPSec.Checked = False
                End If
            Catch ex As Exception
            End Try
            '==========================
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        Finally
        End Try


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The registry and shared variables are updated before the file check, so they are
            ' saved even if the IP list cannot be written.
            Application.UserAppDataRegistry.SetValue("IPSec", chkIPSec.Checked)
            Application.UserAppDataRegistry.SetValue("TokenSec", ChkTokenSec.Checked)
            Application.UserAppDataRegistry.SetValue("Token", txtToken.Text)
            objToken = txtToken.Text
            ObjIpSecurity = chkIPSec.Checked
            ObjTokenSecurity = ChkTokenSec.Checked
            'add this list the app
            If IO.File.Exists(IP_FILE) Then
                ' This StreamWriter constructor overwrites the file. ipList is rebuilt in the same
                ' pass, so the memory copy matches the file line for line.
                Dim writer As New System.IO.StreamWriter(IP_FILE)
                Dim i As Integer
                ipList.Clear()
                For i = 0 To lstip.Items.Count - 1
                    writer.WriteLine(lstip.Items(i))
                    ipList.Add(lstip.Items(i))
                Next
                writer.Close()
                MsgBox("Save Successfully...", MsgBoxStyle.OkOnly, "Save")
            Else
                MsgBox("File Not Exist", MsgBoxStyle.OkOnly, "Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim i As Integer
        ' The loop bound is evaluated once, so the loop runs once for each item selected at the
        ' start. Each pass removes whatever item SelectedIndex points to at that moment.
        For i = 0 To lstip.SelectedItems.Count - 1
            lstip.Items.RemoveAt(lstip.SelectedIndex)
        Next
        lstip.ClearSelected()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Empty input is ignored. The entry is not checked as an address or for duplicates.
            If txtip.Text <> "" Then
                lstip.Items.Add(txtip.Text)
                txtip.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnGenToken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenToken.Click

        Dim _chars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-()$*"
        Dim random As New System.Security.Cryptography.RNGCryptoServiceProvider()
        Dim buffer(0) As Byte
        Dim stringBuilder As New System.Text.StringBuilder()

        ' The token is always 15 characters long.
        For i As Integer = 1 To 15
            ' Selecting a letter randomly and appending to stringBuilder object
            Do
                random.GetBytes(buffer)
            Loop While buffer(0) >= 198
            Dim randomIndex As Integer = buffer(0) Mod 66
            stringBuilder.Append(_chars.Substring(randomIndex, 1))
        Next

        ' The new token is only shown here; it is stored when Save is clicked.
        txtToken.Text = stringBuilder.ToString()

    End Sub

    Private Sub chkIPSec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIPSec.CheckedChanged
        ' Disabling the panel blocks editing but keeps its contents, which Save still writes.
        If chkIPSec.Checked = True Then
            pnlIp.Enabled = True
        Else
            pnlIp.Enabled = False
        End If
    End Sub

    Private Sub ChkTokenSec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTokenSec.CheckedChanged
        If ChkTokenSec.Checked = True Then
            pnlToken.Enabled = True
        Else
            pnlToken.Enabled = False
        End If
    End Sub
End Class
