Namespace My.Resources

    ''' <summary>
    ''' The project's images, read from Resources.resx beside this file.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("OxiLink.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FLGFRAN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FLGFRAN"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FLGGERM() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FLGGERM"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FLGUK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FLGUK"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
