' Prints reports in two ways. DX_ImprimirInformes walks every document and copy into a DevExpress
' PrintingSystem. DX_ImprimirSeccion lays out one section's rows, subsections and subreports,
' moving a ByRef vertical position in centimetres. pd_PrintPage answers one PrintPage event per
' page and keeps its progress between events in the form fields _Doc_Actual, _NumeroPagina,
' _Inf_CopiaActual and _InformeActual, plus the section queue _SecImpr. A section's progress flags
' in its _Sec_EnMarcha object stop a repeated call from querying or printing the same part twice.
' DimeMotor picks the rendering engine name.
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports Microsoft.VisualBasic
Imports SL.Dibujo
Imports SL.__DB
Imports StrExtensiones

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form

#Region " Propiedades "



#End Region
#Region " Variables "





#End Region
#Region " Lógica DX "


    ''' <summary>
    ''' Imprime una sección de un informe.
    ''' </summary>
    ''' <param name="PS">Printing system.</param>
    ''' <param name="Informe">Informe al que pertenece la sección.</param>
    ''' <param name="DatosSecc">Estado de impresión de la sección.</param>
    ''' <param name="YPos_cm">Posición vertical actual.</param>
    Private Function DX_ImprimirSeccion(ByVal PS As PrintingSystem, ByVal Informe As __Informe, ByVal DatosSecc As _Sec_EnMarcha, ByRef YPos_cm As Single) As Boolean
        ' Local, so each call starts at column zero; only the start-column prompt and the IncrX
        ' advance move it.
        Dim XPos_cm As Double
        ' Filled from DatosSecc.FilaRelativa before the first object pass of each line; if that
        ' read throws, it keeps its earlier value.
        Dim FilaRelativa As Integer

        Try
            ' Keeps the caller's position, so relative coordinates can be worked out from it and
            ' it can be put back if the section prints nothing.
            Dim YPosInicial_cm As Single = YPos_cm
            Dim NumSeccion As Integer = DatosSecc.NumeroSeccion
            Dim Condicion As String = DatosSecc.Condicion
            Dim Variables() As String = DatosSecc.Variables
            Dim Sql As String = ""
            Dim ValorCampoUnico As String = ""
            Dim ValorCampoUnicoAnterior As String = ""
            Dim Repetida As Boolean
            Dim Respuesta As String
            Dim Filtrado As Boolean
            Dim ObjetosImpresos As Integer = 0
            Dim IncrYIni As Single = 0.0F
            Dim TipoObjetos As Integer

            If _Configuracion.MostrarEstado Then
                LSeccion.Text = CStr(NumSeccion)
                LSeccion.Refresh()
            End If

            ' The status label is updated before this check, so it shows the section number even
            ' when no report is given.
            If Informe Is Nothing Then Return False

            Dim Seccion As __Seccion = Informe.ColSecciones(NumSeccion)
            Dim Lineas As Boolean = Seccion.Lineas
            Dim SaltoLinea As Single = CSng(Seccion.Salto_Linea)
            Dim IncrX As Single = CSng(Seccion.Incr_X)
            Dim XMax As Double = Seccion.X_Max
            Dim YMax As Single = CSng(Seccion.Y_Max)
            Dim YIni As Single

            ' "A" takes Y_Ini as an absolute position and "R" adds it to the current position. Any
            ' other value is relative only for line sections or sections of type "S". For example,
            ' Y_Ini 2 with a current position of 10 gives 2 under "A" and 12 under "R".
            Select Case Seccion.TipoCoordenadas
                Case "A"
                    YIni = CSng(Seccion.Y_Ini)
                Case "R"
                    YIni = CSng(Seccion.Y_Ini + YPosInicial_cm)
                Case Else
                    If Lineas Or DatosSecc.TipoSeccion = "S" Then
                        YIni = CSng(Seccion.Y_Ini + YPosInicial_cm)
                    Else
                        YIni = CSng(Seccion.Y_Ini)
                    End If
            End Select

            ' YIniSeccion moves to the new page top after an overflow break, while YIniDefinida
            ' always keeps the configured Y_Ini; both go to DX_ImprimirObjetos.
            Dim YIniSeccion As Single = YIni
            Dim YIniDefinida As Single = CSng(Seccion.Y_Ini)

            Dim SubSeccion1 As Integer = Seccion.SubSeccion1
            Dim SubSeccion2 As Integer = Seccion.SubSeccion2
            Dim SubSeccion3 As Integer = Seccion.SubSeccion3
            Dim SubSeccion4 As Integer = Seccion.SubSeccion4
            Dim SubSeccion5 As Integer = Seccion.SubSeccion5
            Dim SubInforme As String = Seccion.SubInforme
            Dim VarS1 As String = Seccion.VarS1
            Dim VarS2 As String = Seccion.VarS2
            Dim VarS3 As String = Seccion.VarS3
            Dim VarS4 As String = Seccion.VarS4
            Dim VarS5 As String = Seccion.VarS5
            Dim SS1OmitirCondi As Boolean = Seccion.SS1OmitirCondi
            Dim SS2OmitirCondi As Boolean = Seccion.SS2OmitirCondi
            Dim SS3OmitirCondi As Boolean = Seccion.SS3OmitirCondi
            Dim SS4OmitirCondi As Boolean = Seccion.SS4OmitirCondi
            Dim SS5OmitirCondi As Boolean = Seccion.SS5OmitirCondi
            Dim OmitirCondicion As Boolean = Seccion.OmitirCondicion
            ' Clears the inherited condition, so it is neither built into the SQL nor passed on to
            ' objects, subsections and the subreport; the section's own Condicion is still used.
            If OmitirCondicion Then Condicion = ""
            Dim VarSubInforme As String = Seccion.VarSubInforme
            ' Math.Abs makes a negative setting act like a positive one; only the value 1 is
            ' tested later.
            Dim LinSaltaPag As Integer = Math.Abs(CInt(Seccion.Lin_Salta_Pag))
            Dim SaltoPag As Integer = Seccion.Salto_Pag
            Dim CampoUnico As String = Seccion.CampoUnico
            Dim PreguntarLineaIni As Boolean = Seccion.PreguntarLineaIni
            Dim PreguntarColumnaIni As Boolean = Seccion.PreguntarColumnaIni
            ' Offset added to the start position each time the section resumes on a new page.
            IncrYIni = CSng(Seccion.Incr_Y_Ini)

            ' Salto_Pag 1 or 3 breaks the page before the section and 2 or 3 after it;
            ' SaltoIniRealizado keeps the leading break to once per DatosSecc even if this method
            ' is called again.
            If Not DatosSecc.SaltoIniRealizado And (SaltoPag = 1 Or SaltoPag = 3) Then
                DatosSecc.SaltoIniRealizado = True
                DX_SaltarPagina(PS, YPos_cm, False)
                YPos_cm = YIni - YPosInicial_cm
            End If

            ' The SQL is built from the report's common filter, the section's fields, tables,
            ' relation, condition, grouping and order, the inherited condition and variables, the
            ' current copy and the connection type.
            Sql = ModSubs.DimeSqlSeccion(Informe, Seccion.Ch_Distinct, Seccion.Campos, Seccion.Tablas, Seccion.Relacion, Informe.FiltroComunTodasLasSecciones, Seccion.Condicion, Condicion, Variables, Seccion.Agrupacion, Seccion.SqlOrden, Seccion.ISql, _Inf_CopiaActual, _tipoConexion)

            ' A "MSG:" prefix has the prefix stripped and the remaining SQL shown in an input box
            ' before it runs; a bare "MSG:" is not matched because the length must exceed 4.
            If Sql.Length > 4 AndAlso Sql.Substring(0, 4) = "MSG:" Then
                Sql = Sql.Substring(4)
                SW.Util.StrInputBox("Sql seccion:", Sql, False, False, "", False, True, False, False)
            End If

            ' Text variables are substituted before numeric ones.
            Sql = ModSubs.ReemplazaVariablesTexto(Sql, _VarsT)
            Sql = ModSubs.ReemplazaVariablesNumericas(Sql, _VarsN, 0, 0, 0, 0)

            ' In Excel mode the first non-empty section SQL is also shown as a grid; _ExcelImpresa
            ' stops later sections doing the same, and layout carries on either way.
            If _Configuracion.EsExcel And Not _ExcelImpresa And Sql <> "" Then
                DorraLor.XtraGridManager.MostrarGrid_Listado("Informe", Sql, "", Informe.dbDatos, "", "ZI_" & Informe.Informe, "Defecto", False, Nothing)
                _ExcelImpresa = True
            End If

            ' The query runs only the first time the section starts, and its table is kept in
            ' DatosSecc, so a resumed call reuses the same rows; an empty SQL leaves DT untouched.
            If Not DatosSecc.Comenzada Then
                Filtrado = True
                If _Configuracion.MostrarEstado Then
                    LFiltrando.Text = "Filtrando.."
                    LFiltrando.Refresh()
                End If
                If Sql <> "" Then
                    DatosSecc.DT = CType(Informe.dbDatos, SL.__DB).DataTable(Sql, Nothing, "Table", False)
                End If
                DatosSecc.Comenzada = True
            End If

            ' From here on, code that needs TipoCoordenadas reads it again from
            ' Informe.ColSecciones.
            Seccion = Nothing

            If _Configuracion.MostrarEstado Then
                LFiltrando.Text = "Rellenando.."
                LFiltrando.Refresh()
            End If

            ' Rows are laid out only once per DatosSecc, because LineasImpresas is set straight
            ' after this block.
            If Not DatosSecc.LineasImpresas Then
                YPos_cm = YIni

                If Sql <> "" Then
                    ' Any subsection number set makes the row's main objects print with type 1
                    ' instead of 0.
                    If SubSeccion1 > 0 Or SubSeccion2 > 0 Or SubSeccion3 > 0 Or SubSeccion4 <> 0 Or SubSeccion5 <> 0 Then
                        TipoObjetos = 1
                    Else
                        TipoObjetos = 0
                    End If

                    ' The prompts appear only when a line section starts at its first row. For
                    ' example, answering 3 with Salto_Linea 0.5 moves the start down 1.0; a value
                    ' that A_Integer turns into 0 or less leaves the position alone.
                    If Lineas AndAlso DatosSecc.FilaActual = 0 Then
                        If PreguntarLineaIni Then
                            Respuesta = InputBox("Línea inicial:", "", "", -1, -1)
                            If Extensiones.A_Integer(Respuesta) > 0 Then YPos_cm = YPos_cm + SaltoLinea * (Extensiones.A_Integer(Respuesta) - 1)
                        End If
                        If PreguntarColumnaIni Then
                            Respuesta = InputBox("Columna inicial:", "", "", -1, -1)
                            If Extensiones.A_Integer(Respuesta) > 0 Then XPos_cm = CSng(XPos_cm + IncrX * (Extensiones.A_Integer(Respuesta) - 1))
                        End If
                    End If

                    ' A missing or empty table prints nothing here, so ObjetosImpresos stays 0 and
                    ' the position is put back at the end.
                    If DatosSecc.DT IsNot Nothing AndAlso DatosSecc.DT.Rows.Count > 0 Then
                        Dim FilaIni As Integer
                        Dim FilaFin As Integer
                        Dim AjusteY As Double
                        Dim Fila As Integer
                        Dim Saltado As Boolean
                        Dim Row As DataRow
                        Dim XAlcanzada As Double
                        Dim YAlcanzada As Double

                        ' Line sections run from FilaActual, where an earlier call stopped, to the
                        ' last row; other sections use only row 0.
                        If Lineas Then
                            FilaIni = DatosSecc.FilaActual
                            FilaFin = DatosSecc.DT.Rows.Count - 1
                        Else
                            FilaIni = 0
                            FilaFin = 0
                        End If

                        AjusteY = 0
                        For Fila = FilaIni To FilaFin
                            AjusteY = 0
                            Saltado = False
                            Row = DatosSecc.DT.Rows(Fila)
                            Repetida = False
                            XAlcanzada = 0
                            YAlcanzada = 0

                            ' Rows whose CampoUnico value equals the previous row's are skipped,
                            ' but only within this call. For example, values A, A, B print rows 0
                            ' and 2.
                            If CampoUnico <> "" And Lineas Then
                                ValorCampoUnico = Row(CampoUnico).ToString
                                If Fila > FilaIni AndAlso ValorCampoUnico = ValorCampoUnicoAnterior Then Repetida = True
                            End If

                            If Not Repetida Then
                                ' With Lin_Salta_Pag 1, every row after the first starts on a new
                                ' page; the flag is cleared at the end of each row so this happens
                                ' once per row.
                                If Not DatosSecc.HeSaltadoAntesDeLinea And Fila >= 1 And LinSaltaPag = 1 Then
                                    DatosSecc.HeSaltadoAntesDeLinea = True
                                    DX_SaltarPagina(PS, YPos_cm, False)
                                    YPos_cm = YIni + IncrYIni - YPosInicial_cm
                                End If

                                ' A first object pass on copies of X and Y, so the real position
                                ' does not move; it reports in YAlcanzada how far down the row
                                ' reaches, and its count still adds to ObjetosImpresos.
                                If Lineas Then
                                    Dim XLinea As Double = XPos_cm
                                    Dim YLinea As Single = YPos_cm
                                    XAlcanzada = 0
                                    YAlcanzada = 0
                                    Try
                                        FilaRelativa = DatosSecc.FilaRelativa
                                    Catch ex As Exception
                                    End Try

                                    ObjetosImpresos += DX_ImprimirObjetos(PS, Informe, NumSeccion, YIniSeccion, YIniDefinida, YMax, Condicion, Variables, Row, XLinea, YLinea, XAlcanzada, YAlcanzada, 0, FilaRelativa, Saltado, FilaFin + 1, True, False)

                                    ' When the row would pass Y_Max, a page is broken and the
                                    ' position is set again from the coordinate type plus
                                    ' Incr_Y_Ini; Y_Max 0 turns this off. For example, under "R"
                                    ' with YIni 12, Incr_Y_Ini 1 and a start of 10, the new
                                    ' position is 3.
                                    If YAlcanzada > YMax And YMax <> 0 Then
                                        YPos_cm = CSng(YAlcanzada)
                                        Saltado = DX_SaltarPagina(PS, YPos_cm, False)
                                        YIniSeccion = YPos_cm
                                        Select Case Informe.ColSecciones(NumSeccion).TipoCoordenadas
                                            Case "A"
                                                YPos_cm = YIni + IncrYIni
                                            Case "R"
                                                YPos_cm = YIni + IncrYIni - YPosInicial_cm
                                            Case Else
                                                If Lineas Or DatosSecc.TipoSeccion = "S" Then
                                                    YPos_cm = YIni + IncrYIni - YPosInicial_cm
                                                Else
                                                    YPos_cm = YIni + IncrYIni
                                                End If
                                        End Select
                                        YAlcanzada = 0
                                    End If
                                End If

                                ' The row's main objects print once per row. If the call reports a
                                ' line jump, one Salto_Linea is taken back to offset the advance
                                ' made at the end of the row.
                                If Not DatosSecc.LineaObjetosAntesSubSeccion Then
                                    Dim YAntes As Single = YPos_cm
                                    Dim SaltoRealizado As Boolean = False
                                    Dim ObjetosLinea As Integer = DX_ImprimirObjetos(PS, Informe, NumSeccion, YIniSeccion, YIniDefinida, YMax, Condicion, Variables, Row, XPos_cm, YPos_cm, XAlcanzada, YAlcanzada, TipoObjetos, DatosSecc.FilaRelativa, Saltado, FilaFin + 1, SaltoRealizado, False)
                                    ObjetosImpresos += ObjetosLinea
                                    If SaltoRealizado Then YPos_cm = YPos_cm - SaltoLinea
                                    DatosSecc.LineaObjetosAntesSubSeccion = True
                                End If

                                ' Subsections print in order 1 to 5 and share YPos_cm by
                                ' reference, so each starts where the one before ended.
                                DX_ImprimeSubseccion(PS, Informe, Condicion, 1, SubSeccion1, VarS1, SS1OmitirCondi, DatosSecc, Variables, YPos_cm, Row)
                                DX_ImprimeSubseccion(PS, Informe, Condicion, 2, SubSeccion2, VarS2, SS2OmitirCondi, DatosSecc, Variables, YPos_cm, Row)
                                DX_ImprimeSubseccion(PS, Informe, Condicion, 3, SubSeccion3, VarS3, SS3OmitirCondi, DatosSecc, Variables, YPos_cm, Row)
                                DX_ImprimeSubseccion(PS, Informe, Condicion, 4, SubSeccion4, VarS4, SS4OmitirCondi, DatosSecc, Variables, YPos_cm, Row)
                                DX_ImprimeSubseccion(PS, Informe, Condicion, 5, SubSeccion5, VarS5, SS5OmitirCondi, DatosSecc, Variables, YPos_cm, Row)

                                ' The subreport prints once per row. With no subreport variable
                                ' and no subsection 1, VarS1 names the row value that builds its
                                ' condition.
                                If SubInforme <> "" And Not DatosSecc.LineaSubInformeTerminado Then
                                    If VarSubInforme = "" AndAlso SubSeccion1 = 0 Then VarSubInforme = VarS1
                                    Dim CondicionSubInforme As String = DimeCondicionSubSeccion(VarSubInforme, Row)
                                    DX_ImprimeSubInforme(PS, Informe, SubInforme, CondicionSubInforme, Variables, YPos_cm)
                                    DatosSecc.LineaSubInformeTerminado = True
                                End If

                                ' Closing objects (type 2) print after the subsections. First the
                                ' page breaks if the height reached by the earlier object passes
                                ' went past Y_Max.
                                If SubSeccion1 <> 0 Or SubSeccion2 <> 0 Or SubSeccion3 <> 0 Or SubSeccion4 <> 0 Or SubSeccion5 <> 0 Then
                                    If YAlcanzada > YMax And YMax <> 0 Then
                                        Saltado = DX_SaltarPagina(PS, YPos_cm, False)
                                        Select Case Informe.ColSecciones(NumSeccion).TipoCoordenadas
                                            Case "A"
                                                YPos_cm = YIni + IncrYIni
                                            Case "R"
                                                YPos_cm = YIni + IncrYIni - YPosInicial_cm
                                            Case Else
                                                If Lineas Or DatosSecc.TipoSeccion = "S" Then
                                                    YPos_cm = YIni + IncrYIni - YPosInicial_cm
                                                Else
                                                    YPos_cm = YIni + IncrYIni
                                                End If
                                        End Select
                                    End If

                                    Dim ObjetosFin As Integer = DX_ImprimirObjetos(PS, Informe, NumSeccion, YIniSeccion, YIniDefinida, YMax, Condicion, Variables, Row, XPos_cm, YPos_cm, XAlcanzada, YAlcanzada, 2, DatosSecc.FilaRelativa, Saltado, FilaFin + 1, False, False)
                                    ObjetosImpresos += ObjetosFin
                                End If

                                ' With Incr_X the rows sit side by side. When the reached X passes
                                ' X_Max, the row wraps to X 0 one Salto_Linea lower. For example,
                                ' Incr_X 5 with X_Max 15 fits about three or four rows across,
                                ' depending on object widths.
                                If IncrX <> 0 Then
                                    XPos_cm += IncrX
                                    If XAlcanzada > XMax Then
                                        YPos_cm = YPos_cm + SaltoLinea
                                        XPos_cm = 0
                                        AjusteY = SaltoLinea
                                    End If
                                Else
                                    ' Without Incr_X, each row simply moves down one Salto_Linea.
                                    YPos_cm = YPos_cm + SaltoLinea
                                End If

                                ' Counts only rows that were not skipped as repeats.
                                DatosSecc.FilaRelativa += 1
                            End If

                            ' Updated even for a skipped row, so a run of equal values stays
                            ' skipped.
                            If CampoUnico <> "" Then ValorCampoUnicoAnterior = ValorCampoUnico

                            ' Per-row flags are cleared so the next row starts fresh. FilaActual
                            ' points at the next row, so a later call resumes there.
                            DatosSecc.LineaObjetosAntesSubSeccion = False
                            For i As Integer = 1 To 5
                                DatosSecc.LineaSubSeccionComenzada(i) = False
                                DatosSecc.LineaSubSeccionTerminada(i) = False
                            Next
                            DatosSecc.LineaSubInformeComenzado = False
                            DatosSecc.LineaSubInformeTerminado = False
                            DatosSecc.HeSaltadoAntesDeLinea = False
                            DatosSecc.FilaActual = Fila + 1
                        Next

                        ' Takes back the last wrap's Salto_Linea, kept in AjusteY, from the final
                        ' position.
                        YPos_cm = YPos_cm - CSng(AjusteY)
                    End If
                Else
                    ' Without SQL, the section's objects print once with no data row, starting at
                    ' YIni.
                    ObjetosImpresos += DX_ImprimirObjetos(PS, Informe, NumSeccion, YIniSeccion, YIniDefinida, YMax, Condicion, Variables, Nothing, XPos_cm, YIni, 0, 0, 0, 0, True, 1, False, False)
                End If
            End If

            DatosSecc.LineasImpresas = True

            ' The trailing break for Salto_Pag 2 or 3 happens once per DatosSecc. The position is
            ' then set for the next page in the same way as after an overflow.
            If Not DatosSecc.SaltoFinRealizado And (SaltoPag = 2 Or SaltoPag = 3) Then
                DatosSecc.SaltoFinRealizado = True
                DX_SaltarPagina(PS, YPos_cm, False)
                Select Case Informe.ColSecciones(NumSeccion).TipoCoordenadas
                    Case "A"
                        YPos_cm = YIni + IncrYIni
                    Case "R"
                        YPos_cm = YIni + IncrYIni - YPosInicial_cm
                    Case Else
                        If Lineas Or DatosSecc.TipoSeccion = "S" Then
                            YPos_cm = YIni + IncrYIni - YPosInicial_cm
                        Else
                            YPos_cm = YIni + IncrYIni
                        End If
                End Select
            End If

            ' A section that printed no objects takes up no space: the position goes back to where
            ' it was on entry.
            If ObjetosImpresos > 0 Then
            Else
                YPos_cm = YPosInicial_cm
            End If

            ' On an exception the error is shown and the function returns its default False.
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Imprime los informes.
    ''' </summary>
    ''' <param name="PS">Printing system.</param>
    ''' <param name="colDocs">Colección de documentos a imprimir.</param>
    Private Function DX_ImprimirInformes(ByVal PS As PrintingSystem, ByVal colDocs As ColDocumentos) As Boolean
        Try
            Dim MargenIzquierdo As Double = CType(PS, PrintingSystemBase).PageMargins.Left - 10.0F
            Dim MargenSuperior As Double = CType(PS, PrintingSystemBase).PageMargins.Top
            Dim YPos_cm As Single

            ' The page top resets before the first document.
            _DX_YinicioPagina_mm = 0

            YPos_cm = 0.0F

            Dim nInf As Integer = colDocs.Count
            ' Documents are numbered from 1. A page break separates documents and copies but never
            ' comes before the first one.
            For I As Integer = 1 To nInf
                _Doc_Actual = I

                If I > 1 Then DX_SaltarPagina(PS, YPos_cm, True)

                Dim InformeActual As __Informe = colDocs(_Doc_Actual)

                _InformeActual = InformeActual

                ' A copy count of 0 is written back to the report as 1.
                If InformeActual.N_Copias = 0 Then InformeActual.N_Copias = 1
                Dim CopiasInforme As Integer = InformeActual.N_Copias

                For copia As Integer = 1 To CopiasInforme

                    If copia > 1 Then DX_SaltarPagina(PS, YPos_cm, True)

                    ' Page numbering restarts for each copy; _Inf_CopiaActual is also used when
                    ' each section's SQL is built.
                    _NumeroPagina = 1
                    _Inf_CopiaActual = copia

                    If _Configuracion.MostrarEstado Then
                        LInforme.Text = InformeActual.Informe
                        LInforme.Refresh()
                        LCopia.Text = Format(_Inf_CopiaActual, "")
                        LCopia.Refresh()
                        ' Swapping the two images each copy gives a visible sign that work is
                        ' going on.
                        _Img_0.Visible = Not _Img_0.Visible
                        _Img_1.Visible = Not _Img_1.Visible
                        Refresh()
                    End If

                    ' A report that prints runs its Accion_Ok action; otherwise it runs Accion_Ko.
                    If DX_ImprimirInforme(PS, InformeActual, YPos_cm) Then
                        EjecutarAccion(InformeActual, InformeActual.Accion_Ok)
                    Else


                        EjecutarAccion(InformeActual, InformeActual.Accion_Ko)
                    End If
                Next
            Next

            ' Cleared only after every document and copy has been handed to the printing system.
            EstoyImprimiendo = False

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub pd_PrintPage(ByVal sender As System.Object, _
                             ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' Static locals keep their values between PrintPage events. Condensado1Página makes the
        ' "U" sections be added once per report or copy and is cleared on each first page.
        Static Condensado1Página As Boolean
        Static LastPrinterName As String
        Dim FinInforme As Boolean
        Dim LlamadaPorPrimeraPágina As Boolean

        Try
            Dim SecciónActual As Integer
            Dim YPos_cm As Double
            Dim XPos_cm As Double
            Dim MargenIzquierdo As Double
            Dim MargenSuperior As Double
            Dim Accion As String

            ' Ignores the event when the document index is out of range.
            If (_Doc_Actual >= 0 And _Doc_Actual <= _ColDocs.Count) = False Then Exit Sub

            SecciónActual = 0
            YPos_cm = 0
            XPos_cm = 0


            MargenIzquierdo = ev.MarginBounds.Left - 10
            MargenSuperior = ev.MarginBounds.Top

            Accion = vbNullString

            ' All drawing works in millimetres. _Dib is pointed at this page's Graphics so later
            ' drawing lands on it.
            ev.Graphics.PageUnit = (GraphicsUnit.Millimeter)

            _Dib.superficie = ev.Graphics

            ' _Doc_Actual 0 marks the first event of a job: copy 1, page count 0, and the first
            ' document is made current.
            If _Doc_Actual = 0 Then
                _Inf_CopiaActual = 1
                If _Configuracion.MostrarEstado Then
                    LCopia.Text = Format(_Inf_CopiaActual, "")
                    LCopia.Refresh()
                End If

                _NumeroPagina = 0
                _Doc_Actual += 1
                _InformeActual = _ColDocs(_Doc_Actual)
            End If

            ' A page count of 0 means this is the first page of a report or copy.
            If _NumeroPagina = 0 Then
                LlamadaPorPrimeraPágina = True
                Condensado1Página = False
            End If

            _NumeroPagina += 1
            If _Configuracion.MostrarEstado Then
                LPagina.Text = _NumeroPagina
                _Img_0.Visible = Not _Img_0.Visible
                _Img_1.Visible = Not _Img_1.Visible
                Refresh()
            End If

            If Not _InformeActual Is Nothing AndAlso _InformeActual.Informe <> vbNullString Then
                If _Configuracion.MostrarEstado Then
                    LInforme.Text = _InformeActual.Informe
                    Refresh()
                End If


                ' A pending subreport is continued first. FinInforme coming back True means output
                ' remains, so another page is asked for and printing resumes from the state kept
                ' in _SecImpr.
                If _EsSubInforme Then
                    AgregarInforme(_SubInforme, _SecImpr, YPos_cm, LlamadaPorPrimeraPágina, FinInforme)

                    If FinInforme Then
                        ev.HasMorePages = True
                        Exit Sub
                    End If
                End If

                AgregarInforme(_InformeActual, _SecImpr, YPos_cm, LlamadaPorPrimeraPágina, FinInforme)


                If FinInforme Then
                    ev.HasMorePages = True
                    Exit Sub
                End If

                ' With more copies left, the "U" sections are added once and printed, then the
                ' copy number rises and page numbering restarts on the next page.
                If FinInforme = False AndAlso _Inf_CopiaActual < _InformeActual.N_Copias Then
                    If Condensado1Página = False Then
                        Condensado1Página = True
                        ZI_AgregarSecciones(_SecImpr, _InformeActual, "U", _InformeActual.condicionImpresion)
                    End If

                    ZI_ImprimirSecciones(_InformeActual, YPos_cm, FinInforme)

                    If FinInforme Then
                        ev.HasMorePages = True
                        Exit Sub
                    End If

                    _NumeroPagina = 0
                    _Inf_CopiaActual += 1

                    If _Configuracion.MostrarEstado Then
                        LCopia.Text = Format(_Inf_CopiaActual, "")
                        LCopia.Refresh()
                    End If
                    ev.HasMorePages = True
                    Exit Sub
                ElseIf FinInforme = False AndAlso _Doc_Actual < _ColDocs.Count Then
                    If Condensado1Página = False Then
                        Condensado1Página = True
                        ZI_AgregarSecciones(_SecImpr, _InformeActual, "U", _InformeActual.condicionImpresion)
                    End If

                    ZI_ImprimirSecciones(_InformeActual, YPos_cm, FinInforme)

                    If FinInforme Then
                        ev.HasMorePages = True
                        Exit Sub
                    End If


                    _NumeroPagina = 0
                    _Doc_Actual += 1
                    _Inf_CopiaActual = 1
                    LastPrinterName = _Configuracion.Impresora
                    _InformeActual = _ColDocs(_Doc_Actual)
                    AplicarConfiguracionImpresora(_InformeActual, Nothing)

                    ev.HasMorePages = True
                    Exit Sub
                End If
            End If


            ' The last copy of the last document prints its "U" sections, runs Accion_Ok, resets
            ' the page count and ends the job by setting HasMorePages to False.
            If FinInforme Then
                ev.HasMorePages = True
            Else


                If Condensado1Página = False Then
                    Condensado1Página = True
                    ZI_AgregarSecciones(_SecImpr, _InformeActual, "U", _InformeActual.condicionImpresion)
                End If

                ZI_ImprimirSecciones(_InformeActual, YPos_cm, FinInforme)

                If FinInforme Then
                    ev.HasMorePages = True
                    Exit Sub
                End If

                EjecutarAccion(_InformeActual, _InformeActual.Accion_Ok)
                If _Configuracion.MostrarEstado Then LImpresora.Text = PSettings.PrinterName
                LastPrinterName = ""

                _NumeroPagina = 0
                EstoyImprimiendo = False
                Cursor.Current = Cursors.Default
                ev.HasMorePages = False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The configured engine wins when it is "DX" or "VS" in any case. Otherwise the report's own
    ''' engine is used if valid, and "DX" is the fallback. For example, a setting of "vs" gives
    ''' "VS", and an empty setting with report engine "abc" gives "DX". With no valid setting and no
    ''' report, the result is an empty string.
    ''' </summary>
    Private Function DimeMotor(Informe As __Informe) As String
        Dim MotorCnf As String = _Configuracion.Motor
        If MotorCnf Is Nothing Then MotorCnf = ""

        Select Case MotorCnf.ToUpper
            Case "DX", "VS"
                Return MotorCnf.ToUpper
            Case Else
        End Select

        If Informe Is Nothing Then Return ""

        If Informe.Motor Is Nothing Then Return "DX"

        Select Case Informe.Motor.ToUpper
            Case "DX", "VS"
                Return Informe.Motor.ToUpper
            Case Else
        End Select

        Return "DX"
    End Function

End Class
