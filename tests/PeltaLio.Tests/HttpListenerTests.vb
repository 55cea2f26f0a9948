''' <summary>
''' Tests the request listener that the main window starts. Each test begins with Start clicked and
''' reqcounter at zero. Disposal clicks Stop, turns IP and token security off, reloads the IP list
''' and resets the counter, so later tests see the defaults. Ask fetches a path from the local port
''' held in ObjPortNumber and returns the response body.
''' </summary>
<Collection("Program")>
Public Class HttpListenerTests
    Implements IDisposable

    Public Sub New()
        reqcounter = 0
        Ui.Run(Sub() ObjMDI.btnStartTool.PerformClick())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() ObjMDI.btnStopTool.PerformClick())
        ObjIpSecurity = False
        ObjTokenSecurity = False
        readIPFromFile()
        reqcounter = 0
    End Sub

    Private Shared Function Ask(ByVal target As String) As String
        Using client As New WebClient()
            ' With Proxy set to Nothing, the request to the loopback port goes out directly rather
            ' than through a system proxy.
            client.Proxy = Nothing
            Return client.DownloadString("http://127.0.0.1:" & ObjPortNumber & target)
        End Using
    End Function

    <Fact>
    Public Sub StartListensOnThePortAndStopClosesIt()
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Assert.Equal("", Ask("/favicon.ico"))
        Assert.True(watch.ElapsedMilliseconds < 900)
        Assert.Equal("", Ask("/unknown?mob=1&amt=10"))
        Ui.Run(Sub() ObjMDI.btnStopTool.PerformClick())
        ' Once the listener is stopped, the port refuses connections, so WebClient throws.
        Assert.Throws(Of WebException)(Function() Ask("/unknown"))
        Ui.Run(Sub() ObjMDI.btnStartTool.PerformClick())
        Assert.Equal("", Ask("/unknown"))
    End Sub

    <Fact>
    Public Sub RequestsPassTheIpTokenAndTrialChecksInTurn()
        ObjIpSecurity = True
        ipList.Clear()
        ipList.Add("192.0.2.1")
        ' With IP security on and the list lacking the local address, the request gets the refusal
        ' text.
        Assert.Equal("You can not make recharge, Please contact administrator.", Ask("/unknown"))
        ' readIPFromFile reloads the list from its file, which lets local requests through again.
        readIPFromFile()
        Assert.Equal("", Ask("/unknown"))

        ObjTokenSecurity = True
        objToken = "abc"
        Assert.Equal("No token found", Ask("/unknown"))
        Assert.Equal("Token does not match", Ask("/unknown?token=xyz"))
        Assert.Equal("", Ask("/unknown?token=abc"))

        ' At 14, one more request still passes, and the request after it gets the registration
        ' prompt while the user is unregistered.
        reqcounter = 14
        Assert.Equal("", Ask("/unknown?token=abc"))
        Assert.StartsWith("Please Register ", Ask("/unknown?token=abc"))
    End Sub

    <Fact>
    Public Sub ARequestDuringTheKeepAliveIsAnsweredThoughThePortalPageNeverComes()
        FlagDthRefOnGoing = True
        Try
            Assert.Equal("", Ask("/unknown"))
        Finally
            FlagDthRefOnGoing = False
            FlagDthRechOnGoing = False
        End Try
    End Sub

    <Fact>
    Public Sub PortalStepsWithNoPageGiveAFreshMessageAndAskForAFullReload()
        Dim handler As New MyHandler()
        respmsg = "earlier message"
        ' With no page to read, CheckMessagesDth returns an empty string rather than the earlier
        ' respmsg.
        Assert.Equal("", handler.CheckMessagesDth())
        Ui.Run(Sub()
                   FlagRefFullPage = False
                   handler.CheckComponentDth("ID")
                   Assert.True(FlagRefFullPage)
               End Sub)
    End Sub
End Class
