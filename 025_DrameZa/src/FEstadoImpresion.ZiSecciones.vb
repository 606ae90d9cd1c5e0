' Prints one report section onto the page. It fetches the section's rows with a query, then prints
' each row's objects, its nested subsections and a sub-report. Work runs on a stack of block
' descriptors in _SecImpr, with _Sec_Niveles as the top index. ZI_ImprimeSubseccion pushes a child
' block through ZI_AgregarSeccion and prints it recursively, and a finished block pops itself. A
' page break sets the ByRef HaySaltoPagina and leaves early, and the block keeps its query result,
' next row and per-row flags so a later call for it resumes where it stopped.
Imports System.ComponentModel
Imports SL.__DB
Imports SW.__DB
Imports DorraLor.XtraGridManager
Imports StrExtensiones.Extensiones
Imports SW.Util
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports Microsoft.SqlServer

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the block finished and was popped from the stack. Every early exit
    ''' for a page break returns the default False, and so does an exception, which is only shown.
    ''' </summary>
    Private Function ZI_ImprimirSeccion(Informe As __Informe, Bloque As Integer, ByRef YInicioSubseccion As Double, ByRef HaySaltoPagina As Boolean) As Boolean
        Try
            Dim Lineas As Boolean
            Dim Salto_Linea, Y_Act, Incr_X, Incr_X_Act, X_Max, Y_Max As Double
            Dim Exc As Boolean = False
            If Informe Is Nothing Then Return False
            Dim sqlSec As String = ""
            Dim Seccion As Integer
            Dim Condicion As String = ""
            Dim Variables() As String
            Dim SubSeccion1, SubSeccion2, SubSeccion3, SubSeccion4, SubSeccion5 As Integer
            Dim VarS1, VarS2, VarS3, VarS4, VarS5 As String
            Dim Ss1, OmitirSs2, OmitirSs3, OmitirSs4, OmitirSs5 As Boolean
            Dim OmitirCondicion As Boolean
            Dim VarsSubInforme As String
            Dim LineaSaltoAntes As Integer
            Dim SaltoPag As Integer
            Dim LineaObjetosAntesDeSubSeccion As Integer
            Dim IncY As Double
            Dim CampoUnico As String
            Dim LineaAct As String = ""
            Dim LineaAnt As String = ""
            Dim PreguntaLineaInicial As Boolean
            Dim CodSInforme As String
            Dim CondicionSubInforme As String
            Dim ObjetosImpresos As Integer = 0
            Dim RestarY As Double = 0
            Dim PreguntarColumnaIni As Boolean
            ' The block descriptor supplies the section number plus the condition and variables
            ' inherited from the caller; the section's own layout comes from Informe.ColSecciones
            ' below.
            Seccion = _SecImpr(Bloque).NumeroSeccion
            Condicion = _SecImpr(Bloque).Condicion
            Variables = _SecImpr(Bloque).Variables
            If _Configuracion.MostrarEstado Then
                LSeccion.Text = Seccion
                LSeccion.Refresh()
            End If
            With Informe.ColSecciones(Seccion)
                Lineas = .Lineas
                Salto_Linea = .Salto_Linea
                Incr_X = .Incr_X
                X_Max = .X_Max
                Y_Max = .Y_Max
                ' "A" starts at the section's own Y_Ini, "R" adds the parent's position, e.g.
                ' Y_Ini 1.5 with YInicioSubseccion 10 gives 11.5, and "N" is relative only for
                ' line sections or subsection blocks. Any other value leaves Y_Act at 0.
                Select Case .TipoCoordenadas
                    Case "A"
                        Y_Act = .Y_Ini
                    Case "R"
                        Y_Act = .Y_Ini + YInicioSubseccion
                    Case "N"
                        If Lineas Or _SecImpr(Bloque).TipoSeccion = "S" Then
                            Y_Act = .Y_Ini + YInicioSubseccion
                        Else
                            Y_Act = .Y_Ini
                        End If
                    Case Else
                End Select

                SubSeccion1 = .SubSeccion1
                SubSeccion2 = .SubSeccion2
                SubSeccion3 = .SubSeccion3
                SubSeccion4 = .SubSeccion4
                SubSeccion5 = .SubSeccion5
                CodSInforme = .SubInforme
                VarS1 = .VarS1
                VarS2 = .VarS2
                VarS3 = .VarS3
                VarS4 = .VarS4
                VarS5 = .VarS5
                Ss1 = .SS1OmitirCondi
                OmitirSs2 = .SS2OmitirCondi
                OmitirSs3 = .SS3OmitirCondi
                OmitirSs4 = .SS4OmitirCondi
                OmitirSs5 = .SS5OmitirCondi
                OmitirCondicion = .OmitirCondicion
                ' With OmitirCondicion the condition inherited from the parent is replaced by the
                ' report-wide common filter.
                If OmitirCondicion Then Condicion = Informe.FiltroComunTodasLasSecciones
                VarsSubInforme = .VarSubInforme
                ' Abs makes both 1 and -1 turn on the break before each row.
                LineaSaltoAntes = Math.Abs(.Lin_Salta_Pag)
                SaltoPag = .Salto_Pag
                CampoUnico = .CampoUnico
                PreguntaLineaInicial = .PreguntarLineaIni
                PreguntarColumnaIni = .PreguntarColumnaIni
                IncY = .Incr_Y_Ini
                ' The break before the section happens once per block: the flag is set before
                ' leaving, so the next call for this block goes on to print it.
                If _SecImpr(Bloque).SaltoIniRealizado = False And (SaltoPag = 1 Or SaltoPag = 3) Then
                    _SecImpr(Bloque).SaltoIniRealizado = True
                    YInicioSubseccion = Y_Act
                    HaySaltoPagina = True
                    Exit Function
                End If
                sqlSec = DimeSqlSeccion(Informe, .Ch_Distinct, .Campos, .Tablas, .Relacion, Informe.FiltroComunTodasLasSecciones, .Condicion, Condicion, Variables, .Agrupacion, .SqlOrden, .ISql, _Inf_CopiaActual, _tipoConexion)
                ' A query returned with the "MSG:" prefix is shown in an input box without the
                ' prefix; the box's result does not change what runs next.
                If sqlSec.Length > 4 Then
                    If sqlSec.Substring(0, 4) = "MSG:" Then
                        sqlSec = sqlSec.Substring(4)
                        If StrInputBox("Sql seccion:", sqlSec, ) Then
                        End If
                    End If
                End If
                sqlSec = ReemplazaVariablesTexto(sqlSec, _VarsT)
                sqlSec = ReemplazaVariablesNumericas(sqlSec, _VarsN)

                ' In Excel mode the first non-empty query of the run is shown in a grid, and
                ' _ExcelImpresa keeps later sections from opening another.
                If _Configuracion.EsExcel And Not _ExcelImpresa And sqlSec <> "" Then
                    MostrarGrid_Listado("Informe", sqlSec, "", Informe.dbDatos, "", "ZI_" & Informe.Informe, "Defecto", False, Nothing)
                    _ExcelImpresa = True
                End If
                ' The query runs only on the first call for a block; later calls after a page
                ' break reuse the stored DT so rows are not fetched again.
                If _SecImpr(Bloque).Comenzada = False Then
                    Exc = True
                    If _Configuracion.MostrarEstado Then
                        LFiltrando.Text = "Filtrando.."
                        LFiltrando.Refresh()
                    End If
                    If sqlSec = "" Then
                    Else
                        _SecImpr(Bloque).DT = Informe.dbDatos.DataTable(sqlSec, , , )
                    End If
                    _SecImpr(Bloque).Comenzada = True
                End If
            End With
            If _Configuracion.MostrarEstado Then
                LFiltrando.Text = "Rellenando.."
                LFiltrando.Refresh()
            End If
            ' When the rows were finished on an earlier call, only the row-less objects are
            ' printed, at YInicioSubseccion, in the Else branch below.
            If Not _SecImpr(Bloque).LineasImpresas Then
                YInicioSubseccion = Y_Act
                Dim LIni, LFin As Integer
                Dim Incr_Y_Lineas As Double
                If sqlSec = "" Then
                Else
                    ' Any subsection turns the objects printed before the subsections into mode 1
                    ' instead of mode 0.
                    If SubSeccion1 > 0 Or SubSeccion2 > 0 Or SubSeccion3 > 0 Or SubSeccion4 <> 0 Or SubSeccion5 <> 0 Then    'Hay subsecciones, entonces dejara espacio para la subseccion siDR existe una Y_Ini_S
                        LineaObjetosAntesDeSubSeccion = 1
                    Else
                        LineaObjetosAntesDeSubSeccion = 0
                    End If
                    If Lineas Then
                        If _SecImpr(Bloque).FilaActual = 0 Then
                            Dim Res As String
                            If PreguntaLineaInicial Then
                                Res = InputBox("Línea inicial:")
                                If Res.A_Integer() > 0 Then
                                    Y_Act += Salto_Linea * (Res.A_Integer() - 1)
                                End If
                            End If
                            If PreguntarColumnaIni Then
                                Res = InputBox("Columna inicial:")
                                If Res.A_Integer() > 0 Then
                                    Incr_X_Act += Incr_X * (Res.A_Integer() - 1)
                                End If
                            End If
                        End If
                    End If
                    If _SecImpr(Bloque).DT IsNot Nothing AndAlso _SecImpr(Bloque).DT.Rows.Count > 0 Then
                        ' A section without lines prints just the first row; a line section
                        ' resumes from FilaActual.
                        If Lineas Then
                            LIni = _SecImpr(Bloque).FilaActual
                            LFin = _SecImpr(Bloque).DT.Rows.Count - 1
                        Else
                            LIni = 0
                            LFin = 0
                        End If
                        Incr_Y_Lineas = 0.0
                        For i = LIni To LFin
                            Incr_Y_Lineas = 0.0
                            Dim fila As DataRow = _SecImpr(Bloque).DT.Rows(i)
                            Dim EsRepe As Boolean = False
                            Dim X_Rep As Double = 0.0
                            Dim Y_Rep As Double = 0.0
                            ' Consecutive rows with the same CampoUnico value are skipped but
                            ' still advance FilaActual. LineaAnt starts empty on each call, so the
                            ' first row after a resume is never treated as a repeat.
                            If CampoUnico <> "" And Lineas Then
                                LineaAct = fila(CampoUnico).ToString()
                                If i > LIni Then
                                    If LineaAct = LineaAnt Then
                                        EsRepe = True
                                    End If
                                End If
                            End If
                            If EsRepe = False Then
                                ' The break before a row applies from the second row on, and only
                                ' once per row: HeSaltadoAntesDeLinea stays set across the break,
                                ' so the resumed call prints that row.
                                If _SecImpr(Bloque).HeSaltadoAntesDeLinea = False AndAlso i >= 1 AndAlso LineaSaltoAntes = 1 Then
                                    _SecImpr(Bloque).HeSaltadoAntesDeLinea = True
                                    Y_Act = YInicioSubseccion + IncY
                                    HaySaltoPagina = True
                                    Exit Function
                                End If

                                If Lineas Then
                                    ObjetosImpresos += ZI_ImprimirObjetos(Informe, Seccion, Condicion, Variables, fila, Incr_X_Act, Y_Act, X_Rep, Y_Rep, 0, _SecImpr(Bloque).FilaRelativa, LFin + 1, True)
                                    ' When the line objects reach past Y_Max, the row is left
                                    ' unmarked and is printed again after the break; Y_Max 0 turns
                                    ' this check off.
                                    If Y_Rep > Y_Max And Not Y_Max = 0 Then
                                        Y_Act = YInicioSubseccion - RestarY + IncY
                                        Y_Rep = 0
                                        HaySaltoPagina = True
                                        Exit Function
                                    End If
                                End If
                                ' These objects are printed once per row, so a resume after a
                                ' break inside a subsection does not repeat them.
                                If _SecImpr(Bloque).LineaObjetosAntesSubSeccion = False Then
                                    ObjetosImpresos += ZI_ImprimirObjetos(Informe, Seccion, Condicion, Variables, fila, Incr_X_Act, Y_Act, X_Rep, Y_Rep, LineaObjetosAntesDeSubSeccion, _SecImpr(Bloque).FilaRelativa, LFin + 1, False)
                                    _SecImpr(Bloque).LineaObjetosAntesSubSeccion = True
                                End If
                                ' Subsections run in order 1 to 5, and Y_Act is passed ByRef so
                                ' each child's end position becomes the start of the next. A break
                                ' inside any of them leaves this row unfinished.
                                If SubSeccion1 <> 0 Then
                                    ZI_ImprimeSubseccion(Informe, Condicion, 1, SubSeccion1, VarS1, Ss1, Bloque, Variables, Y_Act, HaySaltoPagina, fila)
                                    If HaySaltoPagina Then
                                        Exit Function
                                    Else
                                    End If
                                End If
                                If SubSeccion2 <> 0 Then
                                    ZI_ImprimeSubseccion(Informe, Condicion, 2, SubSeccion2, VarS2, OmitirSs2, Bloque, Variables, Y_Act, HaySaltoPagina, fila)
                                    If HaySaltoPagina Then
                                        Exit Function
                                    Else
                                    End If
                                End If
                                If SubSeccion3 <> 0 Then
                                    ZI_ImprimeSubseccion(Informe, Condicion, 3, SubSeccion3, VarS3, OmitirSs3, Bloque, Variables, Y_Act, HaySaltoPagina, fila)
                                    If HaySaltoPagina Then
                                        Exit Function
                                    Else
                                    End If
                                End If
                                If SubSeccion4 <> 0 Then
                                    ZI_ImprimeSubseccion(Informe, Condicion, 4, SubSeccion4, VarS4, OmitirSs4, Bloque, Variables, Y_Act, HaySaltoPagina, fila)
                                    If HaySaltoPagina Then
                                        Exit Function
                                    Else
                                    End If
                                End If
                                If SubSeccion5 <> 0 Then
                                    ZI_ImprimeSubseccion(Informe, Condicion, 5, SubSeccion5, VarS5, OmitirSs5, Bloque, Variables, Y_Act, HaySaltoPagina, fila)
                                    If HaySaltoPagina Then
                                        Exit Function
                                    Else
                                    End If
                                End If
                                ' The sub-report runs once per row. With no variables of its own
                                ' it borrows VarS1 when subsection 1 is unused, and that value
                                ' then stays for the remaining rows.
                                If CodSInforme <> "" And _SecImpr(Bloque).LineaSubInformeTerminado = False Then
                                    If VarsSubInforme = "" Then
                                        If SubSeccion1 = 0 Then
                                            VarsSubInforme = VarS1
                                        End If
                                    End If
                                    CondicionSubInforme = DimeCondicionSubSeccion(VarsSubInforme, fila)
                                    ZI_ImprimeSubInforme(Informe, CodSInforme, CondicionSubInforme, Variables, HaySaltoPagina)
                                    If HaySaltoPagina Then
                                        Exit Function
                                    Else
                                        _SecImpr(Bloque).LineaSubInformeTerminado = True
                                    End If
                                Else
                                End If

                                ' Mode 2 objects follow the subsections, after a last
                                ' page-overflow check.
                                If SubSeccion1 <> 0 Or SubSeccion2 <> 0 Or SubSeccion3 <> 0 Or SubSeccion4 <> 0 Or SubSeccion5 <> 0 Then
                                    If Y_Rep > Y_Max And Not Y_Max = 0 Then
                                        Y_Act = YInicioSubseccion + IncY
                                        HaySaltoPagina = True
                                        Exit Function
                                    End If
                                    ObjetosImpresos += ZI_ImprimirObjetos(Informe, Seccion, Condicion, Variables, fila, Incr_X_Act, Y_Act, X_Rep, Y_Rep, 2, _SecImpr(Bloque).FilaRelativa, LFin + 1, False)
                                End If
                                ' With Incr_X set, rows are laid out in columns, e.g. Incr_X 6
                                ' puts them at 0, 6, 12. When the printed X passes X_Max the row
                                ' drops one Salto_Linea and X restarts at 0.
                                If Not Incr_X = 0 Then
                                    Incr_X_Act = Incr_X_Act + Incr_X
                                    If X_Rep > X_Max Then
                                        Y_Act = Y_Act + Salto_Linea
                                        Incr_X_Act = 0
                                        Incr_Y_Lineas = Salto_Linea
                                    End If
                                Else
                                    Y_Act += Salto_Linea
                                End If
                                _SecImpr(Bloque).FilaRelativa += 1
                            End If
                            If CampoUnico <> "" Then
                                LineaAnt = LineaAct
                            End If
                            ' Clearing the per-row flags and storing the next row index is what
                            ' lets the following call resume at the next row.
                            _SecImpr(Bloque).LineaObjetosAntesSubSeccion = False
                            For es = 1 To 5
                                _SecImpr(Bloque).LineaSubSeccionComenzada(es) = False
                                _SecImpr(Bloque).LineaSubSeccionTerminada(es) = False
                            Next
                            _SecImpr(Bloque).LineaSubInformeComenzado = False
                            _SecImpr(Bloque).LineaSubInformeTerminado = False
                            _SecImpr(Bloque).HeSaltadoAntesDeLinea = False
                            _SecImpr(Bloque).FilaActual = i + 1

                        Next
                        ' Incr_Y_Lineas is reset for each row, so this removes only a wrap made by
                        ' the last row.
                        Y_Act -= Incr_Y_Lineas
                    End If
                End If
            Else
                ObjetosImpresos += ZI_ImprimirObjetos(Informe, Seccion, Condicion, Variables, Nothing, Incr_X_Act, YInicioSubseccion, 0, 0, 0, 0, 1, False)
            End If
            ' Marked as printed even when the query was empty or returned no rows.
            _SecImpr(Bloque).LineasImpresas = True
            ' The break after the section is also done once. It leaves the block on the stack, so
            ' the next call takes the printed-rows branch and then pops it.
            If _SecImpr(Bloque).SaltoFinRealizado = False And (SaltoPag = 2 Or SaltoPag = 3) Then
                _SecImpr(Bloque).SaltoFinRealizado = True
                YInicioSubseccion = Y_Act + IncY
                HaySaltoPagina = True
                Exit Function
            End If
            ' The parent's position only moves when something was printed.
            If ObjetosImpresos > 0 Then YInicioSubseccion = Y_Act
            ' Only the top block may pop itself; ReDim Preserve shrinks the stack by one and keeps
            ' the lower levels.
            If _Sec_Niveles = Bloque Then
                _Sec_Niveles -= 1
                ReDim Preserve _SecImpr(_Sec_Niveles)
            Else
                MsgBox("Fallo en el orden de impresión: Bloque actual:" & Bloque & vbCrLf & "Niveles:" & _Sec_Niveles)
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Prints subsection NumeroSubseccion for the current row once. On first use it builds the
    ''' row's condition, pushes the child block and prints it, and it marks the subsection finished
    ''' only when no page break occurred. If the subsection was started earlier but not finished,
    ''' this call does nothing.
    ''' </summary>
    Private Function ZI_ImprimeSubseccion(Informe As __Informe, Condic As String, NumeroSubseccion As Integer, Subseccion As Integer, VariableSubseccion As String, SS As Boolean, Bloque As Integer, Variables() As String, ByRef IncY As Double, ByRef HaySaltoPagina As Boolean, DR As DataRow) As Boolean
        If Subseccion <> 0 And Not _SecImpr(Bloque).LineaSubSeccionTerminada(NumeroSubseccion) Then
            If _SecImpr(Bloque).LineaSubSeccionComenzada(NumeroSubseccion) = False Then
                _SecImpr(Bloque).LineaSubSeccionComenzada(NumeroSubseccion) = True
                Dim CondS As String = DimeCondicionSubSeccion(VariableSubseccion, DR)
                ' SS drops the parent's condition; otherwise the two are joined, e.g. "A=1" and
                ' "B=2" give "A=1 AND B=2", with no AND when either is empty.
                If SS Then
                Else
                    If Condic <> "" And CondS <> "" Then
                        CondS = " AND " & CondS
                    End If
                    CondS = Condic & CondS
                End If
                ZI_AgregarSeccion(_SecImpr, Informe, "S", 0, "S" & Subseccion, CondS)
                ' _Sec_Niveles is now the pushed block, and IncY carries the parent's Y in and the
                ' child's end Y back out.
                ZI_ImprimirSeccion(Informe, _Sec_Niveles, IncY, HaySaltoPagina)
                If _SecImpr(Bloque).LineaSubSeccionTerminada(NumeroSubseccion) = False Then
                    If HaySaltoPagina Then
                        Exit Function
                    Else
                        _SecImpr(Bloque).LineaSubSeccionTerminada(NumeroSubseccion) = True
                    End If
                End If
            Else

            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Prints another report as a separate document through a new ControlImpresion with the same
    ''' configuration. HaySaltoPagina is taken by value, so this call leaves the caller's flag
    ''' unchanged.
    ''' </summary>
    Private Function ZI_ImprimeSubInforme(Informe As __Informe, ByRef CodSubInforme As String, ByRef CondicionSubInforme As String, Variables() As String, HaySaltoPagina As Boolean) As Boolean
        Try
            Dim Imp2 As New ControlImpresion(DB)
            Imp2.NuevoDocumento(CodSubInforme, CondicionSubInforme, Variables)
            Imp2.ImprimeDocumentos(_Configuracion)
            Imp2 = Nothing
            Return True
        Catch ex As Exception
            ' On failure the sub-report flag is cleared and the error is shown, and the function
            ' returns False.
            DarMensaje("Fallo:" & Err.Description)
            _EsSubInforme = False
            MostrarError(ex)
        End Try
    End Function


End Class
