Namespace My.Resources
    ''' <summary>The images of Resources.resx (blank placeholders).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property view24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property view16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property empty24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("empty24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property license24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("license24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property view241() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view241"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open_folder24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open_folder24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo_64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_64"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
