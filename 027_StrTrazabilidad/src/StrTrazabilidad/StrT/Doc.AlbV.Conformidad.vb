' Handles the confirmation stage of sales delivery notes: repricing lines from the customer's
' tariff, filling weights and units from piece counts, confirming and unconfirming a note, and
' showing related observation and packing grids. Most routines build SQL against the line table
' `TablaAlbVLin` or the header table `TablaAlbVCab`, always filtering by the quoted order code.
' They then call `Calcula` or update the header so the totals and flags match. `Conformar` and
' `Desconformar` are paired through warehouse movements of type `AC`. Errors are caught and shown
' through `SW.Util.MostrarError`, and the function then returns its default value.
Imports StrTrazabilidad.StrT
Imports CalriRia.StrT
Imports System.Linq
Imports ZalsaNia.StrT
Imports DevExpress.Utils.Extensions
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class AlbV

        ''' <summary>
        ''' Reprices every line of an order from its tariff and returns True only when lines were
        ''' processed. It refuses closed orders unless `AlbVCambPrecCerrados` is set, and it always
        ''' refuses invoiced or already-confirmed orders. Each refusal is logged to `FLog` and
        ''' returns False.
        ''' </summary>
        Friend Shared Function AsignarPrecios(CodPedido As String, Optional FLog As SW.FListaMensajes = Nothing) As Boolean
            Try
                If _ST.Core.ParametroConfiguracion("AlbVCambPrecCerrados").A_Boolean = False Then
                    If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido) Then
                        _ST.Core.Utilidades.IncrementaLog(FLog, "El pedido " & CodPedido & " ya estaba cerrado")
                        Return False
                    End If
                End If
                If _ST.Core.Empresa.Docs.AlbV.EstaFacturado(CodPedido) Then
                    _ST.Core.Utilidades.IncrementaLog(FLog, "El pedido " & CodPedido & " ya estaba facturado")
                    Return False
                End If
                If _ST.Core.Empresa.Docs.AlbV.EstaConformado(CodPedido) Then
                    _ST.Core.Utilidades.IncrementaLog(FLog, "El pedido " & CodPedido & " ya estaba conformado")
                    Return False
                End If
                ' The pricing date comes from the order and delivery dates through
                ' `DimeFechaCalculo`. The tariff is chosen from the third party, its type and its
                ' centre, all filled by `DimeTercero` through its ByRef arguments.
                Dim fechapedido = AlbV.DimeDato(CodPedido, "FECHA_PEDIDO")
                Dim fechaentrega = AlbV.DimeDato(CodPedido, "FECHA_ENTREGA")
                Dim FechaCalculo = _ST.Core.Empresa.Tarifas.DimeFechaCalculo(False, fechaentrega, fechapedido)
                Dim CodTer As String = ""
                Dim CodCen As String = ""
                Dim TipoT = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, CodTer, CodCen)
                Dim CodTar = _ST.Core.Empresa.Tarifas.DimeTarifa(False, CodTer, TipoT, CodCen)
                Dim Divisa = AlbV.DimeDato(CodPedido, "DIVISA")
                ' An empty tariff code means no tariff applies, so no line is touched.
                If CodTar = "" Then
                    _ST.Core.Utilidades.IncrementaLog(FLog, CodPedido & " TARIFA NO DEFINIDA")
                    Return False
                End If
                Dim Sql = "SELECT SIGES_NMLINEA,COD_ARTICULO,ESTADO,UD_REAL,KG_REAL,PRECIO"
                Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin
                Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Dim dt = _Sesion.Db.DataTable(Sql)
                ' An order with no lines returns False and skips the recalculation below.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
                For Each r As DataRow In dt.Rows
                    Dim nl = _Sesion.Db.A_Integer(r(0))
                    Dim CodArt = r(1).ToString
                    Dim Estado = r(2).ToString
                    Dim ud = _Sesion.Db.A_Double(r(3))
                    Dim kg = _Sesion.Db.A_Double(r(4))
                    Dim Precio = _Sesion.Db.A_Double(r(5))
                    ' The line's state, units and kg are passed in, so the tariff can price by
                    ' units or by weight.
                    Dim PrecioCalculadoEur = _ST.Core.Empresa.Tarifas.DimePrecio(False, CodTar, CodArt, ud, kg, Divisa, FechaCalculo, False, Estado)
                    ' A calculated price of zero is treated as "no price found" and keeps the
                    ' stored price. Only real changes are written. For example, a stored 4.20
                    ' against a calculated 4.35 is updated, while a calculated 0 leaves 4.20.
                    If PrecioCalculadoEur <> 0 AndAlso PrecioCalculadoEur <> Precio Then
                        Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET PRECIO=" & _Sesion.Db.SQL.A_Numero(PrecioCalculadoEur)
                        Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                        Sql &= " AND SIGES_NMLINEA=" & nl.ToString
                        _Sesion.Db.EjecutarSql(Sql)
                    End If
                Next
                ' Runs after all line updates so the recalculation sees the new prices.
                _ST.Core.Empresa.Docs.AlbV.Calcula(CodPedido, , True)
                Return True
            Catch ex As Exception
                ' On an exception the function falls through and returns False.
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Opens a listing grid of the order's rows from `TbAlbVObs`. With an empty code nothing is
        ''' shown and the function returns False.
        ''' </summary>
        Public Shared Function MostrarTablaObservaciones(CodPedido As String) As Boolean
            Try
                If CodPedido <> "" Then
                    Dim Sql = "SELECT * FROM TbAlbVObs WHERE CodPedido=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Return DorraLor.XtraGridManager.MostrarGrid_Listado("Tabla de observaciones asociada al pedido", Sql, "", _Sesion.Db, "", "StrT_AlbV_TablaObs", "", True)
                End If
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Opens the element list filtered to the elements whose sales order code matches the given
        ''' one. It has no explicit Return, so it returns False even on success.
        ''' </summary>
        Public Shared Function MostrarPackingList(ByRef FormPadre As Form, CodPedido As String) As Boolean
            Try
                If CodPedido = "" Then
                    MsgBox("No se ha indicado el código de pedido de venta")
                    Exit Function
                End If
                ' The order code is quoted before it goes into the filter.
                Doc.Elementos.PantallaLista(FormPadre, FElementosLista.tiposRegistros.Todos, "CodPedidoVenta=" & _Sesion.Db.SQL.PonComillas(CodPedido))
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Lists the weighings assigned to a sales order by building a quoted condition on alias
        ''' `E` for `MostrarLVPesadas`.
        ''' </summary>
        Public Shared Function MostrarLVPacking(CodPedido As String) As Boolean
            Try
                If CodPedido = "" Then
                    MsgBox("No se ha indicado el código de pedido de venta")
                    Exit Function
                End If
                Return MostrarLVPesadas("E.Cod_Pedido_Venta=" & _Sesion.Db.SQL.PonComillas(CodPedido))
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Same as `MostrarLVPacking`, but filters on the box or grouping code.
        ''' </summary>
        Public Shared Function MostrarLVCaja(CodCaja As String) As Boolean
            Try
                If CodCaja = "" Then
                    MsgBox("No se ha indicado el código de la agrupación")
                    Exit Function
                End If
                Return MostrarLVPesadas("E.CodCaja=" & _Sesion.Db.SQL.PonComillas(CodCaja))
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' `Condicion` is appended to the WHERE clause verbatim. Callers must write it against
        ''' alias `E` (`ELEM_RECEPCION`) or `A` (`ARTICULOS`) and quote any values themselves.
        ''' </summary>
        Public Shared Function MostrarLVPesadas(Condicion As String) As Boolean
            Try
                If Condicion = "" Then
                    MsgBox("No se ha indicado la condición para el filtro")
                    Exit Function
                End If
                Dim Sql = "SELECT E.Id,E.COD_ARTICULO AS Codigo,A.Nombre,E.Fecha_Matanza,E.Orden,E.FECHA_Prod AS FechaProduccion,E.Lote,E.Lote2,E.CantidadDestino,E.Ud"
                ' The LEFT JOIN keeps elements whose article has no row in `ARTICULOS`; for those,
                ' `Nombre` comes back empty.
                Sql &= " FROM ELEM_RECEPCION E LEFT JOIN ARTICULOS A"
                Sql &= " ON E.COD_ARTICULO=A.COD_ARTICULO"
                Sql &= " WHERE " & Condicion
                ' Rows are sorted by descending Id, so the highest Id is listed first.
                Sql &= " ORDER BY ID DESC"
                Dim F As New FLV
                _Sesion.Db.LV_Rellenar(F.LV, Sql)
                ' The call is modal, so True is returned only after the dialog closes.
                F.ShowDialog()
                Return True
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Fills missing line weights from the article's average weight. For example, 10 units with
        ''' an average of 2.5 give a weight of 25. Lines that already have a nonzero weight, and
        ''' articles without a positive average, are left unchanged.
        ''' </summary>
        Friend Shared Function CalcularKgPedidos(CodPedido As String) As Boolean
            Try
                Dim Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET PESO=L.UDS*A.PESO_MEDIO"
                Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                Sql &= " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql &= " AND COALESCE(L.PESO,0)=0"
                Sql &= " AND COALESCE(A.PESO_MEDIO,0)>0"
                ' The affected count is not checked, so the function returns True even when no
                ' line matched.
                Dim Actualizados = _Sesion.Db.EjecutarSql(Sql)
                Return True
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Copies each line's piece count into the real weight, the real units, or both, according
        ''' to two independent flags on the article. Lines with a zero or null piece count are
        ''' skipped.
        ''' </summary>
        Friend Shared Function ReemplazarUdPesoPiezas(CodPedido As String, Optional ByRef FLog As SW.FListaMensajes = Nothing) As Boolean
            Try
                Dim HayLog As Boolean = False
                If FLog IsNot Nothing Then HayLog = True
                Dim Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET KG_REAL=L.TOTAL_PIEZAS"
                Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
                Sql &= " WHERE A.COD_ARTICULO=L.COD_ARTICULO"
                Sql &= " AND L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql &= " AND COALESCE(L.TOTAL_PIEZAS,0)<>0"
                Sql &= " AND A.CH_PIEZAS_COMO_PESO=1"
                Dim n1 = _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET UD_REAL=L.TOTAL_PIEZAS"
                Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
                Sql &= " WHERE A.COD_ARTICULO=L.COD_ARTICULO"
                Sql &= " AND L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql &= " AND COALESCE(L.TOTAL_PIEZAS,0)<>0"
                Sql &= " AND A.CH_PIEZAS_COMO_UD=1"
                Dim n2 = _Sesion.Db.EjecutarSql(Sql)
                ' The count written to the log adds both updates, so a line whose article has both
                ' flags set counts twice.
                Dim n = n1 + n2
                If HayLog Then
                    FLog.NuevaLinea(CodPedido & " - " & n & " registros cambiados")
                End If
                ' The order is recalculated after both updates, so the totals reflect the new kg
                ' and unit values.
                _ST.Core.Empresa.Docs.AlbV.Calcula(CodPedido, , True)
                Return True
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Shows a picker over the articles on the order's lines, in line order, and writes the
        ''' choice through `CasillaTexto`. It returns an empty string on error.
        ''' </summary>
        Public Shared Function SeleccionarArticuloDelAlbaran(ByRef CasillaTexto As TextBox, CodPedido As String, Optional MultiSeleccion As Boolean = False) As String
            Try
                Dim Sql = "SELECT COD_ARTICULO,CONCEPTO FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql &= " ORDER BY Orden,SIGES_NMLINEA"
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, Sql, "SELECCIONE ARTICULO", MultiSeleccion)
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Reverses `Conformar`. It deletes the `AC` stock movements for the order first, then
        ''' clears the confirmed flag and date on the header.
        ''' </summary>
        Public Shared Function Desconformar(CodPedido As String) As Boolean
            Try
                _ST.Core.Empresa.Almacen.PorSaldos.EliminarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC, CodPedido)
                Dim Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET CH_CONFORMADO=0,FE_CONFORMACION=NULL WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Dim n = _Sesion.Db.EjecutarSql(Sql)
                ' The numeric result of `EjecutarSql` is converted to Boolean, so any nonzero
                ' value counts as success.
                If n Then
                    Return True
                Else
                    MsgBox("Error al desconformar " & CodPedido)
                    Return False
                End If
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Normalises a typed or scanned order code: it upper-cases it, then replaces every C with
        ''' 0 and every S with 5. For example, "c12s" becomes "01205". An empty code is returned
        ''' unchanged.
        ''' </summary>
        Public Shared Function ArreglaCodPedido(CodPedido As String) As String
            Try
                If CodPedido <> "" Then
                    CodPedido = CodPedido.ToUpper
                    If InStr(CodPedido, "C") > 0 Or InStr(CodPedido, "S") > 0 Then
                        CodPedido = CodPedido.Replace("C", "0")
                        CodPedido = CodPedido.Replace("S", "5")
                    End If
                End If
                Return CodPedido
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Opens the scanning screen in confirmation mode. Codes scanned there are handled by that
        ''' form.
        ''' </summary>
        Public Shared Function PantallaConformar() As Boolean
            Try
                Dim F As New FIdEscanear
                F.MostrarPantalla(FIdEscanear.TiposOperacion.ConformarAlbV, "", "", "")
                Return True
            Catch ex As Exception
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Confirms a closed delivery note. Before writing anything, it checks the header, the
        ''' matching requirement and lines without a price, asking the user where allowed. It then
        ''' fills in the delivery person and agent commissions, optionally values the products,
        ''' registers the stock movements, and stamps the header. It may also invoice the note.
        ''' </summary>
        Public Shared Function Conformar(CodPedido As String) As Boolean
            Try
                If CodPedido = "" Then Return False
                Dim Sql = "SELECT SIGES_CDNUMERO,FECHA_CIERRE,CH_CONFORMADO,REPARTIDOR,COD_TERCERO,COD_CENTRO,TIPO_TERCERO,AGENTE,IdCasacion"
                Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Dim msg = "No se puede conformar el albarán " & CodPedido
                Dim d = _Sesion.Db.DimeValorCampos(Sql)
                If d Is Nothing Then
                    MsgBox("ALBARÁN NO ENCONTRADO" & vbCrLf & CodPedido)
                    Return False
                End If
                ' The document number is added to the message prefix so every later warning names
                ' it.
                msg &= " - Nº " & d(0).ToString & vbCrLf
                ' A closed note is one whose `FECHA_CIERRE` holds a date; anything else blocks
                ' confirmation.
                If IsDate(d(1)) = False Then
                    MsgBox(msg & " EL ALBARÁN NO ESTA CERRADO")
                    Return False
                End If
                ' A note that is already confirmed can be confirmed again only when
                ' `AlbVConformAnulable` is enabled.
                If _Sesion.Db.A_Boolean(d(2)) Then
                    If Not _ST.Core.ParametroConfiguracion("AlbVConformAnulable").A_Boolean Then
                        MsgBox(msg & " EL ALBARAN YA ESTABA CONFORMADO")
                        Return False
                    End If
                End If
                Dim Repartidor = d(3).ToString
                Dim CodTer = d(4).ToString
                Dim CodCen = d(5).ToString
                Dim CodTipTer = d(6).ToString
                Dim Agente = d(7).ToString
                Dim CasarClientes = _ST.Core.ParametroConfiguracion("AlbVCasacionCliente")
                If CasarClientes <> "" Then
                    ' The configured list of customer codes is wrapped in semicolons so that only
                    ' exact codes match. For example, "A1;B2" becomes ";A1;B2;", which contains
                    ' ";B2;" but not ";B;".
                    CasarClientes = ";" & CasarClientes & ";"
                    If InStr(CasarClientes, ";" & CodTer & ";") <> 0 Then
                        Dim n As Integer = StrExtensiones.Extensiones.A_Integer_O(d(8))
                        ' An `IdCasacion` of zero counts as not matched. The user can override
                        ' this only by typing the exact phrase requested.
                        If n = 0 Then
                            Dim mm = InputBox("El documento " & CodPedido & " no puede conformarse porque no está casado (debería casarse antes)." & vbCrLf & "Si lo quiere conformar de todas formas escriba: Confórmalo", , "")
                            If mm <> "Confórmalo" Then
                                SW.Util.DarMensaje("No conformado " & CodPedido)
                                Return False
                            End If
                        End If
                    End If
                End If

                ' Looks for priced lines left at zero, ignoring packaging articles. If any exist,
                ' the first line number found is shown and the user decides whether to go on.
                Sql = "SELECT L.SIGES_NMLINEA FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                Sql &= " WHERE COALESCE(A.EsEnvase,0)=0 AND L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql &= " AND COALESCE(PRECIO,0)=0"
                d = _Sesion.Db.DimeValorCampos(Sql)
                If d IsNot Nothing Then
                    If MsgBox("EL ALBARAN " & msg & " TIENE LINEAS SIN PRECIO(" & d(0).ToString & ")" & vbCrLf & "¿DESEA CONFORMARLO?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return False
                    End If
                End If

                'Si repartidor esta vacio le pregunto 
                Dim Cancelar As Boolean = False
                Dim SqlExtra = ""
                ' When the delivery person is missing, the user must enter one, and it is saved
                ' straight away. In that case no delivery commission is calculated in this run; it
                ' is only calculated for a delivery person already stored.
                If _ST.Core.ParametroConfiguracion("ComRepartoConformar").A_Boolean Then
                    If Repartidor = "" Then
                        Repartidor = InputBox("REPARTIDOR DEL ALBARAN:" & CodPedido)
                        If Repartidor = "" Then
                            SW.Util.DarMensaje("CANCELADO")
                            Return False
                        Else
                            If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET REPARTIDOR=" & _Sesion.Db.SQL.PonComillas(Repartidor) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)) Then
                                SW.Util.DarMensaje("REPART. OK")

                            Else
                                MsgBox("ERROR AL ASIGNAR REPARTIDOR")
                                Return False
                            End If
                        End If
                    Else
                        Dim Reparto As Double = CalculaComision(CodPedido, CodTer, CodCen, CodTipTer, Repartidor, "REPARTIDOR", Cancelar)
                        If Cancelar Then Return False
                        ' The first fragment assigns `SqlExtra`, and the agent fragment below
                        ' appends to it. For example, it might become
                        ' ",COST_REPARTO=12.5,COST_COMISION=3", which is added to the header
                        ' UPDATE.
                        SqlExtra = ",COST_REPARTO=" & _Sesion.Db.SQL.A_Numero(Reparto)
                    End If
                End If
                ' The agent follows the same pattern as the delivery person: a missing agent is
                ' asked for and saved, and an existing one gets its commission calculated.
                If _ST.Core.ParametroConfiguracion("ComAgenteConformar").A_Boolean Then
                    If Agente = "" Then
                        Agente = InputBox("AGENTE DEL ALBARAN:" & CodPedido)
                        If Agente = "" Then
                            SW.Util.DarMensaje("CANCELADO")
                            Return False
                        Else
                            If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET AGENTE=" & _Sesion.Db.SQL.PonComillas(Agente) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)) Then
                                SW.Util.DarMensaje("AGENTE OK")

                            Else
                                MsgBox("ERROR AL ASIGNAR AGENTE")
                                Return False
                            End If
                        End If
                    Else
                        Dim Comision As Double = CalculaComision(CodPedido, CodTer, CodCen, CodTipTer, Agente, "AGENTE", Cancelar)
                        If Cancelar Then Return False
                        SqlExtra &= ",COST_COMISION=" & _Sesion.Db.SQL.A_Numero(Comision)
                    End If
                End If
                ' Copies each line's euro price onto the received elements linked to it by order
                ' code and line number.
                If _ST.Core.ParametroConfiguracion("ValorarPtAlConformar").A_Boolean Then
                    Dim Sql2 = "UPDATE ELEM_RECEPCION SET PrecioVenta=L.PRECIO_EUR"
                    Sql2 &= " FROM ELEM_RECEPCION E JOIN " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L ON L.COD_PEDIDO=E.COD_PEDIDO_VENTA AND E.LIN_PEDIDO=L.SIGES_NMLINEA"
                    Sql2 &= " WHERE E.COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    _Sesion.Db.EjecutarSql(Sql2)
                End If
                ' Movements use TiposMov.AC, the same type Desconformar removes, so
                ' confirming and unconfirming stay symmetric.
                _ST.Core.Empresa.Almacen.PorSaldos.RegistrarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC, CodPedido)
                ' The confirmation date comes from `_ST.Core.Fecha`, and the current user is
                ' recorded as the person who confirmed.
                Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET CH_CONFORMADO=1,FE_CONFORMACION=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, True)
                Sql &= SqlExtra
                Sql &= ",CONFORMADO_POR=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Dim n2 = _Sesion.Db.EjecutarSql(Sql)
                If n2 Then
                    ' When the third-party type has `V_FacturarAlConformar` set, an invoice is
                    ' generated immediately. A non-empty invoice number is reported to the user
                    ' and sent by email.
                    If _ST.Core.Empresa.TiposTercero.ValorCampo_bool(CodTipTer, "V_FacturarAlConformar") Then
                        Dim FraNum As String = GenerarFactura(CodPedido, "")
                        If FraNum <> "" Then
                            MsgBox("Se ha generado la factura " & FraNum)
                            Fra.EnviarPorEmail(False, {FraNum})
                        End If

                    End If
                    Return True
                Else
                    MsgBox("Error al conformar " & CodPedido)
                End If
            Catch ex As Exception
                ' On an exception, or when the header update fails, the function returns False.
                Dim m = SW.Util.MostrarError(ex)
            End Try
        End Function

    End Class

End Class
End Namespace
