Namespace My.Resources

    'Typed access to the images of Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("cylevia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ball15() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ball15"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close02() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close02"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property software_welcome() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("software_welcome"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
