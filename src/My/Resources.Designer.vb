Namespace My.Resources

    ' The pictures of the three pads, read from My/Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MellaVio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property HitHiHat() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HitHiHat"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HitSnare() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HitSnare"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HitKick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HitKick"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
