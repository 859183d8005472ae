Namespace My.Resources

    ' The project's resources (Resources.resx): BlancoJPG, the blank photo that ClearFields shows.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Proveedores.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BlancoJPG() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BlancoJPG"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
