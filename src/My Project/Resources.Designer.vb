Namespace My.Resources

    'The toolbar images kept in Resources.resx, read through one ResourceManager.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PeltaLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Clear() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Clear"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Keyword() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Keyword"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property start() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("start"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _stop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
