' Stand-in for the outside RedCorona.Net library (no registry serves it): reads each HTTP request
' from its Server, asks the handlers in turn until one returns True and writes the response's
' Content back (404 where no handler took the request).
Public Class HttpServer
    Private ReadOnly m_server As Server
    Private ReadOnly m_handlers As New List(Of SubstitutingFileReader)

    Public Sub New(ByVal server As Server)
        m_server = server
        AddHandler server.Connect, AddressOf Serve
    End Sub

    Public ReadOnly Property Server As Server
        Get
            Return m_server
        End Get
    End Property

    Public ReadOnly Property Handlers As List(Of SubstitutingFileReader)
        Get
            Return m_handlers
        End Get
    End Property

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim requestLine As String = reader.ReadLine()
            Dim parts As String() = If(requestLine, "").Split(" "c)
            If parts.Length < 2 Then Return
            Do
                Dim header As String = reader.ReadLine()
                If String.IsNullOrEmpty(header) Then Exit Do
            Loop
            Dim request As New HttpRequest(parts(1), CType(client.Client.RemoteEndPoint, IPEndPoint).Address)
            Dim response As New HttpResponse()
            Dim status As String = "404 Not Found"
            For Each handler As SubstitutingFileReader In m_handlers
                If handler.Process(Me, request, response) Then
                    status = "200 OK"
                    Exit For
                End If
            Next
            Dim body As Byte() = Encoding.UTF8.GetBytes(If(response.Content, ""))
            Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & status & vbCrLf &
                "Content-Type: text/plain; charset=utf-8" & vbCrLf &
                "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            Try
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            Catch ex As IOException
                ' The client has gone; there is no one left to answer.
            End Try
        End Using
    End Sub
End Class

' Stand-in: one request, its target as sent (Url), its query values by name and the client's address.
Public Class HttpRequest
    Private ReadOnly m_url As String
    Private ReadOnly m_query As New NameValueCollection()
    Private ReadOnly m_from As IPAddress

    Friend Sub New(ByVal url As String, ByVal from As IPAddress)
        m_url = url
        m_from = from
        Dim mark As Integer = url.IndexOf("?"c)
        If mark >= 0 Then
            For Each pair As String In url.Substring(mark + 1).Split("&"c)
                Dim nameValue As String() = pair.Split(New Char() {"="c}, 2)
                m_query(Decode(nameValue(0))) = If(nameValue.Length > 1, Decode(nameValue(1)), "")
            Next
        End If
    End Sub

    Private Shared Function Decode(ByVal text As String) As String
        Return Uri.UnescapeDataString(text.Replace("+", " "))
    End Function

    Public ReadOnly Property Url As String
        Get
            Return m_url
        End Get
    End Property

    Public ReadOnly Property Query As NameValueCollection
        Get
            Return m_query
        End Get
    End Property

    Public ReadOnly Property From As IPAddress
        Get
            Return m_from
        End Get
    End Property
End Class

' Stand-in: the reply body that a handler fills.
Public Class HttpResponse
    Public Property Content As String
End Class

' Stand-in: the handler base class; a handler overrides Process and returns True when it took the request.
Public Class SubstitutingFileReader
    Public Overridable Function Process(ByVal server As HttpServer, ByVal request As HttpRequest, ByVal response As HttpResponse) As Boolean
        Return False
    End Function
End Class
