Namespace My.Resources

    ''' <summary>The project's resources (My Project\Resources.resx).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ZalsaNia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property changeview() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("changeview"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property about() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("about"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property preview() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("preview"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property save() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("save"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property clearheaderandfooter() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("clearheaderandfooter"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property

        Friend ReadOnly Property bo_unknown() As DevExpress.Utils.Svg.SvgImage
            Get
                Return CType(ResourceManager.GetObject("bo_unknown"), DevExpress.Utils.Svg.SvgImage)
            End Get
        End Property
    End Module
End Namespace
