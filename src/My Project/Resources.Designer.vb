Namespace My.Resources

    'Strongly typed access to the images of My Project\Resources.resx (blank placeholders).
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("elraVia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property afe() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("afe", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cargando_001() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cargando_001", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property conta() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("conta", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property general() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("general", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property general1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("general1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_ExportarXLS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_ExportarXLS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property max() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("max", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property min() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("min", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property operaciones() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("operaciones", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reportes() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reportes", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property utilerias() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("utilerias", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
