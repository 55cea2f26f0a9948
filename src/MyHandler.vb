Imports RedCorona.Net
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Security.Permissions
''' <summary>
''' Because the Demand is on the class, it covers every member: under code-access security each
''' caller in the stack must hold full trust, or the call fails with a security exception.
''' </summary>
<PermissionSet(SecurityAction.Demand, Name:="FullTrust")> _
<System.Runtime.InteropServices.ComVisible(True)> _
Public Class MyHandler
    Inherits SubstitutingFileReader


    ''' <summary>
    ''' Handles one request from start to finish and returns True on every path, writing its answer
    ''' into response.Content. The auto route returns plain text, the API route returns indented
    ''' JSON, and refusals and errors return short fixed messages.
    ''' </summary>
    Overrides Function Process(ByVal server As HttpServer, ByVal request As HttpRequest, ByVal response As HttpResponse) As Boolean



        ' RequestLock serializes requests. There is one browser page and one set of shared flags
        ' and message fields, so two requests running together would type into the same boxes and
        ' overwrite each other's respmsg.
        SyncLock RequestLock
            Try
                Dim nm As String = ""
                Dim rchmob As String = ""
                Dim rchamt As String = ""
                Dim rchmode As String = ""
                Dim iplongstr As String = ""
                Dim rchtoken As String = ""
                Dim rchlogstr As String = ""
                Dim rchlongstr As String = ""
                Dim rchreqstr As String = ""
                Dim ipflag As Boolean = False
                ' Trips back to the recharge page while waiting for the device ID field; after
                ' the third the request goes on without it, as the other waits below do.
                Dim GotoCnt As Integer = 0

                rchlogstr = request.Url

                ' Turning '?' and '&' into '=' lets one Split break the URL into the path followed
                ' by alternating names and values. For example,
                ' '/webapirechargerequest?servicename=x&mob=9' gives ['/webapirechargerequest',
                ' 'servicename', 'x', 'mob', '9']. Only element 0, the path, is used; parameter
                ' values are read from request.Query.
                rchlongstr = rchlogstr.Replace("?", "=")

                rchreqstr = rchlongstr.Replace("&", "=")

                'Split the request into an array because of an issue in request.url.Additionalpath
                Dim rchstr As String() = rchreqstr.Split("=")


                ' respmsg is shared with the page helpers, so clearing it keeps the previous
                ' request's message out of this response.
                respmsg = ""


                ' An empty first element means the URL was empty or began with '?', '&' or '='.
                ' Such requests, and favicon requests, get no content and never touch the page.
                If rchstr(0) = "" Then

                    Return True

                Else

                    If rchstr(0) = "/favicon.ico" Then
                        Return True
                    End If
                End If
                ' Pauses one second before any page work; because this runs inside the lock,
                ' consecutive requests are also spaced at least that far apart.
                Thread.Sleep(1000)

                Try
                    ' When this flag is set, the page must first be back on the recharge form. The
                    ' loop polls for the device ID box once a second and navigates back to the
                    ' form after every seven misses. It gives up after three navigations, roughly
                    ' 24 seconds at worst, and the request carries on either way.
                    If FlagDthRefOnGoing Then

                        AttemptCnt = 0
                        FlagElementFound = False
                        GotoCnt = 0
                        Do
                            ' CheckComponentDth only queues its check on the UI thread; the
                            ' one-second sleep gives that check time to run and update
                            ' FlagElementFound and AttemptCnt before they are read.
                            CheckComponentDth("ID")
                            Thread.Sleep(1000)
                            If FlagElementFound Then Exit Do
                            If AttemptCnt >= 7 Then
                                GotoRechargeDth()
                                Thread.Sleep(1000)
                                AttemptCnt = 0
                                GotoCnt += 1
                            End If
                        Loop Until GotoCnt >= 3

                        FlagDthRechOnGoing = True

                    End If
                    ' The caller's address is converted to dotted form and compared, trimmed,
                    ' against each ipList entry. No match, or any exception here, ends the request
                    ' with a refusal message.
                    If ObjIpSecurity Then

                        iplongstr = LongToIP(request.From.Address)

                        For i = 0 To ipList.Count - 1

                            If iplongstr.Trim = ipList.Item(i).Trim Then
                                ipflag = True
                                Exit For
                            End If

                        Next

                        If ipflag = False Then
                            response.Content = "You can not make recharge, Please contact administrator."
                            Return True
                        End If

                    End If

                Catch ex As Exception
                    ' Log entries are inserted at position 0, so the most recent one appears first
                    ' in reqlog.
                    reqlog = reqlog.Insert(0, "IP FETCH : " & ex.Message)
                    response.Content = "Error in IP match"
                    Return True
                End Try

                Try
                    If ObjTokenSecurity Then

                        rchtoken = request.Query.Item("token")
                        ' In Visual Basic a Nothing string compares equal to "", so a request with
                        ' no token parameter also lands in this branch.
                        If rchtoken = "" Then
                            response.Content = "No token found"
                            Return True
                        End If
                        ' The comparison is exact apart from surrounding whitespace; the empty
                        ' Then branch lets a matching request fall through.
                        If rchtoken.Trim = objToken.Trim Then

                        Else
                            response.Content = "Token does not match"
                            Return True
                        End If

                    End If
                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "Token FETCH : " & ex.Message)
                    response.Content = "Error in Token match"
                    Return True
                End Try

                ' Unregistered copies count requests that pass the checks above in reqcounter.
                ' Requests 1 to 15 proceed; from the 16th on, every request gets the registration
                ' message before any page work.
                If isRegisteredUser = False Then
                    reqcounter += 1

                    If reqcounter > 15 Then
                        response.Content = "Please Register Brasatix Web Automation Software, Thank you."
                        Return True
                    End If
                End If


                ' Plain-text route: fills the recharge form and returns the portal's own message
                ' text as the response body.
                If rchstr(0).ToLower = "/webautorechargerequest" Then
                    ' If() supplies "" when servicename is absent, so ToLower cannot throw. Any
                    ' other service name falls through to the final Return True with empty
                    ' content.
                    nm = If(request.Query.Item("servicename"), "")
                    If nm.ToLower = "sundirect" Then

                        ' This is the same device-ID wait as above, run on every recharge so the
                        ' form is present before the ID is typed.
                        AttemptCnt = 0
                        FlagElementFound = False
                        GotoCnt = 0
                        Do
                            CheckComponentDth("ID")
                            Thread.Sleep(1000)
                            If FlagElementFound Then Exit Do
                            If AttemptCnt >= 7 Then
                                GotoRechargeDth()
                                Thread.Sleep(1000)
                                AttemptCnt = 0
                                GotoCnt += 1
                            End If
                        Loop Until GotoCnt >= 3

                        ' Marks a recharge as in progress; the flag is cleared only after the page
                        ' has been sent back to the form at the end of this route.
                        FlagDthRechOnGoing = True


                        reqlog = reqlog.Insert(0, "NEW REQUEST SUNDIRECT: " & rchlogstr & vbLf)
                        rchmob = request.Query.Item("mob")
                        rchamt = request.Query.Item("amt")
                        rchmode = request.Query.Item("mode")

                        ' FillValuesIDDth returns as soon as its work is queued on the UI thread.
                        ' The five-second sleep is what gives the portal time to look up the ID
                        ' before CheckMessagesDth reads any alert.
                        FillValuesIDDth(rchmob)
                        Thread.Sleep(5000)
                        respmsg = CheckMessagesDth()

                        Thread.Sleep(2000)

                        ' An empty message means no alert came up after the lookup, so the flow
                        ' continues to the top-up steps; otherwise the alert text itself becomes
                        ' the response.
                        If respmsg = "" Then
                            ' AttemptCnt is not reset before this loop, so the 41-check limit
                            ' counts from wherever the device ID wait left it. For example, if the
                            ' box was found on its third check, about 38 one-second checks remain
                            ' for the customer label.
                            Do
                                CheckComponentDth("label")
                                Thread.Sleep(1000)

                            Loop Until FlagElementFound Or AttemptCnt >= 41

                            ' Order matters here: the top-up tab is opened before the amount and
                            ' customer mobile boxes are filled. CheckCustMobileDth also clicks the
                            ' top-up button, so the amount must already be in place.
                            ClickTopupTab()

                            Thread.Sleep(2000)

                            FillValuesAmtDth(rchamt)
                            Thread.Sleep(2000)

                            ' AltMobileno is typed only when the page's customer mobile box is
                            ' empty.
                            CheckCustMobileDth(AltMobileno)
                            Thread.Sleep(2000)

                            ' Dismisses a native OK dialog the page may raise after the top-up
                            ' click; the returned text decides below whether to wait for the
                            ' result popup.
                            respmsg = ClosePopupDth()
                            Thread.Sleep(2000)

                            ' These two phrases mark rejections for which the result-popup wait
                            ' and the final message read are skipped.
                            If Not (respmsg.ToLower.Contains("please enter valid customer mobile number") Or respmsg.ToLower.Contains("account information not found in obrm")) Then
                                ' Resetting both values gives the result popup a fresh budget of
                                ' 41 one-second checks.
                                AttemptCnt = 0
                                FlagElementFound = False
                                Do
                                    CheckComponentDth("table")
                                    Thread.Sleep(1000)

                                Loop Until FlagElementFound Or AttemptCnt >= 41

                                respmsg = CheckMessagesDth()
                            End If

                        End If

                        Thread.Sleep(2000)

                        response.Content = respmsg.Trim

                        reqlog = reqlog.Insert(0, "RESPONSE SUNDIRECT : " & respmsg & vbLf)

                        ' Every completed recharge sends the page back to the form and clears the
                        ' shared flags, so the next request starts from a known state.
                        GotoRechargeDth()
                        Thread.Sleep(4000)
                        FlagDthRechOnGoing = False
                        AttemptCnt = 0
                        FlagElementFound = False

                        Return True
                    End If

                End If

                ' JSON route: runs the same page sequence as the plain-text route, but answers
                ' with a dictionary serialized as JSON. The dictionary starts as FAILED with NA
                ' fields plus the current message, and is rebuilt each time the flow gets further.
                If rchstr(0).ToLower = "/webapirechargerequest" Then
                    Dim replyFields = New Dictionary(Of String, String)()
                    nm = If(request.Query.Item("servicename"), "")
                    If nm.ToLower = "sundirect" Then

                        AttemptCnt = 0
                        FlagElementFound = False
                        GotoCnt = 0
                        Do
                            CheckComponentDth("ID")
                            Thread.Sleep(1000)
                            If FlagElementFound Then Exit Do
                            If AttemptCnt >= 7 Then
                                GotoRechargeDth()
                                Thread.Sleep(1000)
                                AttemptCnt = 0
                                GotoCnt += 1
                            End If
                        Loop Until GotoCnt >= 3

                        FlagDthRechOnGoing = True

                        reqlog = reqlog.Insert(0, "NEW REQUEST SUNDIRECT: " & rchlogstr & vbLf)
                        rchmob = request.Query.Item("mob")
                        rchamt = request.Query.Item("amt")
                        rchmode = request.Query.Item("mode")

                        FillValuesIDDth(rchmob)
                        Thread.Sleep(5000)
                        respmsg = CheckMessagesDth()

                        Thread.Sleep(2000)
                        ' Clearing before each rebuild is required: Dictionary.Add throws on a key
                        ' already present, and the method's outer Catch would then replace the
                        ' whole reply with 'Error in request processing'.
                        replyFields.Clear()
                        replyFields.Add("Status", "FAILED")
                        replyFields.Add("TXID", "NA")
                        replyFields.Add("RemainBalance", "NA")
                        replyFields.Add("Message", respmsg)
                        ' As in the plain-text route, an empty message after the lookup lets the
                        ' top-up steps run; otherwise the FAILED reply built above is returned
                        ' with that message.
                        If respmsg = "" Then
                            Do
                                CheckComponentDth("label")
                                Thread.Sleep(1000)

                            Loop Until FlagElementFound Or AttemptCnt >= 41

                            ClickTopupTab()

                            Thread.Sleep(2000)

                            FillValuesAmtDth(rchamt)
                            Thread.Sleep(2000)

                            CheckCustMobileDth(AltMobileno)
                            Thread.Sleep(2000)

                            respmsg = ClosePopupDth()
                            Thread.Sleep(2000)
                            replyFields.Clear()
                            replyFields.Add("Status", "FAILED")
                            replyFields.Add("TXID", "NA")
                            replyFields.Add("RemainBalance", "NA")
                            replyFields.Add("Message", respmsg)

                            If Not (respmsg.ToLower.Contains("please enter valid customer mobile number") Or respmsg.ToLower.Contains("account information not found in obrm")) Then

                                AttemptCnt = 0
                                FlagElementFound = False
                                Do
                                    CheckComponentDth("table")
                                    Thread.Sleep(1000)

                                Loop Until FlagElementFound Or AttemptCnt >= 41

                                respmsg = CheckMessagesDth()
                                Thread.Sleep(2000)
                                ' This plain-text content is replaced by the JSON written at the
                                ' end of the route.
                                response.Content = respmsg.Trim

                                ' The result of checkRegex is split on spaces. Its first word
                                ' selects SUCCESS, FAILED or PENDING; for the first two, words 1,
                                ' 4 and 5 supply the customer name, remaining balance and
                                ' transaction ID.
                                Dim regexStatus As String = checkRegex(respmsg.Trim)

                                Dim resparr As String() = regexStatus.Trim.Split(" ")

                                If resparr(0) = "Success" Then
                                    ' If the split has fewer than six words, an index throws and
                                    ' the empty Catch keeps whatever was added before it. With
                                    ' exactly four words, for example, the reply holds Status,
                                    ' CustomerName, CustomerID and Amount only.
                                    Try
                                        replyFields.Clear()
                                        replyFields.Add("Status", "SUCCESS")
                                        replyFields.Add("CustomerName", resparr(1))
                                        replyFields.Add("CustomerID", rchmob)
                                        replyFields.Add("Amount", rchamt)
                                        replyFields.Add("RemainBalance", resparr(4))
                                        replyFields.Add("TXID", resparr(5))
                                        replyFields.Add("Operator", "SunDirect")
                                        replyFields.Add("Message", respmsg)
                                    Catch ex As Exception

                                    End Try
                                ElseIf resparr(0) = "Fail" Then
                                    Try
                                        replyFields.Clear()
                                        replyFields.Add("Status", "FAILED")
                                        replyFields.Add("CustomerName", resparr(1))
                                        replyFields.Add("CustomerID", rchmob)
                                        replyFields.Add("Amount", rchamt)
                                        replyFields.Add("RemainBalance", resparr(4))
                                        replyFields.Add("TXID", resparr(5))
                                        replyFields.Add("Operator", "SunDirect")
                                        replyFields.Add("Message", respmsg)
                                    Catch ex As Exception

                                    End Try
                                Else
                                    ' Any other first word, including the empty one produced when
                                    ' checkRegex returns blank text, yields PENDING with NA for
                                    ' name, balance and transaction ID.
                                    Try
                                        replyFields.Clear()
                                        replyFields.Add("Status", "PENDING")
                                        replyFields.Add("CustomerName", "NA")
                                        replyFields.Add("CustomerID", rchmob)
                                        replyFields.Add("Amount", rchamt)
                                        replyFields.Add("RemainBalance", "NA")
                                        replyFields.Add("TXID", "NA")
                                        replyFields.Add("Operator", "SunDirect")
                                        replyFields.Add("Message", respmsg)

                                    Catch ex As Exception

                                    End Try
                                End If
                            End If
                        End If
                        Thread.Sleep(2000)


                        ' Json.NET writes the dictionary as one JSON object of string pairs, such
                        ' as {"Status": "FAILED", "TXID": "NA", ...}. respmsg is reused to hold
                        ' that JSON for the response and the log line.
                        respmsg = Newtonsoft.Json.JsonConvert.SerializeObject(replyFields, Newtonsoft.Json.Formatting.Indented)
                        response.Content = respmsg

                        reqlog = reqlog.Insert(0, "RESPONSE SUNDIRECT : " & respmsg & vbLf)

                        GotoRechargeDth()
                        Thread.Sleep(3000)
                        FlagDthRechOnGoing = False
                        AttemptCnt = 0
                        FlagElementFound = False

                        Return True
                    End If

                End If

                ' Unknown paths, and known paths with another service name, end here with empty
                ' content.
                Return True

            Catch ex As Exception
                ' Any unexpected exception is logged with its stack trace and answered with a
                ' generic message; SyncLock still releases the lock when the Return leaves the
                ' block.
                reqlog = reqlog.Insert(0, "HTTPLISTENER PROCESS : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                response.Content = "Error in request processing"
                Return True
            End Try
        End SyncLock

    End Function
    Function LongToIP(ByVal longIP As Long) As String
        Dim j As Integer
        Dim ip As String = String.Empty

        For j = 0 To 3

            ' Floor of the quotient is the digit at place 3 - j; subtracting that digit times its
            ' place value leaves the remainder for the next pass.
            Dim num As Integer = Math.Floor(longIP / Math.Pow(256, 3 - j))
            longIP = longIP - num * Math.Pow(256, 3 - j)

            If j = 0 Then
                ip = num.ToString()
            Else
                ip = num.ToString() + "." + ip

            End If

        Next

        Return ip

    End Function
    ''' <summary>
    ''' Each page helper below checks InvokeRequired. When called off the UI thread, it re-queues
    ''' itself on ObjMDI's thread with the same arguments, because the browser document can only be
    ''' touched from that thread.
    ''' </summary>
    Private Delegate Sub DthFillValuesModeDelegate(ByVal mode As String)
    ''' <summary>
    ''' Selects option 0 when it reads 'Recharge' and mode is 'rr', or option 1 when it reads
    ''' 'Activation' and mode is 'act'; any other combination leaves the list unchanged. Raising
    ''' onchange lets the page's script react as if a user had made the choice.
    ''' </summary>
    Public Sub FillValuesModeDishtv(mode As String)
        Dim paymentTypeList As HtmlElement

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthFillValuesModeDelegate(AddressOf FillValuesModeDishtv)
                ' BeginInvoke does not wait, so a caller off the UI thread returns before the
                ' selection happens.
                ObjMDI.BeginInvoke(d, New Object() {mode})
            Else

                ' Errors from the page itself are swallowed silently here; only errors from the
                ' marshaling step reach the outer log.
                Try


                    paymentTypeList = ObjMDI.wbSunDirect.Document.GetElementById("CphPageMiddle_ddlPaymentType")
                    If paymentTypeList.GetElementsByTagName("option")(0).InnerText = "Recharge" And mode.ToLower = "rr" Then
                        paymentTypeList.GetElementsByTagName("option")(0).SetAttribute("selected", "true")
                        paymentTypeList.RaiseEvent("onchange")
                    ElseIf paymentTypeList.GetElementsByTagName("option")(1).InnerText = "Activation" And mode.ToLower = "act" Then
                        paymentTypeList.GetElementsByTagName("option")(1).SetAttribute("selected", "true")
                        paymentTypeList.RaiseEvent("onchange")
                    End If

                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "FILL VAL MODE SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub
    Private Delegate Sub DthFillValuesIDDelegate(ByVal rmn_no As String)
    ''' <summary>
    ''' Types the device ID into the lookup box and clicks the Go button beside it.
    ''' </summary>
    Public Sub FillValuesIDDth(ByVal rmn_no As String)

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthFillValuesIDDelegate(AddressOf FillValuesIDDth)
                ObjMDI.BeginInvoke(d, New Object() {rmn_no})
            Else


                Try


                    ' The box is cleared before the new ID is set; the 500 ms sleeps run on the UI
                    ' thread, so the form does not respond during them.
                    ObjMDI.wbSunDirect.Document.GetElementById("txtdeviceid").SetAttribute("value", "")
                    Thread.Sleep(500)

                    ObjMDI.wbSunDirect.Document.GetElementById("txtdeviceid").SetAttribute("value", rmn_no)
                    Thread.Sleep(500)

                    ObjMDI.wbSunDirect.Document.GetElementById("ctl00_MainContent_CallbackPanel_rnd_panel_ctl15_ASPxCallbackPanel1_btngo").InvokeMember("click")


                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "FILL VAL ID SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try

            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "FILL VAL ID SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try


    End Sub
    Private Delegate Sub DthClickTopupTabDelegate()
    ''' <summary>
    ''' Clicks the top-up tab of the customer page; the half-second pauses on either side run on the
    ''' UI thread.
    ''' </summary>
    Sub ClickTopupTab()

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthClickTopupTabDelegate(AddressOf ClickTopupTab)
                ObjMDI.BeginInvoke(d, New Object() {})
            Else

                Try

                    Thread.Sleep(500)
                    ObjMDI.wbSunDirect.Document.GetElementById("ASPxPageControl1_T7").InvokeMember("click")

                    Thread.Sleep(500)
                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "CLICK TOPUP TAB SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try


            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "CLICK TOPUP TAB SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub
    Private Delegate Sub DthWaitDetailDelegate(ByVal ctrl_name As String)
    ''' <summary>
    ''' Performs one poll for a page element, reporting the result in FlagElementFound and counting
    ''' polls in AttemptCnt. 'label' counts as found when lblCRID has text, 'ID' when the device ID
    ''' box exists, and 'table' when the alert popup's style is not hidden. Any other name only adds
    ''' to the count.
    ''' </summary>
    Public Sub CheckComponentDth(ByVal ctrl_name As String)
        Dim labelDetail As HtmlElement
        Dim textboxDetail As HtmlElement
        Dim alertPopup As HtmlElement
        Try
            ' The flag is cleared on the calling thread before the check is queued, so a True left
            ' over from an earlier wait cannot satisfy the caller's next test.
            FlagElementFound = False
            If ObjMDI.InvokeRequired Then
                Dim d As New DthWaitDetailDelegate(AddressOf CheckComponentDth)
                ObjMDI.BeginInvoke(d, New Object() {ctrl_name})
            Else

                Try

                    ' AttemptCnt grows only when the check actually runs on the UI thread; callers
                    ' reset it before each wait that needs a fresh budget.
                    AttemptCnt += 1


                    If ctrl_name = "label" Then


                        labelDetail = ObjMDI.wbSunDirect.Document.All("lblCRID")

                        If labelDetail.InnerText = "" Then
                            'wait
                        Else

                            FlagElementFound = True

                        End If


                    ElseIf ctrl_name = "ID" Then


                        textboxDetail = ObjMDI.wbSunDirect.Document.All("txtdeviceid")

                        If textboxDetail Is Nothing Then
                            'wait
                        Else

                            FlagElementFound = True

                        End If


                    ElseIf ctrl_name = "table" Then

                        alertPopup = ObjMDI.wbSunDirect.Document.GetElementById("popup_alert_PW-1")

                        If alertPopup.Style.ToLower.Contains("visibility: hidden") Then
                            FlagElementFound = False
                        Else

                            FlagElementFound = True
                        End If


                    End If

                Catch ex As Exception

                    ' A null-reference failure, such as lblCRID or the popup not yet being in the
                    ' document, raises FlagRefFullPage instead of being logged; any other error is
                    ' logged with its stack trace.
                    If Not ex.Message.ToLower.Contains("object reference not set to an instance of an object") Then
                        reqlog = reqlog.Insert(0, "CHECK COMPONENT SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                    Else
                        FlagRefFullPage = True
                    End If

                End Try

            End If
        Catch ex As Exception

            If Not ex.Message.ToLower.Contains("object reference not set to an instance of an object") Then
                reqlog = reqlog.Insert(0, "CHECK COMPONENT SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
            Else
                FlagRefFullPage = True
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Polls up to 11 times, once a second, for the card-number row, and returns one second after
    ''' the row appears. The sleeps run on the UI thread, so the form does not respond while this
    ''' waits.
    ''' </summary>
    Public Sub WaitDetDishtv()
        Dim cardNoRow As HtmlElement


        If ObjMDI.InvokeRequired Then
            Dim d As New DthWaitDetailDelegate(AddressOf WaitDetDishtv)
            ObjMDI.BeginInvoke(d, New Object() {})
        Else

            Try


                For i = 0 To 10

                    cardNoRow = ObjMDI.wbSunDirect.Document.All("CphPageMiddle_trVCNO")

                    If Not cardNoRow Is Nothing Then

                        Thread.Sleep(1000)
                        Exit Sub

                    End If
                    Thread.Sleep(1000)

                Next

            Catch ex As Exception
                reqlog = reqlog.Insert(0, "Wait Detail SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
            End Try
        End If


    End Sub
    Private Delegate Sub DthCheckMessageDelegate()
    ''' <summary>
    ''' Reads the page's alert popup: when it is showing, its text goes into respmsg and its close
    ''' image is clicked; when it is hidden, respmsg stays empty.
    ''' </summary>
    Function CheckMessagesDth()
        Dim alertPopup As HtmlElement
        Dim alertClose As HtmlElement

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthCheckMessageDelegate(AddressOf CheckMessagesDth)
                ' Unlike the other helpers, this one uses Invoke, which blocks until the UI-thread
                ' call finishes; by the time the outer call returns, respmsg holds the text read
                ' on the UI thread.
                ObjMDI.Invoke(d, New Object() {})
            Else

                Try


                    respmsg = ""

                    alertPopup = ObjMDI.wbSunDirect.Document.GetElementById("popup_alert_PW-1")

                    Dim visiblecase As Boolean
                    ' visiblecase is True when the style contains 'visibility: hidden'; the
                    ' message is read only when it is False.
                    If alertPopup.Style.ToLower.Contains("visibility: hidden") Then
                        visiblecase = True
                    Else
                        visiblecase = False
                    End If

                    If visiblecase = False Then

                        respmsg = ObjMDI.wbSunDirect.Document.GetElementById("lblalertwindow").InnerText

                        Thread.Sleep(500)

                        alertClose = ObjMDI.wbSunDirect.Document.GetElementById("popup_alert_HCB-1Img")
                        alertClose.InvokeMember("click")

                    End If

                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "CHECK MSG SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try

            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "CHECK MSG SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try


        Return respmsg

    End Function
    Private Delegate Sub DthFillValuesAmtDelegate(ByVal amt As String)
    ''' <summary>
    ''' Writes the amount into the top-up box as a value attribute; no change event is raised on the
    ''' page.
    ''' </summary>
    Public Sub FillValuesAmtDth(ByVal amt As String)

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthFillValuesAmtDelegate(AddressOf FillValuesAmtDth)
                ObjMDI.BeginInvoke(d, New Object() {amt})
            Else

                Try


                    ObjMDI.wbSunDirect.Document.GetElementById("txttopamount").SetAttribute("value", amt)
                    Thread.Sleep(500)

                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "FILL VAL AMT SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try

            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "FILL VAL AMT SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try

    End Sub
    Private Delegate Sub DthCheckCustMobileDelegate(ByVal mobno As String)
    ''' <summary>
    ''' Keeps any customer mobile number the page already shows, types mobno only into an empty box,
    ''' and then clicks the top-up button.
    ''' </summary>
    Public Sub CheckCustMobileDth(ByVal mobno As String)
        Dim textboxDetail As HtmlElement
        Dim presetMobile As String

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthCheckCustMobileDelegate(AddressOf CheckCustMobileDth)
                ObjMDI.BeginInvoke(d, New Object() {mobno})
            Else

                Try


                    textboxDetail = ObjMDI.wbSunDirect.Document.GetElementById("txtcustnewnumber")
                    presetMobile = textboxDetail.GetAttribute("value")
                    If presetMobile = "" Then
                        ObjMDI.wbSunDirect.Document.GetElementById("txtcustnewnumber").SetAttribute("value", mobno)
                        Thread.Sleep(500)
                    End If

                    ObjMDI.wbSunDirect.Document.GetElementById("ctl00_MainContent_CallbackPanel_rnd_panel_ctl15_ASPxCallbackPanel1_ASPxPageControl1_btnTopup").InvokeMember("click")

                    Thread.Sleep(500)


                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "FILL VAL CUSTOMER MOBILE SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try

            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "FILL VAL CUSTOMER MOBILE SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub
    Private Delegate Sub DthConfirmDelegate()
    ''' <summary>
    ''' Clicks the page's submit button on the UI thread; the function returns no value.
    ''' </summary>
    Public Function DishtvConfirm()

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthConfirmDelegate(AddressOf DishtvConfirm)
                ObjMDI.BeginInvoke(d, New Object() {})
            Else

                Try


                    ObjMDI.wbSunDirect.Document.GetElementById("CphPageMiddle_btnSubmit").InvokeMember("click")
                    Thread.Sleep(100)

                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "DISHTV CONFIRM : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try

            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "DISHTV CONFIRM : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try

    End Function
    Private Delegate Sub DthClosePopupDelegate()
    ''' <summary>
    ''' Finds the enabled popup window owned by the form through GetWindow with GW_ENABLEDPOPUP,
    ''' walks its child windows, and sends BM_CLICK to the first one captioned 'OK'. respmsg is
    ''' cleared on entry, and the shared value is what gets returned.
    ''' </summary>
    Function ClosePopupDth() As Object
        respmsg = ""

        Try
            If ObjMDI.InvokeRequired Then
                Dim d As New DthClosePopupDelegate(AddressOf ClosePopupDth)
                ObjMDI.BeginInvoke(d, New Object() {})
            Else

                Try

                    Dim hMainIeWindow As IntPtr = GetWindow(ObjMDI.Handle, GW_ENABLEDPOPUP)

                    Dim hChildList = GetChildWindowHandles(hMainIeWindow)

                    For Each child As IntPtr In hChildList

                        Dim hChild As IntPtr = child

                        If GetWindowText(hChild) = "OK" Then
                            SendMessage(hChild, BM_CLICK, 0, IntPtr.Zero)
                            Exit For

                        End If
                    Next

                Catch ex As Exception
                    reqlog = reqlog.Insert(0, "CLOSE POPUP SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
                End Try


            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "CLOSE POPUP SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try

        Return respmsg

    End Function
    Private Delegate Sub DthGotoRechargeDelegate()
    ''' <summary>
    ''' Sends the page back to the customer form. It flags a full refresh when the loading panel is
    ''' visible, clicks whichever of the first two menu entries reads 'Customer Center', and then
    ''' blanks the device ID and amount boxes.
    ''' </summary>
    Public Sub GotoRechargeDth()
        Dim loadingPanel As HtmlElement
        Dim firstMenuEntry As HtmlElement
        Dim secondMenuEntry As HtmlElement


        If ObjMDI.InvokeRequired Then
            Dim d As New DthGotoRechargeDelegate(AddressOf GotoRechargeDth)
            ObjMDI.BeginInvoke(d, New Object() {})
        Else

            Try
                loadingPanel = ObjMDI.wbSunDirect.Document.GetElementById("ASPxLoadingPanel1")
                If Not loadingPanel Is Nothing Then
                    ' Only an explicit 'display: none' counts as idle; a missing panel does not
                    ' raise the refresh flag.
                    If loadingPanel.Style.ToLower.Contains("display: none") Then

                    Else
                        FlagRefFullPage = True
                    End If

                End If

                firstMenuEntry = ObjMDI.wbSunDirect.Document.GetElementById("mnu_master_I0i0_")
                secondMenuEntry = ObjMDI.wbSunDirect.Document.GetElementById("mnu_master_I0i1_")


                ' The text is checked at both menu positions, and the first entry wins when both
                ' match.
                If Not firstMenuEntry Is Nothing AndAlso firstMenuEntry.InnerText = "Customer Center" Then

                    Thread.Sleep(500)
                    firstMenuEntry.InvokeMember("click")

                ElseIf Not secondMenuEntry Is Nothing AndAlso secondMenuEntry.InnerText = "Customer Center" Then
                    Thread.Sleep(500)
                    secondMenuEntry.InvokeMember("click")
                End If
                Dim deviceIdBox As HtmlElement
                deviceIdBox = ObjMDI.wbSunDirect.Document.GetElementById("txtdeviceid")
                ' Blanking both boxes keeps the next request from picking up the previous ID or
                ' amount.
                If Not deviceIdBox Is Nothing Then
                    Thread.Sleep(1000)
                    ObjMDI.wbSunDirect.Document.GetElementById("txtdeviceid").SetAttribute("value", "")
                    ObjMDI.wbSunDirect.Document.GetElementById("txttopamount").SetAttribute("value", "")
                End If

            Catch ex As Exception
                reqlog = reqlog.Insert(0, "GOTO RECH SUNDIRECT : " & ex.Message & vbLf & ex.StackTrace & vbLf)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Returns the caption of the last child window, in enumeration order, that has non-empty text,
    ''' or "" when none has any. An 'OK' button's caption therefore counts too: children captioned
    ''' 'Balance low' then 'OK' give 'OK'.
    ''' </summary>
    Private Function GetTextMessage(ByVal WindowHandle As IntPtr) As String
        Dim sMessage As String = ""
        Try
            Dim hChildList = GetChildWindowHandles(WindowHandle)

            For Each child As IntPtr In hChildList
                Dim hChild As IntPtr = child

                If GetWindowText(hChild) <> "" Or GetWindowText(hChild).ToLower = "ok" Then

                    sMessage = GetWindowText(hChild)

                End If
            Next
        Catch ex As Exception
            reqlog = reqlog.Insert(0, "GETTEXT MESSAGE : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
        Return sMessage
    End Function
    ''' <summary>
    ''' Sends BM_CLICK straight to the given button handle, which presses it without needing focus
    ''' or mouse input.
    ''' </summary>
    Private Shared Sub ClickOkButton(ByVal WindowHandle As IntPtr)
        SendMessage(WindowHandle, BM_CLICK, 0, IntPtr.Zero)
    End Sub
    ''' <summary>
    ''' Checks whether the main form's enabled popup is captioned 'Message from webpage' and, if so,
    ''' reads its child text through GetTextMessage.
    ''' </summary>
    Private Sub LookForAndCloseIEPopup()
        Try
            Dim hMainIeWindow As IntPtr = GetWindow(My.Forms.MDIParent1.Handle, GW_ENABLEDPOPUP)

            If GetWindowText(hMainIeWindow) = "Message from webpage" Then

                GetTextMessage(hMainIeWindow)
            End If

        Catch ex As Exception
            reqlog = reqlog.Insert(0, "LOOK FOR POPUP : " & ex.Message & vbLf & ex.StackTrace & vbLf)
        End Try
    End Sub
End Class
