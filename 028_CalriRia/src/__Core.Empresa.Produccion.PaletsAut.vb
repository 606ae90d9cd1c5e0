' Builds automatic pallets for a production order and then finishes them by the chosen procedure.
' GenerarPalets reads the order lines that are unfinished and not yet palletized, turns each into
' pallet rows tagged with a new generation id, then groups leftover boxes (GenerarPicos), pairs
' pallets with incomplete towers (EmparejarImpares) or stops there (Manual), and finally stamps
' the source lines. The pairing path runs EmparejarPalets, which takes one provisional pallet at a
' time through DimeUnPaletProvisional and CargarDatos, finds or creates a partner in
' BuscarPaletComplementario, and links both in EmparejarPalet inside a transaction. The
' Provisional state acts as the shared work queue, and handled pallets are moved to Pendiente.
Imports SW
Imports NorsaNia
Imports StrExtensiones.Extensiones
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Partial Public Class __PaletsAut
                Inherits __Maestro
                ''' <summary>
                ''' Core object through which the counters, the company database (dbE) and sibling
                ''' modules such as ProduccionAgrupaciones are reached.
                ''' </summary>
                Private ReadOnly _core As __Core

                ''' <summary>
                ''' Returns the number of pallet rows stored under the new generation id. It returns
                ''' 0 when validation fails, when no order lines match, or when an exception is
                ''' caught and shown. minimoNumTorresPalet and MinimoNumCajasPalet are passed on to
                ''' pallet creation and to picos grouping.
                ''' </summary>
                Public Function GenerarPalets(proc As ProcedimientoGeneracionPalets, op As String, Optional ot As String="", Optional lineaProduccion As String="", Optional minimoNumTorresPalet As Integer=2, Optional MinimoNumCajasPalet As Integer = 4) As Integer
                    Try
                        ' An empty order id is rejected with a message before any counter is
                        ' requested.
                        If op = "" Then
                            MsgBox("No se ha seleccionado ninguna orden de producción")
                            Return 0
                        End If
                        'Asigno a la generación el nº del contador
                        Dim idGeneracion As Integer = _core.Empresa.Contadores.DimeNumero("PL", "GA")
                        If idGeneracion = 0 Then
                            MsgBox("Debe dar de alta el contador PL-GA para identificar cada generación")
                            Return 0
                        End If
                        '--------------------
                        Select Case proc
                            ' Only these three procedures are accepted. Any other value ends the
                            ' call before anything is read or written.
                            Case ProcedimientoGeneracionPalets.EmparejarImpares,
                                 ProcedimientoGeneracionPalets.Manual,
                                 ProcedimientoGeneracionPalets.GenerarPicos
                            Case Else
                                MsgBox($"Procedimiento incorrecto: {proc.ToString}")
                                Return 0
                        End Select
                        'Sustituyo por el procedimiento nuevo
                        Dim sqlSelect = "SELECT PT.OrdenTrabajo,OP.Fecha,PT.LineaProduccion"
                        sqlSelect &= ",PT.CodPedido,PT.LineaPedido,PT.TipoCliente,PT.Cliente,PT.Centro,C.Nombre_Centro"
                        sqlSelect &= ",PT.CodArticulo,PT.Cajas,PT.Unidades,COALESCE(C.FECHA_ENTREGA,PT.FechaEntrega) FechaEntrega"
                        sqlSelect &= ",PT.Orden"
                        sqlSelect &= " FROM P_OrdenProd OP"
                        sqlSelect &= " JOIN P_OrdenProdPT PT ON PT.OrdenProd=OP.OrdenProd"
                        sqlSelect &= " LEFT JOIN TB_PEDIDOS C ON C.COD_PEDIDO=PT.CodPedido"
                        sqlSelect &= " WHERE OP.OrdenProd=" & op.SQL_EntreComillas("'")
                        ' Without a work order, every line of the production order that has one is
                        ' taken.
                        If Not String.IsNullOrWhiteSpace(ot) Then
                            sqlSelect &= " AND PT.OrdenTrabajo=" & ot.SQL_EntreComillas("'")
                        Else
                            sqlSelect &= " AND PT.OrdenTrabajo IS NOT NULL"
                        End If
                        sqlSelect &= " AND PT.Estado<>" & __OrdenProdPt.Estados.Finalizada.ToString.SQL_EntreComillas("'")
                        If Not String.IsNullOrWhiteSpace(lineaProduccion) Then
                            ' Line filter on alias PT. The stamping UPDATE below repeats it with
                            ' an empty prefix because that statement has no join.
                            sqlSelect &= _DB.SQL.DimeFiltroSucesivo("PT", "LineaProduccion", lineaProduccion)
                        End If
                        ' Lines stamped by an earlier run are skipped, so a repeated call on the
                        ' same order only picks up new lines.
                        sqlSelect &= " AND PT.FechaGeneracionPalets IS NULL"
                        sqlSelect &= " ORDER BY PT.LineaProduccion,PT.Orden"
                        Dim DatosSql = _core.dbE.DataTable(sqlSelect)
                        ' No matching lines means nothing is written and 0 is returned.
                        If DatosSql Is Nothing OrElse DatosSql.Rows.Count = 0 Then
                            Return 0
                        End If

                        Dim Orden = 0
                        Dim contPalets = 0
                        Dim contPaletsEmparejados = 0
                        Dim cliente = ""
                        Dim centro = ""
                        Dim codArticulo = ""
                        Dim datosArt As New __Empresa.__Producto.EvdebexArticulo
                        Dim datosProducto As New __Producto(_core, Nothing)
                        Dim totalPalets As Integer = 0
                        For Each rw As DataRow In DatosSql.Rows
                            Dim DatosPalet As New __PaletsAut.DatosPalet
                            DatosPalet.op = op
                            DatosPalet.idGeneracion = idGeneracion
                            DatosPalet.ot = rw(0).ToString
                            ' Null or unparseable dates become Date.MinValue instead of failing
                            ' the row; the delivery date below follows the same rule.
                            If IsDate(rw(1)) Then
                                DatosPalet.fechaProd = CDate(rw(1))
                            Else
                                DatosPalet.fechaProd = Date.MinValue
                            End If
                            DatosPalet.lineaProd = rw(2).ToString
                            DatosPalet.codPedido = rw(3).ToString
                            DatosPalet.lineaPedido = _DB.A_Integer(rw(4))
                            DatosPalet.tipoTercero = rw(5).ToString
                            DatosPalet.cliente = rw(6).ToString
                            DatosPalet.centro = rw(7).ToString
                            DatosPalet.plataforma = rw(8).ToString

                            Dim codArt = rw(9).ToString
                            ' The article lookup is repeated only when article, client or centre
                            ' differs from the previous row. Rows come sorted by line and Orden,
                            ' so the reuse helps only when equal rows are consecutive.
                            If codArt <> codArticulo OrElse DatosPalet.cliente <> cliente OrElse DatosPalet.centro <> centro Then
                                datosArt = datosProducto.Articulo(codArt, DatosPalet.cliente, DatosPalet.centro)
                            End If
                            codArticulo = codArt
                            cliente = DatosPalet.cliente
                            centro = DatosPalet.centro

                            DatosPalet.articulo = datosArt
                            ' Boxes are rounded up, so 12.3 boxes becomes 13 and a partial box
                            ' still takes a place on a pallet.
                            DatosPalet.cajas = CInt(Math.Ceiling(_core.dbE.A_Decimal(rw(10))))
                            DatosPalet.unidades = _core.dbE.A_Integer(rw(11))
                            If IsDate(rw(12)) Then
                                DatosPalet.fechaEntrega = CDate(rw(12))
                            Else
                                DatosPalet.fechaEntrega = Date.MinValue
                            End If
                            DatosPalet.orden = _DB.A_Integer(rw(13))
                            ' Each order line is turned into pallet rows under idGeneracion. The
                            ' returned counts are summed here, but the caller receives the table
                            ' count taken at the end.
                            totalPalets += GenerarPaletsProvisionales(DatosPalet, proc, minimoNumTorresPalet, MinimoNumCajasPalet)
                        Next
                        Select Case proc
                            ' Manual does nothing further, so its pallets keep the state that
                            ' pallet creation gave them.
                            Case ProcedimientoGeneracionPalets.Manual
                            Case ProcedimientoGeneracionPalets.GenerarPicos
                                'Ver si hay paletes con cajas de torres picos
                                AgruparPicos(idGeneracion, minimoNumTorresPalet, MinimoNumCajasPalet)
                                '-----------------------
                                sqlSelect = "UPDATE " & Tabla &
                                    " SET Estado=" & EstadosPalet.Pendiente.ToString.SQL_EntreComillas("'")
                                sqlSelect &= " WHERE IdGeneracion=" & idGeneracion.ToString
                                sqlSelect &= " AND Estado=" & EstadosPalet.Provisional.ToString.SQL_EntreComillas("'")
                                ' After grouping, every pallet of this generation that is still
                                ' provisional becomes Pendiente.
                                _core.dbE.EjecutarSql(sqlSelect)
                                'Borrar los palets sin cajas
                                sqlSelect = "DELETE FROM " & Tabla &
                                    " WHERE IdGeneracion=" & idGeneracion.ToString &
                                    " AND NumCajasPrevistas=0"
                                ' Pallets of this generation with NumCajasPrevistas = 0 are
                                ' removed, so they neither appear as work nor count in the
                                ' returned total.
                                _core.dbE.EjecutarSql(sqlSelect)
                                '---------------------
                            Case ProcedimientoGeneracionPalets.EmparejarImpares
                                ' Pairing ends with this generation's pallets out of the
                                ' provisional state unless its iteration cap is reached. Its
                                ' Boolean result is not checked here.
                                EmparejarPalets(idGeneracion)

                        End Select
                        '-------------------
                        sqlSelect = "UPDATE P_OrdenProdPT SET FechaGeneracionPalets=GETDATE() "
                        sqlSelect &= " WHERE OrdenProd=" & op.SQL_EntreComillas("'")
                        If Not String.IsNullOrWhiteSpace(ot) Then
                            sqlSelect &= " AND OrdenTrabajo=" & ot.SQL_EntreComillas("'")
                        Else
                            sqlSelect &= " AND OrdenTrabajo IS NOT NULL"
                        End If
                        sqlSelect &= " AND Estado<>" & __OrdenProdPt.Estados.Finalizada.ToString.SQL_EntreComillas("'")
                        sqlSelect &= " AND FechaGeneracionPalets IS NULL"
                        If Not String.IsNullOrWhiteSpace(lineaProduccion) Then
                            sqlSelect &= _DB.SQL.DimeFiltroSucesivo("", "LineaProduccion", lineaProduccion)
                        End If
                        _core.dbE.EjecutarSql(sqlSelect)
                        '-------------------------------
                        'Marcar la fecha de entrega de los pedidos en los palets que no la tienen
                        sqlSelect = "UPDATE P_PALETSAUT SET FECHAENTREGA=C.FECHA_ENTREGA FROM P_PALETSAUT P JOIN TB_PEDIDOS C ON C.COD_PEDIDO=P.CODPEDIDO WHERE P.FECHAENTREGA IS NULL AND P.CODPEDIDO IS NOT NULL"
                        ' These two updates act on the whole pallet table, not only on this
                        ' generation. Any pallet without a delivery date takes its order's date,
                        ' and any pallet without a planned line takes its production line.
                        _core.dbE.EjecutarSql(sqlSelect)
                        sqlSelect = "UPDATE P_PALETSAUT SET LineaProduccionPlan=LineaProduccion WHERE LineaProduccionPlan IS NULL"
                        _core.dbE.EjecutarSql(sqlSelect)
                        '----------------------------------------

                        sqlSelect = "SELECT COUNT(IdPalet) FROM " & Tabla &
                            " WHERE IdGeneracion=" & idGeneracion
                        ' Counting by idGeneracion reflects the deletions and any pallets created
                        ' by the later steps, so the result can differ from totalPalets.
                        Return _DB.DimeValorCampo(sqlSelect).A_Integer
                    Catch ex As Exception
                        ' Any error shows the message and returns 0. Statements already executed
                        ' before the error are left as they are.
                        Util.MostrarError(ex, "")
                        Return 0
                    End Try

                End Function
                ''' <summary>
                ''' Rebuilds a DatosPalet from a stored pallet row and returns Nothing when the id
                ''' has no row. The article is looked up again for the row's client and centre, and
                ''' units are recomputed as boxes times UdCaja rather than read back; for example,
                ''' 13 boxes of 6 give 78.
                ''' </summary>
                Private Function CargarDatos(idPalet As Integer) As __Produccion.__PaletsAut.DatosPalet
                    Dim rowPalet = Me.DataRow(idPalet)
                    If rowPalet Is Nothing Then Return Nothing
                    Dim datos As New DatosPalet
                    datos.idPalet = idPalet
                    datos.op = rowPalet("OrdenProd").ToString
                    datos.idGeneracion = _DB.A_Integer(rowPalet("IdGeneracion"))
                    datos.ot = rowPalet("OrdenTrabajo").ToString
                    If IsDate(rowPalet("FechaProd")) Then
                        datos.fechaProd = CDate(rowPalet("FechaProd"))
                    Else
                        datos.fechaProd = Date.MinValue
                    End If
                    If IsDate(rowPalet("FechaEntrega")) Then
                        datos.fechaEntrega = CDate(rowPalet("FechaEntrega"))
                    Else
                        datos.fechaEntrega = Date.MinValue
                    End If
                    datos.lineaProd = rowPalet("LineaProduccion").ToString
                    datos.codPedido = rowPalet("CodPedido").ToString
                    datos.lineaPedido = _DB.A_Integer(rowPalet("LineaPedido"))
                    datos.tipoTercero = rowPalet("TipoCliente").ToString
                    datos.cliente = rowPalet("Cliente").ToString
                    datos.centro = rowPalet("Centro").ToString
                    datos.plataforma = rowPalet("Plataforma").ToString

                    Dim codArticulo = rowPalet("CodArticulo").ToString

                    Dim productosDB As New __Empresa.__Producto(_core, Nothing)
                    datos.articulo = productosDB.Articulo(codArticulo, datos.cliente, datos.centro)

                    ' Box counts are rounded up, as in GenerarPalets, so fractional stored values
                    ' never lower the count.
                    datos.cajas = CInt(Math.Ceiling(_DB.A_Decimal(rowPalet("NumCajasPrevistas"))))
                    datos.cajasVacias = CInt(Math.Ceiling(_DB.A_Decimal(rowPalet("CajasVacias"))))
                    datos.cajasFaltan = CInt(Math.Ceiling(_DB.A_Decimal(rowPalet("CajasFaltan"))))
                    datos.unidades = _DB.A_Integer(datos.cajas) * _DB.A_Integer(rowPalet("UdCaja"))
                    datos.picos = _DB.A_Boolean(rowPalet("Picos"))
                    datos.orden = _DB.A_Integer(rowPalet("Orden"))
                    ' The state is taken from DimeEstadoPalet rather than read from this row.
                    datos.estado = DimeEstadoPalet(idPalet)
                    datos.observaciones = rowPalet("Observaciones").ToString
                    Return datos
                End Function
                ''' <summary>
                ''' Ensures the pallet has an SSCC: a stored value shorter than 18 characters, the
                ''' length of a GS1 SSCC, is replaced with a new code from ProduccionAgrupaciones.
                ''' Returns True when the code was already long enough or the new one was saved, and
                ''' False when saving failed.
                ''' </summary>
                Public Function ComprobarSSCC(idPalet As Integer) As Boolean
                    Dim sscc = Me.ValorCampo_s(idPalet, "SSCC")
                    If sscc.Length < 18 Then
                        sscc = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC
                        If Me.Actualizar(idPalet, {"SSCC"}, {sscc}) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return True
                    End If
                End Function
                ''' <summary>
                ''' Dime cuantos palets hay en estado provisional para una generación de palets
                ''' </summary>
                ''' <param name="idGeneracion"></param>
                ''' <returns></returns>
                Private Function NumeroPaletsProvisionales(idGeneracion As Integer) As Integer
                    ' Serves as the loop condition in EmparejarPalets. Its filters match
                    ' DimeUnPaletProvisional's, so a positive count means that function finds a
                    ' row.
                    Dim sql = "SELECT COUNT(IdPalet) FROM " & Tabla &
                        " WHERE IdGeneracion=" & idGeneracion.ToString &
                        " AND FechaAnulacion IS NULL" &
                        " AND Estado=" & EstadosPalet.Provisional.ToString.SQL_EntreComillas("'")
                    Return _DB.DimeValorCampo_int(sql)
                End Function
                ''' <summary>
                ''' Dime los datos de un palet en estado provisional que no esté anulado para una generación
                ''' </summary>
                ''' <param name="idGeneracion"></param>
                ''' <returns></returns>
                Private Function DimeUnPaletProvisional(idGeneracion As Integer) As __Produccion.__PaletsAut.DatosPalet
                    ' Only IdPalet of the first row is used; the full pallet data comes from
                    ' CargarDatos. Sorting by article and delivery date decides which pallet the
                    ' pairing loop handles next.
                    Dim sqlSelect = "SELECT OrdenProd,FechaProd,CodArticulo,NombreArticulo"
                    sqlSelect &= ",OrdenTrabajo,TipoCaja,TipoPalet,CajasPalet,LineaProduccion"
                    sqlSelect &= ",IdPalet,NumCajasPrevistas,CajasFaltan"
                    sqlSelect &= ",FechaEntrega"
                    sqlSelect &= ",Orden,CajasTorre"
                    sqlSelect &= ",UnidadesPrevistas"
                    sqlSelect &= " FROM " & Tabla
                    sqlSelect &= " WHERE IdGeneracion=" & idGeneracion.ToString
                    sqlSelect &= " AND FechaAnulacion IS NULL"
                    sqlSelect &= " AND Estado=" & EstadosPalet.Provisional.ToString.SQL_EntreComillas("'")
                    sqlSelect &= " ORDER BY CodArticulo,FechaEntrega"
                    Dim t = _DB.DataTable(sqlSelect)
                    If t Is Nothing OrElse t.Rows.Count = 0 Then Return Nothing
                    Dim IdPalet = _DB.A_Integer(t.Rows(0)("IdPalet"))
                    Return CargarDatos(IdPalet)
                End Function
                ''' <summary>
                ''' Tries to complete the pallet's unfinished top tower with boxes from a twin
                ''' pallet. Returns True when a pair was linked. Returns False when the pallet has
                ''' only full towers (it is then set to Pendiente) or when no partner could be found
                ''' or created.
                ''' </summary>
                Private Function BuscarPaletComplementario(palet1 As DatosPalet) As Boolean
                    'Extraigo el nº de cajas que me faltan
                    Dim torresSobrantes = palet1.cajas Mod palet1.articulo.cajasTorre
                    If torresSobrantes = 0 Then
                        MsgBox("El palet " & palet1.idPalet & " no tiene torres incompletas. Lo marco para producir")
                        Me.CambiarEstadoPalet(palet1.idPalet, EstadosPalet.Pendiente)
                        Return False
                    End If
                    'Quiero ver para complementar las que me faltan
                    Dim torresEntregan = palet1.articulo.cajasTorre - torresSobrantes
                    ' A candidate must be provisional, not annulled, and unpaired (IdPareja null
                    ' or 0). It must not be the pallet itself, and it must match it on order, work
                    ' order, article, box type, pallet type, boxes per pallet and delivery date.
                    Dim sqlSelect = "SELECT IdPalet,NumCajasPrevistas,CajasFaltan,FechaEntrega,Orden,CajasTorre,UnidadesPrevistas FROM " & Tabla &
                        " WHERE IdGeneracion=" & palet1.idGeneracion.ToString &
                        " AND FechaAnulacion IS NULL" &
                        " AND Estado=" & EstadosPalet.Provisional.ToString.SQL_EntreComillas("'") &
                        " AND OrdenProd=" & palet1.op.SQL_EntreComillas("'") &
                        " AND OrdenTrabajo=" & palet1.ot.SQL_EntreComillas("'") &
                        " AND CodArticulo=" & palet1.articulo.codArticulo.SQL_EntreComillas("'") &
                        " AND TipoCaja=" & palet1.articulo.tipoCaja.SQL_EntreComillas("'") &
                        " AND TipoPalet=" & palet1.articulo.tipoPalet.SQL_EntreComillas("'") &
                        " AND CajasPalet=" & palet1.articulo.cajasPale.ToString &
                        " AND FechaEntrega=" & _DB.SQL.A_Fecha(palet1.fechaEntrega) &
                        " AND IdPalet<>" & palet1.idPalet &
                        " AND NULLIF(IdPareja,0) IS NULL"
                    Dim DatosSql = _DB.DataTable(sqlSelect)
                    ' With no candidates, control falls through to creating a new partner.
                    If DatosSql Is Nothing OrElse DatosSql.Rows.Count = 0 Then
                        'a) Miro a ver si hay algún palet ya generado que complementar
                    Else
                        Dim maxFilas = DatosSql.Rows.Count
                        For i = 0 To maxFilas - 1
                            Dim rw = DatosSql.Rows(i)
                            Dim numCajas = _DB.A_Integer(rw("NumCajasPrevistas"))
                            Dim complemento = numCajas Mod palet1.articulo.cajasTorre
                            ' A candidate fits when its own unfinished tower holds exactly the
                            ' missing boxes. With towers of 8, a candidate of 10 has 2 over, so it
                            ' gives them and both end with full towers (22+2=24, 10-2=8). The
                            ' first match in table order wins.
                            If complemento = torresEntregan Then
                                Dim idPaletPareja = _DB.A_Integer(rw("IdPalet"))
                                Return Me.EmparejarPalet(palet1.idPalet, idPaletPareja, complemento)
                            End If
                        Next
                    End If
                    'b) Si no hay ninguno hay que generarlo
                    Dim idNuevoPalet As Integer
                    ' When GenerarPareja succeeds, idNuevoPalet becomes the giving pallet and
                    ' supplies exactly the missing boxes.
                    If GenerarPareja(palet1.idPalet, torresEntregan, idNuevoPalet) Then
                        Return Me.EmparejarPalet(palet1.idPalet, idNuevoPalet, torresEntregan)
                    End If
                    ' The pallet stays provisional here; the pairing loop then moves it to
                    ' Pendiente so it is not picked again.
                    Return False
                End Function
                ''' <summary>
                ''' The result follows EjecutarSql for the update of this single id.
                ''' </summary>
                Private Function CambiarEstadoPalet(idPalet As Integer, estado As EstadosPalet) As Boolean
                    Dim sql = "UPDATE " & Tabla & 
                        " SET Estado=" & estado.ToString.SQL_EntreComillas("'") &
                        " WHERE IdPalet=" & idPalet
                    If _DB.EjecutarSql(sql) Then
                        Return True
                    End If
                    Return False
                End Function
                ''' <summary>
                ''' Drains the provisional queue of one generation. Each pass takes the first
                ''' provisional pallet and either pairs it or sets it to Pendiente. Returns False
                ''' only when the iteration cap is reached; otherwise it returns True and reports
                ''' the number of paired pallets.
                ''' </summary>
                Private Function EmparejarPalets(idGeneracion As Integer) As Boolean
                    'La idea es seleccionar los palets por artículo que tiene sobrantes
                    'para completar su torre
                    'Generamos un palet con las cajas faltantes y los emparejamos. El sistema
                    'de producción debe buscar palets emparejados
                    Dim contador As Integer = 0
                    Dim contadorParejas = 0
                    Do
                        contador += 1
                        ' A pallet whose state cannot be changed stays provisional and would keep
                        ' the loop running forever. This cap stops it after 5000 passes and reports
                        ' failure.
                        If contador > 5000 Then
                            MsgBox("N< máximo de iteraciones emperejando palets.")
                            Return False
                        End If
                        ' The count is re-read on each pass because one pairing can change several
                        ' pallets, including a newly created partner.
                        Dim numPalets = NumeroPaletsProvisionales(idGeneracion)
                        If numPalets <= 0 Then Exit Do
                        Dim datos = DimeUnPaletProvisional(idGeneracion)
                        If Me.BuscarPaletComplementario(datos) Then
                            contadorParejas += 1
                        Else
                            Me.CambiarEstadoPalet(datos.idPalet, EstadosPalet.Pendiente)
                        End If

                    Loop
                    If contadorParejas > 0 Then
                        ' Each successful pair counts as two pallets, so 3 pairs report 6.
                        Util.DarMensaje($"{contadorParejas * 2} palets emparejados")
                    End If
                    Return True
                End Function
                ''' <summary>
                ''' Une 2 palets para que sean complementarios.
                ''' </summary>
                ''' <param name="idPaletRecibe"></param>
                ''' <param name="idPaletEntrega"></param>
                ''' <param name="numCajasIntercambian"></param>
                ''' <returns></returns>
                Private Function EmparejarPalet(idPaletRecibe As Integer, idPaletEntrega As Integer, numCajasIntercambian As Integer) As Boolean
                    ' Links two pallets in both directions, and both become Pendiente, which
                    ' removes them from the provisional queue. A zero id, such as a partner that
                    ' was never created, ends the call with False before any transaction starts.
                    If idPaletEntrega = 0 OrElse idPaletRecibe = 0 Then Return False
                    If numCajasIntercambian <= 0 Then
                        MsgBox("El nº de cajas que intercambia la pareja de palets debe ser mayor de cero")
                        Return False
                    End If

                    Dim ok As Boolean = False
                    ' Both updates share one transaction. Finally commits only when both
                    ' statements succeeded and rolls back on a failure or an exception, so the
                    ' first update is undone if the second fails.
                    _DB.Transaccion("B")

                    Try
                        'Aviso. Este sql es diferente que en Spring
                        Dim sql = "UPDATE " & Tabla &
                            " SET IdPareja=" & idPaletEntrega &
                            ",CajasRecibeDePareja=" & numCajasIntercambian &
                            ",Estado=" & __PaletsAut.EstadosPalet.Pendiente.ToString.SQL_EntreComillas("'") &
                            " WHERE IdPalet=" & idPaletRecibe.ToString
                        If _DB.EjecutarSql(sql) Then
                            ' The giver records the same count negated, for example -2 when the
                            ' receiver gets 2, so the pair's CajasRecibeDePareja values sum to
                            ' zero.
                            sql = "UPDATE " & Tabla &
                                " SET IdPareja=" & idPaletRecibe &
                                ",CajasRecibeDePareja=" & (-numCajasIntercambian).ToString &
                                ",Estado=" & __PaletsAut.EstadosPalet.Pendiente.ToString.SQL_EntreComillas("'") &
                                " WHERE IdPalet=" & idPaletEntrega.ToString
                            If _DB.EjecutarSql(sql) Then
                                ok = True
                            End If
                        End If

                    Catch ex As Exception
                        ok = False
                        Util.MostrarError(ex, "")
                    Finally
                        If ok = True Then
                            _DB.Transaccion("C")
                        Else
                            _DB.Transaccion("R")
                        End If
                    End Try
                    Return ok

                End Function

            End Class

        End Class


    End Class
End Class
