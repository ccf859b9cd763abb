Namespace My.Resources
    ' Strongly typed access to My Project\Resources.resx; every image there is a blank placeholder.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("RalreMex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property btn_lich_newuser() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_lich_newuser", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img_setting1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img_setting1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_SaveSetting() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_SaveSetting", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_reset() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_reset", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _on() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("on", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ezgif_2_f8036b6418() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ezgif-2-f8036b6418", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property notice() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("notice", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hide() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hide", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property show() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("show", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
