Namespace My.Resources

    'Strongly typed access to the images in Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SnapLogger.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property creditcards() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("creditcards"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property key() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("key"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SnapLogger() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SnapLogger"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
