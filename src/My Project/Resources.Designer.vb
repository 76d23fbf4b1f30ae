Namespace My.Resources

    'Typed access to the images of Resources.resx (blank placeholders in Resources\).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PridaVex.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property blank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("blank", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property break() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("break", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frecciaGiuN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("frecciaGiuN", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frecciaSuN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("frecciaSuN", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logoRelURSA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logoRelURSA", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property matNuovo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("matNuovo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property matOpera() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("matOpera", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_Back() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Move_Back", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_First() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Move_First", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_Last() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Move_Last", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_Next() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Move_Next", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nverif() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nverif", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property orient() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("orient", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PRIDAVEX42logo() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PRIDAVEX42logo", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property TriangoloEscl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TriangoloEscl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property verif() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("verif", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zoom_Meno() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zoom_Meno", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zoom_Piu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zoom_Piu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
