Namespace My.Resources

    ''' <summary>
    ''' The library's images and icon, read from My Project\Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DravoRix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ProductIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ProductIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ProductLogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProductLogo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IconExclamation() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IconExclamation", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IconCheckmarkGreen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IconCheckmarkGreen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IconCrossRed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IconCrossRed", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_partner_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_partner_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove_partner_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove_partner_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_partner_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_partner_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save_16x_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save_16x_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteTable_16x_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DeleteTable_16x_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
