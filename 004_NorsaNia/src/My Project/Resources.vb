Namespace My.Resources

    ''' <summary>
    ''' Images of the master screen's menus. The icons are not part of the sources, so the menus
    ''' show their captions without an image.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property Importar_16x16 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Importar_32x32 As System.Drawing.Image = Nothing
        Friend ReadOnly Property AddNewDataSource_16x16 As System.Drawing.Image = Nothing
        Friend ReadOnly Property AddNewDataSource_32x32 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Print_16x16 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Print_32x32 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Preview_16x16 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Preview_32x32 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Template_16x16 As System.Drawing.Image = Nothing
        Friend ReadOnly Property Template_32x32 As System.Drawing.Image = Nothing
        Friend ReadOnly Property datavalidation As DevExpress.Utils.Svg.SvgImage = Nothing
    End Module

End Namespace
