''' <summary>The list screen of a master set inside another screen (a tab page or panel).</summary>
Partial Public Class FMaestro

    ''' <summary>
    ''' Places the list screen, with its bars, filling contenedor, and fills it when cargar. The
    ''' other screen's bar manager, bar and status bar may be handed in; the embedded list keeps
    ''' its own.
    ''' </summary>
    Public Function GeneraControles(contenedor As Control, Optional barManagerPadre As Object = Nothing, Optional barraPadre As Object = Nothing,
                                    Optional barraEstadoPadre As Object = Nothing, Optional cargar As Boolean = True) As Boolean
        If contenedor Is Nothing Then Return False
        TopLevel = False
        FormBorderStyle = FormBorderStyle.None
        Dock = DockStyle.Fill
        contenedor.Controls.Add(Me)
        Show()
        Return Not cargar OrElse CargarFormulario()
    End Function

End Class
