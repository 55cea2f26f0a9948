''' <summary>
''' Drives each settings form on the program's thread through Ui.Run. Each test fills the form's
''' boxes, clicks Save, and checks both what was stored and the shared MainModule values. Tests that
''' change a file or registry value restore or delete it in Finally. The port-file tests also call
''' Connect afterwards, so the shared port and login URL match the restored file.
''' </summary>
<Collection("Program")>
Public Class SettingsFormTests

    <Fact>
    Public Sub HttpListenerSavesThePortAndKeepsTheLoginUrl()
        ' The port file holds the port on line one and the login URL on line two. Keeping its
        ' whole text lets Finally put it back.
        Dim shipped As String = File.ReadAllText(PORT_FILE)
        Try
            Ui.Run(Sub()
                       Dim form As New frmHttpListener()
                       form.Show()
                       Assert.Equal("8085", form.txtPort.Text)
                       form.txtPort.Text = "9090"
                       Ui.ClickSave(form)
                       Assert.True(form.IsDisposed)
                   End Sub)
            ' Saving a new port rewrites the file but keeps the login URL unchanged on line two.
            Assert.Equal({"9090", "http://localhost:8086/login.aspx"}, File.ReadAllLines(PORT_FILE))
            Assert.Equal("9090", ObjPortNumber)
        Finally
            File.WriteAllText(PORT_FILE, shipped)
            ' Connect rereads the restored file, so ObjPortNumber and ObjLoginUrl go back to their
            ' saved values for later tests.
            Ui.Run(Sub() Connect())
        End Try
    End Sub

    <Fact>
    Public Sub LoginUrlSavesLineTwoAndKeepsThePort()
        Dim shipped As String = File.ReadAllText(PORT_FILE)
        Try
            Ui.Run(Sub()
                       Dim form As New frmLoginUrlSetting()
                       form.Show()
                       Assert.Equal("http://localhost:8086/login.aspx", form.txtLoginUrl.Text)
                       form.txtLoginUrl.Text = "http://localhost:8087/portal"
                       Ui.ClickSave(form)
                   End Sub)
            ' Saving a new URL rewrites line two and leaves the port on line one.
            Assert.Equal({"8085", "http://localhost:8087/portal"}, File.ReadAllLines(PORT_FILE))
            Assert.Equal("http://localhost:8087/portal", ObjLoginUrl)
        Finally
            File.WriteAllText(PORT_FILE, shipped)
            Ui.Run(Sub() Connect())
        End Try
    End Sub

    <Fact>
    Public Sub GrammersSavedAreWhatCheckRegexMatches()
        Try
            Ui.Run(Sub()
                       Dim form As New frmGrammerSettings()
                       form.Show()
                       form.txtSuccessGrammer.Text = "Recharge of <amt> to <mobileno> done, Bal <bal> TxnId <txid>|Dear <name> your recharge is done"
                       form.txtFailGrammer.Text = "Recharge failed <anytext>"
                       Ui.ClickSave(form)
                   End Sub)
            ' The success text holds two patterns split by |. Each checkRegex result is a status
            ' followed by five fields in this order: name, mobile number, amount, balance,
            ' transaction id. Any field the matched pattern lacks is NA.
            Assert.Equal(StrGrammerSuc, File.ReadAllText(GRAMMER_FILE))
            Assert.Equal("Recharge failed <anytext>", File.ReadAllText(FAILGRAMMER_FILE))
            ' The first pattern has no name, so NA comes first, then 9876543210, 100, 500 and
            ' AB-12.3 in field order.
            Assert.Equal("Success NA 9876543210 100 500 AB-12.3", checkRegex("Recharge of 100 to 9876543210 done, Bal 500 TxnId AB-12.3"))
            Assert.Equal("Success Ravi Kumar NA NA NA NA", checkRegex("Dear Ravi Kumar your recharge is done"))
            ' <anytext> absorbs the bracketed reason, and a fail match gives Fail with all five
            ' fields NA.
            Assert.Equal("Fail NA NA NA NA NA", checkRegex("Recharge failed (low balance)"))
            ' Text that matches neither grammar gives an empty string.
            Assert.Equal("", checkRegex("Server busy"))
        Finally
            File.Delete(GRAMMER_FILE)
            File.Delete(FAILGRAMMER_FILE)
            ' Clearing the shared grammars keeps later checkRegex calls from using this test's
            ' patterns.
            StrGrammerSuc = Nothing
            StrGrammerFail = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub LoginDetailSavedIsReadBackByTheMainWindow()
        Try
            Ui.Run(Sub()
                       Dim form As New frmLoginDetail()
                       form.Show()
                       form.txtUser.Text = "agent1"
                       form.txtPassword.Text = "secret"
                       form.chkRetryLogin.Checked = True
                       Ui.ClickSave(form)
                   End Sub)
            ' The stored value differs from the typed name, which shows it was saved encrypted.
            Assert.NotEqual("agent1", Application.UserAppDataRegistry.GetValue("IPADD"))
            DthUser = ""
            DthPassword = ""
            DthRetryLogin = False
            ' A new main window reads the saved registry values back into the cleared shared
            ' values.
            Ui.LoadMainWindow()
            Assert.Equal("agent1", DthUser)
            Assert.Equal("secret", DthPassword)
            Assert.True(DthRetryLogin)
        Finally
            Ui.ForgetSaved("IPADD", "PORT", "CHR")
        End Try
    End Sub

    <Fact>
    Public Sub OtherSettingsSavesTheAlternateMobile()
        Try
            Ui.Run(Sub()
                       Dim form As New frmOtherSettings()
                       form.Show()
                       ' The box is found by name, with the search going into child containers.
                       form.Controls.Find("txtAltMobileno", True)(0).Text = "9000000002"
                       Ui.ClickSave(form)
                   End Sub)
            Assert.Equal("9000000002", AltMobileno)
            ' Reloading shows the value was persisted, not only set in memory.
            Ui.LoadMainWindow()
            Assert.Equal("9000000002", AltMobileno)
        Finally
            Ui.ForgetSaved("AltMob")
        End Try
    End Sub

    <Fact>
    Public Sub SecuritySettingsListsTheAllowedIpsAndGeneratesATokenOnceTokenSecurityIsOn()
        Ui.Run(Sub()
                   Dim form As New frmSecuritySettings()
                   form.Show()
                   Assert.Equal({"127.0.0.1"}, form.lstip.Items.Cast(Of String)())
                   form.btnGenToken.PerformClick()
                   ' Generating a token yields nothing while token security is off.
                   Assert.Equal("", form.Controls.Find("txtToken", True)(0).Text)
                   form.ChkTokenSec.Checked = True
                   form.btnGenToken.PerformClick()
                   Dim token As String = form.Controls.Find("txtToken", True)(0).Text
                   ' Once token security is on, the token is 15 characters drawn from letters,
                   ' digits and -()$*.
                   Assert.Matches("^[A-Za-z0-9\-()$*]{15}$", token)
                   form.Close()
               End Sub)
    End Sub
End Class
