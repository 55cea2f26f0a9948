''' <summary>
''' Checks program start and main-window actions. Connect reads the port, login URL and IP list. The
''' main window then shows as unregistered, with a positive number in its status label. Saved token
''' security comes back on reload when no login detail was saved. Clearing the log empties reqlog,
''' and Register hides the main window while its dialog is open.
''' </summary>
<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub StartReadsTheSettingsFilesAndShowsTheMainWindow()
        Ui.Run(Sub() Connect())
        Assert.Equal("8085", ObjPortNumber)
        Assert.Equal("http://localhost:8086/login.aspx", ObjLoginUrl)
        Assert.Equal({"127.0.0.1"}, ipList)
        Thread.Sleep(1500)
        Ui.Run(Sub()
                   Assert.True(ObjMDI.Visible)
                   Assert.False(isRegisteredUser)
                   Assert.True(ObjMDI.RegisterToolMenu.Available)
                   Assert.False(ObjMDI.UnregisterToolMenu.Available)
                   Assert.Equal("SunDirect", ObjMDI.TabDishtv.Text)
                   Assert.True(CInt(ObjMDI.ToolStripStatusLabel.Text) > 0)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedSecurityIsRestoredWhenNoLoginDetailWasSaved()
        ' Removing the login values sets up the case under test, where none was saved.
        Ui.ForgetSaved("IPADD", "PORT", "CHR")
        Application.UserAppDataRegistry.SetValue("TokenSec", True)
        Application.UserAppDataRegistry.SetValue("Token", "abc")
        Try
            ObjTokenSecurity = False
            objToken = Nothing
            Ui.LoadMainWindow()
            Assert.True(ObjTokenSecurity)
            Assert.Equal("abc", objToken)
        Finally
            Ui.ForgetSaved("TokenSec", "Token")
            ObjTokenSecurity = False
        End Try
    End Sub

    <Fact>
    Public Sub ClearLogEmptiesTheLog()
        reqlog = "old entry" & vbLf
        Ui.Run(Sub() ObjMDI.btnClearLogTool.PerformClick())
        Assert.Equal("", reqlog)
    End Sub

    <Fact>
    Public Sub RegisterHidesTheMainWindowUntilTheDialogCloses()
        Ui.Run(Sub()
                   ObjMDI.RegisterToolMenu.PerformClick()
                   Assert.False(ObjMDI.Visible)
                   Assert.True(Dia1.Visible)
                   Dia1.Close()
                   ' Closing the dialog brings the main window back within the same call.
                   Assert.True(ObjMDI.Visible)
               End Sub)
        ' Closing without OK leaves the user unregistered.
        Assert.False(isRegisteredUser)
    End Sub
End Class
