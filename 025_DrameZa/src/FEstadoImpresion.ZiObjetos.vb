' Draws the objects of one report section onto the shared drawing surface _Dib for the current
' data row and returns how many objects it handled. ZI_ImprimirObjetos walks the section's objects
' in order and filters them by subsection flag, copy number, line position and print condition. It
' maps their coordinates through the section offset, report scale, start offset and optional
' rotation, then draws lines, rectangles, images or text taken from fixed text, a row field, a
' one-row SQL query, the clock or the page number. State carries between calls: the status labels
' and wheel images, the variable arrays _VarsN and _VarsT, and the ByRef extents and vertical
' increment the caller uses to place later output. With NoDibujarNada set, filtering, extents and
' text building still run, but nothing is drawn and no variables are stored.
Imports SW.Util
Imports STRSQL
Imports SL.Dibujo
Imports System.Drawing.Text
Imports System.IO
Imports System.Drawing.Printing
Imports SL
Imports SL.Datos
Imports SL.Dibujo.Fuente
Imports System.Convert
Imports SW
Imports SW.DB
Imports StrExtensiones

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form

#Region " Variables generales"

    ''' <summary>
    ''' Index (0 to 3) of the progress-wheel image currently shown; it advances modulo 4 so the four
    ''' images cycle in order and the value survives between calls.
    ''' </summary>
    Dim _EstadoRueda As Integer

#End Region

    'return: objetos impresos
    Private Function ZI_ImprimirObjetos(ByRef Informe As __Informe, ByRef Seccion As Integer, ByRef Condicion As String, _
    ByVal Variables() As String, ByRef DR As DataRow, ByRef IncX As Double, _
    ByRef IncY As Double, ByRef XMaxObjetos As Double, ByRef YMaxObjetos As Double, _
    ByRef ObjetosAImprimir As Integer, ByVal LineaActual As Integer, ByVal NumeroLineas As Integer, _
    Optional ByVal NoDibujarNada As Boolean = False) As Integer

        ' With no report there is nothing to walk, so zero objects are reported as handled.
        If Informe Is Nothing Then Return 0

        ' One pen serves every object: colour and width are reset per object, and its Brush is
        ' also used to paint text, so negative-colour changes reach text output.
        Dim Pincel As New Pen(Color.Black)
        Dim Brocha As Brush = New SolidBrush(Color.Black)

        Dim Incrementador As Double

        Try


            ' Largest extra height added by multiline text in this section so far; later lines and
            ' rectangles in the same loop stretch by it, and it is added to IncY at the end.
            Dim Incremento As Double = 0
            Dim ObjetosImpresos As Integer = 0

            Dim NumeroObjetos As Integer = Informe.ColSecciones(Seccion).ColObjetos.Count

            ' Section and object collections are walked from 1 to Count, so they are 1-based here.
            For NumObjeto As Integer = 1 To NumeroObjetos

                With Informe.ColSecciones(Seccion).ColObjetos(NumObjeto)

                    Dim IMP As Boolean = False

                    ' ObjetosAImprimir picks the subset: 1 keeps only objects with Desp_SubSeccion
                    ' False, 2 only those with it True, and any other value keeps every object.
                    ' Only kept objects count toward the returned total.
                    If ObjetosAImprimir = 1 Then
                        If .Desp_SubSeccion = False Then IMP = True
                    ElseIf ObjetosAImprimir = 2 Then
                        If .Desp_SubSeccion Then IMP = True
                    Else
                        IMP = True
                    End If

                    If IMP = False Then Continue For

                    ObjetosImpresos += 1


                    ' The object counter is kept in LObjeto's text, so it runs on across sections
                    ' and calls and is read back as a number before being incremented.
                    If _Configuracion.MostrarEstado Then

                        LSeccion.Text = Seccion

                        Dim NumeroProcesado As Integer = LObjeto.Text.A_Integer
                        LObjeto.Text = NumeroProcesado + 1


                        LSeccion.Refresh()
                        LObjeto.Refresh()

                        'actualizamos la ruedita (cada 10 objetos)
                        If NumeroProcesado / 10 = Int(NumeroProcesado / 10) Then
                            ' The wheel advances when the previous count is a multiple of 10,
                            ' which includes 0. Counts 0, 10 and 20 each move it, so the first
                            ' object processed already turns it. Each case hides the current image
                            ' and shows the next, wrapping from 3 back to 0.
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
                            _EstadoRueda = (_EstadoRueda + 1) Mod 4
                        End If
                    End If

                    Dim Tipo As String = .Tipo
                    Dim X1 As Double = .X1
                    Dim Y1 As Double = .Y1
                    Dim X2 As Double = .X2
                    Dim Y2 As Double = .Y2

                    ' Rectangles and images are normalised so X1 <= X2 and Y1 <= Y2, because their
                    ' widths and heights are taken as X2 - X1 and Y2 - Y1. Lines keep their
                    ' original direction.
                    If Tipo = "M" Or Tipo = "I" Then

                        If X1 > X2 Then
                            Dim N As Double = X1
                            X1 = X2
                            X2 = N
                        End If

                        If Y1 > Y2 Then
                            Dim N As Double = Y1
                            Y1 = Y2
                            Y2 = N
                        End If

                    End If

                    Dim Ajustar As Boolean = .Ajustar
                    Dim MultiLinea As Boolean
                    Dim Incrementar As Boolean = False

                    ' Multiline layout is only possible when Ajustar is on, and the NoIncrementaY
                    ' flag is only read for multiline objects. When it is set, extra lines do not
                    ' push later objects down.
                    If Ajustar Then
                        MultiLinea = .MultiLinea
                        If MultiLinea Then Incrementar = .NoIncrementaY
                    Else
                        MultiLinea = False
                    End If

                    Dim Copia As String = .Copia
                    ' Copy filter: "" or "T" prints on every copy, "P" or "1" only on copy 1, "U"
                    ' only when the current copy equals Informe.N_Copias. Any other value is a
                    ' ';'-separated list of copy numbers. Clearing Tipo is how every filter here
                    ' suppresses the object.
                    Select Case UCase(Copia)
                        Case "", "T"
                            'todas las copias
                        Case "P", "1" 'sólo se imprime la primera
                            If _Inf_CopiaActual = 1 Then
                                'la primera
                            Else
                                Tipo = ""
                            End If
                        Case "U" 'sólo se imprime la última
                            If _Inf_CopiaActual = Informe.N_Copias Then
                                'la última
                            Else
                                Tipo = ""
                            End If
                        Case Else

                            ' The type is saved and cleared, then restored only if one piece of
                            ' the list matches the current copy. For Copia "2;3", copy 3 prints
                            ' and copy 1 does not. The loop ends once Copia is empty or a piece
                            ' matches.
                            Dim ImpX As String = Tipo
                            Tipo = ""
                            Dim CopiaImprimir As String
                            Do

                                If Copia = "" Then Exit Do
                                CopiaImprimir = VCad(Copia, ";")

                                If CopiaImprimir.A_Integer = _Inf_CopiaActual Then
                                    Tipo = ImpX
                                    Exit Do
                                End If

                            Loop

                    End Select

                    If .SoloPrimeraLinea And .SoloUltimaLinea Then
                        If LineaActual = 0 Or LineaActual = NumeroLineas - 1 Then
                            'imprimimos
                        Else
                            Tipo = ""
                        End If
                    ElseIf .SoloPrimeraLinea Then
                        If LineaActual < 1 Then
                            'imprimimos
                        Else
                            Tipo = ""
                        End If
                    ElseIf .SoloUltimaLinea Then
                        If LineaActual >= NumeroLineas - 1 Then
                            'imprimimos
                        Else
                            Tipo = ""
                        End If
                    Else
                        'imprimimos siempre
                    End If

                    ' Design coordinates are shifted by the section offset, scaled by the report
                    ' coefficients, then shifted by the report start. Example: X1 = 2, IncX = 1,
                    ' Coef_X = 1.5, X_Ini = 0.5 gives (2 + 1) * 1.5 + 0.5 = 5.
                    Y1 += IncY
                    Y2 += IncY
                    X1 += IncX
                    X2 += IncX

                    'aplicamos la escala del informe
                    X1 *= Informe.Coef_X
                    X2 *= Informe.Coef_X
                    Y1 *= Informe.Coef_Y
                    Y2 *= Informe.Coef_Y

                    'aplicamos el desplazamiento inicial
                    X1 += Informe.X_Ini
                    X2 += Informe.X_Ini
                    Y1 += Informe.Y_Ini
                    Y2 += Informe.Y_Ini


                    Dim Long_cm As Double = .Long_cm
                    Dim Alineacion As String = .Alineacion
                    Dim Cl_Objeto As Color = .DimeColorObjeto
                    Dim Cl_Negativo As Color = .DimeColorNegativo
                    Dim Omitir_Ceros As Boolean = .Omitir_Cero
                    Dim Giro As Double = .Giro


                    ' The surface is rotated by Giro degrees and both points are rotated the
                    ' opposite way, so they land where they were designed. For Giro = 90, (2, 3)
                    ' becomes (3, -2), which the rotated surface maps back to (2, 3). The rotation
                    ' is undone after the object is drawn.
                    If Not Giro = 0 Then
                        _Dib.superficie.RotateTransform(Giro)

                        Dim Radianes As Double = (Giro) * Math.PI / 180
                        Dim Coseno As Double = Math.Cos(Radianes)
                        Dim Seno As Double = Math.Sin(Radianes)


                        Dim Xx As Double = X1
                        Dim Yy As Double = Y1

                        X1 = Xx * Coseno + Yy * Seno
                        Y1 = Yy * Coseno - Xx * Seno

                        Xx = X2
                        Yy = Y2

                        X2 = Xx * Coseno + Yy * Seno
                        Y2 = Yy * Coseno - Xx * Seno
                    End If
                    Dim Cond_Impr As String
                    Cond_Impr = .Cond_Impr
                    ' The condition is evaluated after all transforms and receives the final
                    ' coordinates; if it fails, Tipo is cleared and the object draws nothing.
                    If Cond_Impr <> "" Then
                        If EvaluaCondicion(Cond_Impr, Variables, DR, DB, X1, Y1, X2, Y2) Then
                            'ok
                        Else
                            Tipo = ""
                        End If
                    End If

                    Dim MostrarCampoIndicado As Boolean = False
                    Dim CampoAMostrar As String = ""

                    Dim Formato As String = .Formato

                    ' Only objects still to be drawn reset the pen and widen the ByRef extents.
                    ' The extents only grow, so the caller learns the furthest X and Y reached,
                    ' even in a NoDibujarNada pass.
                    If Tipo <> "" Then
                        AsignarColor(Cl_Objeto, Pincel)
                        Pincel.Width = .Grosor / 10

                        If Y1 > YMaxObjetos Then YMaxObjetos = Y1
                        If Y2 > YMaxObjetos Then YMaxObjetos = Y2

                        If X1 > XMaxObjetos Then XMaxObjetos = X1
                        If X2 > XMaxObjetos Then XMaxObjetos = X2
                    End If

                    Select Case Tipo
                        ' A horizontal line moves down as a whole by the multiline increment. Any
                        ' other line keeps its start and only stretches its end, so vertical rules
                        ' grow with the text beside them. Coordinates are multiplied by 10 before
                        ' every drawing call.
                        Case "L"
                            If Y1 = Y2 Then
                                Y1 += Incremento
                                Y2 += Incremento
                            Else
                                Y2 += Incremento
                            End If
                            If Not NoDibujarNada Then _Dib.Linea(X1 * 10, Y1 * 10, X2 * 10, Y2 * 10, Pincel, "")

                        Case "M"
                            ' Only the bottom edge moves, so a box drawn after a taller multiline
                            ' text grows to enclose it.
                            Y2 += Incremento


                            If Not NoDibujarNada Then

                                ' The fill in the negative colour is drawn before the border so
                                ' the border stays on top. "SR" and "SOLO RELLENO" fill without a
                                ' border, the other fill formats fill and outline, and any other
                                ' format only outlines. The fill call takes width and height,
                                ' while the border call takes the second corner.
                                Select Case Formato.ToUpper
                                    Case "RELLENAR", "R", "SR", "SOLO RELLENO"
                                        _Dib.RellenaRectanguloR(X1 * 10, Y1 * 10, (X2 - X1) * 10, (Y2 - Y1) * 10, New SolidBrush(Cl_Negativo))
                                End Select

                                Select Case Formato.ToUpper
                                    Case "SR", "SOLO RELLENO"
                                        'no dibujamos los bordes porque es "solo relleno"
                                    Case Else
                                        _Dib.Rectangulo(X1 * 10, Y1 * 10, X2 * 10, Y2 * 10, Pincel)
                                End Select

                            End If

                        Case "T" 'texto
                            ' The literal text goes through the three substitution passes in a
                            ' fixed order: text variables, then numeric variables, then program
                            ' variables.
                            CampoAMostrar = .Valor

                            'Sustituimos posibles variables (§t01, §01... )
                            CampoAMostrar = ReemplazaVariablesTexto(CampoAMostrar, _VarsT)
                            'Sustituimos posibles variables (§01...)
                            CampoAMostrar = ReemplazaVariablesNumericas(CampoAMostrar, _VarsN, X1, Y1, X2, Y2)
                            'Sustituimos posibles variables del programa
                            CampoAMostrar = ReemplazaVariablesPrograma(CampoAMostrar, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                            MostrarCampoIndicado = True

                        Case "C" 'campos
                            Dim NMC As String
                            ' The field name itself may contain variables, so it goes through the
                            ' same three passes before it is looked up in the row.
                            NMC = .Valor

                            'Sustituimos posibles variables (§t01, §01... )
                            NMC = ReemplazaVariablesTexto(NMC, _VarsT)
                            'Sustituimos posibles variables (§01...)
                            NMC = ReemplazaVariablesNumericas(NMC, _VarsN, X1, Y1, X2, Y2)
                            'Sustituimos posibles variables del programa
                            NMC = ReemplazaVariablesPrograma(NMC, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                            CampoAMostrar = ""

                            If InStr(NMC, ".") > 0 Then
                                Dim Anterior As String = VCad(NMC, ".")
                            End If

                            If NMC <> "" Then
                                ' After "{CIFRA}" is removed, the rest of Formato is read as five
                                ' '-'-separated pieces in this order: letter count, currency,
                                ' decimals, separator and cents. The field value is then converted
                                ' by DimeTotalEnLetra.
                                If InStr(Formato, "{CIFRA}") > 0 Then 'A siete letras
                                    Formato = Formato.Replace("{CIFRA}", "")

                                    Dim NumeroLetras As Integer
                                    NumeroLetras = VCad(Formato, "-").A_Integer
                                    Dim Moneda As String
                                    Moneda = VCad(Formato, "-")
                                    Dim Decimales As String
                                    Decimales = VCad(Formato, "-")
                                    Dim Separador As String
                                    Separador = VCad(Formato, "-")
                                    Dim Centimos As String
                                    Centimos = VCad(Formato, "-")

                                    Dim Importe As Double
                                    Importe = Informe.dbDatos.A_Double(DR.Item(NMC))

                                    Dim L As Short = NumeroLetras
                                    CampoAMostrar = DimeTotalEnLetra(Importe, L, Moneda, Decimales, Separador, Centimos)

                                ElseIf Formato = "EAN13" Then

                                    ' EAN13 and EAN8 formats turn the raw field text into barcode
                                    ' text through __CodigosBarras instead of applying a number
                                    ' format.
                                    CampoAMostrar = __CodigosBarras.__Ean13_T(DR.Item(NMC).ToString, "")

                                ElseIf Formato = "EAN8" Then

                                    CampoAMostrar = __CodigosBarras.__Ean8_T(DR.Item(NMC).ToString, "")

                                Else
                                    ' A field name missing from the row throws here; the error is
                                    ' shown with the field name and the object continues with
                                    ' empty text.
                                    Try

                                        ' De esta forma evitamos coger el valor del campo hasta que
                                        ' sepamos que no es NULO. Esto nos evita mensajes de 
                                        ' "Efectuada conversión NULL a..."
                                        If IsDBNull(DR.Item(NMC)) Then
                                            CampoAMostrar = ""
                                        Else
                                            If Formato <> "" Then
                                                CampoAMostrar = Format(DR.Item(NMC), Formato)
                                            Else
                                                CampoAMostrar = DR.Item(NMC).ToString
                                            End If
                                        End If

                                    Catch ex As Exception
                                        MostrarError(ex, "Campo:" & NMC)
                                    End Try
                                End If
                            End If
                            ' Formato is cleared because field values are already formatted above,
                            ' so the shared formatting step after the Select does not format them
                            ' again.
                            Formato = ""
                            MostrarCampoIndicado = True

                        Case "S" 'sql Con textos expandidos.

                            ' The SQL in Valor may hold placeholders "{{Campo}}" or
                            ' "{{Campo~Formato}}". Each is replaced by the current row's value,
                            ' formatted when a format follows '~'.
                            Dim SQL = .Valor

                            ' At most 100 placeholders are replaced; the loop stops early once no
                            ' "{{...}}" pair is found.
                            For Vuelta As Integer = 1 To 100

                                Dim NMC As String = SQL.STR_TextoEntreTexto("{{", "}}", 0)
                                Dim Campo As String
                                Dim Formato1 As String

                                If InStr(NMC, "~") > 0 Then
                                    Formato1 = NMC
                                    Campo = VCad(Formato1, "~")
                                Else
                                    Formato1 = ""
                                    Campo = NMC
                                End If

                                If Campo <> "" Then

                                    Dim NuevoCampo As String
                                    If IsDBNull(DR.Item(Campo)) Then
                                        NuevoCampo = ""
                                    Else
                                        If Formato1 <> "" Then
                                            NuevoCampo = Format(DR.Item(Campo), Formato1)
                                        Else
                                            NuevoCampo = DR.Item(Campo).ToString
                                        End If
                                    End If
                                    ' The whole placeholder text, including any "~Formato", is
                                    ' replaced, and single quotes in the value are doubled so it
                                    ' stays inside an SQL string literal.
                                    SQL = SQL.Replace("{{" & NMC & "}}", NuevoCampo.Replace("'", "''"))
                                Else
                                    Exit For
                                End If

                            Next


                            If SQL <> "" Then

                                'Sustituimos posibles variables (§t01, §01... )
                                SQL = ReemplazaVariablesTexto(SQL, _VarsT)
                                'Sustituimos posibles variables (§01...)
                                SQL = ReemplazaVariablesNumericas(SQL, _VarsN, X1, Y1, X2, Y2)
                                'Sustituimos posibles variables del programa
                                SQL = ReemplazaVariablesPrograma(SQL, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)

                                ' Only the first column of the returned row is shown; no row gives
                                ' empty text.
                                Dim Dr_S As DataRow = Informe.dbDatos.DimeDataRow(SQL)

                                If Dr_S Is Nothing Then
                                    CampoAMostrar = ""
                                Else

                                    If Formato = "" Then
                                        CampoAMostrar = Dr_S.Item(0).ToString
                                    Else
                                        ' A format is applied by column type: numeric columns
                                        ' through CDbl, date columns through CDate. Values that do
                                        ' not convert, and other column types, fall back to their
                                        ' plain text.
                                        If EsNumerico(Dr_S.Table.Columns(0).DataType.ToString) Then
                                            If IsNumeric(Dr_S.Item(0)) Then
                                                CampoAMostrar = Format(CDbl(Dr_S.Item(0)), Formato)
                                            Else
                                                CampoAMostrar = Dr_S.Item(0).ToString
                                            End If
                                        ElseIf EsFecha(Dr_S.Table.Columns(0).DataType.ToString) Then
                                            If IsDate(Dr_S.Item(0)) Then
                                                CampoAMostrar = Format(CDate(Dr_S.Item(0)), Formato)
                                            Else
                                                CampoAMostrar = Dr_S.Item(0).ToString
                                            End If
                                        Else
                                            CampoAMostrar = Dr_S.Item(0).ToString
                                        End If
                                    End If


                                End If

                            Else
                                CampoAMostrar = ""
                            End If

                            MostrarCampoIndicado = True

                        Case "F" '-Fecha actual
                            ' The object's own Formato is applied directly to the current time or
                            ' page number.
                            CampoAMostrar = Format(Now, .Formato)
                            MostrarCampoIndicado = True

                        Case "P" '-Página
                            CampoAMostrar = Format(_NumeroPagina, .Formato)
                            MostrarCampoIndicado = True

                        Case "I"


                            ' Valor holds the image file path after variable substitution; nothing
                            ' is drawn when it is empty or the file does not exist.
                            CampoAMostrar = .Valor
                            'Sustituimos posibles variables (§t01, §01... )
                            CampoAMostrar = ReemplazaVariablesTexto(CampoAMostrar, _VarsT)
                            'Sustituimos posibles variables (§01...)
                            CampoAMostrar = ReemplazaVariablesNumericas(CampoAMostrar, _VarsN, X1, Y1, X2, Y2)
                            'Sustituimos posibles variables del programa
                            CampoAMostrar = ReemplazaVariablesPrograma(CampoAMostrar, Variables, _InformeActual, _Inf_CopiaActual, DB.TipoConexion)


                            If CampoAMostrar <> "" Then

                                If IO.File.Exists(CampoAMostrar) Then

                                    If Not NoDibujarNada Then

                                        ' "R" or "REAL" draws the image at its own size from the
                                        ' first corner. Other formats fit it into the box, with
                                        ' the last argument True for "P" or "PROPORCIONAL" and
                                        ' False otherwise.
                                        Select Case Formato.ToUpper
                                            Case "R", "REAL" 'Tamaño real de la foto
                                                _Dib.Imagen(X1 * 10, Y1 * 10, CampoAMostrar)

                                            Case "P", "PROPORCIONAL"
                                                _Dib.ImagenR(X1 * 10, Y1 * 10, (X2 - X1) * 10, (Y2 - Y1) * 10, CampoAMostrar, True)

                                            Case Else
                                                _Dib.ImagenR(X1 * 10, Y1 * 10, (X2 - X1) * 10, (Y2 - Y1) * 10, CampoAMostrar, False)

                                        End Select
                                    End If
                                End If
                            End If

                    End Select

                    If MostrarCampoIndicado Then

                        ' The object's style is applied to the default font before any text is
                        ' measured or drawn, so alignment and line height use it.
                        Informe.ColEstilos.AplicarEstilo(.Estilo, _Dib.fuenteDefecto)

                        ' Special values: "{CONT}" becomes the one-based line number (LineaActual
                        ' 0 shows 1). "{VARS}" or "{VARIABLES}" calls InfoVariables and leaves the
                        ' text empty. "{FECHA}" becomes the current time in Formato.
                        If CampoAMostrar = "{CONT}" Then
                            CampoAMostrar = Format(LineaActual + 1, "")
                        ElseIf CampoAMostrar = "{VARS}" Or CampoAMostrar = "{VARIABLES}" Then
                            _InformeActual.InfoVariables()
                            CampoAMostrar = CampoAMostrar.Replace("{VARS}", "")
                            CampoAMostrar = CampoAMostrar.Replace("{VARIABLES}", "")
                        ElseIf CampoAMostrar = "{FECHA}" Then
                            CampoAMostrar = Format(Now, Formato)

                        ElseIf InStr(Formato, "{CIFRA}") > 0 Then  'Escribimos con letras
                            ' Same five-piece '-' layout as for fields, but applied to the text
                            ' already built, which is read as a number first.
                            Formato = Formato.Replace("{CIFRA}", "")

                            Dim CIFRA_NumeroLetras As Integer = VCad(Formato, "-").A_Integer
                            Dim CIFRA_Moneda As String = VCad(Formato, "-")
                            Dim CIFRA_Decimales As String = VCad(Formato, "-")
                            Dim CIFRA_Separador As String = VCad(Formato, "-")
                            Dim CIFRA_Centimos As String = VCad(Formato, "-")

                            Dim Importe As Double = CampoAMostrar.A_Double
                            Dim L As Short = CIFRA_NumeroLetras

                            CampoAMostrar = DimeTotalEnLetra(Importe, L, CIFRA_Moneda, CIFRA_Decimales, CIFRA_Separador, CIFRA_Centimos)

                        ElseIf Formato = "EAN13" Then
                            CampoAMostrar = __CodigosBarras.__Ean13_T(CampoAMostrar, "")

                        ElseIf Formato = "EAN8" Then
                            CampoAMostrar = __CodigosBarras.__Ean8_T(CampoAMostrar, "")

                        Else
                            ' Any other non-empty format is only applied when the text is numeric;
                            ' other text passes through unchanged.
                            If Formato <> "" Then
                                If IsNumeric(CampoAMostrar) Then
                                    CampoAMostrar = Format(CDbl(CampoAMostrar), Formato)
                                End If
                            End If
                        End If

                        ' For right alignment, a numeric text ending in the decimal separator
                        ' loses it, so "12," becomes "12" when gl_SepDec is ",".
                        If Alineacion = "D" Then
                            If IsNumeric(CampoAMostrar) Then
                                If CampoAMostrar.Substring(CampoAMostrar.Length - 1) = gl_SepDec Then
                                    CampoAMostrar = CampoAMostrar.Substring(0, CampoAMostrar.Length - 1)
                                End If
                            End If
                        End If

                        Dim EsCero As Boolean
                        EsCero = False


                        ' Zero suppression only stops the text from being drawn; the variable
                        ' update below still runs with the value.
                        If Omitir_Ceros Then
                            If CampoAMostrar.A_Double = 0 Then EsCero = True
                        End If

                        ' Variable spec: an optional "+" or "-" prefix, then "N" or "T", then the
                        ' index. "+N3" adds to _VarsN(3), "-N3" subtracts, "N3" assigns. "+T2"
                        ' appends to _VarsT(2), and any other text form assigns. Later objects
                        ' read these through the substitution passes.
                        Dim Cmp_Var As String = .Variable

                        If Cmp_Var <> "" Then
                            ' Variables are only stored when drawing, so a NoDibujarNada pass
                            ' leaves the arrays unchanged.
                            If Not NoDibujarNada Then
                                Dim Inc As Boolean = False
                                Dim Dec As Boolean = False
                                If Cmp_Var.Substring(0, 1) = "+" Then
                                    Inc = True
                                    Cmp_Var = Cmp_Var.Substring(1)
                                ElseIf Cmp_Var.Substring(0, 1) = "-" Then
                                    Dec = True
                                    Cmp_Var = Cmp_Var.Substring(1)
                                End If

                                If Cmp_Var <> "" Then
                                    If Cmp_Var.Substring(0, 1).ToUpper = "N" Then
                                        'Número
                                        Cmp_Var = Cmp_Var.Substring(1)
                                        Dim IndVar As Integer = Cmp_Var.A_Integer
                                        ' The array grows to the requested index, keeping existing
                                        ' values, so an index above the current upper bound is
                                        ' never out of range.
                                        If _VarsN.GetUpperBound(0) < IndVar Then ReDim Preserve _VarsN(IndVar)

                                        If Inc Then
                                            _VarsN(IndVar) += CampoAMostrar.A_Double
                                        ElseIf Dec Then
                                            _VarsN(IndVar) -= CampoAMostrar.A_Double
                                        Else
                                            _VarsN(IndVar) = CampoAMostrar.A_Double
                                        End If

                                    ElseIf Cmp_Var.Substring(0, 1).ToUpper = "T" Then
                                        'Texto
                                        Cmp_Var = Cmp_Var.Substring(1)
                                        Dim IndVar As Integer = Cmp_Var.A_Integer

                                        ' The same growth rule as for numeric variables keeps text
                                        ' indices in range.
                                        If _VarsT.GetUpperBound(0) < IndVar Then ReDim Preserve _VarsT(IndVar)

                                        If Inc Then
                                            _VarsT(IndVar) += CampoAMostrar
                                        Else
                                            _VarsT(IndVar) = CampoAMostrar
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        If Not EsCero Then
                            If IsNumeric(CampoAMostrar) Then
                                ' Negative numbers switch the pen to the negative colour only when
                                ' it differs from the object colour. The pen is reset for the next
                                ' object that is drawn.
                                If Cl_Negativo <> Cl_Objeto Then
                                    If CampoAMostrar.A_Double < 0 Then
                                        AsignarColor(Cl_Negativo, Pincel)
                                    End If
                                End If
                            End If

                            ' Each pass takes from C1 the next piece that fits within Long_cm,
                            ' aligns it and draws it one line lower; the loop ends once C1 is
                            ' empty.
                            If MultiLinea Then
                                Dim C1 As String = CampoAMostrar
                                Dim Y As Double = Y1
                                Dim Cuenta_MLC As Integer = 0
                                Incrementador = 0
                                Do While C1 <> ""
                                    Cuenta_MLC += 1
                                    Dim TextoLinea As String
                                    Dim X As Double = X1
                                    TextoLinea = RecortaCadenaMultiLinea(C1, Long_cm)
                                    X += ZI_CorreccionX1(_Dib.fuenteDefecto, Alineacion, Long_cm, TextoLinea, Not Ajustar)

                                    If Not NoDibujarNada Then _Dib.Texto(TextoLinea, X * 10, Y * 10, Pincel.Brush, _Dib.fuenteDefecto, Nothing, 0, "")

                                    If Y > YMaxObjetos Then YMaxObjetos = Y

                                    ' Line height is the font height divided by 10 with 5%
                                    ' spacing. With a height of 5, each step is 0.525, so a
                                    ' three-line text adds 1.05 to Incrementador, because the
                                    ' first line does not count.
                                    Dim Increm As Double = Altura(_Dib.superficie, _Dib.fuenteDefecto) / 10 * 1.05
                                    Y += Increm

                                    If Cuenta_MLC > 1 Then
                                        If Incrementar Then
                                            'No incrementamos
                                        Else
                                            Incrementador += Increm
                                        End If
                                    End If
                                Loop

                                ' Only the tallest growth in the section is kept, so several
                                ' multiline objects do not add their growth together.
                                If Incrementador > Incremento Then Incremento = Incrementador
                            Else
                                ' Single-line text is moved by the alignment correction, and its
                                ' corrected start also widens the X extent.
                                X1 += ZI_CorreccionX1(_Dib.fuenteDefecto, Alineacion, Long_cm, CampoAMostrar, Not Ajustar)
                                If X1 > XMaxObjetos Then XMaxObjetos = X1
                                If Not NoDibujarNada Then _Dib.Texto(CampoAMostrar, X1 * 10, Y1 * 10, Pincel.Brush, _Dib.fuenteDefecto, Nothing, 0, "")
                            End If
                        End If
                    End If

                    ' Undoes the object's rotation so later objects start from an unrotated
                    ' surface.
                    If Not Giro = 0 Then _Dib.superficie.RotateTransform(-Giro)

                End With
            Next

            ' The caller receives the section's added height through IncY and uses it to place
            ' what follows.
            IncY = IncY + Incremento

            Pincel.Dispose()
            Brocha.Dispose()
            Return ObjetosImpresos

        Catch ex As Exception
            ' On error the pens are released and the error is shown with the section number; the
            ' function then returns the default value 0.
            Pincel.Dispose()
            Brocha.Dispose()
            MostrarError(ex, "Imprimiendo objetos:" & vbNewLine & "Sección:" & Seccion)
        End Try
    End Function

    ''' <summary>
    ''' Assigns the colour only when it differs from the pen's current one; any exception is caught
    ''' and not reported.
    ''' </summary>
    Private Function AsignarColor(ByRef ColorObj As Color, ByRef Pincel As Pen) As Boolean
        Try
            If Not Pincel.Color = ColorObj Then Pincel.Color = ColorObj
        Catch ex As Exception

        End Try
    End Function

End Class
