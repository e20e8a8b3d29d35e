' The 12 bitmaps the form's designer names; each is the blank placeholder res/blank.png (My/Resources/Resources.resx).
Namespace My.Resources
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("OFB_GedcomProfil.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property home_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("home_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property l1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("l1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property l2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("l2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property new1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("new1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property o1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("o1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property qm_help_bl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("qm_help_bl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property r1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("r1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property r2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("r2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property u1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("u1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property xk() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xk", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
