' Lays out the objects of one report section on a DevExpress PrintingSystem page, or only measures
' them when NoDibujarNada is set. Each object is filtered by subsection flag, copy number, line
' position and print condition. It is then placed in centimetres from its design coordinates plus
' the running offsets IncX and IncY, the report scale Coef_X/Coef_Y and the margins X_Ini/Y_Ini,
' and drawn in millimetres after adding _DX_YinicioPagina_mm. Objects that end in text share one
' path that formats the text, can store it into the form-level _VarsN/_VarsT arrays read by later
' substitutions, and may split multiline text across pages. The caller sees the outcome through
' ByRef arguments: IncY grows by the tallest multiline height, XMaxObjetos/YMaxObjetos keep the
' furthest point reached, and page breaks reset IncY and Y_ini_seccion1 to
' Y_ini_seccion_tras_salto.
Imports System.IO
Imports DevExpress.Drawing
Imports DevExpress.XtraPrinting
Imports SL
Imports SW
Imports StrExtensiones

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' DevExpress
    ''' Imprimirá los objetos de una sección de un informe
    ''' </summary>
    ''' <param name="ObjetosAImprimir">1- Los que no son de subsección. 2- Solo los de subseccion. - Otro: Todos</param>
    ''' <returns>La altura que ocupan los objetos</returns>
    Private Function DX_ImprimirObjetos(
      ByVal PS As PrintingSystem,
      ByRef informe As __Informe,
      ByRef Seccion As Integer, ByRef Y_ini_seccion1 As Single, ByVal Y_ini_seccion_tras_salto As Single, ByVal Y_max_seccion As Single,
      ByRef Condicion As String, ByVal Variables() As String,
      ByRef DR As DataRow,
      ByRef IncX As Double, ByRef IncY As Single,
      ByRef XMaxObjetos As Double, ByRef YMaxObjetos As Double,
      ByRef ObjetosAImprimir As Integer, ByVal LineaActual As Integer, ByVal esLaPrimeraLineaTrasElSaltoDePagina As Boolean, ByVal NumeroLineas As Integer,
      Optional ByVal NoDibujarNada As Boolean = False,
      Optional ByRef hayObjSaltoPagina As Boolean = False) As Integer
        ' With no report nothing is drawn and zero is returned, the same value a caught exception
        ' leaves, since the Catch path has no Return of its own.
        If informe Is Nothing Then Return 0

        ' DX_DibujarTexto fills these ByRef on each text call, and they are read back right after
        ' a multiline measurement, so they only describe the object just measured.
        Dim AnchoTxt As Single, AltoTxt As Single 'Alto y ancho que finalmente ocupa el texto en pixels
        ' One pen and one brush serve every object of the section; the pen's colour and width are
        ' reset for each visible object, and both are disposed on the normal exit and on the error
        ' exit.
        Dim objpen As New Pen(Color.Black)
        Dim objbrush As Brush = New SolidBrush(Color.Black)
        Try
            ' Height in cm that multiline text has pushed the section down; it shifts the Y of
            ' every later object in this call, is reset on page breaks taken at Ymax or at a break
            ' marker, and is added to IncY at the end.
            Dim incY_objeto As Double = 0
            ' Counts objects that pass the subsection filter even if later rules hide them; this
            ' count, not a height, is what the function returns.
            Dim n_objetos_en_esta_seccion As Integer = 0
            ' Objects are visited in collection order, one-based, so a variable stored by one
            ' object is available to objects with a higher index in the same section.
            For iobjeto As Integer = 1 To informe.ColSecciones(Seccion).ColObjetos.Count
                Dim obj As __Objeto = informe.ColSecciones(Seccion).ColObjetos(iobjeto)


                Dim sigo As Boolean = False
                ' ObjetosAImprimir 1 keeps only objects with Desp_SubSeccion False, 2 keeps only
                ' those with it True, and any other value such as 0 keeps them all.
                If ObjetosAImprimir = 1 Then
                    If obj.Desp_SubSeccion = False Then sigo = True
                ElseIf ObjetosAImprimir = 2 Then
                    If obj.Desp_SubSeccion = True Then sigo = True
                Else
                    sigo = True
                End If

                If sigo Then
                    n_objetos_en_esta_seccion += 1

                    'Indicador de estado
                    If _Configuracion.MostrarEstado Then
                        ' Progress display only: the section and object counters on the form are
                        ' updated and repainted at once with Refresh so they change during a long
                        ' print.
                        LSeccion.Text = Seccion
                        Dim n As Integer = LObjeto.Text.A_Integer
                        LObjeto.Text = n + 1

                        Me.LSeccion.Refresh()
                        Me.LObjeto.Refresh()

                        ' n is the counter before incrementing, so the wheel image swap runs for n
                        ' = 0, 10, 20 and so on; which image is shown depends on _EstadoRueda,
                        ' which this method reads but does not change.
                        If n / 10 = Int(n / 10) Then
                            Select Case _EstadoRueda
                                Case 0
                                    _ImRueda_0.Visible = False
                                    _ImRueda_1.Visible = True
                                    _ImRueda_1.Refresh()
                                Case 1
                                    _ImRueda_1.Visible = False
                                    _ImRueda_2.Visible = True
                                    _ImRueda_2.Refresh()
                                Case 2
                                    _ImRueda_2.Visible = False
                                    _ImRueda_3.Visible = True
                                    _ImRueda_3.Refresh()
                                Case 3
                                    _ImRueda_3.Visible = False
                                    _ImRueda_0.Visible = True
                                    _ImRueda_0.Refresh()
                            End Select
                        End If
                    End If


                    ' Working copies of the type and coordinates; setting obj_Tipo to "" is how
                    ' the following rules hide the object without touching the stored design.
                    Dim obj_Tipo As String = obj.Tipo
                    Dim obj_ix1 As Double = obj.X1 'En cm
                    Dim obj_iy1 As Double = obj.Y1
                    Dim obj_ix2 As Double = obj.X2
                    Dim obj_iy2 As Double = obj.Y2


                    'Miramos si coinciden las X o las Y
                    If obj_Tipo = "M" OrElse obj_Tipo = "I" Then
                        'Se trata de una linia
                        Dim aux As Double

                        'Me han dado las coordenadas de las X al revés
                        If obj_ix1 > obj_ix2 Then
                            ' For frames ("M") and images ("I") the corners are normalised so X1 ≤
                            ' X2 and Y1 ≤ Y2, which the frame edges and image box below rely on;
                            ' lines ("L") keep the order they were given.
                            aux = obj_ix1
                            obj_ix1 = obj_ix2
                            obj_ix2 = aux
                        End If
                        'Me han dado las coordenadas de las Y al revés
                        If obj_iy1 > obj_iy2 Then
                            aux = obj_iy1
                            obj_iy1 = obj_iy2
                            obj_iy2 = aux
                        End If
                    End If

                    'Vaiables generales
                    Dim obj_Ajustar As Boolean = obj.Ajustar
                    ' MultiLinea and NoIncrementaY only count when Ajustar is set; without it the
                    ' object is treated as single-line and never contributes to incY_objeto.
                    Dim obj_MultiLinea As Boolean
                    Dim obj_NoIncrementaY As Boolean = False
                    If obj_Ajustar Then
                        obj_MultiLinea = obj.MultiLinea
                        If obj_MultiLinea Then
                            obj_NoIncrementaY = obj.NoIncrementaY
                        End If
                    Else
                        obj_MultiLinea = False
                    End If


                    'Determinamos si el informe tiene varias copias y si es así este objeto en que copia se debe imprimir
                    Dim obj_Copia As String = obj.Copia
                    ' Copy selection: "" or "T" prints on every copy, "P" or "1" only while
                    ' _Inf_CopiaActual is 1, "U" only on the copy equal to informe.N_Copias, and
                    ' anything else is read as a semicolon list of copy numbers.
                    Select Case UCase(obj_Copia)
                        Case "", "T" 'Todas las copias
                        Case "P", "1" 'Primera copia
                            If _Inf_CopiaActual = 1 Then

                            Else
                                obj_Tipo = ""
                            End If
                        Case "U" 'Última copia
                            If _Inf_CopiaActual = informe.N_Copias Then

                            Else
                                obj_Tipo = ""
                            End If
                        Case Else
                            ' The type is cleared first and restored only if a listed number
                            ' matches; for example "2;3" prints on copy 3 but not on copy 1.
                            Dim aux_tipo As String = obj_Tipo
                            obj_Tipo = ""
                            ' Each pass compares the next token taken by Datos.VCad with the
                            ' current copy; the loop stops when obj_Copia becomes "" or exits
                            ' early on a match.
                            Do While obj_Copia <> ""
                                Dim cop As String = Datos.VCad(obj_Copia, ";")
                                If cop.A_Integer = _Inf_CopiaActual Then
                                    obj_Tipo = aux_tipo
                                    Exit Do
                                End If
                            Loop

                    End Select


                    'Si estamos imprimiendo varias lineas mediante subsecciones en en la primera y/o la ultima base de su impresion la limitamos mediante la propiedad del objeto
                    If esLaPrimeraLineaTrasElSaltoDePagina AndAlso obj.PrimeraLineaDeLaPagina Then
                        'Todos los objetos se imprimen en la primera saito de pagina
                    Else
                        If obj.SoloPrimeraLinea And obj.SoloUltimaLinea Then
                            If LineaActual = 0 Or LineaActual = NumeroLineas - 1 Then

                            Else
                                obj_Tipo = ""
                            End If
                        ElseIf obj.SoloPrimeraLinea Then
                            If LineaActual >= 1 Then obj_Tipo = ""
                        ElseIf obj.SoloUltimaLinea Then
                            If LineaActual < NumeroLineas - 1 Then obj_Tipo = ""
                        End If
                    End If


                    ' Everything below, including condition evaluation, page control and drawing,
                    ' runs only for objects still visible after the copy and line rules.
                    If obj_Tipo <> "" Then
                        Dim obj_Long_cm As Double = obj.Long_cm
                        Dim obj_Alineacion As String = obj.Alineacion
                        Dim obj_ColorObjeto As Color = obj.DimeColorObjeto
                        Dim obj_ColorNegativo As Color = obj.DimeColorNegativo
                        Dim obj_Omitir_Cero As Boolean = obj.Omitir_Cero
                        Dim obj_Giro As Double = obj.Giro

                        'X1,X2,Y1,Y2: Tengo que guardar los rescpectivos valores reales porque me hacen falta para el control de pag minima
                        Dim obj_iy1_guardado As Double = obj_iy1
                        Dim obj_iy2_guardado As Double = obj_iy2
                        Dim obj_ix1_guardado As Double = obj_ix1
                        Dim obj_ix2_guardado As Double = obj_ix2

                        Dim PaginaNueva As Boolean
                        '-----------con 2 vueltas controo las lienas que me coinciden exactamente al borde de la pagina
                        For uu = 1 To 2 'Esto es para comprobar que no nos excedemos col tema de ymaxima
                            ' Position in cm = (design + offset) × scale + margin; with Y1 = 2,
                            ' IncY = 5, Coef_Y = 1 and Y_Ini = 1 the top lands at 8 cm, and at 8.5
                            ' cm if earlier multiline text set incY_objeto to 0.5.
                            obj_iy1 = obj_iy1_guardado + IncY
                            obj_iy2 = obj_iy2_guardado + IncY
                            obj_ix1 = obj_ix1_guardado + IncX
                            obj_ix2 = obj_ix2_guardado + IncX

                            'Coeficientes de redimension de un informe
                            obj_ix1 = obj_ix1 * informe.Coef_X
                            obj_ix2 = obj_ix2 * informe.Coef_X
                            obj_iy1 = obj_iy1 * informe.Coef_Y
                            obj_iy2 = obj_iy2 * informe.Coef_Y

                            'Margenes de informe
                            obj_ix1 = obj_ix1 + informe.X_Ini
                            obj_ix2 = obj_ix2 + informe.X_Ini
                            obj_iy1 = obj_iy1 + informe.Y_Ini
                            obj_iy2 = obj_iy2 + informe.Y_Ini


                            'Giro del objeto
                            If obj_Giro <> 0 And 0 Then
                                Dim coseno_a, seno_a, re1, im1, re2, im2 As Double
                                coseno_a = Math.Cos(obj_Giro * Math.PI / 180)
                                seno_a = Math.Sin(obj_Giro * Math.PI / 180)
                                re1 = obj_ix1 : im1 = obj_iy1
                                obj_ix1 = re1 * coseno_a + im1 * seno_a
                                obj_iy1 = im1 * coseno_a - re1 * seno_a
                                re2 = obj_ix2 : im2 = obj_iy2
                                obj_ix2 = re2 * coseno_a + im2 * seno_a
                                obj_iy2 = im2 * coseno_a - re2 * seno_a
                            End If

                            'Dibujo segun tipo
                            Select Case obj_Tipo
                                ' For lines and frames whose two Y are equal, the whole object
                                ' moves down by incY_objeto; otherwise only the bottom moves, so a
                                ' vertical rule or frame stretches over text that grew above it.
                                Case "L", "M" 'Dibujar una linea divisoria de 1mm de grosor  horizontal o vertical
                                    If obj_iy1 = obj_iy2 Then
                                        'Me han pasado una linea divisoria de una linea con alturas iguales
                                        obj_iy1 += incY_objeto
                                        obj_iy2 += incY_objeto
                                    Else
                                        'Me han pasado una linea vertical
                                        obj_iy2 += incY_objeto
                                    End If
                                ' Every other drawable type is shifted down as a block by the
                                ' accumulated multiline height.
                                Case "G", "T", "C", "B", "S", "F", "P", "I"
                                    obj_iy1 = obj_iy1 + incY_objeto
                                    obj_iy2 = obj_iy2 + incY_objeto
                            End Select

                            'Si tiene una condición
                            '----------------------
                            Dim obj_Cond_Imp As String = obj.Cond_Impr
                            ' EvaluaCondicion receives the final position in cm; a false result
                            ' hides the object for this row, and it stays hidden on the second
                            ' pass because obj_Tipo is already empty.
                            If obj_Cond_Imp <> "" Then
                                If Not EvaluaCondicion(obj_Cond_Imp, Variables, DR, DB, obj_ix1, obj_iy1, obj_ix2, obj_iy2) Then
                                    obj_Tipo = ""
                                End If
                            End If

                            'Determino el maximo tamaño general de los objetos
                            '------------------
                            If obj_Tipo <> "" Then
                                ' Extents are measured in cm after scale and margins, so the
                                ' caller gets the furthest right and lowest point of any visible
                                ' object.
                                If obj_iy1 > YMaxObjetos Then YMaxObjetos = obj_iy1
                                If obj_iy2 > YMaxObjetos Then YMaxObjetos = obj_iy2
                                If obj_ix1 > XMaxObjetos Then XMaxObjetos = obj_ix1
                                If obj_ix2 > XMaxObjetos Then XMaxObjetos = obj_ix2

                                AsignarColor(obj_ColorObjeto, objpen)
                                ' The design thickness is divided by 10 for the pen width; the bar
                                ' code case below divides the same Grosor by 1000 instead.
                                objpen.Width = obj.Grosor / 10
                            End If


                            'Controlamos si el nuevo objeto hay que ponerlo en la siguiente página
                            PaginaNueva = False
                            ' Page control applies only to visible objects with a positive Ymax,
                            ' on the first pass; if either Y, compared in final cm, exceeds Ymax,
                            ' the page is broken before the object is placed.
                            If obj.Ymax > 0 AndAlso obj_Tipo <> "" AndAlso uu = 1 Then
                                If obj_iy1 > obj.Ymax Or obj_iy2 > obj.Ymax Then
                                    ' In measuring mode no real page is added, but the offsets
                                    ' below are reset the same way as in a drawing pass.
                                    If Not NoDibujarNada Then
                                        DX_SaltarPagina(PS, IncY, False)

                                        ' The style is applied again after breaking the page,
                                        ' because the later drawing of this object uses
                                        ' PS.Graph.Font.
                                        informe.ColEstilos.AplicarEstilo(obj.Estilo, PS.Graph.Font)
                                    End If

                                    ' After a break the section restarts at
                                    ' Y_ini_seccion_tras_salto, and incY_objeto is dropped so
                                    ' earlier multiline growth does not carry over to the new
                                    ' page.
                                    incY_objeto = 0
                                    IncY = Y_ini_seccion_tras_salto
                                    Y_ini_seccion1 = Y_ini_seccion_tras_salto
                                    PaginaNueva = True
                                End If
                            End If

                            ' Only a new page needs the second pass; otherwise the position from
                            ' the first pass is final.
                            If PaginaNueva Then
                                'Control de pagina mínima para rehacer la segunda vuelta según las coordenadas outi ficicales
                            Else
                                Exit For 'Salgo del for
                            End If


                        Next


                        'Dibujamos el objeto
                        Dim AligmentH As TextAlignment
                        ' Types that end in plain text (T, C, S, F, and P without a format) only
                        ' set Texto and this flag; the shared text path after the Select does the
                        ' formatting, variable storage and drawing.
                        Dim HayQueImprimirTexto As Boolean = False
                        Dim Texto As String = ""
                        Dim obj_Formato As String = obj.Formato
                        ' Each draw call converts cm to mm by multiplying by 10 and adds
                        ' _DX_YinicioPagina_mm to every Y.
                        Select Case obj_Tipo
                            Case "L" 'Dibujar una linea divisoria de 1mm de grosor  horizontal o vertical
                                If NoDibujarNada Then
                                Else
                                    'le paso las coordenas en mm
                                    DX_DibujarLinea(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, objpen)
                                End If

                            ' The graphic's value is expanded in a fixed order: text variables,
                            ' numeric variables (which also receive the position), program
                            ' variables, then ##field## references from DR.
                            Case "G" 'Dibujar un grafico
                                '-------------------------
                                Texto = obj.Valor


                                'Comprobamos que el codigo contenido sea valido
                                Texto = ReemplazaVariablesTexto(Texto, _VarsT)
                                Texto = ReemplazaVariablesNumericas(Texto, _VarsN, obj_ix1, obj_iy1, obj_ix2, obj_iy2)

                                Texto = ReemplazaVariablesPrograma(Texto, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                                ReemplazarCamposEntreTexto(Texto, DR, DB.TipoConexion, "##", "##", False) 'Campos entre ##cod##

                                If NoDibujarNada Then
                                Else
                                    'ALINEACION DEL GRAFICO
                                    Dim obj_Grosor As Double = obj.Grosor / 1000
                                    Select Case obj.Alineacion
                                        Case "D"
                                            AligmentH = TextAlignment.TopRight
                                        Case "I"
                                            AligmentH = TextAlignment.TopLeft
                                        Case "C"
                                            AligmentH = TextAlignment.TopCenter
                                        Case Else
                                            AligmentH = TextAlignment.TopLeft
                                    End Select

                                    Dim Ancho_mm As Single = obj.Long_cm 'Ancho de la celda

                                    If obj_ColorNegativo = Color.FromArgb(255, 0, 0, 0) Then obj_ColorNegativo = Color.Transparent

                                    ' The graphic definition comes from the document resources,
                                    ' keyed by report, section and object, while Texto supplies
                                    ' the expanded value.
                                    Dim miXG As String = _ColDocs.recursos.DimeValor(_InformeActual.Informe, obj.Seccion, obj.Objeto, __Recursos.tipos.Grafico)

                                    'le paso las coordenas en mm
                                    DX_DibujarGrafico(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, miXG, Texto, obj_Formato, obj_Giro, AligmentH)
                                End If

                            ' Bar codes go through the same four substitution steps as graphics,
                            ' so their content can mix variables and row fields.
                            Case "B" 'Dibujar un codigo de Barras
                                '-------------------------
                                Texto = obj.Valor


                                'Comprobamos que el codigo contenido sea valido
                                Texto = ReemplazaVariablesTexto(Texto, _VarsT)
                                Texto = ReemplazaVariablesNumericas(Texto, _VarsN, obj_ix1, obj_iy1, obj_ix2, obj_iy2)

                                Texto = ReemplazaVariablesPrograma(Texto, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                                ReemplazarCamposEntreTexto(Texto, DR, DB.TipoConexion, "##", "##", False) 'Campos entre ##cod##

                                If NoDibujarNada Then
                                Else
                                    'ALINEACION DEL CODIGO DE BARRAS
                                    Dim obj_Grosor As Double = obj.Grosor / 1000
                                    Select Case obj.Alineacion
                                        Case "D"
                                            AligmentH = TextAlignment.TopRight
                                        Case "I"
                                            AligmentH = TextAlignment.TopLeft
                                        Case "C"
                                            AligmentH = TextAlignment.TopCenter
                                        Case Else
                                            AligmentH = TextAlignment.TopLeft
                                    End Select

                                    Dim Ancho_mm As Single = obj.Long_cm 'Ancho de la celda

                                    ' An opaque black negative colour is replaced with transparent
                                    ' before it reaches DX_DibujarCodigoBarras.
                                    If obj_ColorNegativo = Color.FromArgb(255, 0, 0, 0) Then obj_ColorNegativo = Color.Transparent

                                    'le paso las coordenas en mm
                                    DX_DibujarCodigoBarras(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, obj_ColorObjeto, obj_ColorNegativo, Texto, obj_Formato, obj_Giro, obj_Grosor, obj.Ajustar, obj.MultiLinea, AligmentH, Ancho_mm)

                                End If

                            Case "M" 'Dibujar un marco
                                '--------------------
                                If NoDibujarNada Then
                                Else
                                    ' "RELLENAR" or "R" fill the box with the negative colour and
                                    ' also draw the border; "SR" or "SOLO RELLENO" fill without a
                                    ' border; any other format draws only the border.
                                    Select Case obj_Formato.ToUpper
                                        Case "RELLENAR", "R", "SR", "SOLO RELLENO"
                                            DX_DibujarMarco(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, Color.Transparent, obj_ColorNegativo, BorderSide.None, objpen.Width)
                                    End Select

                                    ' The border is drawn as four separate lines (top, right,
                                    ' left, bottom) with the shared pen, so its colour and width
                                    ' come from the object's colour and Grosor.
                                    Select Case obj_Formato.ToUpper
                                        Case "SR", "SOLO RELLENO"
                                            'lo dejo vacio a propósito
                                        Case Else
                                            'le paso las coordenas en mmm
                                            DX_DibujarLinea(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, objpen)
                                            DX_DibujarLinea(PS.Graph, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, objpen)
                                            DX_DibujarLinea(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, objpen)
                                            DX_DibujarLinea(PS.Graph, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, objpen)
                                    End Select
                                End If

                            ' Table objects take their text from the same substitution chain, then
                            ' go through the shared text path.
                            Case "T" 'Tabla asociada
                                '--------------------------
                                Texto = obj.Valor

                                'Comprobamos que el codigo contenido sea valido
                                Texto = ReemplazaVariablesTexto(Texto, _VarsT)
                                Texto = ReemplazaVariablesNumericas(Texto, _VarsN, obj_ix1, obj_iy1, obj_ix2, obj_iy2)

                                Texto = ReemplazaVariablesPrograma(Texto, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                                ReemplazarCamposEntreTexto(Texto, DR, DB.TipoConexion, "##", "##", False) 'Campos entre ##cod##

                                HayQueImprimirTexto = True

                            ' ValorCampo reads and formats a field of the associated row; clearing
                            ' obj_Formato afterwards stops the shared text path from applying the
                            ' format a second time.
                            Case "C"
                                'Campo en tabla asociada
                                '-----------------------
                                Texto = ValorCampo(DR, obj.Valor, obj_Formato, Variables)
                                obj_Formato = ""
                                HayQueImprimirTexto = True

                            ' The SQL text goes through the usual substitutions before the row's
                            ' fields are inserted, so variables can build parts of the query.
                            Case "S"
                                'Lanzamos SQl con campos de Tabla o variable o año... que luego es imnprimido como un estático
                                '--------------------------------------------------------------------------------------------
                                Dim SQL As String = obj.Valor
                                ' An empty query prints empty text but still enters the shared
                                ' text path, where variables and zero omission are handled.
                                If SQL <> "" Then
                                    'Tenemos que poder hacer variables del tipo: [1] o [T1]
                                    SQL = ReemplazaVariablesTexto(SQL, _VarsT)
                                    SQL = ReemplazaVariablesNumericas(SQL, _VarsN, obj_ix1, obj_iy1, obj_ix2, obj_iy2)

                                    SQL = ReemplazaVariablesPrograma(SQL, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                                    ' Text values of the row stand inside SQL literals, so their quotes are doubled first.
                                    If DR IsNot Nothing Then
                                        For Each Col As DataColumn In DR.Table.Columns
                                            If Col.DataType Is GetType(String) AndAlso Not IsDBNull(DR(Col)) Then SQL = Strings.Replace(SQL, "##" & Col.ColumnName & "##", DR(Col).ToString.Replace("'", "''"), 1, -1, CompareMethod.Text)
                                        Next
                                    End If
                                    ' Remaining ##field## references, including non-string
                                    ' columns, are filled by the general routine after the quoted
                                    ' string replacement above.
                                    Datos.ReemplazarCamposEntreTexto(SQL, DR, DB.TipoConexion, "##", "##", False) 'Campos entre ##cod##

                                    Try
                                        Dim drx As DataRow
                                        ' Only the first column of the returned row is used; when
                                        ' no row comes back the text is empty.
                                        drx = informe.dbDatos.DimeDataRow(SQL)
                                        If drx Is Nothing Then
                                            Texto = "" 'No hay datoi
                                        Else
                                            ' With a format, numeric columns holding a numeric
                                            ' value go through Format(CDbl), date columns holding
                                            ' a date through Format(CDate), and every other case
                                            ' prints the raw ToString.
                                            If obj_Formato = "" Then
                                                Texto = drx(0).ToString
                                            Else
                                                If EsNumerico(drx.Table.Columns(0).DataType.ToString) Then
                                                    If IsNumeric(drx(0)) Then
                                                        Texto = Format(CDbl(drx(0)), obj_Formato)
                                                    Else
                                                        Texto = drx(0).ToString
                                                    End If
                                                ElseIf EsFecha(drx.Table.Columns(0).DataType.ToString) Then
                                                    If IsDate(drx(0)) Then
                                                        Texto = Format(CDate(drx(0)), obj_Formato)
                                                    Else
                                                        Texto = drx(0).ToString
                                                    End If
                                                Else
                                                    Texto = drx(0).ToString
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                        ' A failing query reports the substituted SQL together
                                        ' with the object's value, and the object prints empty
                                        ' text instead of stopping the section.
                                        MostrarError(ex, "SQL:" & SQL & vbNewLine & "ORIGEN:" & obj.Valor)
                                        Texto = ""
                                    End Try

                                Else
                                    Texto = ""
                                End If

                                HayQueImprimirTexto = True

                            ' The current date and time, formatted with the object's own format.
                            Case "F" 'Fecha
                                '-----------------

                                Texto = Format(Now, obj.Formato)
                                HayQueImprimirTexto = True

                            Case "P" 'Número de pagina
                                ' Without a format the page number is printed as ordinary text;
                                ' with one, DX_DibujarInfoPagina draws it directly and the shared
                                ' text path is skipped.
                                If obj.Formato = "" Then
                                    Texto = Format(_NumeroPagina, obj.Formato)
                                    HayQueImprimirTexto = True
                                Else
                                    informe.ColEstilos.AplicarEstilo(obj.Estilo, PS.Graph.Font)
                                    Select Case obj_Alineacion.ToUpper
                                        Case "D" : AligmentH = TextAlignment.TopRight
                                        Case "C" : AligmentH = TextAlignment.TopCenter
                                        Case "J" : AligmentH = TextAlignment.TopJustify
                                        Case Else : AligmentH = TextAlignment.TopLeft
                                    End Select

                                    DX_DibujarInfoPagina(PS.Graph, obj.Formato, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj.Long_cm * 10, AligmentH, obj.Ajustar, obj_ColorObjeto, obj_ColorNegativo, 0, 0, False)
                                End If

                            ' After substitution the value is used as an image file path; an empty
                            ' path or a file that does not exist draws nothing and raises no
                            ' error.
                            Case "I" 'Imagen
                                '---------------

                                Texto = obj.Valor

                                'Comprobamos que el fichero contenido sea válido
                                Texto = ReemplazaVariablesTexto(Texto, _VarsT)
                                Texto = ReemplazaVariablesNumericas(Texto, _VarsN, obj_ix1, obj_iy1, obj_ix2, obj_iy2)

                                Texto = ReemplazaVariablesPrograma(Texto, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                                ReemplazarCamposEntreTexto(Texto, DR, DB.TipoConexion, "##", "##", False) 'Campos entre ##cod##
                                If Texto = "" Then
                                    'nada
                                Else
                                    If File.Exists(Texto) Then
                                        If NoDibujarNada Then
                                        Else
                                            ' When DimeImagen returns Nothing the object is
                                            ' skipped.
                                            Dim img As Image = Dibujo.DimeImagen(Texto)
                                            If img Is Nothing Then

                                            Else
                                                ' "R" or "REAL" places the image at its top-left
                                                ' corner without a box; every other format, "P"
                                                ' included, passes the full box with the last
                                                ' argument True.
                                                Select Case obj_Formato.ToUpper
                                                    Case "R", "REAL"
                                                        'le paso las coordenas en mm
                                                        DX_DibujarImagen(PS.Graph, img, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10)
                                                    Case "P", "PROPORCIONAL", "PROPORTIONAL"
                                                        'le paso las coordenas en mm
                                                        DX_DibujarImagen(PS.Graph, img, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, True)
                                                    Case Else
                                                        'le paso las coordenas en mm
                                                        DX_DibujarImagen(PS.Graph, img, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_ix2 * 10, _DX_YinicioPagina_mm + obj_iy2 * 10, True)
                                                End Select
                                            End If
                                        End If
                                    End If
                                End If

                        End Select


                        'Dibujaamos los textos pues los color oscuros, abajo pueden quedar opacados pos los canpos cmpleyamente invisibles
                        If HayQueImprimirTexto Then
                            'la primera instruccion fuera del If
                            informe.ColEstilos.AplicarEstilo(obj.Estilo, PS.Graph.Font)

                            ' Special contents: {CONT} becomes the one-based line number
                            ' (LineaActual 0 prints "1"), {VARS} or {VARIABLES} call InfoVariables
                            ' and print nothing, and {FECHA} prints the current date with the
                            ' object's format.
                            If Texto = "{CONT}" Then
                                Texto = Format(LineaActual + 1)
                            ElseIf Texto = "{VARS}" Or Texto = "{VARIABLES}" Then
                                informe.InfoVariables()
                                Texto = Texto.Replace("{VARS}", "")
                                Texto = Texto.Replace("{VARIABLES}", "")
                            ElseIf Texto = "{FECHA}" Then
                                Texto = Format(Now(), obj_Formato) 'obj_Formato de moto bidireccional: Los campos de informe (calculados en tiempo de impresión) son prioritarios

                            ElseIf InStr(obj_Formato, "{CIFRA}") > 0 Then
                                ' A format containing {CIFRA} turns the number into words: once
                                ' the marker is removed, successive Datos.VCad calls on the
                                ' format, split by "-", supply the decimals count and the four
                                ' words passed to DimeTotalEnLetra.
                                obj_Formato = obj_Formato.Replace("{CIFRA}", "")
                                Dim nd As Integer = Datos.VCad(obj_Formato, "-").A_Integer
                                Dim num_sing As String = Datos.VCad(obj_Formato, "-")
                                Dim num_plu As String = Datos.VCad(obj_Formato, "-")
                                Dim fem_sing As String = Datos.VCad(obj_Formato, "-")
                                Dim fem_plu As String = Datos.VCad(obj_Formato, "-")
                                Dim lg As Double = Texto.A_Double
                                Dim pp As Short = nd
                                Texto = DimeTotalEnLetra(lg, pp, num_sing, num_plu, fem_sing, fem_plu)

                            ElseIf obj_Formato = "EAN13" Then
                                ' EAN13 and EAN8 formats turn the text into bar code text through
                                ' the SL bar code helpers.
                                Texto = SL.Datos.__CodigosBarras.__Ean13_T(Texto, "")
                            ElseIf obj_Formato = "EAN8" Then
                                Texto = SL.Datos.__CodigosBarras.__Ean8_T(Texto, "")
                            ElseIf obj_Formato <> "" Then
                                ' Any other format is applied only to numeric text; non-numeric
                                ' text keeps its value.
                                If IsNumeric(Texto) Then
                                    Texto = Format(CDbl(Texto), obj_Formato)
                                End If
                            End If


                            ' Right-aligned numbers lose a trailing decimal separator, e.g. "12,"
                            ' becomes "12" when gl_SepDec is a comma.
                            If obj_Alineacion = "D" Then
                                If IsNumeric(Texto) Then
                                    'Por el separador de decimales
                                    If Texto.Substring(Texto.Length - 1) = ModGlobal.gl_SepDec Then Texto = Texto.Substring(0, Texto.Length - 1)
                                End If
                            End If


                            ' Omitted zeros are still stored in variables below; only the drawing
                            ' is skipped.
                            Dim Omitir As Boolean = False
                            If obj_Omitir_Cero Then
                                If Texto.A_Double = 0 Then
                                    Omitir = True
                                End If
                            End If


                            'Almacenamos la variable
                            Dim obj_variable As String = obj.Variable

                            ' Variable names: an optional "+" adds to the stored value, an
                            ' optional "-" subtracts, then "N" selects _VarsN or "T" selects
                            ' _VarsT, followed by the index. Values are stored only on drawing
                            ' passes, so measuring passes do not count them twice.
                            If obj_variable <> "" Then
                                If Not NoDibujarNada Then
                                    Dim YaExiste As Boolean = False
                                    Dim Acum As Boolean = False
                                    If obj_variable.Substring(0, 1) = "+" Then
                                        YaExiste = True
                                        obj_variable = obj_variable.Substring(1)
                                    End If
                                    If obj_variable.Substring(0, 1) = "-" Then
                                        Acum = True
                                        obj_variable = obj_variable.Substring(1)
                                    End If
                                    If obj_variable <> "" Then
                                        If obj_variable.Substring(0, 1).ToUpper = "N" Then
                                            obj_variable = obj_variable.Substring(1)

                                            Dim ipos As Integer = obj_variable.A_Integer

                                            ' The array grows with ReDim Preserve when the index
                                            ' is past its end, keeping earlier values; "+N3" on a
                                            ' three-element array makes it four elements long and
                                            ' adds the value to _VarsN(3).
                                            If _VarsN.GetUpperBound(0) < ipos Then
                                                ReDim Preserve _VarsN(ipos)
                                            End If
                                            ' Texto.A_Double supplies the number; "+" takes
                                            ' priority when both prefixes are present.
                                            If YaExiste Then
                                                _VarsN(ipos) += Texto.A_Double
                                            ElseIf Acum Then
                                                _VarsN(ipos) -= Texto.A_Double
                                            Else
                                                _VarsN(ipos) = Texto.A_Double
                                            End If
                                        ElseIf obj_variable.Substring(0, 1).ToUpper = "T" Then
                                            obj_variable = obj_variable.Substring(1)

                                            Dim ipos As Integer = obj_variable.A_Integer

                                            If _VarsT.GetUpperBound(0) < ipos Then
                                                ReDim Preserve _VarsT(ipos)
                                            End If
                                            ' Text variables only append ("+") or replace; a "-"
                                            ' prefix is removed but acts as a replace.
                                            If YaExiste Then
                                                _VarsT(ipos) &= Texto
                                            Else
                                                _VarsT(ipos) = Texto
                                            End If
                                        End If
                                    End If
                                End If
                            End If


                            If Omitir Then
                                'Nada
                            Else
                                'Ocultar valor cero si es negativo y tiene un color de negativo especificado
                                If IsNumeric(Texto) AndAlso obj_ColorNegativo <> obj_ColorObjeto Then
                                    ' A negative number switches the pen to the negative colour,
                                    ' and only when that colour differs from the object colour.
                                    If Texto.A_Double < 0 Then
                                        AsignarColor(obj_ColorNegativo, objpen)
                                    End If
                                End If


                                'Alineación del texto
                                Select Case obj_Alineacion.ToUpper
                                    ' Alignment letters D, C and J map to right, centre and
                                    ' justified; anything else is left.
                                    Case "D" : AligmentH = TextAlignment.TopRight
                                    Case "C" : AligmentH = TextAlignment.TopCenter
                                    Case "J" : AligmentH = TextAlignment.TopJustify
                                    Case Else : AligmentH = TextAlignment.TopLeft
                                End Select

                                ' Single-line text is drawn directly unless it is one of the
                                ' page-break markers.
                                If Not obj_MultiLinea Then
                                    'Si el contenido es <SL>, <SP> ó <SaltoPagina> significa que la columna es un salto de pagina,
                                    'así que salto a la pagina siguiente pero no imprimo nada
                                    If Texto = "<SL>" OrElse Texto = "<SP>" OrElse Texto = "<SaltoPagina>" Then
                                        ' The marker is reported through hayObjSaltoPagina even
                                        ' when measuring, so a measuring pass can see that the row
                                        ' forces a break.
                                        hayObjSaltoPagina = True
                                        If NoDibujarNada Then
                                        Else
                                            DX_SaltarPagina(PS, IncY, False)

                                            informe.ColEstilos.AplicarEstilo(obj.Estilo, PS.Graph.Font)
                                        End If

                                        ' Same reset as the Ymax break: the section restarts at
                                        ' Y_ini_seccion_tras_salto and no multiline height carries
                                        ' over.
                                        incY_objeto = 0
                                        IncY = Y_ini_seccion_tras_salto
                                        Y_ini_seccion1 = Y_ini_seccion_tras_salto
                                    Else
                                        DX_DibujarTexto(PS.Graph, Texto, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_Long_cm * 10, AligmentH, obj_Ajustar, obj_MultiLinea, obj_ColorObjeto, obj_ColorNegativo, AnchoTxt, AltoTxt, obj_Giro, NoDibujarNada)
                                    End If
                                Else
                                    'Si estamos imprimiendo somo multilinea el programa me indica cuantas lineas tuvo que imprimir la celda
                                    'mediante las variables AnchoTxt y AltoTxt que son pasadas ByRef
                                    '------------------------------------------------------
                                    DX_DibujarTexto(PS.Graph, Texto, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_Long_cm * 10, AligmentH, obj_Ajustar, obj_MultiLinea, obj_ColorObjeto, obj_ColorNegativo, AnchoTxt, AltoTxt, obj_Giro, True)

                                    ' The multiline text was just measured with drawing disabled,
                                    ' so the height in cm here comes from the AnchoTxt and AltoTxt
                                    ' values DX_DibujarTexto returned ByRef.
                                    If obj_MultiLinea Then
                                        Dim alto_en_cm_del_txt As Double = (AnchoTxt - AltoTxt) / 10
                                        ' When measuring and the text does not fit the remaining
                                        ' section space, its height is capped at eleven times
                                        ' AltoTxt/10 cm.
                                        If NoDibujarNada Then
                                            If Y_max_seccion > 0 Then
                                                If alto_en_cm_del_txt > Y_max_seccion - obj_iy1 + Y_ini_seccion1 Then
                                                    If alto_en_cm_del_txt > ((AltoTxt / 10) * 11) Then
                                                        alto_en_cm_del_txt = (AltoTxt / 10) * 11
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' The bottom of the text extends YMaxObjetos even when
                                        ' NoIncrementaY keeps it from pushing later objects down.
                                        If (obj_iy1 + alto_en_cm_del_txt) > YMaxObjetos Then YMaxObjetos = obj_iy1 + alto_en_cm_del_txt
                                        ' Only the tallest multiline object of the section sets
                                        ' incY_objeto; NoIncrementaY lets an object overflow
                                        ' without moving what follows.
                                        If alto_en_cm_del_txt > incY_objeto Then
                                            If obj_NoIncrementaY Then
                                                'No incremento la Y 
                                            Else
                                                incY_objeto = alto_en_cm_del_txt
                                            End If
                                        End If

                                        If NoDibujarNada Then
                                        Else
                                            'Si nos agotamos la página en nedio de un objeto multilinea llenamos de objeto lo que quepa y saltamos a la siguiente página donde imprmiremos el resto
                                            Do While True
                                                ' Splitting only happens when the section has a
                                                ' positive Y_max_seccion; otherwise the text is
                                                ' drawn in one piece.
                                                If Y_max_seccion > 0 Then
                                                    ' The space left in cm is Y_max_seccion - obj_iy1 +
                                                    ' Y_ini_seccion1; if the text height exceeds it, the
                                                    ' part that fits is drawn here and the rest
                                                    ' continues on a new page.
                                                    If incY_objeto > Y_max_seccion - obj_iy1 + Y_ini_seccion1 Then
                                                        Dim por_incY As Double
                                                        If incY_objeto <> 0 Then
                                                            ' The share is the fitting fraction less a 5%
                                                            ' margin: with 3 cm free and 6 cm needed it is 0.5 /
                                                            ' 1.05 ≈ 0.476.
                                                            por_incY = ((Y_max_seccion - obj_iy1 + Y_ini_seccion1) / incY_objeto) / 1.05
                                                        Else
                                                            por_incY = 0.5
                                                        End If

                                                        If por_incY > 1 Then por_incY = 0.5

                                                        Dim n_Chars_por_incY As Integer = Texto.Length
                                                        ' Characters are taken in proportion to that share:
                                                        ' for 100 characters 0.476 × 100 = 47.6, converted
                                                        ' to 48, then trimmed back to the last space so no
                                                        ' word is cut.
                                                        Dim pte_texto_a_imprimir As String = Texto.Substring(0, por_incY * n_Chars_por_incY)
                                                        'Si la ultima palabra incompleta entra en la caja a ver si al truncar la palabra, sobra hueco para mas palabras sin pasarse por el truncamiento
                                                        Do While True
                                                            If pte_texto_a_imprimir.Length = 0 Then
                                                                Exit Do
                                                            ElseIf pte_texto_a_imprimir.Substring(pte_texto_a_imprimir.Length - 1, 1) = Chr(32) Then
                                                                'Este caracter es un Chr(32)
                                                                Exit Do
                                                            Else
                                                                pte_texto_a_imprimir = pte_texto_a_imprimir.Substring(0, pte_texto_a_imprimir.Length - 1)
                                                            End If
                                                        Loop

                                                        ' The rest starts exactly where the kept part ends,
                                                        ' so no character is lost or repeated between pages.
                                                        Dim pte_texto_a_mandar_a_la_nueva_pagina As String = Texto.Substring(pte_texto_a_imprimir.Length)

                                                        DX_DibujarTexto(PS.Graph, pte_texto_a_imprimir, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_Long_cm * 10, AligmentH, obj_Ajustar, obj_MultiLinea, obj_ColorObjeto, obj_ColorNegativo, AnchoTxt, AltoTxt, obj_Giro, NoDibujarNada)
                                                        ' The page is broken after the first part is drawn,
                                                        ' and the style is applied again for the next part.
                                                        DX_SaltarPagina(PS, IncY, False)
                                                        informe.ColEstilos.AplicarEstilo(obj.Estilo, PS.Graph.Font)

                                                        IncY = Y_ini_seccion_tras_salto
                                                        Y_ini_seccion1 = Y_ini_seccion_tras_salto

                                                        ' The remaining height shrinks by the printed share,
                                                        ' e.g. 6 × (1 - 0.476) ≈ 3.14 cm, and YMaxObjetos is
                                                        ' set from the old top plus that rest.
                                                        incY_objeto = incY_objeto * (1 - por_incY)
                                                        YMaxObjetos = obj_iy1 + incY_objeto
                                                        ' The next part restarts at the design Y scaled by
                                                        ' Coef_Y, without IncY or Y_Ini, and the loop checks
                                                        ' again whether it fits on the new page.
                                                        obj_iy1 = obj.Y1 * informe.Coef_Y
                                                        Texto = pte_texto_a_mandar_a_la_nueva_pagina
                                                    Else
                                                        ' Text that fits is drawn in one call, which ends
                                                        ' the loop.
                                                        DX_DibujarTexto(PS.Graph, Texto, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_Long_cm * 10, AligmentH, obj_Ajustar, obj_MultiLinea, obj_ColorObjeto, obj_ColorNegativo, AnchoTxt, AltoTxt, obj_Giro, NoDibujarNada)
                                                        Exit Do
                                                    End If
                                                Else
                                                    DX_DibujarTexto(PS.Graph, Texto, obj_ix1 * 10, _DX_YinicioPagina_mm + obj_iy1 * 10, obj_Long_cm * 10, AligmentH, obj_Ajustar, obj_MultiLinea, obj_ColorObjeto, obj_ColorNegativo, AnchoTxt, AltoTxt, obj_Giro, NoDibujarNada)
                                                    Exit Do
                                                End If
                                            Loop

                                        End If
                                    End If
                                End If


                            End If




                        End If

                    End If

                End If
                obj = Nothing

            Next iobjeto

            'Incremento de la Y, en la sección debido a la altura real de los objetos impresos
            '--------------------------------------------------------------------------------
            If NoDibujarNada Then

            Else
                ' The flag is cleared only on drawing passes; a measuring pass leaves it as it
                ' was.
                _AcaboDeHacerUnSaltoDePagina = False
            End If


            ' The section moves down by the tallest multiline growth, so the caller's next section
            ' or line starts below the expanded text.
            IncY += CSng(incY_objeto) 'le doy el incremento de Y entodo el modulo

            objpen.Dispose()
            objbrush.Dispose()

            ' The count of objects that passed the subsection filter; a return of 0 means none
            ' were selected.
            Return n_objetos_en_esta_seccion
        Catch ex As Exception

            objpen.Dispose()
            objbrush.Dispose()
            ' Errors are reported with the section number and not rethrown; the function then
            ' returns 0, and the ByRef values keep whatever updates were already made.
            MostrarError(ex, "Imprimiendo objetos:" & vbNewLine & "Sección:" & Seccion)

        End Try

    End Function


End Class
