' Draws report elements onto a DevExpress PrintingSystem page: text labels, page-info fields,
' lines, frames, images, charts and barcodes, plus formatting of DataRow column values and
' launching of sub-reports and subsections. Callers pass boxes as corner pairs x1,y1 and x2,y2,
' and each helper turns them into a RectangleF for BrickGraphics. Several helpers change shared
' BrickGraphics state such as BorderWidth, BackColor and DefaultBrickStyle, and that state carries
' into later drawing calls, so call order matters; only the page-info helper restores what it
' changes. Charts are rendered to a PNG image and then placed through the image helper.
' Sub-reports run through DX_ImprimirInforme while the form fields _SubInforme and _EsSubInforme
' mark that a nested report is active.
Imports System.IO
Imports DevExpress.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode
Imports SW
Imports SL
Imports StrExtensiones.Extensiones
Imports System.Drawing.Imaging
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form

#Region "Función ReemplazarCamposEntreTexto - OBSOLETA - "
    ''' <summary>
    ''' Replaces the {{ }} markers in texto with values from DR, one marker per pass, until
    ''' STR_TextoEntreTexto finds no name or 100 passes have run. The pass cap stops the loop even
    ''' if a replaced value brings back a {{ }} marker. A "~" separator is checked before ":", so a
    ''' marker containing both is split at "~". A null column becomes an empty string. A column name
    ''' missing from DR throws, because nothing here catches it.
    ''' </summary>
    Private Function ReemplazarCamposEntreTexto____OBSOLETO(DR As DataRow, texto As String) As String
        'Los campos deben ir entre {{ }} , opcionalmente con formato ej:  {{FEC_FAC:dd/mm/yyyy}}
        Dim contador As Integer = 0
        Do While contador < 100
            contador += 1
            ' Only the first marker is taken each pass; the Replace at the end of the pass removes
            ' every identical copy of it at once.
            Dim CampoSimple As String = STR_TextoEntreTexto(texto, "{{", "}}", 0)
            Dim NombreCampo As String
            Dim Formato As String
            If InStr(CampoSimple, "~") > 0 Then
                'Trae dos parámetros
                Formato = CampoSimple
                NombreCampo = VCad(Formato, "~")
            ElseIf InStr(CampoSimple, ":") > 0 Then
                'Trae dos parámetros
                Formato = CampoSimple
                NombreCampo = VCad(Formato, ":")
            Else
                Formato = ""
                NombreCampo = CampoSimple
            End If
            If NombreCampo <> "" Then
                Dim Valor As String
                If IsDBNull(DR(NombreCampo)) Then
                    Valor = ""
                Else
                    If Formato <> "" Then
                        ' The SQL and NSQL formats skip Format and pass the value, converted to
                        ' Double, through the SQL number conversion.
                        If Formato = "SQL" Or Formato = "NSQL" Then
                            Valor = SL.__DB.__SQL.__A_Numero(A_Double_O(DR(NombreCampo)))
                        Else
                            Valor = Format(DR(NombreCampo), Formato)
                        End If
                    Else
                        Valor = DR(NombreCampo).ToString
                    End If
                End If
                ' The full marker text, including any format part, is rebuilt from CampoSimple so
                ' the Replace matches exactly what was found in texto.
                texto = texto.Replace("{{" & CampoSimple & "}}", Valor)
            Else
                Exit Do
            End If
        Loop
        Return texto
    End Function
#End Region

    ''' <summary>
    ''' Returns a column of dr as display text. First the program variables are substituted into the
    ''' column name, using the form's current report (_InformeActual), current copy
    ''' (_Inf_CopiaActual) and DB connection type. Then the format picks one of three paths: amount
    ''' in words ({CIFRA}), EAN13 or EAN8 check text, or plain Format/ToString. Only the plain path
    ''' catches errors. It reports them through MostrarError and returns "", while errors in the
    ''' other paths reach the caller.
    ''' </summary>
    Private Function ValorCampo(dr As DataRow, campo As String, formato As String, variables() As String) As String
        'Saca el valor del campo de la tabla/select/etc
        campo = ReemplazaVariablesPrograma(campo, variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

        Dim resp As String = ""

        ' The returned prefix is ignored, so this call matters only through what it leaves in
        ' campo, which is then used as the column name.
        If InStr(campo, ".") > 0 Then
            VCad(campo, ".") ' la parte anterior al punto es la tabla/alias
        End If

        If campo <> "" Then
            If InStr(formato, "{CIFRA}") > 0 Then
                'Si el formato es {CIFRA}, se saca el importe en letra

                formato = formato.Replace("{CIFRA}", "")

                ' After {CIFRA} is removed, successive VCad calls on formato with "-" yield, in
                ' order: digit count, base currency name, two decimal names and the cents name.
                ' The digit count goes through CShort below, so it must fit in a Short.
                Dim NumeroDigitos As Integer = A_Integer(VCad(formato, "-"))
                Dim NombreBase As String = VCad(formato, "-")
                Dim NombreDec1 As String = VCad(formato, "-")
                Dim NombreDec2 As String = VCad(formato, "-")
                Dim NombreCents As String = VCad(formato, "-")
                resp = DimeTotalEnLetra(A_Double_O(dr(campo)), CShort(NumeroDigitos), NombreBase, NombreDec1, NombreDec2, NombreCents)

            ElseIf formato = "EAN13" Then
                ' No DBNull check on this path; a null column reaches the barcode helper as
                ' DBNull's empty ToString text.
                resp = __CodigosBarras.__Ean13_T(dr(campo).ToString, "")
            ElseIf formato = "EAN8" Then
                resp = __CodigosBarras.__Ean8_T(dr(campo).ToString, "")

            Else
                Try

                    If IsDBNull(dr(campo)) Then
                        resp = ""
                    Else
                        If formato <> "" Then
                            resp = Format(dr(campo), formato)
                        Else
                            resp = dr(campo).ToString
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex, "Campo:" & campo)
                End Try
            End If
        End If

        Return resp
    End Function

    ''' <summary>
    ''' Sets the graph's default brick style and draws two PageInfoBricks in the same zero-width box
    ''' one font height plus 2 tall. One is "Page {0} of {1}" aligned far (right); the other is the
    ''' date-time aligned near (left). AutoWidth lets each brick size itself. The DefaultBrickStyle
    ''' assignment stays on PS.Graph for any bricks drawn afterwards.
    ''' </summary>
    Private Sub CreatePageFooter(PS As PrintingSystem)
        Dim TextoPie As String = "Page {0} of {1}" 'de momento
        Dim PieFont As Font = New Font("Arial", 9)
        PS.Graph.DefaultBrickStyle = New BrickStyle(BorderSide.None, 1, Color.Black, Color.Transparent, Color.Black, PieFont, New BrickStringFormat(StringAlignment.Center, StringAlignment.Center))
        Dim RectPie As RectangleF = New RectangleF(0, 0, 0, PieFont.Height + 2)
        DrawBrick(PS, "PageInfoBrick", New Object(,) {{"PageInfo", PageInfo.NumberOfTotal}, {"Format", TextoPie}, {"Alignment", BrickAlignment.Far}, {"AutoWidth", True}}, RectPie)
        DrawBrick(PS, "PageInfoBrick", New Object(,) {{"PageInfo", PageInfo.DateTime}, {"Alignment", BrickAlignment.Near}, {"AutoWidth", True}}, RectPie)
    End Sub

    ''' <summary>
    ''' Creates a brick by its DevExpress type name and draws it into rect. The cast to Brick is
    ''' needed because Graph.DrawBrick takes the concrete class, not the IBrick interface.
    ''' </summary>
    Private Function DrawBrick(PS As PrintingSystem, typeName As String, rect As RectangleF) As IBrick
        Dim brick As IBrick = PS.CreateBrick(typeName)
        Return PS.Graph.DrawBrick(CType(brick, Brick), rect)
    End Function

    ''' <summary>
    ''' Same as the overload above, but applies name/value pairs from a two-column array, for
    ''' example {"Alignment", BrickAlignment.Far}, before drawing.
    ''' </summary>
    Private Function DrawBrick(PS As PrintingSystem, typeName As String, properties(,) As Object, rect As RectangleF) As IBrick
        Dim brick As IBrick = PS.CreateBrick(typeName)
        brick.SetProperties(properties)
        Return PS.Graph.DrawBrick(CType(brick, Brick), rect)
    End Function
    ''' <summary>
    ''' Renders the chart into an in-memory stream in the given format and decodes it back into an
    ''' Image. The stream is disposed in Finally even when the export throws; the exception then
    ''' reaches the caller instead of Nothing being returned.
    ''' </summary>
    Private Function GetChartImage(ByVal chart As ChartControl, ByVal format As ImageFormat) As Image
        Dim img As Image = Nothing
        Dim imageStream As MemoryStream = New MemoryStream()

        Try
            ' Exports the chart to a stream
            chart.ExportToImage(imageStream, format)

            ' Constructs an image from a stream
            img = Image.FromStream(imageStream)
        Finally
            imageStream.Dispose()
        End Try

        Return img
    End Function


#Region "Funciones DX de dibujo"
    'De momento solo se soportan:
    'Líneas - Textos - Marcos - Imágenes - Códigos de barras
#Region "Gráficos"

    ''' <summary>
    ''' Builds a chart from the series text in valor and the layout and format strings, renders it
    ''' to PNG at the pixel size of the box, and draws that image inside the box keeping its
    ''' proportions. The ChartControl is disposed once the image exists, so the drawn image does not
    ''' depend on it.
    ''' </summary>
    Private Function DX_DibujarGrafico(ByVal gr As BrickGraphics, x1 As Single, y1 As Single, x2 As Single, y2 As Single, layout As String, valor As String, formato As String, giro As Integer, Optional alineacion As DevExpress.XtraPrinting.TextAlignment = TextAlignment.TopLeft) As Boolean
        'EN PRUEBAS
        Dim Chart As New DevExpress.XtraCharts.ChartControl
        Dim Grafico As New __Grafico
        Grafico.LeerSeries(valor)
        Grafico.CalcularGrafico(Chart, layout, DB, formato)

        ' Pixels per one millimetre. For example, with a factor of 3.78, a box 50 mm wide gives a
        ' chart 189 px wide.
        Dim factor As Single = GraphicsUnitConverter.Convert(Single.Parse("1"), GraphicsUnit.Millimeter, GraphicsUnit.Pixel)
        Chart.Size = New System.Drawing.Size(CInt((x2 - x1) * factor), CInt((y2 - y1) * factor))

        Dim Imagen As Image = GetChartImage(Chart, ImageFormat.Png)
        Chart.Dispose()

        Return DX_DibujarImagen(gr, Imagen, x1, y1, x2, y2, True)
    End Function

#End Region
#Region "Códigos de barras"

    ''' <summary>
    ''' Configures a BarCodeBrick through __AsignarGenerador for the symbology named in formato,
    ''' then sets colours, text, rotation and module width, and draws it filling the box. The
    ''' caller's giro is in degrees; only 90, 180 and 270 rotate, and every other value, including
    ''' negatives or 45, leaves the code upright. Returns True on every path that does not throw.
    ''' </summary>
    Private Function DX_DibujarCodigoBarras(ByVal gr As BrickGraphics, x1 As Single, y1 As Single, x2 As Single, y2 As Single, colorCodigo As System.Drawing.Color, colorFondo As System.Drawing.Color, valor As String, formato As String, giro As Integer, modulo As Double, Optional checkSum As Boolean = True, Optional verTexto As Boolean = True, Optional alineacion As DevExpress.XtraPrinting.TextAlignment = TextAlignment.TopLeft, Optional ByVal wideNarrowRatio As Single = 0) As Boolean
        'C:39-Normal      / C:39-Extended  / C:39 Format 0  / Code  128 / Ean13 / EAN8 / DataMatrix / Qr / etc

        Dim objCodigoBarras As New BarCodeBrick
        __CodigoBarras.__AsignarGenerador(objCodigoBarras, formato, checkSum, wideNarrowRatio)


        ' A black background is drawn as transparent, so black cannot be used as a real background
        ' colour here.
        If colorFondo = System.Drawing.Color.Black Then
            colorFondo = System.Drawing.Color.Transparent
        End If
        objCodigoBarras.BackColor = colorFondo
        objCodigoBarras.ForeColor = colorCodigo
        objCodigoBarras.Text = valor
        Select Case giro
            Case 90
                objCodigoBarras.Orientation = DevExpress.XtraPrinting.BarCode.BarCodeOrientation.RotateRight
            Case 180
                objCodigoBarras.Orientation = DevExpress.XtraPrinting.BarCode.BarCodeOrientation.UpsideDown
            Case 270
                objCodigoBarras.Orientation = DevExpress.XtraPrinting.BarCode.BarCodeOrientation.RotateLeft
            Case Else 'Case 0
                objCodigoBarras.Orientation = DevExpress.XtraPrinting.BarCode.BarCodeOrientation.Normal
        End Select
        objCodigoBarras.ShowText = verTexto
        objCodigoBarras.UseTextAsDefaultHint = True

        ' Module rule: a negative value turns on automatic module sizing, zero falls back to 2.0,
        ' and any positive value is used as given.
        If modulo < 0 Then
            objCodigoBarras.AutoModule = True
        ElseIf modulo = 0 Then 'valor tontito 0
            objCodigoBarras.Module = 2.0
        Else
            objCodigoBarras.Module = modulo
        End If
        objCodigoBarras.Alignment = alineacion
        objCodigoBarras.BorderWidth = 0
        Dim rect As RectangleF = New RectangleF(New PointF(x1, y1), New SizeF(x2 - x1, y2 - y1))
        gr.DrawBrick(objCodigoBarras, rect)
        Return True
    End Function
#End Region
#Region "Imagenes"
    ''' <summary>
    ''' Draws the image at its natural size at x1,y1, converting its pixel width and height to
    ''' millimetres with a one-pixel factor; for example, 200 px times the factor gives the
    ''' millimetre width.
    ''' </summary>
    Private Function DX_DibujarImagen(ByVal gr As BrickGraphics, imagen As Image, x1 As Single, y1 As Single) As Boolean
        Dim factor As Single = GraphicsUnitConverter.Convert(Single.Parse("1"), GraphicsUnit.Pixel, GraphicsUnit.Millimeter)
        Dim size As SizeF = New SizeF(CSng(imagen.Width * factor), CSng(imagen.Height * factor))

        gr.DrawImage(imagen, New RectangleF(New PointF(x1, y1), size), DevExpress.XtraPrinting.BorderSide.None, System.Drawing.Color.Transparent)
        Return True
    End Function
    ''' <summary>
    ''' Draws the image anchored at x1,y1. With mantenerProporciones, SizeFProporcional fits the
    ''' image's aspect ratio into the box, and any spare space is left to the right or below rather
    ''' than centred. Without it the image is stretched to the full box.
    ''' </summary>
    Private Function DX_DibujarImagen(ByVal gr As BrickGraphics, imagen As Image, x1 As Single, y1 As Single, x2 As Single, y2 As Single, Optional mantenerProporciones As Boolean = True) As Boolean
        Dim size As SizeF
        If mantenerProporciones Then
            size = SizeFProporcional(imagen.Size, New SizeF(x2 - x1, y2 - y1))
        Else
            size = New SizeF(x2 - x1, y2 - y1)
        End If
        gr.DrawImage(imagen, New RectangleF(New PointF(x1, y1), size), DevExpress.XtraPrinting.BorderSide.None, System.Drawing.Color.Transparent)
        Return True
    End Function
#End Region
#Region "Marcos"

    ''' <summary>
    ''' Draws a rectangle with only the sides in Borde. A width of 0 becomes 1. The width is set on
    ''' gr itself, so later bricks drawn on gr inherit it until something else resets it.
    ''' </summary>
    Private Function DX_DibujarMarco(ByVal gr As BrickGraphics, x1 As Single, y1 As Single, x2 As Single, y2 As Single, colorBorde As System.Drawing.Color, colorFondo As System.Drawing.Color, Borde As DevExpress.XtraPrinting.BorderSide, AnchoBorde As Single) As Boolean
        If AnchoBorde = 0 Then AnchoBorde = 1
        gr.BorderWidth = AnchoBorde
        gr.DrawRect(New RectangleF(New PointF(x1, y1), New SizeF(x2 - x1, y2 - y1)), Borde, colorFondo, colorBorde)
        Return True
    End Function

#End Region
#Region "Líneas"
    ''' <summary>
    ''' Draws a straight line using only the pen's colour and width; other pen settings such as dash
    ''' style have no effect. It also sets gr.BorderWidth to 0 and gr.BackColor to transparent, and
    ''' both remain on gr after the call.
    ''' </summary>
    Private Function DX_DibujarLinea(ByVal gr As BrickGraphics, x1 As Single, y1 As Single, x2 As Single, y2 As Single, pincel As Pen) As Boolean
        'Pen-Brush
        gr.BorderWidth = 0
        gr.BackColor = System.Drawing.Color.Transparent
        Dim Ancho As Single = pincel.Width
        ' Width 0 is drawn as 1 and any negative width as 0, so callers cannot get a zero-width
        ' line by passing 0.
        If Ancho = 0 Then Ancho = 1
        If Ancho < 0 Then Ancho = 0
        gr.DrawLine(New PointF(x1, y1), New PointF(x2, y2), pincel.Color, Ancho)
        Return True
    End Function
#End Region
#Region "Textos"
    ''' <summary>
    ''' Builds a LabelBrick for texto, works out its size and its x position, and draws it unless
    ''' NoDibujarNada is set. With NoDibujarNada a caller can get RespAltura (full height including
    ''' padding) and RespAlturaUnaLinea (height of one line) without drawing anything. With ajustar,
    ''' the width is fixed to Longitud_mm and only the height is measured. Without it, the natural
    ''' text size is measured, expanded for rotation, and placed within Longitud_mm by the
    ''' alignment. Returns True on every path that does not throw.
    ''' </summary>
    Private Function DX_DibujarTexto(ByVal gr As BrickGraphics, texto As String,
                                    x1 As Single, y1 As Single,
                                    Longitud_mm As Single, ' si multilinea Hay ajustar
                                    alineacion As DevExpress.XtraPrinting.TextAlignment,
                                    ajustar As Boolean,
                                    multilinea As Boolean,
                                    colorTexto As System.Drawing.Color,
                                    colorFondo As System.Drawing.Color,
                                    Optional ByRef RespAltura As Single = 0, Optional ByRef RespAlturaUnaLinea As Single = 0, Optional GiroGrados As Single = 0, Optional NoDibujarNada As Boolean = False) As Boolean
        Dim objEtiqueta As LabelBrick
        objEtiqueta = New LabelBrick
        objEtiqueta.Text = texto
        objEtiqueta.Sides = BorderSide.None
        objEtiqueta.BorderWidth = 0.1
        objEtiqueta.BorderStyle = CType(4, BrickBorderStyle)
        objEtiqueta.ForeColor = colorTexto
        ' A background of exactly FromArgb(255,0,0,0) means no background and is drawn as
        ' transparent.
        If colorFondo = System.Drawing.Color.FromArgb(255, 0, 0, 0) Then
            objEtiqueta.BackColor = System.Drawing.Color.Transparent
        Else
            objEtiqueta.BackColor = colorFondo
        End If
        ' The brick angle is the negation of GiroGrados, so the caller's rotation direction is the
        ' opposite of the brick's.
        objEtiqueta.Angle = -GiroGrados
        objEtiqueta.Style.TextAlignment = alineacion

        ' Copied before any justify change below, so every measurement uses the brick's original
        ' string format.
        Dim formatoCadena As New DXStringFormat(objEtiqueta.StringFormat.Value)


        If ajustar Then
            Dim ancho As Single = Longitud_mm
            If multilinea Then
                Dim Ini As Integer = 0
                Select Case objEtiqueta.Style.TextAlignment
                    ' Justified alignments need a StringFormat built for that alignment with
                    ' wrapping on; the alignment is then set again on the style after the format
                    ' is replaced.
                    Case TextAlignment.TopJustify, TextAlignment.MiddleJustify, TextAlignment.BottomJustify
                        objEtiqueta.StringFormat = BrickStringFormat.Create(objEtiqueta.Style.TextAlignment, True)
                        objEtiqueta.Style.TextAlignment = alineacion
                End Select
                ' Converts the width to a whole number rounded down. Integer assignment rounds to
                ' nearest, so, for example, 50.6 becomes 51, which is more than 50.6 and is cut
                ' back to 50, while 50.4 stays 50.
                Dim enteroAncho As Integer = ancho
                If enteroAncho > ancho Then enteroAncho -= 1
                objEtiqueta.Size = gr.MeasureString(objEtiqueta.Text, enteroAncho - Ini, formatoCadena)
                RespAlturaUnaLinea = gr.MeasureString("A", enteroAncho, formatoCadena).Height

            Else
                ' In single-line mode only "A" is measured, so the label is one line tall whatever
                ' the length of texto.
                objEtiqueta.Size = gr.MeasureString("A", CInt(ancho), formatoCadena)
                RespAlturaUnaLinea = objEtiqueta.Size.Height
            End If

            ' Whatever was measured, the width is forced back to the full Longitud_mm and only the
            ' measured height is kept.
            objEtiqueta.Size = New SizeF(ancho, objEtiqueta.Size.Height)
        Else
            objEtiqueta.Size = gr.MeasureString(texto)
            If GiroGrados <> 0 Then
                'Según el giro conocido, hay que estimar el alto y el ancho necesario. 
                'Por ejemplo a 90 el ancho necesario sería el alto del texto, y el alto sería el ancho
                Dim AnguloRad As Double = GiroGrados * Math.PI / 180
                Dim anchoBrick As Single = objEtiqueta.Size.Width
                Dim AltoBrick As Single = objEtiqueta.Size.Height
                Dim anchoTrans As Single = anchoBrick * Math.Cos(AnguloRad) + AltoBrick * Math.Sin(AnguloRad)
                x1 = x1 - AltoBrick * Math.Sin(AnguloRad)

                Dim AltoTrans As Single = anchoBrick * Math.Sin(AnguloRad) + AltoBrick * Math.Cos(AnguloRad)
                objEtiqueta.Size = New SizeF(Math.Abs(anchoTrans), Math.Abs(AltoTrans))
            End If

            ' Only the horizontal part of the alignment moves the text. For example, with
            ' Longitud_mm 40 and width 10, centring adds 15 to x1 and right alignment adds 30;
            ' top, middle and bottom give the same x.
            If Not Longitud_mm = 0 Then
                'Según la alineación, se desplaza el texto dentro de la longitud indicada
                Select Case alineacion
                    Case TextAlignment.BottomLeft, TextAlignment.MiddleLeft, TextAlignment.TopLeft
                        'no hago nada
                    Case TextAlignment.BottomCenter, TextAlignment.MiddleCenter, TextAlignment.TopCenter
                        x1 = x1 + (Longitud_mm / 2) - (objEtiqueta.Size.Width / 2)

                    Case TextAlignment.BottomRight, TextAlignment.MiddleRight, TextAlignment.TopRight
                        x1 = x1 + Longitud_mm - (objEtiqueta.Size.Width)
                End Select

            End If
        End If

        ' Padding is added after all measuring, so RespAltura includes it but RespAlturaUnaLinea
        ' does not.
        objEtiqueta.Size = New SizeF(objEtiqueta.Size.Width, objEtiqueta.Size.Height + objEtiqueta.Padding.Top + objEtiqueta.Padding.Bottom)
        RespAltura = objEtiqueta.Size.Height


        Dim Rectang As RectangleF = New RectangleF(x1, y1, objEtiqueta.Size.Width, objEtiqueta.Size.Height)

        If Not NoDibujarNada Then
            gr.DrawBrick(objEtiqueta, Rectang)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Draws a page-info field (page number, total, date, user, Roman numerals) whose kind is
    ''' chosen by the prefix before ":" in formatoInfoPagina. What remains of formatoInfoPagina is
    ''' passed to DrawPageInfo as the display format. The field's background colour is applied
    ''' through gr.BackColor and restored afterwards, so later drawing is not affected.
    ''' </summary>
    Private Function DX_DibujarInfoPagina(ByVal gr As BrickGraphics, formatoInfoPagina As String,
                                          x1 As Single, y1 As Single,
                                          Longitud_mm As Single, ' si multilinea Hay ajustar
                                          alineacion As DevExpress.XtraPrinting.TextAlignment,
                                          ajustar As Boolean,
                                          colorTexto As System.Drawing.Color,
                                          colorFondo As System.Drawing.Color,
                                          Optional ByRef RespAltura As Single = 0, Optional ByRef RespAlturaUnaLinea As Single = 0, Optional NoDibujarNada As Boolean = False) As Boolean
        Dim TipoInfoPagina As String = VCad(formatoInfoPagina, ":")
        Dim ObjInf As DevExpress.XtraPrinting.PageInfo
        Dim textoInfoPagina As String = formatoInfoPagina
        ' Kinds are matched without regard to case, with several accepted names for each kind; any
        ' unknown prefix draws the plain page number. When no text follows the prefix, a fixed
        ' text of typical length is measured instead, so the box still has a usable size. That
        ' text is only measured and is never printed.
        Select Case True
            Case TipoInfoPagina.ToUpper = "NumberOfTotal".ToUpper Or
                 TipoInfoPagina.ToUpper = "Página X de Y".ToUpper Or
                 TipoInfoPagina.ToUpper = "Pagina X de Y".ToUpper Or
                 TipoInfoPagina.ToUpper = "PaginaXdeY".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.NumberOfTotal
                If textoInfoPagina = "" Then textoInfoPagina = "Página 99 de 1000" 'ponemos algo típico para el contorno
            Case TipoInfoPagina.ToUpper = "Number".ToUpper Or
                 TipoInfoPagina.ToUpper = "Pagina".ToUpper Or
                 TipoInfoPagina.ToUpper = "Página".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.Number
                If textoInfoPagina = "" Then textoInfoPagina = "1000"
            Case TipoInfoPagina.ToUpper = "Total".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.Total
                If textoInfoPagina = "" Then textoInfoPagina = "1000"
            Case TipoInfoPagina.ToUpper = "DateTime".ToUpper Or
                 TipoInfoPagina.ToUpper = "Fecha".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.DateTime
                If textoInfoPagina = "" Then textoInfoPagina = "00/00/0000" 'ponemos algo típico para el contorno
            Case TipoInfoPagina.ToUpper = "RomHiNumber".ToUpper Or
                 TipoInfoPagina.ToUpper = "PáginaRoman".ToUpper Or
                 TipoInfoPagina.ToUpper = "PaginaRoman".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.RomHiNumber
                If textoInfoPagina = "" Then textoInfoPagina = "XXXX"
            Case TipoInfoPagina.ToUpper = "RomLowNumber".ToUpper Or
                 TipoInfoPagina.ToUpper = "PáginaRomanMinus".ToUpper Or
                 TipoInfoPagina.ToUpper = "PaginaRomanMinus".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.RomLowNumber
                If textoInfoPagina = "" Then textoInfoPagina = "xxxx"

            Case TipoInfoPagina.ToUpper = "UserName".ToUpper Or
                 TipoInfoPagina.ToUpper = "Usuario".ToUpper
                ObjInf = DevExpress.XtraPrinting.PageInfo.UserName
                If textoInfoPagina = "" Then textoInfoPagina = "Ana Ruiz Soto" 'ponemos algo típico para el contorno

            Case Else 'TipoInfoPagina (saca la página normal)
                ObjInf = DevExpress.XtraPrinting.PageInfo.Number
                If textoInfoPagina = "" Then textoInfoPagina = "1000" 'ponemos algo típico para el contorno
        End Select

        Dim Size As SizeF = gr.MeasureString(textoInfoPagina)

        ' Horizontal placement within Longitud_mm works as in DX_DibujarTexto, but only when
        ' ajustar is set. For example, a width of 12 centred in 40 adds 14 to x1.
        If ajustar And Not Longitud_mm = 0 Then
            'Según la alineación, se desplaza el texto dentro de la longitud indicada
            Select Case alineacion
                Case TextAlignment.BottomLeft, TextAlignment.MiddleLeft, TextAlignment.TopLeft
                    'no hago nada
                Case TextAlignment.BottomCenter, TextAlignment.MiddleCenter, TextAlignment.TopCenter
                    x1 = x1 + (Longitud_mm / 2) - (Size.Width / 2)
                Case TextAlignment.BottomRight, TextAlignment.MiddleRight, TextAlignment.TopRight
                    x1 = x1 + Longitud_mm - (Size.Width)
            End Select

        End If

        Dim Rectang As RectangleF = New RectangleF(x1, y1, Size.Width * 1.5, Size.Height) 'Se amplía el ancho porque el rectángulo medido queda pequeño

        ' Saved because DrawPageInfo takes its background from gr.BackColor rather than from a
        ' parameter.
        Dim ColorFondoInicial As Color = gr.BackColor

        If colorFondo = System.Drawing.Color.FromArgb(255, 0, 0, 0) Then
            gr.BackColor = Color.Transparent
        Else
            gr.BackColor = colorFondo
        End If

        gr.DrawPageInfo(ObjInf, formatoInfoPagina, colorTexto, Rectang, BorderSide.None)

        gr.BackColor = ColorFondoInicial

        Return True
    End Function


#End Region
#Region "Generar sub-informe"

    ''' <summary>
    ''' Builds the sub-report from the parent's database, code, condition and variables, and prints
    ''' it through DX_ImprimirInforme with the same PrintingSystem. _SubInforme and _EsSubInforme
    ''' are set only for the duration of that call. Ypos_cm is passed by reference, so the vertical
    ''' position reached in the sub-report carries back to the caller. Any failure is rethrown with
    ''' the sub-report code added and the original exception kept as the inner exception.
    ''' </summary>
    Private Function DX_ImprimeSubInforme(PS As PrintingSystem, Informe As __Informe, ByRef CodSubInforme As String, ByRef CondicionSubInforme As String, Variables() As String, ByRef Ypos_cm As Single) As Boolean
        Try
            _SubInforme = New __Informe(Informe.db, CodSubInforme, CondicionSubInforme, Variables, True)
            _EsSubInforme = True
            Dim resp As Boolean = DX_ImprimirInforme(PS, _SubInforme, Ypos_cm)
            _EsSubInforme = False
            _SubInforme = Nothing
            Return resp
        Catch ex As Exception
            Throw New Exception("Error imprimiendo sub-informe " & CodSubInforme, ex)
        End Try
    End Function

    ''' <summary>
    ''' Prints subsection NumeroSubseccion at most once for the current line. It runs only when
    ''' Subseccion is nonzero and DatosSecc shows the subsection neither started nor finished. The
    ''' started flag is set before printing, so a call made again during printing does nothing.
    ''' </summary>
    Private Function DX_ImprimeSubseccion(PS As PrintingSystem, Informe As __Informe,
                                            Condic As String,
                                            NumeroSubseccion As Integer,
                                            Subseccion As Integer,
                                            VariableSubseccion As String,
                                            SS As Boolean,
                                            DatosSecc As _Sec_EnMarcha,
                                            Variables() As String,
                                            ByRef IncY As Single,
                                            DR As DataRow) As Boolean
        If Subseccion <> 0 And Not DatosSecc.LineaSubSeccionTerminada(NumeroSubseccion) Then
            If Not DatosSecc.LineaSubSeccionComenzada(NumeroSubseccion) Then 'Pero no he terminado!
                DatosSecc.LineaSubSeccionComenzada(NumeroSubseccion) = True
                Dim CondSubSeccion As String = DimeCondicionSubSeccion(VariableSubseccion, DR)
                ' When SS is true the subsection condition is used alone. Otherwise it is joined
                ' to Condic, for example "A=1" and "B=2" give "A=1 AND B=2". If either part is
                ' empty, no AND is added.
                If SS Then
                    'La subsec es una opcion de una subsec que tiene varias, y no queremos que 
                    'en la cond se ponga Subsec=X porque ya se ha efectuado la seleccion antes
                    'al propio campo exp
                Else
                    If Condic <> "" And CondSubSeccion <> "" Then
                        CondSubSeccion = " AND " & CondSubSeccion
                    End If
                    CondSubSeccion = Condic & CondSubSeccion
                End If
                Dim Sec() As _Sec_EnMarcha
                ' The new section is requested with code "S" plus the subsection number, for
                ' example "S3", and is printed only when ZI_AgregarSeccion succeeds; Sec(1) is the
                ' entry that call filled.
                If ZI_AgregarSeccion(Sec, Informe, "S", 0, "S" & Subseccion, CondSubSeccion) Then
                    DX_ImprimirSeccion(PS, Informe, Sec(1), IncY)
                End If

                ' Marked finished even when no section was added or printed, so this subsection is
                ' not tried again for the same line.
                If Not DatosSecc.LineaSubSeccionTerminada(NumeroSubseccion) Then
                    DatosSecc.LineaSubSeccionTerminada(NumeroSubseccion) = True
                End If
            End If
        End If

    End Function

#End Region

#End Region

End Class
