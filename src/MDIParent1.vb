' Hosts a portal page in wbSunDirect, fills its login fields from saved values, clicks portal menu
' items on a timer, and runs a local HTTP server on a port the user gives. Navigation goes through
' a bridge: BrowsePageDth evaluates a go2 call inside the extra browser wbMain2, whose page
' forwards it through window.external to this form's public go2, which loads the URL into
' wbSunDirect. Shared module state ties the load, timer and menu handlers together: ObjLoginUrl,
' DthUser, DthPassword, the Flag* switches, TimerCnt and the reqlog text. Most errors are caught
' and prepended to reqlog, which Timer1_Tick copies into rtbLog.
Imports Newtonsoft.Json
Imports System.IO.Ports
Imports System.IO.Compression
Imports System.Threading
Imports RedCorona.Net
Imports AxactiveLock1884

Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

''' <summary>
''' ComVisible is needed because wbMain2 uses this form as ObjectForScripting, which lets script in
''' its page reach public members such as go2 through window.external.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> _
<PermissionSet(SecurityAction.Demand, Name:="FullTrust")> _
Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in btnStartTool_Click and closed in btnStopTool_Click; it stays Nothing until the
    ''' first start.
    ''' </summary>
    Private http As HttpServer
    Private Delegate Sub RefreshAll(ByVal sender As Object, ByVal args As EventArgs)
    Private Delegate Sub RefreshwbVideocon()
    Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OpenFileDialog As New OpenFileDialog()
        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = OpenFileDialog.FileName
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SaveFileDialog As New SaveFileDialog()
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = SaveFileDialog.FileName
        End If
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next

    End Sub

    Private wbMain As WebBrowser
    Private wbMain1 As WebBrowser
    ''' <summary>
    ''' Holds only the bridge page built in MDIParent1_Load; BrowsePageDth and
    ''' BrowsePageDishtvCustSales run script in it, not in wbSunDirect.
    ''' </summary>
    Private wbMain2 As WebBrowser
    Dim lhWndP As IntPtr
    Dim hWnd1 As IntPtr
    Dim len As Integer
    Dim demoThread As Thread


    Dim m_ChildFormNumber As Integer

    Private Sub MDIParent1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Exactly one of the register and unregister menu items is visible, chosen by the
            ' registration state.
            If isRegisteredUser = True Then
                RegisterToolMenu.Visible = False
                UnregisterToolMenu.Visible = True
            Else
                RegisterToolMenu.Visible = True
                UnregisterToolMenu.Visible = False
            End If

            wbMain2 = New System.Windows.Forms.WebBrowser()
            ' Pointing ObjectForScripting at the form makes window.external in the bridge page
            ' resolve to MDIParent1, so the script's go2 reaches the public go2 below.
            wbMain2.ObjectForScripting = Me
            ' The page defines one JavaScript function go2(url) that forwards to
            ' window.external.go2, and the X-UA-Compatible meta asks for the engine's newest
            ' document mode. Loading is asynchronous, so the document may not be ready when Load
            ' returns; MDIParent1_Shown handles that case.
            wbMain2.DocumentText = "<html><head><meta http-equiv='X-UA-Compatible' content='IE=EDGE' /><script type='text/javascript'>function go2(url) { window.external.go2(url);}</script></head><body></body></html>"
            Me.Controls.Add(wbMain2)

            ' Sizes SplitContainer1 to the form's outer size once; later resizes are not followed
            ' here.
            SplitContainer1.Height = Me.Height
            SplitContainer1.Width = Me.Width

            ' All saved values are read inside one Try. The security values and the alternate
            ' mobile come first: where no login detail was saved, Convert.ToBoolean gets "" and
            ' throws last, so only DthRetryLogin keeps its previous value.
            Try
                ObjTokenSecurity = Application.UserAppDataRegistry.GetValue("TokenSec")
                ObjIpSecurity = Application.UserAppDataRegistry.GetValue("IPSec")
                objToken = Application.UserAppDataRegistry.GetValue("Token")
                AltMobileno = Application.UserAppDataRegistry.GetValue("AltMob")
                DthUser = Sdecrypt(Application.UserAppDataRegistry.GetValue("IPADD"))
                DthPassword = Sdecrypt(Application.UserAppDataRegistry.GetValue("PORT"))
                DthRetryLogin = Convert.ToBoolean(Sdecrypt(Application.UserAppDataRegistry.GetValue("CHR")))
            Catch ex As Exception

            End Try
            ' GetValue returns Nothing for a missing key, and in VB Nothing = "" is True, so a
            ' missing and an empty alternate mobile both fall back to the fixed default.
            If AltMobileno = "" Then
                AltMobileno = "9898989898"
            End If
        Catch ex As Exception
            ' Entries are inserted at position 0, so reqlog reads newest first; the other handlers
            ' log the same way with their own prefixes.
            reqlog = reqlog.Insert(0, "MDI LOAD : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub

    Private Sub btnStartTool_Click(sender As Object, e As EventArgs) Handles btnStartTool.Click
        Try
            ' A Nothing ObjPortNumber also counts as empty here. Val reads leading digits and CInt
            ' converts, so "8080" and "8080x" both give port 8080 while a non-numeric value gives
            ' 0. The buttons are swapped so that a second start can't be clicked while a server
            ' runs.
            If ObjPortNumber <> "" Then
                http = New HttpServer(New Server(CInt(Val(ObjPortNumber))))
                http.Handlers.Add(New MyHandler())
                btnStartTool.Enabled = False
                btnStopTool.Enabled = True

            Else
                MsgBox("Please Enter Port Number...", MsgBoxStyle.Information, "Information")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.StackTrace, "Error", MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnStopTool_Click(sender As Object, e As EventArgs) Handles btnStopTool.Click
        Try
            ' If no server was started, http is Nothing; the exception is swallowed and both
            ' buttons keep their state.
            http.Server.Close()
            btnStopTool.Enabled = False
            btnStartTool.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRefreshTool_Click(sender As Object, e As EventArgs) Handles btnRefreshTool.Click

        Try
            BrowsePageDth()
        Catch ex As Exception
            reqlog = reqlog.Insert(0, "REFRESH BUTTON : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub



    Private Sub HttpListenerTool_Click(sender As Object, e As EventArgs) Handles HttpListenerTool.Click
        ' This pattern recurs in the settings menus below. A live instance is shown modeless and
        ' brought to front. A missing or disposed one is replaced and shown modally with
        ' ShowDialog, which blocks this form until it closes.
        If Not IsNothing(ObjHttpListener) Then
            If Not ObjHttpListener.IsDisposed Then
                ObjHttpListener.Show()
                ObjHttpListener.BringToFront()
            Else
                ObjHttpListener = New frmHttpListener()
                ObjHttpListener.ShowDialog()
            End If
        Else
            ObjHttpListener = New frmHttpListener()
            ObjHttpListener.ShowDialog()
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitTool.Click
        CloseApplication()

    End Sub

    Private Sub MDIParent1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Only user-initiated closes ask for confirmation. Application.Exit raises FormClosing
            ' again with CloseReason.ApplicationExitCall, so the exit path here and in
            ' CloseApplication passes through without a second prompt.
            If e.CloseReason = CloseReason.UserClosing Then
                ' DialogResult is the form's own property, used here to hold the answer.
                DialogResult = MessageBox.Show("Do you really want to close application?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If (DialogResult = System.Windows.Forms.DialogResult.Yes) Then
                    ' Stopping Timer1 first keeps Timer1_Tick from driving wbSunDirect while the
                    ' application shuts down.
                    Timer1.Enabled = False
                    Me.Hide()
                    Application.ExitThread()
                    Application.Exit()
                ElseIf DialogResult = System.Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Gives the menu Exit items the same confirmation as the close box; answering No returns and
    ''' leaves the form open.
    ''' </summary>
    Private Sub CloseApplication()
        Try
            DialogResult = MessageBox.Show("Do you really want to close application?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (DialogResult = System.Windows.Forms.DialogResult.Yes) Then
                Timer1.Enabled = False
                Me.Hide()
                Application.ExitThread()
                Application.Exit()
            ElseIf DialogResult = System.Windows.Forms.DialogResult.No Then

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.StackTrace, "Close Error", MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub

    Protected Sub OnDocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        ' Blocks the UI thread for 200 ms before the inputs are scanned.
        Thread.Sleep(200)
        WireUpButtonEvents()

    End Sub
    ''' <summary>
    ''' On a framed page, inputs come from the frame named "body"; otherwise they come from the top
    ''' document, and a missing "body" frame throws and is swallowed. Each button, submit or text
    ''' input is passed once, straight to the handler methods below, rather than attached as an
    ''' event handler.
    ''' </summary>
    Protected Sub WireUpButtonEvents()
        Try
            Dim inputs As HtmlElementCollection
            If wbSunDirect.Document.Window.Frames.Count > 0 Then
                inputs = wbSunDirect.Document.Window.Frames("body").Document.GetElementsByTagName("input")
            Else
                inputs = wbSunDirect.Document.GetElementsByTagName("input")
            End If

            For Each inp As HtmlElement In inputs
                Dim typeStr As String = inp.GetAttribute("type")
                Select Case typeStr
                    Case "button"
                        OnElementClicked(inp, EventArgs.Empty)
                    Case "submit"
                        OnElementClicked(inp, EventArgs.Empty)
                    Case "text"
                        OnElementLostFocus(inp, EventArgs.Empty)
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' sender must be an HtmlElement, or DirectCast throws InvalidCastException; the type, name and
    ''' value attributes are read from it.
    ''' </summary>
    Protected Sub OnElementClicked(ByVal sender As Object, ByVal args As EventArgs)
        Dim element As HtmlElement = DirectCast(sender, HtmlElement)
        Dim typeStr As String = element.GetAttribute("type")
        Dim nameStr As String = element.GetAttribute("name")
        Dim valueStr As String = element.GetAttribute("value")
    End Sub
    Protected Sub OnElementLostFocus(ByVal sender As Object, ByVal args As EventArgs)
        Dim element As HtmlElement = DirectCast(sender, HtmlElement)
        Dim typeStr As String = element.GetAttribute("type")
        Dim nameStr As String = element.GetAttribute("name")
        Dim valueStr As String = element.GetAttribute("value")
    End Sub

    ''' <summary>
    ''' The eval below calls the bridge page's go2, which calls back into this form's go2 with
    ''' ObjLoginUrl. wbMain2's document must already be loaded, or the failure is logged with the
    ''' "BROWSE SUNDIRECT" prefix. The Sleep blocks the UI thread for 300 ms.
    ''' </summary>
    Public Sub BrowsePageDth()
        Try
            Thread.Sleep(300)
            Dim scripttext As String

            ' ObjLoginUrl is placed inside a single-quoted JavaScript literal, so it must not
            ' contain an unescaped single quote.
            scripttext = "go2('" + ObjLoginUrl + "');"

            wbMain2.Document.InvokeScript("eval", New Object() {scripttext})

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "BROWSE SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try

    End Sub
    Public Sub BrowsePageDishtvCustSales()
        Try
            Thread.Sleep(300)
            Dim scripttext As String
            scripttext = ""
            Dim typ As String
            Dim hostdth As String

            typ = ObjLoginUrl.Split(":")(0)
            If typ = "http" Then
                hostdth = ObjLoginUrl.Replace("http://", "")
                scripttext = "go2('http://" + hostdth.Split("/")(0) + "/pages/sof/CustomerPaymentRMN.aspx');"
            ElseIf typ = "https" Then
                hostdth = ObjLoginUrl.Replace("https://", "")
                scripttext = "go2('https://" + hostdth.Split("/")(0) + "/pages/sof/CustomerPaymentRMN.aspx');"
            End If

            wbMain2.Document.InvokeScript("eval", New Object() {scripttext})
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Public so that the bridge script can call it through window.external; in this form it is the
    ''' only code that navigates wbSunDirect.
    ''' </summary>
    Public Sub go2(ByVal url As String)
        Try

            ' The blank page is set before Navigate. The 500 ms Sleep blocks the UI thread and
            ' does not wait for the navigation, which completes asynchronously.
            wbSunDirect.DocumentText = "<html><head><meta http-equiv='X-UA-Compatible' content='IE=EDGE' /></head><body></body></html>"
            wbSunDirect.Navigate(url)
            wbSunDirect.ScriptErrorsSuppressed = True
            Thread.Sleep(500)
        Catch ex As Exception
            reqlog = reqlog.Insert(0, "GO SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' Fields are found by id or name through Document.All. If one is missing, the
            ' NullReferenceException is swallowed and the later steps are skipped, so Submit is
            ' clicked only after both values are set.
            wbSunDirect.Document.All("username").SetAttribute("value", DthUser)
            wbSunDirect.Document.All("password").SetAttribute("value", DthPassword)
            wbSunDirect.Document.All("Submit").InvokeMember("click")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' The popup login fields are filled only when DthRetryLogin was loaded as True, and
            ' nothing is submitted here.
            If DthRetryLogin Then
                wbSunDirect.Document.All("popup_login_txtuname").SetAttribute("value", DthUser)
                wbSunDirect.Document.All("popup_login_txtpword").SetAttribute("value", DthPassword)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MDIParent1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' wbMain2's page may still be loading here; then the portal is browsed to once it
            ' has loaded.
            If wbMain2.ReadyState = WebBrowserReadyState.Complete Then
                BrowsePageDth()
            Else
                AddHandler wbMain2.DocumentCompleted, Sub() BrowsePageDth()
            End If
        Catch ex As Exception
            reqlog = reqlog.Insert(0, "MDI SHOWN : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub

    ''' <summary>
    ''' TimerCnt rises by one each tick and is shown in the status label. On the 121st tick after a
    ''' reset it passes 120. The header menu item is then clicked unless FlagDthRechOnGoing is set,
    ''' FlagDthRefOnGoing is raised, and the count restarts at 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        TimerCnt = TimerCnt + 1
        ToolStripStatusLabel.Text = TimerCnt
        Try
            ' FlagRefFullPage is a one-shot request: the login page reloads once and the flag is
            ' cleared.
            If FlagRefFullPage = True Then

                BrowsePageDth()

                FlagRefFullPage = False

            End If

            ' While a refresh is pending and the page has no txtdeviceid element, the first of the
            ' two menu items whose text is exactly "Customer Center" is clicked and the flag is
            ' cleared. If neither matches, TimerCnt resets to 0, which delays the next header
            ' click by another 121 ticks. If txtdeviceid exists, the flag stays set.
            If FlagDthRefOnGoing = True Then
                Dim txtdth As HtmlElement = wbSunDirect.Document.GetElementById("txtdeviceid")
                If txtdth Is Nothing Then
                    Dim elm As HtmlElement = wbSunDirect.Document.GetElementById("mnu_master_I0i0_")
                    Dim elm2 As HtmlElement = wbSunDirect.Document.GetElementById("mnu_master_I0i1_")

                    If Not elm Is Nothing AndAlso elm.InnerText = "Customer Center" Then
                        elm.InvokeMember("click")
                        Thread.Sleep(500)
                        FlagDthRefOnGoing = False
                    ElseIf Not elm2 Is Nothing AndAlso elm2.InnerText = "Customer Center" Then
                        elm2.InvokeMember("click")
                        Thread.Sleep(500)
                        FlagDthRefOnGoing = False
                    Else
                        TimerCnt = 0
                    End If
                End If

            End If
            ' When FlagDthRechOnGoing is True the click is skipped, but TimerCnt still resets.
            If TimerCnt > 120 Then
                If FlagDthRechOnGoing = False Then
                    FlagDthRefOnGoing = True
                    Try

                        Thread.Sleep(500)
                        ' A missing header element leaves elem as Nothing; the exception is logged
                        ' with its own prefix, and FlagDthRefOnGoing stays raised from the line
                        ' above.
                        Dim elem As HtmlElement = wbSunDirect.Document.GetElementById("mnu_header_DXI0_T")
                        elem.InvokeMember("click")
                        Thread.Sleep(500)
                        reqlog = reqlog.Insert(0, "REFRESH SUNDIRECT : " & vbLf)
                    Catch ex As Exception
                        reqlog = reqlog.Insert(0, "REFRESH SUNDIRECT EXCEPTION : " & ex.Message & vbLf)
                    End Try
                End If

                TimerCnt = 0
            Else
                ' rtbLog is refreshed on every tick except the one that crosses the threshold, and
                ' it shows the whole of reqlog, newest first.
                rtbLog.Text = reqlog
            End If




        Catch ex As Exception
            reqlog = reqlog.Insert(0, "TIMER TICK : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub

    Private Sub btnClearLogTool_Click(sender As Object, e As EventArgs) Handles btnClearLogTool.Click
        ' The log box empties on the next tick that copies reqlog into rtbLog.
        reqlog = ""
    End Sub

    Private Sub RegisterToolMenu_Click(sender As Object, e As EventArgs) Handles RegisterToolMenu.Click
        ' The main form is hidden, not closed, so it keeps its state and Timer1 keeps ticking
        ' while the dialog is open.
        Dia1 = New Dialog1
        Dia1.Show()
        Me.Hide()
    End Sub

    Private Sub UnregisterToolMenu_Click(sender As Object, e As EventArgs) Handles UnregisterToolMenu.Click
        ' Same as the register path, with Dialog2.
        Dia2 = New Dialog2
        Dia2.Show()
        Me.Hide()

    End Sub
    Private Sub ExitToolMenu_Click(sender As Object, e As EventArgs) Handles ExitToolMenu.Click
        CloseApplication()
    End Sub

    Private Sub AboutUsTool_Click(sender As Object, e As EventArgs) Handles AboutUsTool.Click
        If Not IsNothing(ObjAboutUs) Then
            If Not ObjAboutUs.IsDisposed Then
                ObjAboutUs.Show()
                ObjAboutUs.BringToFront()
            Else
                ObjAboutUs = New frmAboutUs1()
                ObjAboutUs.ShowDialog()
            End If
        Else
            ObjAboutUs = New frmAboutUs1()
            ObjAboutUs.ShowDialog()
        End If
    End Sub


    Private Sub RefreshDishTv_Click(sender As Object, e As EventArgs) Handles RefreshDishTv.Click
        BrowsePageDth()
    End Sub

    Private Sub GrammerSettingsTool_Click(sender As Object, e As EventArgs) Handles GrammerSettingsTool.Click
        ' Uses the reuse-or-recreate pattern described at HttpListenerTool_Click.
        If Not IsNothing(ObjGrammerSettings) Then
            If Not ObjGrammerSettings.IsDisposed Then
                ObjGrammerSettings.Show()
                ObjGrammerSettings.BringToFront()
            Else
                ObjGrammerSettings = New frmGrammerSettings()
                ObjGrammerSettings.ShowDialog()
            End If
        Else
            ObjGrammerSettings = New frmGrammerSettings()
            ObjGrammerSettings.ShowDialog()
        End If
    End Sub

    Private Sub SaveLoginDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveLoginDetailToolStripMenuItem.Click
        If Not IsNothing(ObjLoginDetail) Then
            If Not ObjLoginDetail.IsDisposed Then
                ObjLoginDetail.Show()
                ObjLoginDetail.BringToFront()
            Else
                ObjLoginDetail = New frmLoginDetail()
                ObjLoginDetail.ShowDialog()
            End If
        Else
            ObjLoginDetail = New frmLoginDetail()
            ObjLoginDetail.ShowDialog()
        End If
    End Sub

    Private Sub LoginURLTool_Click(sender As Object, e As EventArgs) Handles LoginURLTool.Click
        If Not IsNothing(ObjLoginUrlSetting) Then
            If Not ObjLoginUrlSetting.IsDisposed Then
                ObjLoginUrlSetting.Show()
                ObjLoginUrlSetting.BringToFront()
            Else
                ObjLoginUrlSetting = New frmLoginUrlSetting()
                ObjLoginUrlSetting.ShowDialog()
            End If
        Else
            ObjLoginUrlSetting = New frmLoginUrlSetting()
            ObjLoginUrlSetting.ShowDialog()
        End If
    End Sub


    Private Sub SecuritySettingsTool_Click(sender As Object, e As EventArgs) Handles SecuritySettingsTool.Click
        If (Not IsNothing(objSecuritySettings)) Then
            If Not objSecuritySettings.IsDisposed Then
                objSecuritySettings.Show()
                objSecuritySettings.BringToFront()
            Else
                objSecuritySettings = New frmSecuritySettings
                objSecuritySettings.ShowDialog()
            End If
        Else
            objSecuritySettings = New frmSecuritySettings
            objSecuritySettings.ShowDialog()
        End If
    End Sub


    Private Sub OtherTool_Click(sender As Object, e As EventArgs) Handles OtherTool.Click
        If (Not IsNothing(objOtherSettings)) Then
            If Not objOtherSettings.IsDisposed Then
                objOtherSettings.Show()
                objOtherSettings.BringToFront()
            Else
                objOtherSettings = New frmOtherSettings
                objOtherSettings.ShowDialog()
            End If
        Else
            objOtherSettings = New frmOtherSettings
            objOtherSettings.ShowDialog()
        End If

    End Sub


End Class
