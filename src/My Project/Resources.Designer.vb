Namespace My.Resources

    'The program's images: the head office chains' logos.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("IRR.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property artlogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("artlogo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crelogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("crelogo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dmflogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Dmflogo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
