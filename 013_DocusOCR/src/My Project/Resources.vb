Namespace My.Resources
    ''' <summary>
    ''' The images of the menus and buttons. No image ships with the sources: the bitmaps are
    ''' blank, of 16 px, and the items show their captions.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Friend ReadOnly Property Reparar_16 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property Cerrar16 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property services As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property CopyHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property DeleteHS As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property Aceptar_16 As Bitmap = New Bitmap(16, 16)
        Friend ReadOnly Property Cancelar As Bitmap = New Bitmap(16, 16)
    End Module
End Namespace
