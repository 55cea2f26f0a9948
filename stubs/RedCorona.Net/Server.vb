' Stand-in for the outside RedCorona.Net library (no registry serves it): a TCP server that
' listens on a port on all interfaces from construction and hands each connection, on a
' thread of its own, to whoever handles Connect.
Public Class Server
    Private ReadOnly listener As TcpListener

    Public Event Connect(ByVal client As TcpClient)

    Public Sub New(ByVal port As Integer)
        listener = New TcpListener(IPAddress.Any, port)
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        listener.Start()
        Dim acceptor As New Thread(AddressOf AcceptLoop)
        acceptor.IsBackground = True
        acceptor.Start()
    End Sub

    Private Sub AcceptLoop()
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Return ' Close stopped the listener
            End Try
            Dim worker As New Thread(Sub() RaiseEvent Connect(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    Public Sub Close()
        listener.Stop()
    End Sub
End Class
