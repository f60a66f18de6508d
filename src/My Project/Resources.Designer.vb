Namespace My.Resources

    'The project's own resources, embedded from Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("OtchlanLauncher.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Flame_X() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Flame_X"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OMMuLaunch() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("OMMuLaunch")
            End Get
        End Property

        Friend ReadOnly Property Ramka() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ramka"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
