Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TileGame.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _4x4board() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_4x4board"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property infomation() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("infomation"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
