' Stand-in for the outside licence control AxactiveLock1884 (no registry serves it). Like a licence
' server's stand-in it refuses every key, so a run with it stays unregistered.
Public Class AxActiveLock
    Public ReadOnly Property RegisteredUser As Boolean
        Get
            Return False
        End Get
    End Property

    ' Returns True where the key is accepted; this stand-in accepts none.
    Public Function Register(ByVal licenceKey As String) As Boolean
        Return False
    End Function

    Public Sub Unregister()
    End Sub
End Class
