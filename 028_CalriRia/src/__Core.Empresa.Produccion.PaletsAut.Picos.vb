' Turns the provisional pallets of one generation run into pending pallets, merging the partial
' top towers ("picos") into dedicated pallets. AgruparPicos groups the provisional, non-annulled
' rows by order, article, packaging, line and dates, then chooses a path per group. Single-pallet
' groups are padded with empty boxes and made pending. Larger groups go through GenerarPicos or
' AjustarPaletParaPicos, which move full towers to pending and split off the partial ones. The
' collected picos are then written as new pallets by GenerarPaletsProvisionales and GeneraPalet.
Imports NorsaNia
Imports StrExtensiones.Extensiones
Imports SL
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Partial Public Class __PaletsAut
                Inherits NorsaNia.__Maestro
#Region "Agrupacion Picos"
                ''' <summary>
                ''' Always returns True, including when the query yields nothing. Each group is
                ''' processed against the live table, so earlier groups' updates (rows moved to
                ''' Pendiente or annulled) do not affect later ones' filters.
                ''' </summary>
                Private Function AgruparPicos(ByVal idGeneracion As Integer, ByVal minimoNumTorresPalet As Integer, ByVal minimoNumCajasPalet As Integer) As Boolean

                    ' CajasPalet takes the largest value in the group. Orden is one less than the
                    ' group's lowest, so the resulting pallets sort ahead of the rows they
                    ' replace.
                    Dim sql As String = "SELECT OrdenProd,FechaProd,CodArticulo,NombreArticulo"
                    sql += ",OrdenTrabajo,TipoCaja,TipoPalet,MAX(CajasPalet) CajasPalet,LineaProduccion"
                    sql += ",COUNT(IdPalet) NPalets,SUM(NumCajasPrevistas) CajasPrevistas"
                    sql += ",FechaEntrega"
                    sql += ",MIN(Orden)-1 Orden,CajasTorre"
                    sql += ",SUM(UnidadesPrevistas) UnidadesPrevistas"
                    sql += " FROM " & Tabla
                    sql += " WHERE IdGeneracion=" & idGeneracion.ToString
                    sql += " AND FechaAnulacion IS NULL"
                    sql += " AND Estado=" & StrExtensiones.Extensiones.SQL_EntreComillas(EstadosPalet.Provisional.ToString, "'")
                    sql += " GROUP BY OrdenProd,FechaProd,CodArticulo,NombreArticulo,OrdenTrabajo,TipoCaja,TipoPalet,LineaProduccion,FechaEntrega,CajasTorre"
                    sql += " ORDER BY CodArticulo"

                    ' A Nothing or empty result means there is nothing to group, which counts as
                    ' success.
                    Dim dt As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

                    For Each dr As DataRow In dt.Rows
                        Dim op As String = dr("OrdenProd").ToString
                        Dim ot As String = dr("OrdenTrabajo").ToString
                        Dim fechaPD As Date
                        ' Non-date values become Nothing. Later they turn into an IS NULL test, so
                        ' the filter still matches groups with no date.
                        If IsDate(dr("FechaProd")) Then fechaPD = dr("FechaProd") Else fechaPD = Nothing
                        Dim fechaED As Date
                        If IsDate(dr("FechaEntrega")) Then fechaED = dr("FechaEntrega") Else fechaED = Nothing

                        Dim codArticulo As String = dr("CodArticulo").ToString
                        Dim tipoCaja As String = dr("TipoCaja").ToString
                        Dim tipoPalet As String = dr("TipoPalet").ToString
                        ' Totals from the grouped query: the boxes planned across all pallets of
                        ' the group and the number of such pallets.
                        Dim cajasPrevistas As Integer = _DB.A_Integer(dr("CajasPrevistas"))
                        Dim numPalets As Integer = _DB.A_Integer(dr("NPalets"))
                        Dim cajasPalet As Integer = _DB.A_Integer(dr("CajasPalet"))
                        Dim cajasTorre As Integer = _DB.A_Integer(dr("CajasTorre"))
                        Dim lineaProd As String = dr("LineaProduccion").ToString
                        Dim orden As Integer = _DB.A_Integer(dr("Orden"))

                        'Intentamos completar al menos uno si alguno va incompleto
                        Dim cajasVacias As Integer = 0
                        ' This filter has the GROUP BY columns except NombreArticulo, so it
                        ' matches the rows of this group. It also requires Provisional and no
                        ' FechaAnulacion, so pallets already annulled or set to Pendiente drop out of
                        ' later queries.
                        Dim condi As String = "IdGeneracion=" & idGeneracion
                        condi &= " AND CodArticulo=" & codArticulo.SQL_EntreComillas("'")
                        condi &= " AND OrdenProd=" & op.SQL_EntreComillas("'")
                        condi &= " AND OrdenTrabajo=" & ot.SQL_EntreComillas("'")
                        condi &= " AND TipoPalet=" & tipoPalet.SQL_EntreComillas("'")
                        condi &= " AND TipoCaja=" & tipoCaja.SQL_EntreComillas("'")
                        condi &= " AND LineaProduccion=" & lineaProd.SQL_EntreComillas("'")
                        condi &= " AND Estado=" & StrExtensiones.Extensiones.SQL_EntreComillas(EstadosPalet.Provisional.ToString, "'")
                        If fechaED <> Nothing Then condi &= " AND FechaEntrega=" & _DB.SQL.A_Fecha(fechaED, False) Else condi &= " AND FechaEntrega IS NULL"
                        If fechaPD <> Nothing Then condi &= " AND FechaProd=" & _DB.SQL.A_Fecha(fechaPD) Else condi &= " AND FechaProd IS NULL"
                        ' CajasTorre is tested against the raw column, not the converted integer,
                        ' so a NULL group is matched by IS NULL rather than by CajasTorre=0.
                        If IsDBNull(dr("CajasTorre")) Then condi &= " AND CajasTorre IS NULL" Else condi &= " AND CajasTorre=" & cajasTorre
                        condi &= " AND FechaAnulacion IS NULL"

                        ' Rounds the planned boxes up to whole towers, e.g. 50 boxes at 12 per
                        ' tower gives 5 towers and 60 boxes.
                        Dim numTorres As Integer = Math.Ceiling(cajasPrevistas / cajasTorre)
                        Dim unidades As Integer = numTorres * cajasTorre

                        ' One pallet in the group: it is kept and only padded, not split into
                        ' picos.
                        If numPalets = 1 Then
                            'Si sólo hay un palet lo tratamos de forma normal
                            If cajasPrevistas < minimoNumCajasPalet Then
                                ' Below the minimum, the pallet is filled with empty boxes up to
                                ' the minimum, e.g. 25 planned with a minimum of 40 gives 15
                                ' empty.
                                cajasVacias = minimoNumCajasPalet - cajasPrevistas
                            Else
                                'pues ya está, lo dejamos como está
                                If unidades > cajasPrevistas Then
                                    ' Otherwise, padding only completes the last tower, e.g. 50
                                    ' planned at 12 per tower gives 10 empty, for 60 boxes.
                                    cajasVacias = unidades - cajasPrevistas
                                End If
                            End If
                            sql = "SELECT IdPalet FROM " & Tabla & " WHERE " & condi
                            Dim idPalet As Integer = _DB.DimeValorCampo(sql).A_Integer
                            ' No matching provisional row means there is nothing to update, so the
                            ' group is skipped.
                            If idPalet = 0 Then Continue For
                            If cajasVacias = 0 Then
                                ' Moving it to Pendiente takes it out of every later Provisional
                                ' filter. NumCajasPrevistas grows by the empty boxes so it stays a
                                ' whole number of towers.
                                Actualizar(idPalet, {"Estado", "Orden"}, {EstadosPalet.Pendiente.ToString, orden}, Nothing, "", False, False, True)
                            Else
                                Actualizar(idPalet, {"Estado", "NumCajasPrevistas", "CajasVacias", "Orden"}, {EstadosPalet.Pendiente.ToString, cajasPrevistas + cajasVacias, cajasVacias, orden}, Nothing, "", False, False, True)
                            End If

                        Else

                            ' Accumulators filled by GenerarPicos: pico boxes split off,
                            ' full-tower boxes left on the adjusted pallets, and order notes for
                            ' pallets removed outright.
                            Dim nPicos As Integer = 0
                            Dim cajasPasadas As Integer = 0
                            Dim obsPicos As String = ""
                            GenerarPicos(condi, nPicos, cajasPasadas, obsPicos)

                            ' What remains is the picos plus the boxes of pallets GenerarPicos did
                            ' not touch. E.g. pallets of 50 and 30 at 12 per tower with the 50
                            ' adjusted: 80 - 48 = 32.
                            cajasPrevistas -= cajasPasadas 'Descontamos las cajas que se han quedado en el pico
                            ' If the remainder fits on one pallet, it all becomes a single merged
                            ' pallet. Otherwise only the picos of each remaining pallet are pulled
                            ' out.
                            If Not cajasPrevistas > cajasPalet Then

                                ' Pads the merged remainder to whole towers, e.g. 32 boxes at 12
                                ' per tower gives 3 towers, 36 boxes and 4 empty.
                                numTorres = Math.Ceiling(cajasPrevistas / cajasTorre)
                                unidades = numTorres * cajasTorre
                                If unidades > cajasPrevistas Then cajasVacias = unidades - cajasPrevistas

                                Dim dpPicos As New DatosPalet
                                With dpPicos
                                    .op = op
                                    .ot = ot
                                    .fechaProd = fechaPD
                                    .lineaProd = lineaProd
                                    Dim oProducto As New __Producto(_core, Nothing)
                                    ' Packaging data comes from the article master. Only the box
                                    ' and pallet types are overridden with the group's values, so
                                    ' the tower and pallet sizes used later are the article's, not
                                    ' the group's.
                                    .articulo = oProducto.Articulo(codArticulo, "", "")
                                    .articulo.tipoCaja = tipoCaja
                                    .articulo.tipoPalet = tipoPalet
                                    .cajasVacias = cajasVacias
                                    .cajas = cajasPrevistas + cajasVacias
                                    .fechaEntrega = fechaED
                                    .orden = orden
                                    .picos = True
                                    .idGeneracion = idGeneracion
                                End With

                                'Obtenemos los pedidos a los que pertenecen las cajas definitvas
                                sql = "SELECT CodPedido,NumCajasPrevistas-CajasVacias Cajas FROM " & Tabla & " WHERE " & condi
                                ' Rows still Provisional here are the pallets that will be
                                ' absorbed into the merged one. Each adds "boxesxorder" to the
                                ' notes, tab-separated, after any notes from removed pallets.
                                Dim dtPedidos As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
                                If dtPedidos IsNot Nothing AndAlso dtPedidos.Rows.Count > 0 Then
                                    For Each drPedido As DataRow In dtPedidos.Rows
                                        Dim codPedido As String = drPedido("CodPedido").ToString
                                        Dim cajasPedido As Integer = _DB.A_Integer(drPedido("Cajas"))
                                        obsPicos &= vbTab & cajasPedido & "x" & codPedido
                                    Next
                                    ' Drops the leading tab left by the first appended entry.
                                    If obsPicos <> "" AndAlso obsPicos.Substring(0, 1) = vbTab Then obsPicos = obsPicos.Substring(1)
                                    dpPicos.observaciones = obsPicos
                                End If

                                ' The source pallets are annulled after the merged pallet is
                                ' written.
                                sql = "SELECT COUNT(*) FROM " & Tabla & " WHERE " & condi
                                ' Counts the provisional pallets still in the group. Adjusted
                                ' pallets are already Pendiente and no longer match.
                                Dim afectados As Integer = _DB.DimeValorCampo(sql).A_Integer
                                dpPicos.estado = EstadosPalet.Pendiente
                                ' The merged pallet is only written when something feeds it:
                                ' leftover provisional pallets or split-off picos.
                                If afectados > 0 OrElse nPicos > 0 Then
                                    ' A nonzero return means at least one pallet was written. Only
                                    ' then are the absorbed rows annulled, so their boxes are not
                                    ' lost.
                                    If GenerarPaletsProvisionales(dpPicos, ProcedimientoGeneracionPalets.GenerarPicos, minimoNumTorresPalet, minimoNumCajasPalet) <> 0 Then
                                        If afectados > 0 Then
                                            sql = "UPDATE " & Tabla & " SET FechaAnulacion=GETDATE() WHERE " & condi
                                            _DB.EjecutarSql(sql, False)
                                            ' Removes every annulled row of this generation, not
                                            ' only those annulled by the previous statement.
                                            sql = "DELETE FROM " & Tabla & " WHERE IdGeneracion=" & idGeneracion & " AND FechaAnulacion IS NOT NULL"
                                            Dim borrados As Integer = _DB.EjecutarSql(sql, False)
                                        End If
                                    End If
                                End If

                            Else

                                'Se pasa del nº de cajas del palet: los picos de cada palet se juntan en un palet de picos
                                sql = "SELECT *"
                                sql += " FROM " & Tabla
                                sql += " WHERE " & condi
                                ' Every provisional pallet of the group is read so each can give
                                ' up its partial tower.
                                Dim dtPalets As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
                                If dtPalets IsNot Nothing AndAlso dtPalets.Rows.Count > 0 Then
                                    For Each drPalet As DataRow In dtPalets.Rows
                                        Dim pal_nPicos As Integer = 0
                                        Dim pal_cajasPasadas As Integer = 0
                                        ' Only the pico boxes are summed. The full-tower boxes
                                        ' stay on each pallet, and pallets whose boxes fill whole
                                        ' towers exactly are left Provisional.
                                        If AjustarPaletParaPicos(drPalet, pal_nPicos, pal_cajasPasadas, obsPicos) Then nPicos += pal_nPicos
                                    Next
                                    If obsPicos <> "" AndAlso obsPicos.Substring(0, 1) = vbTab Then obsPicos = obsPicos.Substring(1)

                                    ' With no picos there is nothing to merge, and no new pallet
                                    ' is made.
                                    If nPicos > 0 Then
                                        ' Rounds the picos up to whole towers, e.g. 14 picos at 12
                                        ' per tower gives 2 towers, 24 boxes and 10 empty.
                                        Dim torresPicos As Integer = Math.Ceiling(nPicos / cajasTorre)
                                        Dim cajasTorresPicos As Integer = torresPicos * cajasTorre
                                        If cajasTorresPicos > nPicos Then
                                            cajasVacias = cajasTorresPicos - nPicos
                                            nPicos += cajasVacias
                                        End If

                                        Dim dpPicos As New DatosPalet
                                        With dpPicos
                                            .op = op
                                            .ot = ot
                                            .fechaProd = fechaPD
                                            .fechaEntrega = fechaED
                                            .lineaProd = lineaProd
                                            Dim oProducto As New __Producto(_core, Nothing)
                                            .articulo = oProducto.Articulo(codArticulo, "", "")
                                            .articulo.tipoCaja = tipoCaja
                                            .articulo.tipoPalet = tipoPalet
                                            .cajasVacias = cajasVacias
                                            ' nPicos already includes the empty padding here, so
                                            ' cajas is the full padded count.
                                            .cajas = nPicos
                                            .orden = orden
                                            .picos = True
                                            .idGeneracion = idGeneracion
                                            .estado = EstadosPalet.Pendiente
                                            .observaciones = obsPicos
                                        End With
                                        ' The pallet is passed as Pendiente, so every pallet it is
                                        ' split into is created Pendiente.
                                        GenerarPaletsProvisionales(dpPicos, ProcedimientoGeneracionPalets.GenerarPicos, minimoNumTorresPalet, minimoNumCajasPalet)
                                    End If
                                End If

                            End If

                        End If

                    Next

                    ' Success is reported regardless of how many groups were merged or how many
                    ' writes took effect.
                    Return True
                End Function

                ''' <summary>
                ''' Returns True in every case. The ByRef counters are added to, not reset, so
                ''' callers must start them at zero.
                ''' </summary>
                Private Function GenerarPicos(ByVal condi As String, ByRef nPicos As Integer, ByRef cajasPasadas As Integer, ByRef obsPicos As String) As Boolean
                    ' The minimum tower count comes from configuration. Zero or less turns the
                    ' split off entirely, leaving the counters untouched.
                    Dim nTorresNoAgrupa As Integer = _core.ParametroConfiguracion("NumMinTorresNoAgrupa").A_Integer
                    If nTorresNoAgrupa <= 0 Then Return True

                    Dim sql As String = "SELECT * FROM " & Tabla
                    sql += " WHERE " & condi
                    ' NULLIF turns a zero tower size into NULL, so those rows fail the comparison
                    ' instead of dividing by zero. With integer columns SQL Server truncates, e.g.
                    ' 50/12 = 4 towers.
                    sql += " AND NumCajasPrevistas/NULLIF(CajasTorre,0)>=" & nTorresNoAgrupa
                    Dim dt As DataTable = _DB.DataTable(sql, Nothing, "Table", False)

                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

                    ' Pallets with no partial tower return False from AjustarPaletParaPicos and
                    ' add nothing.
                    For Each dr As DataRow In dt.Rows
                        Dim pal_nPicos As Integer = 0
                        Dim pal_cajasPasadas As Integer = 0
                        If AjustarPaletParaPicos(dr, pal_nPicos, pal_cajasPasadas, obsPicos) Then
                            nPicos += pal_nPicos
                            cajasPasadas += pal_cajasPasadas
                        End If
                    Next

                    Return True
                End Function

                ''' <summary>
                ''' Returns True only if the pallet's last tower is incomplete. Counters are reset
                ''' on entry, while obs is only ever added to.
                ''' </summary>
                Private Function AjustarPaletParaPicos(ByVal dr As DataRow, ByRef nPicos As Integer, ByRef cajasPasadas As Integer, ByRef obs As String) As Boolean
                    nPicos = 0
                    cajasPasadas = 0

                    Dim idPalet As Integer = _DB.A_Integer(dr("IdPalet"))
                    Dim cajas As Integer = _DB.A_Integer(dr("NumCajasPrevistas"))
                    Dim codPedido As String = dr("CodPedido").ToString
                    Dim cajasTorre As Integer = _DB.A_Integer(dr("CajasTorre"))
                    Dim udCaja As Integer = _DB.A_Integer(dr("UdCaja"))

                    ' E.g. 50 boxes at 12 per tower: 5 towers, whose full capacity of 60 exceeds
                    ' the boxes, so a pico exists.
                    Dim torres As Integer = Math.Ceiling(cajas / cajasTorre)
                    Dim cajasPalet As Integer = torres * cajasTorre

                    If cajasPalet > cajas Then
                        'Hay algún pico
                        Dim cajasPico As Integer = cajas - (torres - 1) * cajasTorre
                        nPicos += cajasPico
                        ' Equal means the pallet is a single partial tower, i.e. fewer boxes than
                        ' one tower. It is removed whole and its boxes go to the pico pallet.
                        If cajasPico = cajas Then
                            'Borramos el palet (marcamos su fecha de anulación)
                            Borrar(idPalet)
                            obs &= vbTab & cajasPico & "x" & codPedido
                        Else
                            'Dejamos las cajas completas, las incompletas se van a un palet de picos
                            cajasPasadas = cajas - cajasPico
                            ' The pallet keeps 48 boxes and goes to Pendiente, dropping out of
                            ' Provisional filters. CajasFaltan records the 2 pico boxes, and units
                            ' are recomputed for the reduced count.
                            Actualizar(idPalet, {"Estado", "NumCajasPrevistas", "CajasFaltan", "UnidadesPrevistas"} _
                                            , {EstadosPalet.Pendiente.ToString, cajasPasadas, cajasPico, cajasPasadas * udCaja}, Nothing, "", False, False, True)
                        End If
                        ' Reached for both the removed and the trimmed pallet. cajasPasadas is
                        ' zero when the pallet was removed.
                        Return True
                    End If

                    ' Exact whole towers: nothing is changed and counters stay zero.
                    Return False
                End Function

                ''' <summary>
                ''' Splits palet.cajas into pallets of the article's CajasPalet size and writes each
                ''' via GeneraPalet. Returns how many were written; 0 means none, including the
                ''' zero-tower-size case.
                ''' </summary>
                Private Function GenerarPaletsProvisionales(ByVal palet As DatosPalet, ByVal modo As ProcedimientoGeneracionPalets, ByVal minimoNumTorresPalet As Integer, ByVal minimoNumCajasPalet As Integer) As Integer
                    Dim cajas As Integer = palet.cajas
                    Dim unidades As Integer = palet.unidades
                    Dim cajasVacias As Integer = palet.cajasVacias
                    Dim observaciones As String = palet.observaciones

                    ' Counts only successful writes. It both drives which pallet gets the empty
                    ' boxes and forms the return value.
                    Dim nPalet As Integer = 0 'iteracion actual

                    Dim cajasTorre As Integer = palet.articulo.cajasTorre

                    ' The tower size is only checked when there are boxes to place, so a zero-box
                    ' request returns 0 silently.
                    If cajas > 0 Then
                        If cajasTorre <= 0 Then
                            MsgBox("El nº de cajas de cada torre no puede ser cero. Articulo:" & palet.articulo.codArticulo)
                            Return 0
                        End If
                    End If

                    While cajas > 0

                        Dim cajas_Palet As Integer
                        Dim unidades_Palet As Integer

                        ' A remainder smaller than a full pallet takes all remaining boxes and
                        ' units. When units were 0, GeneraPalet derives them.
                        If palet.articulo.cajasPale > cajas Then
                            cajas_Palet = cajas
                            unidades_Palet = unidades
                            cajas = 0
                            unidades = 0
                        Else
                            ' A full pallet is cut off. E.g. 130 boxes at 60 per pallet gives 60,
                            ' 60 and then 10.
                            cajas_Palet = palet.articulo.cajasPale
                            unidades_Palet = cajas_Palet * palet.articulo.udCaja
                            cajas -= palet.articulo.cajasPale
                            unidades -= unidades_Palet
                            ' Units are clamped, so an unit count below the full pallets' share
                            ' leaves later pallets with 0, which GeneraPalet then recalculates.
                            If unidades < 0 Then unidades = 0
                        End If

                        ' Whole towers are tested by comparing the quotient with its rounded
                        ' value, e.g. 36/12 = 3 is whole and 30/12 = 2.5 is not.
                        Dim cajas_torre As Decimal = cajas_Palet / cajasTorre
                        Dim esEntera As Boolean
                        If cajas_torre - Convert.ToInt32(cajas_torre) = 0 Then esEntera = True Else esEntera = False


                        '#######################
                        Dim estado As EstadosPalet
                        ' A Pendiente input or manual mode always gives Pendiente. Otherwise the
                        ' pallet must meet the box minimum, have whole towers and reach the tower
                        ' minimum, or it stays Provisional.
                        If palet.estado = EstadosPalet.Pendiente Then
                            estado = EstadosPalet.Pendiente
                        ElseIf modo = ProcedimientoGeneracionPalets.Manual Then
                            estado = EstadosPalet.Pendiente
                        ElseIf cajas_Palet >= minimoNumCajasPalet AndAlso esEntera AndAlso cajas_torre >= minimoNumTorresPalet Then
                            estado = EstadosPalet.Pendiente
                        Else
                            estado = EstadosPalet.Provisional
                        End If

                        Dim palet_i As New DatosPalet
                        palet_i = palet
                        ' The empty boxes go to the first pallet successfully written; if that
                        ' write fails, the next one carries them.
                        If nPalet = 0 Then palet_i.cajasVacias = cajasVacias Else palet_i.cajasVacias = 0
                        palet_i.cajas = cajas_Palet
                        palet_i.unidades = unidades_Palet
                        palet_i.estado = estado
                        ' The notes go only on the first iteration, because observaciones is
                        ' cleared after each pass whether or not the write succeeded.
                        palet_i.observaciones = observaciones

                        If GeneraPalet(palet_i, modo) Then nPalet += 1

                        observaciones = ""
                    End While

                    Return nPalet
                End Function

                ''' <summary>
                ''' Inserts one pallet row from the DatosPalet and, on success, returns True with
                ''' the new id in respIdPalet. On failure respIdPalet stays 0.
                ''' </summary>
                Private Function GeneraPalet(ByVal palet As DatosPalet, ByVal modo As ProcedimientoGeneracionPalets, Optional ByRef respIdPalet As Integer = 0) As Boolean
                    respIdPalet = 0

                    Dim campos() As String = Nothing
                    Dim valoresCampos() As Object = Nothing

                    Select Case palet.estado
                        Case EstadosPalet.Provisional
                            'continuamos
                    End Select

                    ' A placeholder SSCC is inserted and then replaced with the new row's id once
                    ' that id is known.
                    Dim sscc As String = "000"
                    _DB.CV_Incrementar(campos, valoresCampos, "SSCC", sscc, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "OrdenProd", palet.op, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "FechaProd", palet.fechaProd, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "OrdenTrabajo", palet.ot, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "LineaProduccion", palet.lineaProd, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "FechaEntrega", palet.fechaEntrega, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "IdGeneracion", palet.idGeneracion, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "CodArticulo", palet.articulo.codArticulo, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "NombreArticulo", palet.articulo.nombre, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "CodPedido", palet.codPedido, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "LineaPedido", palet.lineaPedido, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "TipoCliente", palet.tipoTercero, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "Cliente", palet.cliente, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "Centro", palet.centro, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "Plataforma", palet.plataforma, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "TipoPalet", palet.articulo.tipoPalet, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "TipoCaja", palet.articulo.tipoCaja, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "UdCaja", palet.articulo.udCaja, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "CajasPalet", palet.articulo.cajasPale, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "CajasTorre", palet.articulo.cajasTorre, -1, Nothing, False)

                    ' Zero units are derived from the real boxes, e.g. 36 boxes with 4 empty at 10
                    ' units per box gives 320.
                    If palet.unidades = 0 Then palet.unidades = Math.Max(0, palet.cajas - palet.cajasVacias) * palet.articulo.udCaja
                    _DB.CV_Incrementar(campos, valoresCampos, "UnidadesPrevistas", palet.unidades, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "NumCajasPrevistas", palet.cajas, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "NumCajasLeidas", 0, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "NumCajasFinales", 0, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "FechaInicioPalet", "NULL", -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "FechaFinLecturas", "NULL", -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "FechaFinPalet", "NULL", -1, Nothing, False)

                    ' Fewer units than the real boxes would hold marks the pallet as having
                    ' incomplete boxes and promotes a Provisional pallet to Pendiente.
                    If palet.unidades < (palet.cajas - palet.cajasVacias) * palet.articulo.udCaja Then
                        _DB.CV_Incrementar(campos, valoresCampos, "CajasIncompletas", 1, -1, Nothing, False)
                        If palet.estado = EstadosPalet.Provisional Then palet.estado = EstadosPalet.Pendiente
                    End If

                    ' Only Seguimiento and GenerarPicos keep the state computed so far. Every
                    ' other mode writes Pendiente.
                    Select Case modo
                        Case ProcedimientoGeneracionPalets.Seguimiento, ProcedimientoGeneracionPalets.GenerarPicos
                        Case Else
                            palet.estado = EstadosPalet.Pendiente
                    End Select
                    _DB.CV_Incrementar(campos, valoresCampos, "Estado", palet.estado, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "CajasFaltan", palet.cajasFaltan, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "CajasVacias", palet.cajasVacias, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "Orden", palet.orden, -1, Nothing, False)
                    _DB.CV_Incrementar(campos, valoresCampos, "Picos", palet.picos, -1, Nothing, False)

                    _DB.CV_Incrementar(campos, valoresCampos, "Observaciones", palet.observaciones, -1, Nothing, False)

                    ' Nothing from Nuevo means the insert failed, and no SSCC update is attempted.
                    Dim idPalet As Object = Nuevo(campos, valoresCampos, Nothing)
                    If idPalet Is Nothing Then Return False
                    respIdPalet = idPalet
                    ' The SSCC becomes the new pallet id as text, replacing the placeholder.
                    Actualizar(respIdPalet, {"SSCC"}, {respIdPalet.ToString}, Nothing, "", False, False, True)
                    Return True
                End Function

#End Region
            End Class
        End Class
    End Class
End Class
