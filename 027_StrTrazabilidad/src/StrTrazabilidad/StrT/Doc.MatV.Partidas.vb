' Shared helpers for a slaughter lot (header table MV_Partidas) and its animal lines
' (MV_PartidasLin). Each builds SQL text, runs it through _Sesion.Db, and turns the first returned
' row into a count, weight, order number or success flag. The undo routines clear a line's
' slaughter order or its classification only after checking the lot's Estado, and the
' classification undo first removes the line's production element. Weight changes are written to
' the line first; ColocarPesos then recalculates that line's nets and rolls every line up into the
' header, so it must follow any change to line weights. Most routines catch errors with
' MostrarError and then return their type's default (0 or False).
Imports System
Imports System.Windows.Forms

Imports DrameZa

Imports SL
Imports SW

Imports StrPrint
Imports StrControles
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class MatV
        '*** LISTA ***** LISTA ***** LISTA ***** LISTA ***** LISTA ***** LISTA ***** 
        '*** LISTA ***** LISTA ***** LISTA ***** LISTA ***** LISTA ***** LISTA ***** 
        '*** LISTA ***** LISTA ***** LISTA ***** LISTA ***** LISTA ***** LISTA ***** 

        Partial Public Class Partidas
            '*** PARTIDAS ***** PARTIDAS ***** PARTIDAS ***** PARTIDAS ***** PARTIDAS
            '*** PARTIDAS ***** PARTIDAS ***** PARTIDAS ***** PARTIDAS ***** PARTIDAS
            '*** PARTIDAS ***** PARTIDAS ***** PARTIDAS ***** PARTIDAS ***** PARTIDAS


            '************** ANULACIONES ********************
            '***********************************************

            Private Shared Function CalculaFormulaCantidad(Partidas As String, Formula As String, PesoDesde As Double, PesoHasta As Double, CondicionLinea As String) As Double

                ' Evaluates a caller-supplied SQL expression, such as an aggregate, over the lines
                ' of the given lots and returns it as a Double. The result is 0 when no row comes
                ' back, and also after an error, because the function then ends without a Return.
                Try
                    Dim Sql As String
                    Sql = "SELECT " & Formula & " FROM MV_PartidasLin L"
                    Sql &= " WHERE L.Id>0 "

                    ' Limits L.Id to the lots listed in Partidas, with ';' as the separator. The
                    ' filter is produced by DimeFiltroSucesivo from that text.
                    Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "Id", Partidas, False, True, ";")

                    ' CondicionLinea is raw SQL appended as an extra AND clause; an empty string
                    ' adds nothing.
                    If CondicionLinea <> "" Then Sql &= " And " & CondicionLinea

                    ' The weight band is half-open, [PesoDesde, PesoHasta), on PesoNetoConOreo.
                    ' With both at 0 there is no band. With Desde=200 and Hasta=0 only >=200
                    ' applies. With Desde=0 and Hasta=300 the filter becomes >=0 AND <300.
                    If (PesoHasta <> 0 Or PesoDesde <> 0) Then
                        Sql &= " And PesoNetoConOreo>=" & _Sesion.Db.SQL.A_Numero(PesoDesde)
                        If PesoHasta <> 0 Then Sql &= " And PesoNetoConOreo<" & _Sesion.Db.SQL.A_Numero(PesoHasta)
                    End If

                    ' DimeValorCampos returns the fields of the first row, or Nothing when there
                    ' is none. Only the first column is read here.
                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then
                        Return 0
                    Else
                        Return _Sesion.Db.A_Double(d(0))
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try


            End Function

            ''' <summary>
            ''' Returns the highest OrdenMatanza among lines slaughtered since the first day of the
            ''' current month, or 0 when there is none or an error occurs. Lines from earlier months
            ''' are never considered. With Clasificado set, only lines that already have a
            ''' classification date count.
            ''' </summary>
            Public Shared Function UltimoOrdenMatanza(Clasificado As Boolean) As Integer
                Try
                    Dim Sql As String = "SELECT TOP 1 OrdenMatanza FROM MV_PartidasLin "
                    ' The lower bound is built as text, "01/" followed by the current month and
                    ' year, so A_Fecha has to read it day-first. Run in a mid-month session, this
                    ' gives day 1 of that month.
                    Sql &= " WHERE FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha("01/" & Format(Now, "MM/yyyy"), False)
                    If Clasificado Then Sql &= " And FechaClasificacion Is Not NULL"
                    Sql &= " ORDER BY OrdenMatanza DESC"
                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If Not d Is Nothing Then Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function



            '''<summary>Anula el orden de matanza, fecha de matanza, crotales, etc.</summary>
            Public Shared Function AnularCrotales(Id As Integer, Linea As Integer) As Boolean
                ' Proceeds only while the lot's Estado is "E", the in-slaughter state named in the
                ' message, and the line is not yet classified. It then clears the slaughter date,
                ' the order number and the three seals of that one line.
                Try
                    Dim Estado As String = DimeValorCampo(Id, "Estado")
                    If Estado <> "E" Then
                        MsgBox("La partida no está en estado 'EN MATANZA' y no puede ser anulado el orden")
                        Exit Function
                    End If

                    If Doc.MatV.Partidas.Linea.EstaClasificado(Id, Linea) Then
                        MsgBox("El animal ya está clasificado. No se puede anular el orden")
                    Else
                        Dim Sql As String = "UPDATE MV_PartidasLin"
                        Sql &= " SET FechaMatanza=NULL"
                        Sql &= ",OrdenMatanza=NULL"
                        Sql &= ",Precinto1=NULL"
                        Sql &= ",Precinto2=NULL"
                        Sql &= ",Precinto3=NULL"
                        Sql &= " WHERE ID=" & Id
                        Sql &= " And Linea=" & Linea
                        ' True only when the update reports exactly one affected row. Any other
                        ' count leaves the result False and shows the message.
                        If _Sesion.Db.EjecutarSql(Sql) = 1 Then
                            AnularCrotales = True
                        Else
                            MsgBox("HUBO ERRORES DESHACIENDO")
                        End If
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Undoes the classification of the most recently classified animal of the current
            ''' month. Any user may do this when ComprobarQueSeaEsteOrden equals that last order;
            ''' otherwise only STR or SYSTEM may. With the default 0 the values never match, because
            ''' a found order is above 0, so a plain call needs one of those two users.
            ''' </summary>
            Public Shared Function AnularClasificacion(Optional ComprobarQueSeaEsteOrden As Integer = 0) As Boolean

                Try
                    Dim OrdenMatanza As Integer = UltimoOrdenMatanza(True)

                    ' Covers both cases: no classified line this month, and an error inside
                    ' UltimoOrdenMatanza, which returns 0.
                    If OrdenMatanza <= 0 Then
                        MsgBox("No se ha encontrado el último número de matanza")
                        Exit Try
                    End If
                    If ComprobarQueSeaEsteOrden = OrdenMatanza Then
                    Else
                        Select Case _ST.Usuario.ToUpper
                            Case "STR", "SYSTEM"
                            Case Else
                                MsgBox("Sólo el usuario STR puede realizar esta opción")
                                Exit Function
                        End Select
                    End If

                    Dim Orden As String = Format(OrdenMatanza, "")
                    Dim IdLista As Integer = 0
                    Dim Linea As Integer = 0
                    Dim IdElem As String = ""
                    ' Uses the same month-start window as UltimoOrdenMatanza, so the order number
                    ' resolves to this month's line. This yields its lot, line number and linked
                    ' element id.
                    If Not DimeDatosDadoOrden(OrdenMatanza, IdLista, Linea, IdElem, New Date(Now.Year, Now.Month, 1)) Then Exit Try

                    ' "D" is the conformed state, which is refused. "E" (in slaughter) is the only
                    ' state allowed through.
                    Select Case DimeValorCampo(IdLista, "Estado").ToUpper
                        Case "D"
                            MsgBox("No se puede anular una clasificación de una partida conformada")
                            Exit Function
                        Case "E"
                        Case Else
                            MsgBox("No se puede anular una clasificación de una partida que no esté en matanza")
                            Exit Function
                    End Select

                    ' Any answer other than Yes leaves both the element and the line untouched.
                    If MsgBox("¿Está seguro de que desea ANULAR LA CLASIFICACION DEL ANIMAL " & Orden & "?" & vbCrLf & _
                              "Este proceso NO es reversible" & vbCrLf & _
                              "ASEGURESE DE RETIRAR LAS ETIQUETAS CORRESPONDIENTES *****", _
                              MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Try

                    ' The line is cleared only if the element was removed. When removal fails, the
                    ' line keeps its classification and its IdElem, so the two stay consistent.
                    If _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdElem, False, "", True, False, False, True, "") Then

                        ' Weights are reset to 0 rather than NULL, and IdElem is cleared along
                        ' with the classification fields. The line then looks unweighed and
                        ' unclassified.
                        Dim Sql As String = "UPDATE MV_PartidasLin SET"
                        Sql &= " FechaClasificacion=NULL"
                        Sql &= ",FechaClasificacion_SH=NULL"
                        Sql &= ",UsuarioClasificacion=NULL"
                        Sql &= ",TipoClasificacion=NULL"
                        Sql &= ",Clasificacion=NULL"
                        Sql &= ",ClasifColor=NULL"
                        Sql &= ",Tara=0"
                        Sql &= ",PesoBruto=0"
                        Sql &= ",PesoNeto=0"
                        Sql &= ",IdElem=NULL"

                        Sql &= " WHERE Id=" & IdLista
                        Sql &= " AND Linea=" & Linea
                        If _Sesion.Db.EjecutarSql(Sql) Then
                            AnularClasificacion = True
                        Else
                            MsgBox("Hubo errores actualizando la clasificación")
                        End If
                    Else
                        MsgBox("Hubo errores borrando el elemento del almacén")
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>An animal taken out of its lot with its incidences (the lot's totals: ColocarPesos).</summary>
            Public Shared Sub BorrarLinea(Id As Integer, Linea As Integer)
                ' Incidences are deleted before the line itself. There is no Try here, so a
                ' database error reaches the caller.
                EjecutarParam(_Sesion.Db, "DELETE FROM MV_Incidencias WHERE Id=@p0 AND Linea=@p1", Id, Linea)
                EjecutarParam(_Sesion.Db, "DELETE FROM MV_PartidasLin WHERE Id=@p0 AND Linea=@p1", Id, Linea)
            End Sub

            ''' <summary>
            ''' Recalculates one line's nets and then the lot totals. Example: PesoBruto 300, Tara
            ''' 20, incidences summing 10 and PorcOreo 2 give PesoNeto_SD 280 and PesoNeto 270.
            ''' PesoNetoConOreo is then 0.98*270 = 264.6, or 264 when FLOOR applies. It returns True
            ''' only when the header update succeeds.
            ''' </summary>
            Public Shared Function ColocarPesos(Id As Integer, Optional Linea As Integer = 0) As Boolean
                Try
                    Dim Sql As String
                    Dim d As Object()

                    ' With Linea 0 only the header totals are recomputed. A negative Linea passes
                    ' this test, but the later Linea>0 check then drops the line filter, so the
                    ' update reaches every line of the lot.
                    If Linea <> 0 Then
                        Sql = "SELECT SUM(NetoDecomisado)"
                        Sql &= " FROM MV_Incidencias"
                        Sql &= " WHERE Id=" & Id.ToString
                        Sql &= " AND Linea=" & Linea.ToString
                        ' Sums the condemned weight over this line's incidences. A missing row is
                        ' taken as zero.
                        d = _Sesion.Db.DimeValorCampos(Sql)
                        Dim NetoDecomisado As Double
                        If d Is Nothing Then
                            NetoDecomisado = 0
                        Else
                            NetoDecomisado = _Sesion.Db.A_Double(d(0))
                        End If

                        Sql = "UPDATE MV_PartidasLin SET"
                        ' Within one UPDATE, every right-hand side sees the old values. That is
                        ' why the later expressions repeat COALESCE instead of relying on the
                        ' normalised PesoBruto and Tara.
                        Sql &= " PesoBruto=COALESCE(PesoBruto,0)"
                        Sql &= ",Tara=COALESCE(Tara,0)"
                        Sql &= ",NetoDecomisado=" & _Sesion.Db.SQL.A_Numero(NetoDecomisado)
                        Sql &= ",PesoNeto_SD=COALESCE(PesoBruto,0)-COALESCE(Tara,0)"
                        Sql &= ",PesoNeto=COALESCE(PesoBruto,0)-COALESCE(Tara,0)-" & _Sesion.Db.SQL.A_Numero(NetoDecomisado)
                        ' PorcOreo is a percentage taken off the net after condemned weight. For
                        ' example, 2 gives a factor of 0.98.
                        Dim PesoOreo As String = "(1-COALESCE(PorcOreo,0)/100)*(COALESCE(PesoBruto,0)-COALESCE(Tara,0)-" & _Sesion.Db.SQL.A_Numero(NetoDecomisado) & ")"
                        ' When the MatVRedondeoFloor setting is non-zero, the result is rounded
                        ' down to a whole number.
                        If _ST.Core.ParametroConfiguracion("MatVRedondeoFloor").A_Integer <> 0 Then
                            Sql &= ",PesoNetoConOreo=FLOOR(" & PesoOreo & ")"
                        Else
                            Sql &= ",PesoNetoConOreo=" & PesoOreo
                        End If
                        Sql &= " WHERE Id=" & Id.ToString
                        If Linea > 0 Then Sql &= " AND Linea=" & Linea.ToString

                        _Sesion.Db.EjecutarSql(Sql)

                    End If


                    '==== Una vez actualizadas las líneas , actualizamos las sumas de la cabecera:

                    Sql = "SELECT COUNT(L.ID),SUM(L.NetoDecomisado)"
                    ' These totals cover all lines of the lot, whatever Linea was passed. Header
                    ' figures are therefore always rebuilt from scratch, not adjusted.
                    Sql &= ",SUM(L.PesoNeto_SD),SUM(L.PesoNeto)"
                    Sql &= ",SUM(L.PesoNetoConOreo)"
                    Sql &= " FROM MV_Partidas JOIN MV_PartidasLin L"
                    Sql &= " ON MV_Partidas.Id=L.Id"
                    Sql &= " WHERE MV_Partidas.Id=" & Id.ToString
                    ' An aggregate without GROUP BY returns one row even for a lot with no lines.
                    ' In that case the header is overwritten with a count of 0.
                    d = _Sesion.Db.DimeValorCampos(Sql)

                    If Not d Is Nothing Then
                        Sql = "UPDATE MV_Partidas SET"
                        Sql &= " N_Animales=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Integer(d(0)))
                        Sql &= ",NetoDecomisado=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(d(1)))

                        Sql &= ",PesoNeto_SD=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(d(2)))
                        Sql &= ",PesoNeto=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(d(3)))
                        Sql &= ",PesoNetoConOreo=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(d(4)))
                        Sql &= " FROM MV_Partidas"
                        Sql &= " WHERE Id=" & Id.ToString
                        If _Sesion.Db.EjecutarSql(Sql) Then
                            Return True
                        Else
                            MsgBox("Error actualizando cabecera" & vbCrLf & Sql)
                        End If
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Needs the Acceso_Matanza_Vacuno permission. It offers the current gross weight for
            ''' editing and stores the typed value. It then returns ColocarPesos for that line, so
            ''' the nets and the header follow the new weight. Cancelling the prompt returns False.
            ''' </summary>
            Public Shared Function PantallaModificarPeso(Id As Integer, Linea As Integer) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Acceso_Matanza_Vacuno", True) Then Return False

                    Dim Ss As String = Doc.MatV.Partidas.Linea.DimeValorCampo(Id, Linea, "PesoBruto")
                    Dim S As String = Ss

                    If StrInputBox("Partida:" & Id & "Linea:" & Linea & "   PESO BRUTO", S, True, False, "", False, False, True, False) Then

                        Dim DblPeso As Double = S.A_Double

                        Dim Sql As String

                        Sql = "UPDATE MV_PartidasLin SET PesoBruto=" & _Sesion.Db.SQL.A_Numero(DblPeso)
                        Sql &= " WHERE Id=" & Id.ToString & " AND Linea=" & Linea.ToString

                        If _Sesion.Db.EjecutarSql(Sql) Then
                            Return ColocarPesos(Id, Linea)
                        Else
                            MsgBox("Error ejecutando SQL:" & Sql)
                        End If

                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            '''<summary>Da los datos de un crotal dado su orden de matanza: Número de lista y linea en la que está</summary>
            Public Shared Function DimeDatosDadoOrden(
                                        OrdenMatanza As Integer,
                                        ByRef RespId As Integer, ByRef RespLinea As Integer, Optional ByRef RespIdElem As String = "",
                                        Optional DesdeFecha As Date = #12:00:00 AM#) As Boolean
                ' The default DesdeFecha has year 1, so no date filter is applied unless a later
                ' date is passed. The ByRef outputs are left unchanged and False is returned when
                ' no line has that order.
                Try
                    Dim Sql As String
                    Sql = "SELECT Id,Linea,IdElem FROM MV_PartidasLin"
                    Sql &= " WHERE OrdenMatanza=" & OrdenMatanza
                    If DesdeFecha.Year > 1900 Then Sql &= " AND FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha(DesdeFecha, False)
                    Sql &= " ORDER BY OrdenMatanza DESC"
                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try

                    RespId = _Sesion.Db.A_Integer(d(0))
                    RespLinea = _Sesion.Db.A_Integer(d(1))
                    ' DBNull.ToString gives an empty string, so an unclassified line yields an
                    ' empty IdElem.
                    RespIdElem = d(2).ToString
                    DimeDatosDadoOrden = True
                Catch ex As Exception
                    MostrarError(ex)
                End Try

            End Function

            ''' <summary>
            ''' Counts the lines of one lot whose Clasificacion is still NULL.
            ''' </summary>
            Public Shared Function DimeNumeroAnimalesPendientesClasificar(Id As Integer) As Integer
                Try
                    Dim Sql As String = "SELECT Count(L.Linea) FROM MV_Partidas C,MV_PartidasLin L"
                    Sql &= " WHERE C.Id=L.Id"
                    Sql &= " AND L.Clasificacion IS NULL"
                    Sql &= " AND C.Id=" & Id.ToString

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function


            ''' <summary>
            ''' Looks up the animal's tag in MV_Calidad. Whenever the slaughter date is valid, it
            ''' copies that date there. The line is flagged ProgramaCalidad=1 and True is returned
            ''' only if the animal is at most 24 months old at slaughter and joined fattening at
            ''' least 90 days before. Any error is swallowed and False is returned.
            ''' </summary>
            Public Shared Function EstaEnProgramaCalidad(Id As Integer, Linea As Integer) As Boolean
                Try
                    Dim Crotal As String = DimeValorCampoLinea(Id, Linea, "Crotal")
                    Dim Sql As String = "SELECT * FROM MV_Calidad WHERE Crotal=" & _Sesion.Db.SQL.PonComillas(Crotal)
                    Dim dr As DataRow = _Sesion.Db.DimeDataRow(Sql)
                    If dr Is Nothing Then Return False

                    Dim F_SalidaString As String = DimeValorCampoLinea(Id, Linea, "FechaMatanza")
                    Dim F_EntradaString As String = DimeValorCampoLinea(Id, Linea, "FechaNacimiento")


                    If IsDate(F_SalidaString) Then
                        Dim F_Salida As Date = F_SalidaString
                        Sql = "UPDATE MV_Calidad SET FechaMatanza=" & _Sesion.Db.SQL.A_Fecha(F_Salida, False)
                        Sql &= " WHERE Crotal=" & _Sesion.Db.SQL.PonComillas(Crotal)
                        _Sesion.Db.EjecutarSql(Sql)
                    End If

                    Dim F_EntradaCebo As String = dr.Item("FechaIncorporacion").ToString

                    If IsDate(F_EntradaCebo) And IsDate(F_EntradaString) Then
                        ' The age in days is birth to slaughter, taken as an absolute value. If
                        ' the slaughter text is not a date, CDate throws and the result is False.
                        Dim DiasDifFE As Int32 = Convert.ToInt32(Math.Abs(Math.Floor(DateDiff(DateInterval.Day, CDate(F_EntradaString), CDate(F_SalidaString)))))
                        ' Months are whole 30-day blocks. 745 days gives 24.83, which floors to 24
                        ' and qualifies; 750 days gives 25, which does not.
                        Dim MesesDifFE As Integer = Math.Floor(DiasDifFE / 30)

                        'No entra con más de 24 meses
                        If MesesDifFE <= 24 Then
                            'No entra menos de 3 meses antes de su entrada en sacrificio
                            If Math.Abs(DateDiff(DateInterval.Day, CDate(F_SalidaString), CDate(F_EntradaCebo))) >= 90 Then
                                'Marca el crotal para ser clasificado hoy en calidad aparte
                                Sql = "UPDATE MV_PartidasLin SET ProgramaCalidad=1 WHERE Id=" & Id.ToString & " AND Linea=" & Linea.ToString
                                _Sesion.Db.EjecutarSql(Sql)
                                DarMensaje("CALIDAD!!")
                                Return True
                            Else
                                'No entra menos de 3 meses antes de su entrada en sacrificio
                                Return False
                            End If
                        End If

                    End If

                Catch ex As Exception

                End Try
            End Function

            ''' <summary>
            ''' Counts the lines of one lot that have no slaughter date yet.
            ''' </summary>
            Public Shared Function DimeNumeroAnimalesPendientesSacrificio(Id As Integer) As Integer
                Try
                    Dim Sql As String = "SELECT Count(L.Linea) FROM MV_Partidas C,MV_PartidasLin L"
                    Sql &= " WHERE C.Id=L.Id"
                    Sql &= " AND C.Id=" & Id.ToString & " AND L.FechaMatanza IS NULL"

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Counts unslaughtered lines across every lot whose Estado is "E".
            ''' </summary>
            Public Shared Function DimeNumeroAnimalesPendientes() As Integer
                Try
                    Dim Sql As String = "SELECT Count(L.Linea) FROM MV_Partidas C,MV_PartidasLin L"
                    Sql &= " WHERE C.Id=L.Id"
                    Sql &= " AND (C.ESTADO=" & _Sesion.Db.SQL.PonComillas("E") & " AND L.FechaMatanza IS NULL)"

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function


            ''' <summary>
            ''' Counts classified lines whose FechaMatanza equals the given date as A_Fecha renders
            ''' it, across all lots.
            ''' </summary>
            Public Shared Function DimeNumeroAnimalesClasificados(Fecha As Date) As Integer
                Try
                    Dim Sql As String = "SELECT Count(L.Linea) FROM MV_Partidas C,MV_PartidasLin L"

                    Sql &= " WHERE C.Id=L.Id"
                    Sql &= " AND (L.Clasificacion IS NOT NULL AND L.FechaMatanza=" & _Sesion.Db.SQL.A_Fecha(Fecha, False) & ")"

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Matches by calendar year and month of FechaMatanza over all lots, whatever their
            ''' state.
            ''' </summary>
            Public Shared Function DimeNumeroAnimalesMes(Fecha As Date) As Integer
                Try
                    Dim Sql As String = "SELECT Count(L.Linea) FROM MV_PartidasLin L"

                    Sql &= " WHERE YEAR(L.FechaMatanza)=" & Format(Fecha, "yyyy")
                    Sql &= " AND MONTH(L.FechaMatanza)=" & Format(Fecha, "MM")

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' The OR counts lines of lots in state "E" plus lines slaughtered on Fecha in any lot.
            ''' A line meeting both conditions is still counted once.
            ''' </summary>
            Public Shared Function DimeNumeroAnimales(Fecha As Date) As Integer
                Try
                    Dim Sql As String = "SELECT Count(L.Linea) FROM MV_Partidas C"
                    Sql &= " JOIN MV_PartidasLin L ON C.Id=L.Id"
                    Sql &= " WHERE (C.ESTADO=" & _Sesion.Db.SQL.PonComillas("E") & " OR L.FechaMatanza=" & _Sesion.Db.SQL.A_Fecha(Fecha, False) & ")"

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' This overload counts by lot instead of by date. SoloLosClasificados restricts the
            ''' count to lines that have a Clasificacion.
            ''' </summary>
            Public Shared Function DimeNumeroAnimales(Id As Integer, Optional SoloLosClasificados As Boolean = False) As Integer
                Try
                    Dim Sql As String = "SELECT Count(linea) FROM MV_PartidasLin"
                    Sql &= " WHERE Id=" & Id

                    If SoloLosClasificados Then Sql &= " AND Clasificacion IS NOT NULL"

                    Dim d As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If d Is Nothing Then Exit Try
                    Return _Sesion.Db.A_Integer(d(0))
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' When Conf carries no format, preview is forced and the format comes from the
            ''' MatVFmtLiqPrevista setting. An empty setting only shows a warning. The lot is marked
            ''' Liquidado=1 before printing, whatever the print result, and the print result is
            ''' returned.
            ''' </summary>
            Friend Shared Function ImprimirLiqPrevistaDX(Id As Integer,
                                                 Optional Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing,
                                                 Optional NoFinalizarImpresion As Boolean = False,
                                                 Optional ByRef StrInf As ControlImpresion = Nothing) As Boolean

                If Conf.Formato = "" Then
                    Conf.VistaPrevia = True
                    Dim Fmt As String = _ST.Core.ParametroConfiguracion("MatVFmtLiqPrevista")
                    If Fmt = "" Then
                        MsgBox("No se ha definido el formato (MatVFmtLiqPrevista)")
                    End If

                    Conf.Formato = Fmt
                End If

                Actualizar(Id, "Liquidado", 1)
                Return _ST.Core.Empresa.MatV.Partidas.ImprimirPartida(Id, Conf, NoFinalizarImpresion, StrInf)


            End Function

        End Class

    End Class

End Class
End Namespace
