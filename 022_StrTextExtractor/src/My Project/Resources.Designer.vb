Imports DevExpress.Utils.Svg

Namespace My.Resources
    ''' <summary>
    ''' The buttons' svg images. No image file ships with the sources, so each one is a blank
    ''' 32 px svg.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private Function Blanco() As SvgImage
            Return System.Text.Encoding.UTF8.GetBytes("<svg xmlns=""http://www.w3.org/2000/svg"" width=""32"" height=""32""/>")
        End Function

        Friend ReadOnly Property addfile As SvgImage = Blanco()
        Friend ReadOnly Property cancel As SvgImage = Blanco()
        Friend ReadOnly Property changeview As SvgImage = Blanco()
        Friend ReadOnly Property copy As SvgImage = Blanco()
        Friend ReadOnly Property imageload As SvgImage = Blanco()
        Friend ReadOnly Property open2 As SvgImage = Blanco()
        Friend ReadOnly Property scatterchartlabeloptions As SvgImage = Blanco()
        Friend ReadOnly Property selectpivottable As SvgImage = Blanco()
        Friend ReadOnly Property showallfieldcodes As SvgImage = Blanco()
    End Module
End Namespace
