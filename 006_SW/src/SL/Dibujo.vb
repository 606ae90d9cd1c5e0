Imports System.Drawing.Drawing2D
Imports System.Runtime.CompilerServices

Namespace SL
''' <summary>
''' Drawing helpers on a Graphics: texts, circles, arrows and gradients; colours by name; a view
''' that maps world coordinates to the screen (__Vista) and a drawing surface that draws in
''' millimetres on a page or in world coordinates through a view (__Dibujo).
''' </summary>
Public Class Dibujo

    Public Shared Sub DibujaTexto(g As Graphics, pincel As Brush, fuente As Font, texto As String, x As Single, y As Single,
                                 Optional formato As StringFormat = Nothing, Optional angulo As Single = 0)
        If g Is Nothing OrElse String.IsNullOrEmpty(texto) Then Return
        If fuente Is Nothing Then fuente = SystemFonts.DefaultFont
        If angulo = 0 Then
            g.DrawString(texto, fuente, pincel, x, y, If(formato, StringFormat.GenericDefault))
        Else
            Dim estado = g.Save
            g.TranslateTransform(x, y)
            g.RotateTransform(angulo)
            g.DrawString(texto, fuente, pincel, 0, 0, If(formato, StringFormat.GenericDefault))
            g.Restore(estado)
        End If
    End Sub

    ''' <summary>A circle of radio around (x, y), filled with relleno when given.</summary>
    Public Shared Sub DibujaCirculo(g As Graphics, pluma As Pen, x As Single, y As Single, radio As Single, Optional relleno As Brush = Nothing)
        Dim r As New RectangleF(x - radio, y - radio, radio * 2, radio * 2)
        If relleno IsNot Nothing Then g.FillEllipse(relleno, r)
        If pluma IsNot Nothing Then g.DrawEllipse(pluma, r)
    End Sub

    ''' <summary>A line from (x1, y1) to (x2, y2) with an arrow head of tamPunta at the end and the text at its middle.</summary>
    Public Shared Sub DibujaFlecha(g As Graphics, pluma As Pen, x1 As Single, y1 As Single, x2 As Single, y2 As Single,
                                   Optional tamPunta As Single = 10, Optional texto As String = "", Optional fuente As Font = Nothing)
        g.DrawLine(pluma, x1, y1, x2, y2)
        Dim ang = Math.Atan2(y2 - y1, x2 - x1)
        For Each d In {Math.PI * 5 / 6, -Math.PI * 5 / 6}
            g.DrawLine(pluma, x2, y2, CSng(x2 + tamPunta * Math.Cos(ang + d)), CSng(y2 + tamPunta * Math.Sin(ang + d)))
        Next
        If texto <> "" Then DibujaTexto(g, New SolidBrush(pluma.Color), fuente, texto, (x1 + x2) / 2, (y1 + y2) / 2)
    End Sub

    ''' <summary>Fills the rectangle with a gradient from color1 to color2 and writes the text at (x, y).</summary>
    Public Shared Sub RellenaEfectoGradiente(g As Graphics, rect As RectangleF, color1 As Color, color2 As Color, modo As LinearGradientMode,
                                             Optional texto As String = "", Optional x As Single = 0, Optional y As Single = 0,
                                             Optional fuente As Font = Nothing, Optional pincelTexto As Brush = Nothing)
        If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
        Using b As New LinearGradientBrush(rect, color1, color2, modo)
            g.FillRectangle(b, rect)
        End Using
        If texto <> "" Then DibujaTexto(g, If(pincelTexto, Brushes.Black), If(fuente, SystemFonts.DefaultFont), texto, rect.X + x, rect.Y + y)
    End Sub

    ''' <summary>The image of the file, read so that the file stays free; Nothing when it is no image.</summary>
    Public Shared Function DimeImagen(archivo As String) As Image
        Try
            If Not IO.File.Exists(archivo) Then Return Nothing
            Using ms As New IO.MemoryStream(IO.File.ReadAllBytes(archivo))
                Return New Bitmap(Image.FromStream(ms))
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>The largest size with the proportions of original that fits in caja.</summary>
    Public Shared Function SizeProporcional(original As Size, caja As Size) As Size
        If original.Width <= 0 OrElse original.Height <= 0 Then Return Size.Empty
        Dim k = Math.Min(caja.Width / original.Width, caja.Height / original.Height)
        Return New Size(CInt(Math.Floor(original.Width * k)), CInt(Math.Floor(original.Height * k)))
    End Function

    Public Class Relleno
        ''' <summary>Paints with color the area of the bitmap around (x, y) that has the colour of that point.</summary>
        Public Shared Sub UnsafeFloodFill(bmp As Bitmap, x As Integer, y As Integer, color As Color)
            If x < 0 OrElse y < 0 OrElse x >= bmp.Width OrElse y >= bmp.Height Then Return
            Dim origen = bmp.GetPixel(x, y).ToArgb
            If origen = color.ToArgb Then Return
            Dim pila As New Stack(Of Point)
            pila.Push(New Point(x, y))
            While pila.Count > 0
                Dim p = pila.Pop
                If p.X < 0 OrElse p.Y < 0 OrElse p.X >= bmp.Width OrElse p.Y >= bmp.Height Then Continue While
                If bmp.GetPixel(p.X, p.Y).ToArgb <> origen Then Continue While
                bmp.SetPixel(p.X, p.Y, color)
                pila.Push(New Point(p.X + 1, p.Y))
                pila.Push(New Point(p.X - 1, p.Y))
                pila.Push(New Point(p.X, p.Y + 1))
                pila.Push(New Point(p.X, p.Y - 1))
            End While
        End Sub
    End Class

    Public Class Colores
        ''' <summary>A colour from its name ("Red"), "#RRGGBB" or its ARGB number; Empty when unknown.</summary>
        Public Shared Function ColorPorNombre(nombre As String) As Color
            Dim n = If(nombre, "").Trim
            If n = "" Then Return Color.Empty
            Try
                If n.StartsWith("#") Then Return ColorTranslator.FromHtml(n)
                Dim v As Integer
                If Integer.TryParse(n, v) Then Return Color.FromArgb(v)
                Dim c = Color.FromName(n)
                Return If(c.IsKnownColor, c, Color.Empty)
            Catch ex As Exception
                Return Color.Empty
            End Try
        End Function
    End Class

    Public Class Fuente
        ''' <summary>Width of the text in the surface's page units.</summary>
        Public Shared Function Longitud(superficie As Graphics, fuente As Font, texto As String) As Single
            If superficie Is Nothing OrElse String.IsNullOrEmpty(texto) Then Return 0
            Return superficie.MeasureString(texto, fuente, PointF.Empty, StringFormat.GenericTypographic).Width
        End Function
    End Class

    ''' <summary>
    ''' A view of world coordinates on the screen: screen = origin + world × scale. Zooming keeps
    ''' the centre of the screen rectangle in place.
    ''' </summary>
    Public Class __Vista
        Public Enum TiposVista
            Linea
            Relleno
            Ambos
        End Enum

        Public Property Nombre As String
        Public Property Tipo As TiposVista
        Public Property XsOrigen As Single
        Public Property YsOrigen As Single
        Public Property Escala As Single = 1
        ''' <summary>With InvertirY world Y grows upwards on the screen.</summary>
        Public Property InvertirY As Boolean

        Public Sub New(nombre As String, tipo As TiposVista, xsOrigen As Single, ysOrigen As Single)
            Me.Nombre = nombre
            Me.Tipo = tipo
            Me.XsOrigen = xsOrigen
            Me.YsOrigen = ysOrigen
        End Sub

        Public Sub Tr_W2D_SCREEN(x As Single, y As Single, ByRef xs As Single, ByRef ys As Single)
            xs = XsOrigen + x * Escala
            ys = YsOrigen + If(InvertirY, -y, y) * Escala
        End Sub

        Public Sub Tr_SCREEN_W2D(xs As Single, ys As Single, ByRef x As Single, ByRef y As Single)
            x = (xs - XsOrigen) / Escala
            y = (ys - YsOrigen) / Escala
            If InvertirY Then y = -y
        End Sub

        Private Function Zoom(pantalla As Rectangle, factor As Single) As Boolean
            If factor <= 0 Then Return False
            Dim cx = pantalla.Left + pantalla.Width / 2.0F, cy = pantalla.Top + pantalla.Height / 2.0F
            Dim wx, wy As Single
            Tr_SCREEN_W2D(cx, cy, wx, wy)
            Escala *= factor
            XsOrigen = cx - wx * Escala
            YsOrigen = cy - If(InvertirY, -wy, wy) * Escala
            Return True
        End Function

        Public Function ZoomMas(pantalla As Rectangle, porcentaje As Single) As Boolean
            Return Zoom(pantalla, 1 + porcentaje / 100)
        End Function

        Public Function ZoomMenos(pantalla As Rectangle, porcentaje As Single) As Boolean
            Return Zoom(pantalla, 1 / (1 + porcentaje / 100))
        End Function

        ''' <summary>Scales and moves the view so the world rectangle fills the screen rectangle, leaving margen pixels.</summary>
        Public Function Centrar(pantalla As Rectangle, mundo As RectangleF, Optional invertirY As Boolean = False, Optional margen As Single = 0,
                                Optional soloDesplazar As Boolean = False, Optional ampliar As Boolean = False) As Boolean
            If mundo.Width <= 0 AndAlso mundo.Height <= 0 Then Return False
            Me.InvertirY = invertirY
            If Not soloDesplazar Then
                Dim ex = (pantalla.Width - 2 * margen) / Math.Max(mundo.Width, 0.000001F)
                Dim ey = (pantalla.Height - 2 * margen) / Math.Max(mundo.Height, 0.000001F)
                Escala = CSng(Math.Max(0.000001, Math.Min(ex, ey)))
            End If
            Dim cxm = mundo.Left + mundo.Width / 2, cym = mundo.Top + mundo.Height / 2
            XsOrigen = pantalla.Left + pantalla.Width / 2.0F - cxm * Escala
            YsOrigen = pantalla.Top + pantalla.Height / 2.0F - If(invertirY, -cym, cym) * Escala
            Return True
        End Function
    End Class

    ''' <summary>
    ''' A drawing surface. On a page (printer) coordinates are millimetres; the "W2D" primitives
    ''' take world coordinates and go through the view.
    ''' </summary>
    Public Class __Dibujo
        Public Enum Dispositivos
            Pantalla
            Impresora
            Lienzo
        End Enum

        Private _superficie As Graphics
        Public Property Dispositivo As Dispositivos = Dispositivos.Impresora
        Public Property vista As __Vista
        Public Property fuenteDefecto As Font = New Font("Arial", 10)

        Public Sub New()
        End Sub

        Public Sub New(superficie As Graphics, vista As __Vista, dispositivo As Dispositivos)
            Me.Dispositivo = dispositivo
            Me.vista = vista
            Me.superficie = superficie
        End Sub

        ''' <summary>The Graphics drawn on; on a printer its unit becomes the millimetre.</summary>
        Public Property superficie As Graphics
            Get
                Return _superficie
            End Get
            Set(value As Graphics)
                _superficie = value
                If value IsNot Nothing AndAlso Dispositivo = Dispositivos.Impresora Then value.PageUnit = GraphicsUnit.Millimeter
            End Set
        End Property

        Public Sub Linea(x1 As Single, y1 As Single, x2 As Single, y2 As Single, pluma As Pen, Optional clave As String = "")
            _superficie.DrawLine(pluma, x1, y1, x2, y2)
        End Sub

        Public Sub Rectangulo(x1 As Single, y1 As Single, x2 As Single, y2 As Single, pluma As Pen)
            _superficie.DrawRectangle(pluma, Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1), Math.Abs(y2 - y1))
        End Sub

        Public Sub RellenaRectanguloR(x As Single, y As Single, ancho As Single, alto As Single, relleno As Brush)
            _superficie.FillRectangle(relleno, x, y, ancho, alto)
        End Sub

        Public Sub Texto(texto As String, x As Single, y As Single, pincel As Brush, Optional fuente As Font = Nothing,
                         Optional formato As StringFormat = Nothing, Optional angulo As Single = 0, Optional clave As String = "")
            DibujaTexto(_superficie, pincel, If(fuente, fuenteDefecto), texto, x, y, formato, angulo)
        End Sub

        Private Shared Function CargarImagen(imagen As Object) As Image
            If TypeOf imagen Is Image Then Return CType(imagen, Image)
            Dim ruta = Convert.ToString(imagen)
            If ruta = "" OrElse Not IO.File.Exists(ruta) Then Return Nothing
            Return Image.FromFile(ruta)
        End Function

        ''' <summary>The image (or image file) at its real size.</summary>
        Public Sub Imagen(x As Single, y As Single, imagen As Object)
            Dim img = CargarImagen(imagen)
            If img IsNot Nothing Then _superficie.DrawImage(img, x, y)
        End Sub

        ''' <summary>The image (or image file) in the rectangle; with proporcional it keeps its aspect inside it.</summary>
        Public Sub ImagenR(x As Single, y As Single, ancho As Single, alto As Single, imagen As Object, Optional proporcional As Boolean = False)
            Dim img = CargarImagen(imagen)
            If img Is Nothing Then Return
            If proporcional AndAlso img.Width > 0 AndAlso img.Height > 0 Then
                Dim k = Math.Min(ancho / img.Width, alto / img.Height)
                _superficie.DrawImage(img, x, y, CSng(img.Width * k), CSng(img.Height * k))
            Else
                _superficie.DrawImage(img, x, y, ancho, alto)
            End If
        End Sub

        Private Function P(x As Single, y As Single) As PointF
            Dim xs, ys As Single
            vista.Tr_W2D_SCREEN(x, y, xs, ys)
            Return New PointF(xs, ys)
        End Function

        Private Function R(x As Single, y As Single, incX As Single, incY As Single) As RectangleF
            Dim a = P(x, y), b = P(x + incX, y + incY)
            Return RectangleF.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))
        End Function

        Public Sub LineaRW2D(x As Single, y As Single, incX As Single, incY As Single, pluma As Pen, Optional clave As String = "")
            _superficie.DrawLine(pluma, P(x, y), P(x + incX, y + incY))
        End Sub

        Public Sub RectanguloRW2D(x As Single, y As Single, incX As Single, incY As Single, pluma As Pen)
            Dim r0 = R(x, y, incX, incY)
            _superficie.DrawRectangle(pluma, r0.X, r0.Y, r0.Width, r0.Height)
        End Sub

        Public Sub RellenaRectanguloRW2D(x As Single, y As Single, incX As Single, incY As Single, relleno As Brush)
            _superficie.FillRectangle(relleno, R(x, y, incX, incY))
        End Sub

        Public Sub CirculoW2D(x As Single, y As Single, radio As Single, pluma As Pen)
            Dim c = P(x, y)
            DibujaCirculo(_superficie, pluma, c.X, c.Y, radio * vista.Escala)
        End Sub

        Public Sub TextoW2D(texto As String, x As Single, y As Single, pincel As Brush, Optional fuente As Font = Nothing,
                            Optional formato As StringFormat = Nothing, Optional angulo As Single = 0, Optional clave As String = "")
            Dim c = P(x, y)
            DibujaTexto(_superficie, pincel, If(fuente, fuenteDefecto), texto, c.X, c.Y, formato, angulo)
        End Sub
    End Class
End Class

''' <summary>Extension methods on drawing types (not named Extensiones: files importing SL and StrExtensiones call StrExtensiones.Extensiones by that name).</summary>
Public Module ExtensionesDibujo
    ''' <summary>Width of the text in the Graphics' page units.</summary>
    <Extension()>
    Public Function Longitud(superficie As Graphics, fuente As Font, texto As String) As Single
        Return Dibujo.Fuente.Longitud(superficie, fuente, texto)
    End Function
End Module
End Namespace
