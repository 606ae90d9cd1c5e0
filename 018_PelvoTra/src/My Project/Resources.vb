Namespace My.Resources
    ''' <summary>
    ''' The buttons' images of the import windows. No image ships with the sources: the bitmaps
    ''' are blank, of 16 px, and the buttons show their captions without an SVG image.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Friend ReadOnly Property Entrar_16 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property Cerrar16 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property parameters As DevExpress.Utils.Svg.SvgImage = Nothing
        Friend ReadOnly Property imageload As DevExpress.Utils.Svg.SvgImage = Nothing
        Friend ReadOnly Property cleartablestyle As DevExpress.Utils.Svg.SvgImage = Nothing
        Friend ReadOnly Property copy As DevExpress.Utils.Svg.SvgImage = Nothing
    End Module
End Namespace
