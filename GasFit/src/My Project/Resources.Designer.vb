Namespace My.Resources

    ''' <summary>
    ''' The project's own images, read from the manifest resource GasFit.Resources.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GasFit.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property script32R4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("script32R4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gasfit_system() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gasfit_system", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gasfit2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gasfit2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ni0107_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ni0107_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wi0006_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wi0006_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ni0043_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ni0043_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wi0007_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wi0007_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wi0064_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wi0064_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
