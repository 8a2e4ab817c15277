Option Strict On
Option Explicit On

Namespace My.Resources

    'The program's own images (My Project/Resources.resx).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DorvaTor.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property noimage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("noimage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property noimage1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("noimage1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_accept() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_accept", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ca() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ca", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property us() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("us", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mx() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mx", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Jpeg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Jpeg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
