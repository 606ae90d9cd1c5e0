Namespace My.Resources

    ''' <summary>The project's resources (My Project\Resources.resx).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("StrAuth.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property open_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property window_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("window_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property viewsettings() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("viewsettings"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property
    End Module
End Namespace
