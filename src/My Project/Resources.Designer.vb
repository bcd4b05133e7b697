Namespace My.Resources

    ''' <summary>
    ''' The program's images and icon, from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Cumulus2SQL.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Cumulus() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Cumulus"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property led_noire() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_noire"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property led_orange() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_orange"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property led_rouge() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_rouge"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property led_vert() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_vert"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
