' Renders the report designer's work area and its two rulers into bitmaps, and handles the menu
' and button actions around the report. DibujarInforme builds a fresh bitmap for PP1 and has
' DibujaObjetos walk each object of a section. DibujaObjeto draws each object, with
' DibujarRectanguloObjeto framing it, and DibujarRegla then redraws the rulers. Object coordinates
' are in centimetres and are multiplied by 10 because every surface works in millimetres; the
' scroll bars HS1 and VS1 shift both the objects and the ruler labels by whole centimetres.
' Drawing also writes back each text-like object's measured X2 and Y2 and resets selection flags,
' so it changes the report's objects as well as the picture.
Imports StrExtensiones

Partial Public Class FMain
    Inherits Form

    ''' <summary>
    ''' Its text is read as an integer section number when either scroll bar moves, so the scroll
    ''' handlers redraw that section rather than _SeccionActual.
    ''' </summary>
    Public WithEvents TSeccion As TextBox

    ''' <summary>
    ''' Both scroll values count whole centimetres: they are subtracted from object coordinates
    ''' before drawing, shift the paper frame, and are added to the ruler numbers.
    ''' </summary>
    Public WithEvents VS1 As VScrollBar
    Public WithEvents HS1 As HScrollBar

#Region "Dibujar"
    ''' <summary>
    ''' A text at a point in millimetres of the surface (page unit mm, turned by its transform), drawn
    ''' in pixels: Mono's System.Drawing places text in pixels whatever the page unit, which left each
    ''' object's text away from the box that is picked and dragged.
    ''' </summary>
    Private Shared Sub Texto(superficie As Graphics, texto As String, fuente As Font, pincel As Brush, x As Single, y As Single)
        ' Pixels per millimetre from the surface resolution; at 96 dpi k is about 3.78, so a point
        ' 10 mm in lands at about 37.8 px.
        Dim k As Single = superficie.DpiX / 25.4F
        superficie.PageUnit = GraphicsUnit.Pixel
        superficie.DrawString(texto, fuente, pincel, x * k, y * k)
        ' The page unit is put back to millimetres because every caller keeps drawing lines and
        ' rectangles in millimetres after this call.
        superficie.PageUnit = GraphicsUnit.Millimeter
    End Sub

    ''' <summary>
    ''' Returns False when no report is loaded; with Seccion 0 it leaves the work bitmap blank and
    ''' returns False without redrawing the rulers or invalidating PP1. MantenerSeleccion keeps
    ''' selected objects red instead of clearing their Seleccionado flags.
    ''' </summary>
    Private Function DibujarInforme(Seccion As Integer, Resto As Boolean, Optional MantenerSeleccion As Boolean = False) As Boolean
        Dim Correcto As Boolean
        Dim SuperficieTrabajo As Graphics = Nothing
        Try

            ' A new bitmap the size of PP1 is built on every redraw, so the picture always matches
            ' the current client size.
            Imagen = New Bitmap(PP1.ClientRectangle.Width, PP1.ClientRectangle.Height)
            SuperficieTrabajo = Graphics.FromImage(Imagen)
            SuperficieTrabajo.PageUnit = GraphicsUnit.Millimeter

            SuperficieTrabajo.Clear(Color.White)

            If Infor Is Nothing Then Return False
            If Seccion = 0 Then Exit Function

            Dim Sec As Integer
            Dim XP1 As Integer
            Dim X2 As Double
            Dim Y2 As Double
            Dim Y_Ini As Double
            Dim X_Ini As Double
            Dim Coef_X As Double
            Dim Coef_Y As Double
            Dim AnchoPapel As Double
            Dim AltoPapel As Double

            X_Ini = Infor.X_Ini 'Punto inicial en el papel real
            Y_Ini = Infor.Y_Ini
            Coef_X = Infor.Coef_X 'Relación entre unidades de forma propias y las de pantalla. Ahora seran la misma unidad (cm)
            Coef_Y = Infor.Coef_Y

            AnchoPapel = Infor.Ancho_Papel
            AltoPapel = Infor.Alto_Papel

            ' Without MantenerSeleccion the form-level selection flag is dropped here, and
            ' DibujaObjetos also clears each object's own flag.
            If Not MantenerSeleccion Then
                _haySeleccion = False
            End If

            ' Other sections are drawn first in gray, without order numbers or frames, so the
            ' chosen section painted afterwards lies on top of them.
            If Resto Then
                'Dibujar el resto de las secciones en gris
                For Sec = 1 To Infor.ColSecciones.Count
                    ' The collection is walked by position, but XP1 is the section number held by
                    ' the item, which DibujaObjetos turns into the key S plus number.
                    XP1 = Infor.ColSecciones.Item(Sec).Seccion
                    If XP1 = Seccion Then Continue For
                    DibujaObjetos(SuperficieTrabajo, False, XP1, True, False, X_Ini, Y_Ini, Coef_X, Coef_Y)
                Next
                'Dibujar objetos en rojo que acabo de marcar
                DibujaObjetos(SuperficieTrabajo, ChVerOrden.Checked, Seccion, False, MantenerSeleccion, X_Ini, Y_Ini, Coef_X, Coef_Y)
            Else
                DibujaObjetos(SuperficieTrabajo, ChVerOrden.Checked, Seccion, False, MantenerSeleccion, X_Ini, Y_Ini, Coef_X, Coef_Y)
            End If


            ' Paper size is in centimetres and the frame starts at minus the scroll values, so
            ' with HS1 at 3 and a width of 21 it runs from -30 mm to 180 mm.
            If AnchoPapel > 0 And AltoPapel > 0 Then
                X2 = -HS1.Value
                Y2 = -VS1.Value
                SuperficieTrabajo.DrawRectangle(Pens.Blue, CSng(X2 * 10), CSng(Y2 * 10), CSng(AnchoPapel * 10), CSng(AltoPapel * 10))

            End If


            ' The rulers are rebuilt on every redraw so their numbers follow the scroll bars.
            DibujarRegla()

            PP1.Invalidate()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            ' The Finally disposes the surface also on the early returns above, while the bitmap
            ' itself stays in Imagen for painting.
            If SuperficieTrabajo IsNot Nothing Then SuperficieTrabajo.Dispose()
        End Try
        Return Not Correcto
    End Function

    ''' <summary>
    ''' Draws a 25 cm horizontal ruler into ImagenX and a 32 cm vertical one into ImagenY, both in
    ''' millimetres, then invalidates both picture boxes so they repaint.
    ''' </summary>
    Private Function DibujarRegla() As Boolean
        Try
            Dim SuperficieTrabajo As Graphics = Nothing
            ImagenX = New Bitmap(PictX.ClientRectangle.Width, PictX.ClientRectangle.Height)
            SuperficieTrabajo = Graphics.FromImage(ImagenX)
            SuperficieTrabajo.PageUnit = GraphicsUnit.Millimeter
            SuperficieTrabajo.Clear(Color.White)

            Dim Pluma As New Pen(Color.Gray)
            Dim Fuente As New Font("Courier New", 8, FontStyle.Regular)
            ' Width 0 gives the thinnest line GDI+ can draw, one device pixel wide, whatever the
            ' millimetre page unit.
            Pluma.Width = 0
            Dim X As Single
            Dim X_Cm As Single
            Dim j As Single
            Dim X_Pos As Single
            Dim Alt_Pos As Single

            For X = 1 To 25
                For j = 1 To 9

                    ' Millimetre ticks between centimetre marks: for X 3 and j 5 the tick sits at
                    ' 25 mm and is 4 mm tall to mark the half centimetre, while the others are 2
                    ' mm.
                    X_Pos = ((X - 1) * 10) + j
                    Alt_Pos = 2
                    If j = 5 Then Alt_Pos = 4
                    SuperficieTrabajo.DrawLine(Pluma, X_Pos, 0, X_Pos, Alt_Pos)

                Next
                X_Cm = (X * 10)
                SuperficieTrabajo.DrawLine(Pluma, X_Cm, 0, X_Cm, 5)
                ' The label adds the horizontal scroll value, so with HS1 at 4 the first
                ' centimetre mark reads 5, matching objects shifted left by 4 cm.
                Texto(SuperficieTrabajo, Format((X + HS1.Value), ""), Fuente, Pluma.Brush, X_Cm, 3)

            Next

            ImagenY = New Bitmap(PictY.ClientRectangle.Width, PictY.ClientRectangle.Height)
            SuperficieTrabajo = Graphics.FromImage(ImagenY)
            SuperficieTrabajo.PageUnit = GraphicsUnit.Millimeter

            SuperficieTrabajo.Clear(Color.White)


            Pluma = New Pen(Color.Gray)
            Pluma.Width = 0

            Dim Alt As Single
            Dim Z As Single

            ' The vertical ruler has only 2 mm ticks between centimetre marks, with no
            ' half-centimetre tick, and its labels follow VS1.
            For Alt = 1 To 32
                For j = 1 To 9
                    Z = ((Alt - 1) * 10) + j
                    SuperficieTrabajo.DrawLine(Pluma, 0, Z, 2, Z)
                Next
                Z = (Alt * 10)
                SuperficieTrabajo.DrawLine(Pluma, 0, Z, 5, Z)
                Texto(SuperficieTrabajo, Format(Alt + VS1.Value, ""), Fuente, Pluma.Brush, 3, Z)

            Next

            PictX.Invalidate()
            PictY.Invalidate()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Draws every object of the section keyed S plus Seccion and returns how many were drawn; on
    ''' an error it shows the message and returns 0. X_Ini, Y_Ini and the Coef values scale and move
    ''' the stored coordinates before drawing and are undone on the measured extents written back
    ''' afterwards.
    ''' </summary>
    Private Function DibujaObjetos(ByRef superficie As Graphics, verOrden As Boolean, Seccion As Integer, Optional Gris As Boolean = False, Optional MantenerSeleccion As Boolean = False, Optional X_Ini As Double = 0, Optional Y_Ini As Double = 0, Optional Coef_X As Double = 1, Optional Coef_Y As Double = 1) As Integer
        Try
            Dim Obj As __Objeto
            ' One font object serves all objects; each object's style is applied to it just before
            ' that object is drawn.
            Dim Fuente As New Font("Verdana", 8)
            Dim Id As Integer


            Dim Tipo As String
            Dim Objeto As Integer
            Dim X1 As Double
            Dim Y1 As Double
            Dim X2 As Double
            Dim Y2 As Double
            Dim Valor As String
            Dim Long_Cm As Double
            Dim Formato As String
            Dim Giro As Double
            Dim Grosor As Double
            Dim Estilo As String
            Dim Alineacion As String
            Dim ColorObjeto As Color
            Dim ColorColorNegativo As Color

            For Each Obj In Infor.ColSecciones.Item("S" & Seccion).ColObjetos
                Tipo = Obj.Tipo
                Objeto = Obj.Objeto

                Id = Id + 1
                X1 = Obj.X1
                ' IncYpantalla is added to both Y values for drawing and subtracted again when Y2
                ' is stored back.
                Y1 = Obj.Y1 + Obj.IncYpantalla
                X2 = Obj.X2
                Y2 = Obj.Y2 + Obj.IncYpantalla
                Valor = Obj.Valor
                Long_Cm = Obj.Long_cm
                Formato = Obj.Formato
                Giro = Obj.Giro

                ' Text-like objects get a provisional box from their start point: Long_cm wide, or
                ' 1 cm when it is 0, and 0.6 cm high; for T, F and P, DibujaObjeto replaces this
                ' with measured sizes.
                If Tipo = "T" OrElse Tipo = "F" OrElse Tipo = "P" OrElse Tipo = "C" OrElse Tipo = "S" Then
                    If Long_Cm = 0 Then
                        X2 = X1 + 1
                    Else
                        X2 = X1 + Long_Cm
                    End If
                    Y2 = Y1 + 0.6
                End If

                ' Scaling comes before the offset; with X1 2, Coef_X 1 and X_Ini 0.5 the object is
                ' drawn at 2.5 cm.
                X1 = X1 * Coef_X
                X2 = X2 * Coef_X
                Y1 = Y1 * Coef_Y
                Y2 = Y2 * Coef_Y
                X1 = X1 + X_Ini
                X2 = X2 + X_Ini
                Y1 = Y1 + Y_Ini
                Y2 = Y2 + Y_Ini

                ' Grosor is divided by 10 here and by 5 again when lines and rectangles set their
                ' pen, so a stored 10 gives a 0.2 mm stroke.
                Grosor = Obj.Grosor / 10
                Estilo = Obj.Estilo
                Alineacion = Obj.Alineacion
                ColorObjeto = Obj.DimeColorObjeto
                ColorColorNegativo = Obj.DimeColorNegativo

                ' Gray drawing ignores selection and leaves the flags alone; otherwise, with
                ' MantenerSeleccion, selected objects turn red, and without it every object of the
                ' section is unselected.
                If Gris Then
                    ColorObjeto = Color.Gray
                Else
                    If MantenerSeleccion Then
                        If Obj.Seleccionado Then ColorObjeto = Color.Red
                    Else
                        Obj.Seleccionado = False
                    End If
                End If

                Dim ColorRelleno As Boolean = False
                Select Case Tipo
                    ' For rectangles the format text chooses filling: R fills with the negative
                    ' colour under the outline, and SR also makes the outline Transparent, whose
                    ' ARGB value is not 0 and so is not turned back to black.
                    Case "M"
                        Select Case Formato.ToUpper
                            Case "RELLENAR", "R"
                                ColorRelleno = True
                            Case "SOLO RELLENO", "SR"
                                ColorObjeto = Color.Transparent
                                ColorRelleno = True
                        End Select
                    Case "I"
                        Select Case Formato.ToUpper
                            Case "R", "REAL"
                                Tipo = "IR"
                            Case "P", "PROPORCIONAL"
                                Tipo = "IP"
                        End Select
                    Case Else
                        ' Any other type is filled with its negative colour unless that colour is
                        ' opaque black.
                        If ColorColorNegativo <> Color.FromArgb(255, 0, 0, 0) Then
                            ColorRelleno = True 'Si hay un color de negativo, rellenar el color de fondo con algo 
                        End If
                        If Formato <> "" AndAlso ChVerFormatos.Checked Then
                            Valor = Valor & "(" & Formato & ")" 'Probando
                        End If
                End Select
                Infor.ColEstilos.AplicarEstilo(Estilo, Fuente)
                ' X2 and Y2 are passed by reference and come back as the extent DibujaObjeto
                ' actually framed, in the same scaled and offset frame they were sent in.
                DibujaObjeto(superficie, Tipo, X1, Y1, X2, Y2, ColorObjeto, ColorColorNegativo, Valor, Obj.Orden, verOrden, Fuente, Grosor, Alineacion, Long_Cm, Giro, , Gris, ColorRelleno)

                ' The returned extent is taken back through the offset and the scale, so for X_Ini
                ' 0.5 and Coef_X 1 a drawn X2 of 5.5 is stored as 5; B is stored back even though
                ' it gets no provisional box.
                If Tipo = "T" OrElse Tipo = "F" OrElse Tipo = "P" OrElse Tipo = "C" OrElse Tipo = "S" OrElse Tipo = "B" Then
                    X2 = X2 - X_Ini
                    X2 = X2 / Coef_X
                    Obj.X2 = X2
                    Y2 = Y2 - Y_Ini
                    Y2 = Y2 / Coef_Y
                    Obj.Y2 = Y2 - Obj.IncYpantalla
                End If
            Next
            Return Id
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function
#Disable Warning IDE0060 ' Quite Eliminar el parámetro no usado
    ''' <summary>
    ''' Draws one object at coordinates given in centimetres and returns True on success; X2 and Y2
    ''' come back as the extent used, with the scroll offsets added again. An unknown type shows a
    ''' message and returns False, leaving X2 and Y2 untouched.
    ''' </summary>
    Private Function DibujaObjeto(ByRef Superficie As Graphics, Tipo As String, X1 As Double, Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ColorObjeto As Color, ColorRelleno As Color, valor As String, orden As Integer, verOrden As Boolean, Fuente As Font, Grosor As Double, Alineacion As String, LongCm As Double, Optional Giro As Double = 0, Optional MantenerX2 As Boolean = False, Optional Gris As Boolean = False, Optional Rellenar As Boolean = False) As Boolean
#Enable Warning IDE0060 ' Quite Eliminar el parámetro no usado
        Try
            ' Rotates the whole surface; this is undone in the Finally so later objects are not
            ' turned, even after an error or an early return.
            If Giro <> 0 Then Superficie.RotateTransform(Giro)
            'Scrolls
            Dim XSuma As Double
            Dim YSuma As Double
            Dim X2Suma As Double
            Dim Y2Suma As Double
            ' Scrolling shifts everything by whole centimetres: with HS1 at 3, an object at X 5 is
            ' drawn at 2 cm.
            XSuma = X1 - HS1.Value
            X2Suma = X2 - HS1.Value
            YSuma = Y1 - VS1.Value
            Y2Suma = Y2 - VS1.Value

            Dim Pluma As Pen
            Dim RtMedia As Single
            Dim RtDiam As Single

            ' The points are turned by minus Giro so that, once the surface rotation applies, the
            ' corners land where they would without rotation while the shape and text are drawn
            ' turned about them.
            If Giro <> 0 Then
                Dim Rads As Double
                Dim Co As Double
                Dim Si As Double
                Dim X11 As Double
                Dim Y11 As Double
                Rads = (Giro * Math.PI) / 180
                Co = Math.Cos(Rads)
                Si = Math.Sin(Rads)

                X11 = XSuma
                Y11 = YSuma
                XSuma = (X11 * Co) + (Y11 * Si)
                YSuma = (Y11 * Co) - (X11 * Si)

                X11 = X2Suma
                Y11 = Y2Suma
                X2Suma = (X11 * Co) + (Y11 * Si)
                Y2Suma = (Y11 * Co) - (X11 * Si)

            End If

            ' A colour whose ARGB value is 0 would draw nothing, so it is replaced with black.
            If ColorObjeto.ToArgb = 0 Then ColorObjeto = Color.Black
            Pluma = New Pen(ColorObjeto)
            'Tamaño de los puntos identificativos de las esquinas
            RtMedia = 0.5
            RtDiam = RtMedia * 2

            Select Case Tipo
                Case "L" 'Linea
                    ' Pen widths are in millimetres; after the stroke the width goes to 0 so the
                    ' corner circles, 1 mm across, are drawn as hairlines.
                    Pluma.Width = Grosor / 5
                    Superficie.DrawLine(Pluma, CSng(XSuma * 10), CSng(YSuma * 10), CSng(X2Suma * 10), CSng(Y2Suma * 10))
                    Pluma.Width = 0
                    Superficie.DrawArc(Pluma, CSng(XSuma * 10) - RtMedia, CSng(YSuma * 10) - RtMedia, RtDiam, RtDiam, 0, 360)
                    Superficie.DrawArc(Pluma, CSng(X2Suma * 10) - RtMedia, CSng(Y2Suma * 10) - RtMedia, RtDiam, RtDiam, 0, 360)

                Case "M" 'Rectangulo
                    Pluma.Width = Grosor / 5
                    Dim T As Double
                    Dim TT As Double
                    ' Corners are swapped into order because DrawRectangle and FillRectangle draw
                    ' nothing for a negative width or height.
                    If XSuma > X2Suma Then
                        T = XSuma
                        XSuma = X2Suma
                        X2Suma = T
                    End If
                    If YSuma > Y2Suma Then
                        TT = YSuma
                        YSuma = Y2Suma
                        Y2Suma = TT
                    End If
                    ' The fill is painted first so the outline stays visible over it.
                    If Rellenar Then
                        Superficie.FillRectangle(New SolidBrush(ColorRelleno), CSng(XSuma * 10), CSng(YSuma * 10), CSng((X2Suma - XSuma) * 10), CSng((Y2Suma - YSuma) * 10))
                    End If
                    Superficie.DrawRectangle(Pluma, CSng(XSuma * 10), CSng(YSuma * 10), CSng((X2Suma - XSuma) * 10), CSng((Y2Suma - YSuma) * 10))
                    Pluma.Width = 0
                    Superficie.DrawArc(Pluma, CSng(XSuma * 10) - RtMedia, CSng(YSuma * 10) - RtMedia, RtDiam, RtDiam, 0, 360)
                    Superficie.DrawArc(Pluma, CSng(X2Suma * 10) - RtMedia, CSng(Y2Suma * 10) - RtMedia, RtDiam, RtDiam, 0, 360)

                Case "I", "IR", "IP" 'Imagen
                    If valor <> "" Then
                        If IO.File.Exists(valor) Then
                            Dim Imagen As Image = SL.Dibujo.DimeImagen(valor)
                            If Not Imagen Is Nothing Then

                                Select Case Tipo
                                    Case "IR" 'Real
                                        ' Without a size, DrawImage uses the image's own
                                        ' resolution to give its physical size.
                                        Superficie.DrawImage(Imagen, CSng(XSuma * 10), CSng(YSuma * 10))
                                    Case "IP" 'Proporcional
                                        Dim XY As Size
                                        XY = SL.Dibujo.SizeProporcional(Imagen.Size, New Size(CInt((X2Suma - XSuma) * 10), CInt((Y2Suma - YSuma) * 10)))
                                        ' Proportional size is computed in whole millimetres, and
                                        ' nothing is drawn when the fitted height is 0.
                                        If XY.Height > 0 Then Superficie.DrawImage(Imagen, CSng(XSuma * 10), CSng(YSuma * 10), XY.Width, XY.Height)
                                    Case Else
                                        Superficie.DrawImage(Imagen, CSng(XSuma * 10), CSng(YSuma * 10), CSng((X2Suma - XSuma) * 10), CSng((Y2Suma - YSuma) * 10))
                                End Select
                            End If
                        End If
                    End If
                    Pluma.Width = 0
                    DibujarRectanguloObjeto(Superficie, Gris, Tipo, XSuma, YSuma, X2Suma, Y2Suma, Rellenar, ColorRelleno)
                    If valor <> "" Then
                        ' The file path itself is written at the top-left corner, over the frame.
                        Texto(Superficie, valor, Fuente, Pluma.Brush, CSng(XSuma * 10), CSng(YSuma * 10))
                    End If
                Case "T", "F", "P"  'TextoFijo, Texto,Página
                    If MantenerX2 Then
                        DibujarRectanguloObjeto(Superficie, Gris, Tipo, XSuma, YSuma, X2Suma, Y2Suma, Rellenar, ColorRelleno)
                    Else
                        ' Width comes from Long_cm when set, or else from the measured text
                        ' converted from millimetres to centimetres, so text measuring 23 mm gives
                        ' a box 2.3 cm wide; empty text gets 1 cm.
                        If LongCm = 0 Then
                            If valor = "" Then
                                X2Suma = XSuma + 1
                            Else
                                X2Suma = XSuma + (Superficie.MeasureString(valor, Fuente).Width / 10)
                            End If
                        Else
                            X2Suma = XSuma + LongCm
                        End If
                        If valor <> "" Then
                            ' Height is the font's line height, or 0.5 cm for empty text, which
                            ' replaces the 0.6 cm set in DibujaObjetos.
                            Y2Suma = YSuma + (Fuente.GetHeight(Superficie) / 10)
                        Else
                            Y2Suma = YSuma + 0.5
                        End If

                        DibujarRectanguloObjeto(Superficie, Gris, Tipo, XSuma, YSuma, X2Suma, Y2Suma, Rellenar, ColorRelleno)

                        If valor <> "" Then
                            Texto(Superficie, valor, Fuente, Pluma.Brush, CSng(XSuma * 10), CSng(YSuma * 10))
                        End If
                    End If

                Case "C", "S", "B", "G"
                    Dim valor2 As String = ""
                    ' An S value starting with SELECT and a space, in any case, is shown through
                    ' SL.Datos.VCad with a comma rather than as the whole query; any other S
                    ' value, or an empty result, is labelled SQL.
                    If Tipo = "S" Then
                        'Estudiar si es un Select. Que no diga la consulta, ya que si es muy larga, no se leera.
                        If valor.Length > 7 Then
                            If valor.Substring(0, 7).ToUpper = "SELECT " Then
                                valor2 = valor.Substring(7)
                                valor2 = SL.Datos.VCad(valor, "")
                                valor2 = SL.Datos.VCad(valor, ",")
                            End If
                        End If
                        If valor2 = "" Then valor2 = "SQL"
                    Else
                        valor2 = valor
                    End If

                    DibujarRectanguloObjeto(Superficie, Gris, Tipo, XSuma, YSuma, X2Suma, Y2Suma, Rellenar, ColorRelleno)


                    If valor2 <> "" Then
                        Dim Lon As Single
                        Lon = (SL.Dibujo.Fuente.Longitud(Superficie, Fuente, valor2) / 10)
                        If Lon > 0 Then
                            ' Text wider than the box is cut in proportion: 20 characters
                            ' measuring 4 cm in a 2 cm box keep 10, and at least 1 is always kept.
                            If Lon > (X2Suma - XSuma) Then
                                Dim Ch As Integer
                                Ch = valor2.Length
                                Ch = Math.Abs(CInt(Ch * (X2Suma - XSuma) / Lon))
                                If Ch = 0 Then Ch = 1
                                valor2 = valor2.Substring(0, Ch)

                            End If
                        End If
                        Texto(Superficie, valor2, Fuente, Pluma.Brush, CSng(XSuma * 10), CSng(YSuma * 10))
                    End If


                Case Else
                    ' For an unknown type this frame call draws nothing, since
                    ' DibujarRectanguloObjeto has no colour for it.
                    DibujarRectanguloObjeto(Superficie, Gris, Tipo, XSuma, YSuma, X2Suma, Y2Suma, Rellenar, ColorRelleno)
                    SW.Util.DarMensaje("Objeto:" & Tipo)
                    Return False
            End Select

            If verOrden Then
                Dim Fuente2 As New Font("Verdana", 7)
                ' The order number is drawn in red 3.5 mm above the object's top-left corner.
                Texto(Superficie, orden.ToString, Fuente2, Brushes.Red, CSng(XSuma * 10), CSng((YSuma * 10) - 3.5))
            End If

            ' The scroll offset is added back so the caller receives X2 and Y2 in the frame it
            ' passed in.
            X2 = X2Suma + HS1.Value
            Y2 = Y2Suma + VS1.Value
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            If Giro <> 0 Then Superficie.RotateTransform(-Giro)
        End Try
    End Function

    ''' <summary>
    ''' Frames an object in a colour chosen by its type, with 1 mm circles at the two corners, and
    ''' returns True when drawn. Gray drawing and unknown types draw nothing and return False.
    ''' </summary>
    Private Function DibujarRectanguloObjeto(ByRef Superficie As Graphics, gris As Boolean, Tipo As String, X1F As Double, Y1F As Double, X2F As Double, Y2F As Double, Rellenar As Boolean, ColorRelleno As Color) As Boolean

        If Not gris Then
            Dim PlumaSec As Pen
            Dim RtMedia As Single
            Dim RtDiam As Single
            RtMedia = 0.5
            RtDiam = RtMedia * 2
            Dim ok As Boolean = True
            Select Case Tipo
                Case "I", "IR", "IP"
                    PlumaSec = New Pen(Color.Coral)
                Case "T"
                    PlumaSec = New Pen(Color.Green)
                Case "B"
                    PlumaSec = New Pen(Color.Orange)
                Case "G"
                    PlumaSec = New Pen(Color.BlueViolet)
                Case "F"
                    PlumaSec = New Pen(Color.DarkGreen)
                Case "P"
                    PlumaSec = New Pen(Color.DarkGreen)
                Case "C"
                    PlumaSec = New Pen(Color.Blue)
                Case "S"
                    PlumaSec = New Pen(Color.Brown)
                Case Else
                    ok = False
                    Return False
            End Select
            If ok Then
                PlumaSec.Width = 0
                Superficie.DrawRectangle(PlumaSec, CSng(X1F * 10), CSng(Y1F * 10), CSng((X2F - X1F) * 10), CSng((Y2F - Y1F) * 10))

                Superficie.DrawArc(PlumaSec, CSng(X1F * 10) - RtMedia, CSng(Y1F * 10) - RtMedia, RtDiam, RtDiam, 0, 360)
                Superficie.DrawArc(PlumaSec, CSng(X2F * 10) - RtMedia, CSng(Y2F * 10) - RtMedia, RtDiam, RtDiam, 0, 360)
                ' The fill is painted after the frame and corner circles, covering them inside the
                ' rectangle; the caller writes any text afterwards.
                If Rellenar Then
                    Superficie.FillRectangle(New SolidBrush(ColorRelleno), CSng(X1F * 10), CSng(Y1F * 10), CSng((X2F - X1F) * 10), CSng((Y2F - Y1F) * 10))
                End If
                Return True
            End If
        Else

        End If
    End Function

    Private Sub VS1_Scroll(sender As Object, e As ScrollEventArgs) Handles VS1.Scroll
        ' Scrolling redraws the section typed in TSeccion in the current gray-or-not mode, keeping
        ' the selection.
        DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, True)
    End Sub

    Private Sub BDibujarActual_Click(sender As Object, e As EventArgs) Handles BDibujarActual.Click
        ' DibujarTodo is remembered so later scrolls and redraws keep the same mode.
        DibujarTodo = False
        DibujarInforme(_SeccionActual, DibujarTodo, True)
    End Sub

    Private Sub BDibujarTodo_Click(sender As Object, e As EventArgs) Handles BDibujarTodo.Click
        DibujarTodo = True
        DibujarInforme(_SeccionActual, DibujarTodo, True)
    End Sub

    Private Sub HS1_Scroll(sender As Object, e As ScrollEventArgs) Handles HS1.Scroll
        DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, True)
    End Sub


#End Region


#Region "Acciones Informe"

    Private Sub MeAyuda_Click(sender As Object, e As EventArgs) Handles MeAyuda.Click
        MsgBox("Archivo de ayuda no encontrado")
    End Sub

    Private Sub MeEdEstilos_Click(sender As Object, e As EventArgs) Handles MeEdEstilos.Click
        MostrarListaDatos(FTablas.Acciones.EstilosGenerales)
    End Sub

    Private Sub MeEdEstilosInf_Click(sender As Object, e As EventArgs) Handles MeEdEstilosInf.Click
        MostrarListaDatos(FTablas.Acciones.EstilosInforme)
    End Sub

    Private Sub BInformeTablas_Click(sender As Object, e As EventArgs) Handles BInformeTablas.Click, MeDatosTablas.Click
        MostrarListaDatos(FTablas.Acciones.Tablas)
    End Sub

    Private Sub MeDesplazar_Click(sender As Object, e As EventArgs) Handles MeDesplazar.Click
        Try
            ' With a selection, the dialog receives order 0 instead of the last object's index.
            If _haySeleccion Or _IndiceUltimoObjeto > 0 Then
                Dim Orden As Integer
                Orden = _IndiceUltimoObjeto
                If _haySeleccion Then Orden = 0
                Dim FDes As New FDesplazar(Infor, _SeccionActual, Orden)
                If FDes.ShowDialog = DialogResult.OK Then
                    DibujarInforme(_SeccionActual, DibujarTodo, True)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeImpresora_Click(sender As Object, e As EventArgs) Handles MeImpresora.Click
        SW.Impresora.Mostrar(Nothing)
    End Sub

    Private Sub MeInformeCerrar_Click(sender As Object, e As EventArgs) Handles MeInformeCerrar.Click
        InformeCerrar()
    End Sub

    Private Sub BInformePropiedades_Click(sender As Object, e As EventArgs) Handles BInformePropiedades.Click, MeInformeProp.Click
        InformePropiedades()
    End Sub

    Private Function InformePropiedades() As Boolean
        Try

            Dim F As New FInformeProp(Infor)
            If F.ShowDialog = DialogResult.OK Then
                ' After the properties dialog accepts, the report is reloaded by its name from _db
                ' instead of keeping the edited object, and is then redrawn.
                Infor = New __Informe(_db, Infor.Informe, "", Nothing, False)
                DibujarInforme(_SeccionActual, DibujarTodo, True)
            End If

            F.Dispose()
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

#End Region

End Class
