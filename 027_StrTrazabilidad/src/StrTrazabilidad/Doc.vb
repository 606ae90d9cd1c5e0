' Manages deposit notes stored as a header in TB_DEPO_CAB, lines in TB_DEPO_LIN and weighed
' elements in TB_DEPO_ELEM. Each element is linked to its entry note through COD_DEPO_E and to an
' exit note through COD_DEPO_S, and its process records in TB_DEPO_ELEM_PROC are keyed by element
' ID. Splitting a weighing goes from PreguntarDividirPesadaDepo or the FDepoDividir dialog into
' DivideElemDepo, which creates the new element, reduces the original and then calls
' DivideProcesoDepo to share the process records. ComprobarFechaFin closes entry notes whose
' elements have all left, BorrarDeposito removes a note with its dependent rows, and
' IncrementaLineaDepo adjusts line totals and values. All database access goes through the shared
' _Sesion.Db, with text quoted by PonComillas and numbers written by A_Numero.
Option Strict Off
Option Explicit On

Imports SL.DbUtil
Imports SW.StrUtil
Imports SW.Util
Imports NorsaNia
Imports StrTrazabilidad.StrT
Imports CalriRia.StrT

Namespace StrTrazabilidad
Namespace StrT
Partial Public Class Doc

    Partial Public Class Depo


        ''' <summary>
        ''' Sets FECHA_FIN on an entry note once every element it brought in has an exit note. For
        ''' an exit note it re-checks each entry note whose elements it took out, by calling itself
        ''' with each of those codes. Errors go to MostrarError rather than being thrown.
        ''' </summary>
        Public Shared Function ComprobarFechaFin(ByRef CodDepo As String) As Boolean
            Try
                Dim Sql As String
                ' The query is built before the empty check but only runs for a non-empty code.
                Sql = "SELECT TIPO_DOC FROM TB_DEPO_CAB WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo)
                If CodDepo <> "" Then
                    Dim v() = _Sesion.Db.DimeValorCampos(Sql)
                    If v IsNot Nothing Then
                        Dim tp As String = v(0).ToString
                        Select Case tp.ToUpper
                            Case "E" '--ENTRADAS
                                ' An element still in stock has COD_DEPO_S null, so any such row
                                ' keeps the entry note open.
                                Sql = "SELECT COD_DEPO_E FROM TB_DEPO_ELEM WHERE COD_DEPO_E=" & _Sesion.Db.SQL.PonComillas(CodDepo) & " AND COD_DEPO_S IS NULL"
                                Dim t_elem = _Sesion.Db.DataTable(Sql)
                                If t_elem Is Nothing OrElse t_elem.Rows.Count = 0 Then
                                    ' The close date is the current date from _ST.Core.Fecha; an
                                    ' update touching zero rows is reported to the user.
                                    If _Sesion.Db.EjecutarSql("UPDATE TB_DEPO_CAB SET FECHA_FIN=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha) &
                                                            " WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo)) = 0 Then
                                        MsgBox("Error al finalizar entrada: " & CodDepo)
                                    End If
                                End If
                            Case "S" '--SALIDAS
                                ' DISTINCT makes each entry note get checked once even when this
                                ' exit took several of its elements.
                                Sql = "SELECT DISTINCT COD_DEPO_E FROM TB_DEPO_ELEM WHERE COD_DEPO_S=" & _Sesion.Db.SQL.PonComillas(CodDepo)
                                Dim t_elem = _Sesion.Db.DataTable(Sql)
                                If t_elem Is Nothing OrElse t_elem.Rows.Count = 0 Then Exit Function
                                For Each lin As DataRow In t_elem.Rows
                                    ' Passing the expression lin(0).ToString to the ByRef
                                    ' parameter hands over a temporary, so the row values are not
                                    ' changed by the call.
                                    ComprobarFechaFin(lin(0).ToString)
                                Next
                        End Select
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Asks for confirmation and then the administrator key before deleting anything. Returns
        ''' True only when the header row itself was deleted, and each step reports its affected row
        ''' count through DarMensaje.
        ''' </summary>
        Shared Function BorrarDeposito(CodDeposito As String) As Boolean
            Try
                If MsgBox("¿Está seguro de borrar el albarán de depósito " & CodDeposito & " y todas las pesadas correspondientes?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If _ST.Core.ClaveAdministradorOK() Then
                        Dim n As Integer = 0
                        Dim Sql As String
                        Dim CodSql As String = _Sesion.Db.SQL.PonComillas(CodDeposito)
                        ' Element IDs are read first because process rows are keyed by element ID
                        ' and could not be found once the elements are deleted.
                        Dim t_elem = _Sesion.Db.DataTable("SELECT ID FROM TB_DEPO_ELEM WHERE COD_DEPO_E=" & CodSql)
                        If t_elem IsNot Nothing AndAlso t_elem.Rows.Count > 0 Then
                            For Each r As DataRow In t_elem.Rows
                                Dim Id As String = r(0).ToString
                                n += _Sesion.Db.EjecutarSql("DELETE FROM TB_DEPO_ELEM_PROC WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id))
                            Next
                            DarMensaje(CStr(n) & " procesos borrados")
                        End If
                        n = _Sesion.Db.EjecutarSql("DELETE FROM TB_DEPO_ELEM WHERE COD_DEPO_E=" & CodSql)
                        DarMensaje(CStr(n) & " pesadas borradas")
                        ' Elements that left through this note as an exit are not deleted but
                        ' returned to stock by clearing their exit date, exit note, exit line and
                        ' mark.
                        n = _Sesion.Db.EjecutarSql("UPDATE TB_DEPO_ELEM SET FECHA_SALIDA=NULL,COD_DEPO_S=NULL,LINEA_S=NULL,Marcado=NULL WHERE COD_DEPO_S=" & CodSql)
                        DarMensaje(CStr(n) & " salidas actualizadas")
                        n = _Sesion.Db.EjecutarSql("DELETE FROM TB_DEPO_LIN WHERE COD_DEPO=" & CodSql)
                        DarMensaje(CStr(n) & " líneas borradas")
                        n = _Sesion.Db.EjecutarSql("DELETE FROM TB_DEPO_CONC WHERE COD_DEPO=" & CodSql)
                        DarMensaje(CStr(n) & " conceptos borradas")
                        n = _Sesion.Db.EjecutarSql("DELETE FROM TB_DEPO_CAB WHERE COD_DEPO=" & CodSql)
                        DarMensaje(CStr(n) & " cabecera borrada")
                        ' n holds only the header delete count here, so a note with no header row
                        ' returns False even when other rows were removed.
                        If n <> 0 Then Return True
                    End If
                Else
                    DarMensaje("Cancelado")
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Interactive split of one weighing: asks the net weight, tara and number of packages that
        ''' leave, then hands them to DivideElemDepo. Returns the new element ID, or an empty string
        ''' on cancel, unknown ID, invalid weight or failure.
        ''' </summary>
        Public Shared Function PreguntarDividirPesadaDepo(Id As String, Optional Confirmar As Boolean = False) As String
            Try
                Dim NewId As String = ""
                If Id <> "" Then
                    If Confirmar Then
                        If MsgBox("¿Desea dividir la pesada " & Id & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Else
                            DarMensaje("Cancelado")
                            Return ""
                        End If
                    End If
                    ' Net weight is computed in SQL as BRUTO-TARA; v(2) only feeds the package
                    ' prompt text.
                    Dim Sql = "SELECT BRUTO-TARA,TARA,N_BULTOS FROM TB_DEPO_ELEM WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                    Dim v As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If v Is Nothing Then
                        MsgBox("Id no encontrado:" & Id)
                    Else
                        Dim PesoNeto = _Sesion.Db.A_Double(v(0))
                        Dim Tara = _Sesion.Db.A_Double(v(1))
                        ' vv starts as the whole net weight and is read after the prompt as the
                        ' weight that leaves.
                        Dim vv = Format(PesoNeto, "")

                        If StrInputBox("Peso neto que sale:", vv, True) Then
                            Dim TaraNueva = "0"
                            ' The tara prompt appears only when the weighing has a tara; otherwise
                            ' the split part carries tara 0.
                            If Tara <> 0 Then
                                ' The full original tara is offered only when the entered weight
                                ' still equals the whole net weight; under Option Strict Off this
                                ' compares the string with the Double.
                                If vv = PesoNeto Then TaraNueva = Format(Tara, "")
                                If Not StrInputBox("Tara que sale (había originalmente " & Tara & ")", TaraNueva, False) Then
                                    MsgBox("Cancelado")
                                    Return ""
                                End If
                            End If
                            Dim NuevoPeso = CDbl(vv)
                            Dim NuevaTara = CDbl(TaraNueva)
                            ' Example with net 1000: entering 0 cancels, 1000 is refused as the
                            ' whole weight, 1200 is refused as too large, and 400 goes on to the
                            ' split.
                            Select Case NuevoPeso
                                Case 0 : DarMensaje("CANCELADO")
                                Case PesoNeto : MsgBox("COINCIDE CON EL PESO TOTAL. NO PUEDO DIVIDIR.")
                                Case Is > PesoNeto : MsgBox("CANCELADO: El peso a dividir debe ser menor al existente")
                                Case Else
                                    ' The answer defaults to 1 and is converted implicitly to
                                    ' Double under Option Strict Off.
                                    Dim NuevosBultos As Double = InputBox("Nº de bultos que salen (había " & v(2).ToString & "):", , 1)
                                    NewId = DivideElemDepo(Id, NuevoPeso, NuevosBultos, NuevaTara)
                                    If NewId <> "" Then
                                        Return NewId
                                    Else
                                        MsgBox("Error al dividir la pesada " & Id)
                                    End If
                            End Select
                        End If
                    End If
                End If
                Return ""
            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Opens an administrator-only editor for the header, lines or elements of one deposit
        ''' note; for other users nothing opens. The detail view shows elements for which the note
        ''' is either the entry or the exit.
        ''' </summary>
        Public Shared Function WinPantallaEditarRegistros(tipoRegistros As tiposRegistros,
                                                          CodDepo As String) As Boolean
            Try
                If _ST.Core.Sistema.EsAdministrador Then
                    Select Case tipoRegistros
                        Case tiposRegistros.Cabecera
                            Dim FRegsD As New DorraLor.FEdicion(_Sesion.Db, "Cabecera de depósito", "RegDepoCab", "*",
                                                             "TB_DEPO_CAB", "COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo),
                                                             True, True, True)
                            FRegsD.ShowDialog()
                        Case tiposRegistros.Lineas
                            Dim Sql = "SELECT * FROM TB_DEPO_LIN WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo) & " ORDER BY NUM_LINEA"
                            DorraLor.XtraGridManager.MostrarGrid_Edicion("Líneas de depósito",
                                                                    Sql, _Sesion.Db, True, "RegDepoLin")
                        Case tiposRegistros.Detalle
                            Dim sqLConsulta = "SELECT * FROM TB_DEPO_ELEM WHERE COD_DEPO_E=" & _Sesion.Db.SQL.PonComillas(CodDepo) &
                                                " OR COD_DEPO_S=" & _Sesion.Db.SQL.PonComillas(CodDepo) & " ORDER BY ID"

                            DorraLor.XtraGridManager.MostrarGrid_Edicion("Detalle de depósito",
                                                                    sqLConsulta, _Sesion.Db, True, "RegDepoElem")
                        Case Else
                            MsgBox("Tipo de registros incorrecto" & vbCrLf &
                                   tipoRegistros.ToString)
                    End Select
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Same split through the FDepoDividir dialog; the new ID is read from z_NuevoId only when
        ''' the dialog closes with OK.
        ''' </summary>
        Public Shared Function WinPantallaDividir(Id As String) As String
            Try
                Dim F As New FDepoDividir(Id)
                If F.ShowDialog = Windows.Forms.DialogResult.OK Then Return F.z_NuevoId
                Return ""
            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Shares the process records of the original element with the split-off element NuevoId.
        ''' Each record is copied to NuevoId through RegistrarProceso, and the original record keeps
        ''' only the remaining packages, with BRUTO_S and TARA_S scaled by the remaining share.
        ''' Returns True only when no record failed.
        ''' </summary>
        Public Shared Function DivideProcesoDepo(IdInicial As String, NuevoId As String) As Boolean
            Try
                Dim c As Integer = 0
                Dim Fallos As Integer = 0
                Dim NuevoIdPortadorAnterior As Integer

                ' The package count of the new element is taken as the number moved off each
                ' process record, so DivideElemDepo must have written that element first.
                Dim v As Object() = DimeValorCamposElem(NuevoId, "N_BULTOS")
                If v Is Nothing Then
                    MsgBox("No se ha encontrado el registro del nuevo ID: " & NuevoId)
                    Return False
                End If
                ' CInt rounds a fractional package count to a whole number.
                NuevoIdPortadorAnterior = CInt(v(0))

                Dim SqL As String = "SELECT IdReg,Proceso,Fecha,N_BULTOS,BRUTO_S,TARA_S"
                SqL &= ",Observaciones,Ubicacion,Usuario,FechaHora"
                SqL &= " FROM TB_DEPO_ELEM_PROC WHERE ID=" & _Sesion.Db.SQL.PonComillas(IdInicial)
                Dim t_elem = _Sesion.Db.DataTable(SqL)
                If t_elem IsNot Nothing AndAlso t_elem.Rows.Count > 0 Then
                    For Each r As DataRow In t_elem.Rows
                        Dim IdReg As Integer = _Sesion.Db.A_Integer(r(0))
                        Dim Proceso As String = r(1).ToString
                        Dim Fecha As Date = r(2)
                        Dim PalletsOPaquetes As Double = _Sesion.Db.A_Double(r(3))
                        Dim BrutoS As Double = _Sesion.Db.A_Double(r(4))
                        Dim TaraS As Double = _Sesion.Db.A_Double(r(5))
                        Dim Observaciones As String = r(6).ToString
                        Dim Ubicacion As String = r(7).ToString
                        Dim Usuario As String = r(8).ToString
                        Dim FechaHora As Date
                        ' A missing or invalid FechaHora falls back to the process date.
                        If IsDate(r(9)) Then
                            FechaHora = r(9)
                        Else
                            FechaHora = Fecha
                        End If

                        ' A record with zero packages counts as a failure and is left unchanged,
                        ' which also keeps the division below from using zero.
                        If PalletsOPaquetes = 0 Then
                            Fallos += 1
                            MsgBox("El registro de proceso: " & IdReg & " no tiene bultos")
                        Else
                            ' Example: a record with 10 packages, BRUTO_S 500 and TARA_S 50, with
                            ' 4 packages moved, gets P = 0.6 and becomes 6 packages, BRUTO_S 300
                            ' and TARA_S 30.
                            Dim P As Double = (PalletsOPaquetes - NuevoIdPortadorAnterior) / PalletsOPaquetes
                            _Sesion.Depositos.DepProcesos.RegistrarProceso(NuevoId, Fecha, Proceso, Ubicacion, Observaciones, Usuario, FechaHora)
                            SqL = "UPDATE TB_DEPO_ELEM_PROC SET"
                            SqL &= " N_BULTOS=" & _Sesion.Db.SQL.A_Numero(PalletsOPaquetes - NuevoIdPortadorAnterior)
                            SqL &= ",BRUTO_S=" & _Sesion.Db.SQL.A_Numero(BrutoS * P)
                            SqL &= ",TARA_S=" & _Sesion.Db.SQL.A_Numero(TaraS * P)
                            SqL &= " WHERE IdReg=" & IdReg.ToString
                            ' The affected row count is used as a Boolean, so an update touching
                            ' zero rows counts as a failure.
                            If _Sesion.Db.EjecutarSql(SqL) Then
                                c += 1
                            Else
                                Fallos += 1
                            End If
                        End If
                    Next
                End If
                If Fallos = 0 Then Return True
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Splits one element: a new element with PesoNeto, Tara and Bultos is recorded under the
        ''' same entry note, and the original is reduced by the same amounts. Returns the new ID, or
        ''' an empty string when the original is not found or either write fails.
        ''' </summary>
        Public Shared Function DivideElemDepo(Id As String, PesoNeto As Double, Bultos As Double, Optional Tara As Double = 0) As String
            Try
                Dim Sql As String = "SELECT COD_DEPO_E,FECHA_ENTRADA,COD_ARTICULO,BRUTO,N_BULTOS,UBICACION,ENVASE,DUA,TARA,LOTE,LOTE2,POSICION,KG_POR_BULTO,FAMILIA,CODIGO_ADUANA,NUM_PALET,BRUTO_S,TARA_S "
                Sql &= "FROM TB_DEPO_ELEM WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                Dim v As Object() = _Sesion.Db.DimeValorCampos(Sql)
                If v Is Nothing Then
                    MsgBox("Pesada no encontrada: " & Id)
                    Return ""
                End If
                Dim CodDepoEntrada As String = v(0).ToString
                Dim fechaentrada As Date
                ' If the stored entry date is not a date, fechaentrada keeps the default Date
                ' value.
                If IsDate(v(1)) Then
                    fechaentrada = CDate(v(1))
                End If
                Dim CodArt As String = v(2).ToString
                Dim Bruto As Double = _Sesion.Db.A_Double(v(3))
                Dim N_Bultos = _Sesion.Db.A_Double(v(4))
                Dim Ubicacion = v(5).ToString
                Dim Envase = v(6).ToString
                Dim Dua = v(7).ToString
                Dim Taraorg = _Sesion.Db.A_Double(v(8))
                Dim Lote = _Sesion.Db.A_Integer(v(9))
                Dim Lote2 = v(10).ToString
                Dim Posicion = v(11).ToString
                Dim KgBulto = _Sesion.Db.A_Double(v(12))
                Dim Familia = v(13).ToString
                Dim CodigoAduana = v(14).ToString
                Dim Palet = _Sesion.Db.A_Integer(v(15))
                Dim BrutoS = _Sesion.Db.A_Double(v(16))
                Dim TaraS = _Sesion.Db.A_Double(v(17))

                ' Exit weights BRUTO_S and TARA_S are split by package share, not by weight.
                ' Example: with 10 packages and BRUTO_S 200, moving 4 gives 80 to the new element
                ' and leaves 120 on the original.
                Dim Pbultos As Double = Bultos / N_Bultos
                Dim NewBrutoS As Double = BrutoS * Pbultos
                Dim NewTaraS As Double = TaraS * Pbultos
                Dim NewBrutoSDepo As Double = BrutoS - NewBrutoS
                Dim NewTaraSDepo As Double = TaraS - NewTaraS

                ' The new element's gross is PesoNeto + Tara, and its remark points back to the
                ' source ID.
                Dim NewId As String = GrabarElemDeposito(CodDepoEntrada, fechaentrada, CodArt, "", Tara, PesoNeto + Tara, Bultos,
                                          Ubicacion, Envase, "Pesada origen " & Id, "", False, Dua,
                                          Posicion, Lote, Lote2, KgBulto,
                                          Familia, CodigoAduana, 0, Palet, "", CDbl(NewBrutoS), CDbl(NewTaraS))

                If NewId <> "" Then
                    ' Formatting with FormatoPeso and converting back to Double rounds the
                    ' remaining gross. Example: gross 1050, tara 50 and 10 packages, split with
                    ' net 400, tara 20 and 4 packages, leaves gross 630, tara 30 and 6 packages.
                    Dim NewBruto As Double = Format(Bruto - PesoNeto - Tara, _ST.Core.FormatoPeso)
                    Dim NewTara = Taraorg - Tara
                    Dim NewN_Bultos As Double = Format(N_Bultos - Bultos, "")
                    Sql = "UPDATE TB_DEPO_ELEM SET"
                    Sql &= " BRUTO=" & _Sesion.Db.SQL.A_Numero(NewBruto)
                    Sql &= ",N_BULTOS=" & _Sesion.Db.SQL.A_Numero(NewN_Bultos)
                    Sql &= ",TARA=" & _Sesion.Db.SQL.A_Numero(NewTara)
                    Sql &= ",BRUTO_S=" & _Sesion.Db.SQL.A_Numero(NewBrutoSDepo)
                    Sql &= ",TARA_S=" & _Sesion.Db.SQL.A_Numero(NewTaraSDepo)
                    Sql &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                    ' Process records are divided only after both element rows are written. If the
                    ' original cannot be updated, the new element is deleted so its weight is not
                    ' counted twice.
                    If _Sesion.Db.EjecutarSql(Sql) Then
                        DivideProcesoDepo(Id, NewId)
                        Return NewId
                    Else
                        _Sesion.Db.EjecutarSql("DELETE FROM TB_DEPO_ELEM WHERE ID=" & _Sesion.Db.SQL.PonComillas(NewId))
                        MsgBox("ERROR AL ACTUALIZAR")
                    End If
                Else
                    MsgBox("Error al grabar la parte de pasada")
                End If
                Return ""
            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Adds increments to one line's units, net kg, gross and packages, then recomputes the
        ''' line tara and values. There is no Try block, so exceptions reach the caller; returns
        ''' False when the line does not exist or the update touches no rows.
        ''' </summary>
        Shared Function IncrementaLineaDepo(CodDepo As String, Linea As Integer, incUds As Double, IncPesoNeto As Double,
                                          IncPesoBruto As Double, IncBultos As Double) As Boolean

            Dim condicionWhere As String = "COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo) & " AND NUM_LINEA=" & Linea.ToString
            Dim sql As String = "SELECT NUM_LINEA,PRECIO,TIPO_PRECIO,UDS,KGS,NUM_BULTOS,DIVISA,BRUTO_LIN "
            sql &= " FROM TB_DEPO_LIN"
            sql &= " WHERE " & condicionWhere
            Dim v = _Sesion.Db.DimeValorCampos(sql)
            If v Is Nothing Then Return False
            Dim Precio As Double = _Sesion.Db.A_Double(v(1))
            Dim TipoPrecio As Integer = _Sesion.Db.A_Integer(v(2))
            Dim UdsLin As Double = _Sesion.Db.A_Double(v(3)) + incUds
            Dim KgsLin As Double = _Sesion.Db.A_Double(v(4)) + IncPesoNeto
            Dim BrutoLin As Double = _Sesion.Db.A_Double(v(7)) + IncPesoBruto
            Dim NumBultosLin As Double = _Sesion.Db.A_Double(v(5)) + IncBultos
            Dim DivisaLin As String = v(6).ToString

            Dim ValorLin As Double
            ' TIPO_PRECIO 1 prices by units and any other value prices by net kg. Example: 200 kg
            ' plus an increment of 50 at price 1.5 gives a value of 375.
            If TipoPrecio = 1 Then
                ValorLin = UdsLin * Precio
            Else
                ValorLin = KgsLin * Precio
            End If

            Dim ValorEUR As Double
            ' DimeValorPTS gets the line currency and value; its return value goes to VALOR_PTS,
            ' and ValorEUR, passed in, is written to VALOR_EUR.
            Dim ValorDiv As Double = _ST.Core.Sistema.Monedas.DimeValorPTS(DivisaLin, ValorLin, ValorEUR)

            sql = "UPDATE TB_DEPO_LIN SET "
            sql &= "UDS=" & _Sesion.Db.SQL.A_Numero(UdsLin) & ","
            sql &= "KGS=" & _Sesion.Db.SQL.A_Numero(KgsLin) & ","
            sql &= "BRUTO_LIN=" & _Sesion.Db.SQL.A_Numero(BrutoLin) & ","
            ' Line tara is not incremented but derived as gross minus net after the increments.
            sql &= "TARA_LIN=" & _Sesion.Db.SQL.A_Numero(BrutoLin - KgsLin) & ","
            sql &= "NUM_BULTOS=" & _Sesion.Db.SQL.A_Numero(NumBultosLin) & ","
            sql &= "VALOR_DIV=" & _Sesion.Db.SQL.A_Numero(ValorLin) & ","
            sql &= "VALOR_PTS=" & _Sesion.Db.SQL.A_Numero(ValorDiv) & ","
            sql &= "VALOR_EUR=" & _Sesion.Db.SQL.A_Numero(ValorEUR) & " "
            sql &= "WHERE " & condicionWhere
            If _Sesion.Db.EjecutarSql(sql) Then
                Return True
            Else
                MsgBox("ERROR AL ACTUALIZAR ALBARAN" & vbCrLf &
                        sql)
                Return False
            End If
        End Function

    End Class

End Class
End Namespace
End Namespace
