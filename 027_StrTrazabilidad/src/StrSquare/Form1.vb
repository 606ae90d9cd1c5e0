Namespace StrSquare
    ''' <summary>
    ''' Stand-in for "Square" (menu Programas › Square), a separate program of the maker that
    ''' opens here when no RutaStrSquare is configured; its source is not in this project, so this
    ''' window only names it.
    ''' </summary>
    Public Class Form1
        Inherits Form
        Public Sub New()
            Text = "Square"
            Size = New Size(480, 200)
            Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                         .Text = "Square no está instalado en este equipo." & vbCrLf & "Configure su ruta en el parámetro RutaStrSquare."})
        End Sub
    End Class
End Namespace
