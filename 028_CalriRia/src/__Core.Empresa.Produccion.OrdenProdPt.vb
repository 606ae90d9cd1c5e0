' Keeps the finished-product detail rows of production orders, each identified by the
' comma-separated key OrdenProd,Plantilla,Fase,Linea,Detalle, on top of the inherited
' master-record logic. Dividir_PT splits one detail into two by cloning the row. The units, boxes,
' pallets, weight, order and forecast quantities are then shared out between the clone and the
' source. EliminarDetalle folds all details of a line into detail 1 by way of UnidadesTotales and
' AjustaUnidadesDetalle1. The Estado text is mapped to the Estados enum by the shared
' __DimeEstadoDadoNombre, which PuedoActualizar relies on. Borrar_C unlinks the customer-order
' line before the inherited delete runs.
Imports SL
Imports NorsaNia
Imports SW.Util
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Partial Public Class __OrdenProdPt
                Inherits NorsaNia.__Maestro


                ''' <summary>
                ''' Splits detail codigo into itself plus a new detail on the same line and returns
                ''' the new key. Every cancelled path returns "", so callers can treat "" as
                ''' "nothing split".
                ''' </summary>
                Public Function Dividir_PT(codigo As String) As String
                    Dim dr As DataRow

                    dr = Me.DataRow(codigo)
                    If (dr Is Nothing) Then Return ""

                    Dim OrdenTrabajo As String, CodArticulo As String, Cliente As String, Centro As String, Estado As String
                    Dim Unidades As Integer
                    Dim Cajas As Decimal, Pales As Decimal, peso_kg As Decimal
                    Dim UdPedido As Integer, CajasPedido As Decimal, PalesPedido As Decimal, kgPedido As Decimal
                    Dim UdPrevision As Integer, CajasPrevision As Decimal, PalesPrevision As Decimal, kgPrevision As Decimal
                    Dim UnidadesProd As Integer, CajasProd As Decimal, PalesProd As Decimal, kgProd As Decimal

                    OrdenTrabajo = dr("OrdenTrabajo").ToString
                    CodArticulo = dr("CodArticulo").ToString
                    Cliente = dr("Cliente").ToString
                    Centro = dr("Centro").ToString
                    Estado = dr("Estado").ToString

                    Unidades = A_Integer_O(dr("Unidades"))
                    Cajas = A_Decimal_O(dr("Cajas"))
                    Pales = A_Decimal_O(dr("Pales"))
                    peso_kg = A_Decimal_O(dr("Peso_kg"))
                    UdPedido = A_Integer_O(dr("UdPedido"))
                    CajasPedido = A_Decimal_O(dr("CajasPedido"))
                    PalesPedido = A_Decimal_O(dr("PalesPedido"))
                    kgPedido = A_Decimal_O(dr("kgPedido"))
                    UdPrevision = A_Integer_O(dr("UdPrevision"))
                    CajasPrevision = A_Decimal_O(dr("CajasPrevision"))
                    PalesPrevision = A_Decimal_O(dr("PalesPrevision"))
                    kgPrevision = A_Decimal_O(dr("kgPrevision"))
                    UnidadesProd = A_Integer_O(dr("UnidadesProd"))
                    CajasProd = A_Decimal_O(dr("CajasProd"))
                    PalesProd = A_Decimal_O(dr("PalesProd"))
                    kgProd = A_Decimal_O(dr("kgProd"))
                    ' The stored kgProd is replaced by a share of the row weight in proportion to
                    ' produced units. For example, Unidades 100, UnidadesProd 40 and Peso_kg 250
                    ' give 40/100*250 = 100 kg. When Unidades is 0 the stored value is kept.
                    If Unidades <> 0 Then
                        kgProd = UnidadesProd / Unidades * peso_kg
                    End If


                    Dim uds_original As Integer, uds_nuevas As Integer
                    Dim Unicajas_original As Decimal, Unicajas_aplicadas As Decimal
                    Dim CajasPale_original As Decimal, CajasPale_aplicadas As Decimal
                    Dim kg_original As Decimal, kg_nuevos As Decimal
                    Dim UdPedido_orig As Integer, UdPedido_aplic As Integer
                    Dim UniCajas_pedi_orig As Decimal, UniCajas_pedi_aplic As Decimal
                    Dim CajasPale_pedi_orig As Decimal, CajasPale_pedi_aplic As Decimal
                    Dim Kg_pedi_orig As Decimal, kg_pedi_aplic As Decimal
                    Dim UdPrev_orig As Integer, UdPrev_aplic As Integer
                    Dim UniCajas_Prev_orig As Decimal, UniCajas_Prev_aplic As Decimal
                    Dim CajasPale_Prev_orig As Decimal, CajasPale_Prev_aplic As Decimal
                    Dim Kg_Prev_orig As Decimal, kg_Prev_aplic As Decimal

                    ' With production recorded, the source keeps exactly the produced quantities
                    ' and the new row takes the rest. The new row is given the state Asignado_OP,
                    ' whose text matches the enum name that __DimeEstadoDadoNombre recognises.
                    If UnidadesProd <> 0 Then
                        Estado = "Asignado_OP"
                        uds_nuevas = Unidades - UnidadesProd
                        ' A negative remainder means more was produced than the row holds, so
                        ' nothing is written.
                        If uds_nuevas < 0 Then
                            MsgBox("Hay más unidades producidas de las previstas inicialmente. Proceso cancelado")
                            Return ""
                        End If
                        uds_original = UnidadesProd
                        Unicajas_aplicadas = Cajas - CajasProd
                        Unicajas_original = CajasProd
                        CajasPale_aplicadas = Pales - PalesProd
                        CajasPale_original = PalesProd
                        ' For example, with Peso_kg 250 and kgProd 100, the new row gets 150 kg
                        ' and the source keeps 100 kg.
                        kg_nuevos = peso_kg - kgProd
                        kg_original = kgProd

                        'Tema Pedidos
                        UdPedido_aplic = UdPedido - UnidadesProd
                        ' Order quantities follow the same rule: the source keeps the produced
                        ' figures and the new row gets the order figure minus them.
                        UdPedido_orig = UnidadesProd
                        UniCajas_pedi_aplic = CajasPedido - CajasProd
                        UniCajas_pedi_orig = CajasProd
                        CajasPale_pedi_aplic = PalesPedido - PalesProd
                        CajasPale_pedi_orig = PalesProd
                        kg_pedi_aplic = kgPedido - kgProd
                        Kg_pedi_orig = kgProd

                        'Tema previsión
                        UdPrev_aplic = UdPrevision - UnidadesProd
                        ' Forecast quantities are shared exactly like the order quantities above.
                        UdPrev_orig = UnidadesProd
                        UniCajas_Prev_aplic = CajasPrevision - CajasProd
                        UniCajas_Prev_orig = CajasProd
                        CajasPale_Prev_aplic = PalesPrevision - PalesProd
                        CajasPale_Prev_orig = PalesProd
                        kg_Prev_aplic = kgPrevision - kgProd
                        Kg_Prev_orig = kgProd
                    Else
                        ' With nothing produced, the user chooses how many units move to the new
                        ' row. This is only offered when the row has a positive unit count.
                        If Unidades > 0 Then
                            Dim Resul As String = ""
                            ' StrInputBox leaves the typed text in Resul. A False return means the
                            ' user cancelled.
                            If StrInputBox("Número de unidades para el nuevo registro: (Menor de " + Unidades.ToString + ")", Resul, True, False, "", False, False, True, False) Then
                                uds_nuevas = CInt(Resul)
                            Else
                                DarMensaje("Cancelado")
                                Return ""
                            End If
                        Else
                            MsgBox("El elemento original tiene " + Unidades.ToString + " unidades. Proceso cancelado")
                            Return ""
                        End If

                        ' Together with the next check, this limits the accepted count to 1
                        ' through Unidades-1, so both rows end up with at least one unit.
                        If uds_nuevas <= 0 Then
                            MsgBox("Unidades finales incorrectas. Proceso cancelado")
                            Return ""
                        End If

                        If uds_nuevas >= Unidades Then
                            MsgBox("Demasiadas!!!!")
                            Return ""
                        End If

                        ' Units per box and boxes per pallet come from the client/centre-specific
                        ' article description. NULLIF turns a zero there into NULL, so COALESCE
                        ' falls back to the general article value.
                        Dim Sql As String = "SELECT COALESCE(NULLIF(AC.UDS_CAJA,0),A.UDS_CAJA) UDS_CAJA,COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET) CAJAS_PALET"
                        Sql += " FROM ARTICULOS A"
                        Sql += " LEFT JOIN TB_DESCRIP_ARTICULOS2 AC ON AC.COD_TERCERO=" + SQL_EntreComillas(Cliente, "'") + " AND AC.COD_CENTRO=" + SQL_EntreComillas(Centro, "'") + " AND AC.COD_ARTICULO=A.COD_ARTICULO"
                        Sql += " WHERE A.COD_ARTICULO=" + _DB.SQL.PonComillas(CodArticulo)
                        Dim drArt As DataRow = _DB.DimeDataRow(Sql)
                        If drArt Is Nothing Then
                            MsgBox("Artículo no encontrado:" + CodArticulo)
                            Return ""
                        End If

                        Dim uds_caja As Integer = _DB.A_Integer(drArt(0))
                        Dim CajasPalet As Integer = _DB.A_Integer(drArt(1))
                        ' Both figures are divisors below, so zero or negative values stop the
                        ' split.
                        If uds_caja <= 0 OrElse CajasPalet <= 0 Then
                            MsgBox("El artículo " + CodArticulo + " no tiene definido las uds/caja y las cajas/palet")
                            Return ""
                        End If
                        ' Worked example: Unidades 100, 30 typed, 10 per box, 5 boxes per pallet.
                        ' The source keeps 70 units, 7 boxes and 1.4 pallets; the new row gets 30
                        ' units, 3 boxes and 0.6 pallets.
                        uds_original = Unidades - uds_nuevas
                        Unicajas_original = uds_original / uds_caja
                        Unicajas_aplicadas = uds_nuevas / uds_caja

                        CajasPale_original = Unicajas_original / CajasPalet
                        CajasPale_aplicadas = Unicajas_aplicadas / CajasPalet

                        ' Weight is shared by unit ratio. In the example, fCuenta = 30/100 = 0.3,
                        ' so Peso_kg 200 gives 60 kg to the new row and 140 kg to the source.
                        Dim fCuenta As Double = CDbl(uds_nuevas) / Unidades
                        kg_nuevos = CDbl(peso_kg) * fCuenta
                        kg_original = peso_kg - kg_nuevos

                        'Tema Pedidos
                        UdPedido_orig = Math.Min(uds_original, UdPedido)
                        ' The source keeps order units only up to its own unit count, and any
                        ' excess goes to the new row. With 70 kept units, an order of 80 gives
                        ' 70/10. An order of 50 gives 50/0. Boxes and pallets are then derived
                        ' from these unit figures.
                        UdPedido_aplic = UdPedido - UdPedido_orig
                        UniCajas_pedi_orig = UdPedido_orig / uds_caja
                        UniCajas_pedi_aplic = UdPedido_aplic / uds_caja
                        CajasPale_pedi_orig = UniCajas_pedi_orig / CajasPalet
                        CajasPale_pedi_aplic = UniCajas_pedi_aplic / CajasPalet
                        ' Order weight is shared by the plain unit ratio fCuenta, not by the
                        ' Math.Min split used for order units.
                        kg_pedi_aplic = CDbl(kgPedido) * fCuenta
                        Kg_pedi_orig = kgPedido - kg_pedi_aplic

                        'Tema previsión
                        UdPrev_orig = Math.Min(uds_original, UdPrevision)
                        ' Forecast units, boxes, pallets and weight are shared with the same
                        ' Math.Min and fCuenta rules as the order figures.
                        UdPrev_aplic = UdPrevision - UdPrev_orig
                        UniCajas_Prev_orig = UdPrev_orig / uds_caja
                        UniCajas_Prev_aplic = UdPrev_aplic / uds_caja
                        CajasPale_Prev_orig = UniCajas_Prev_orig / CajasPalet
                        CajasPale_Prev_aplic = UniCajas_Prev_aplic / CajasPalet
                        kg_Prev_aplic = CDbl(kgPrevision) * fCuenta
                        Kg_Prev_orig = kgPrevision - kg_Prev_aplic
                    End If

                    ' This is reached only from the produced branch, when Unidades equals
                    ' UnidadesProd. The manual branch already rejects anything below 1.
                    If uds_nuevas = 0 Then
                        MsgBox("No se va a dividir al no haber unidades producidas")
                        Return ""
                    End If

                    'Generamos una nueva división:
                    'Quitamos elementos de la original:
                    Dim Nuevo As String

                    ' The key is read from a copy, one comma-separated part per vCad call, in the
                    ' order OrdenProd, Plantilla, Fase, Linea, Detalle.
                    Dim vCampos As String = codigo
                    Dim OrdenProd As String = vCad(vCampos, ",")
                    Dim Plantilla As String = vCad(vCampos, ",")
                    Dim Fase As String = vCad(vCampos, ",")
                    Dim Linea As Integer = vCad(vCampos, ",")
                    Dim Detalle As Integer = vCad(vCampos, ",")

                    ' CondMax restricts NuevoCodigo to the details of the same line.
                    Dim CondMax As String = "OrdenProd=" + _DB.SQL.PonComillas(OrdenProd)
                    CondMax += " AND Plantilla=" + _DB.SQL.PonComillas(Plantilla)
                    CondMax += " AND Fase=" + _DB.SQL.PonComillas(Fase)
                    CondMax += " AND Linea=" + Linea.ToString

                    ' The value NuevoCodigo returns becomes the Detalle part of the new key.
                    Nuevo = NuevoCodigo(CondMax, "")
                    Nuevo = OrdenProd + "," + Plantilla + "," + Fase + "," + Linea.ToString + "," + Nuevo


                    ' Names and values are matched by position. The new row starts with zeroed
                    ' produced quantities, and its Observaciones records the source work order.
                    Dim GrabarValoresClon As String() = {"Estado", "Unidades", "Cajas", "Pales", "Peso_kg", "UdPedido", "CajasPedido", "PalesPedido", "kgPedido", "UdPrevision", "CajasPrevision", "PalesPrevision", "kgPrevision", "UnidadesProd", "CajasProd", "PalesProd", "kgProd", "Observaciones"}
                    Dim ValoresClon2 As Object() = {Estado, uds_nuevas, Unicajas_aplicadas, CajasPale_aplicadas, kg_nuevos, UdPedido_aplic, UniCajas_pedi_aplic, CajasPale_pedi_aplic, kg_pedi_aplic, UdPrev_aplic, UniCajas_Prev_aplic, CajasPale_Prev_aplic, kg_Prev_aplic, 0, 0, 0, 0, "OT_Origen:" + OrdenTrabajo}

                    ' The clone must exist before its fields can be overwritten. Columns not
                    ' listed are inherited from the source row as it stood before the split.
                    Me.Clonar(codigo, Nuevo)
                    Me.Actualizar(Nuevo, GrabarValoresClon, ValoresClon2, Nothing, "", False, False, True)

                    ' The source row gets only its kept quantities. Its Estado and produced fields
                    ' are not in this list and stay as they were.
                    GrabarValoresClon = {"Unidades", "Cajas", "Pales", "Peso_kg", "UdPedido", "CajasPedido", "PalesPedido", "kgPedido", "UdPrevision", "CajasPrevision", "PalesPrevision", "kgPrevision"}
                    ValoresClon2 = {uds_original, Unicajas_original, CajasPale_original, kg_original, UdPedido_orig, UniCajas_pedi_orig, CajasPale_pedi_orig, Kg_pedi_orig, UdPrev_orig, UniCajas_Prev_orig, CajasPale_Prev_orig, Kg_Prev_orig}
                    Me.Actualizar(codigo, GrabarValoresClon, ValoresClon2, Nothing, "", False, False, True)

                    Return Nuevo

                End Function

                ''' <summary>
                ''' Builds the listing query for finished-product details, joining the order header,
                ''' client, centre, article, packaging, box and pallet types and the customer order.
                ''' No WHERE or ORDER BY is included.
                ''' </summary>
                Public Function DimeSqlListaDetallePT() As String
                    Dim Sql As String
                    Sql = "SELECT P.OrdenProd,P.Plantilla,P.Fase,P.Linea,P.Detalle"
                    Sql += ",P.Orden,OP.Fecha FechaProduccion"
                    Sql += ",P.Centro,TC.Nombre NombreCentro"
                    Sql += ",P.CodArticulo,A.Nombre"
                    Sql += ",P.Pales As Pales"
                    Sql += ",CAST(P.Cajas AS DECIMAL(12,2)) Cajas"
                    Sql += ",CAST(P.Unidades AS INT) As Unidades, CAST(P.Peso_kg AS DECIMAL(12,2)) kg"
                    Sql += ",P.Estado"
                    Sql += ",P.OrdenTrabajo,P.Linea_OT"
                    Sql += ",P.TipoCliente,P.Cliente,T.Nombre NombreCliente"
                    Sql += ",P.FechaEntrega,P.LineaProduccion,P.Recursos,P.Personas,P.kg_Minuto"
                    ' NULLIF turns a zero kg_Minuto into NULL, so minutes, hours and man-hours
                    ' come out NULL instead of raising a division error.
                    Sql += ",P.Peso_kg/NULLIF(P.kg_Minuto,0) Minutos,P.Peso_kg/NULLIF(P.kg_Minuto,0)/60 Horas"
                    Sql += ",P.Peso_kg/NULLIF(P.kg_Minuto,0)/60*P.Personas Horas_x_Personas"
                    ' Pallets per hour divide pallets by the computed hours, again guarded by
                    ' NULLIF against zero hours.
                    Sql += ",P.Pales/NULLIF(P.Peso_kg/NULLIF(P.kg_Minuto,0)/60,0) [Pales/hora]"
                    Sql += ",P.PalesPedido As PalesPedido"
                    Sql += ",P.PalesPrevision As PalesPrevision"
                    ' The differences are NULL when the order quantity is zero, so rows without an
                    ' order show no difference.
                    Sql += ",(NULLIF(P.PalesPedido,0) - P.PalesPrevision) As DifPales"
                    Sql += ",CAST(P.CajasPedido AS DECIMAL(12,2)) CajasPedido,CAST(P.CajasPrevision AS DECIMAL(12,2)) CajasPrevision"
                    Sql += ",CAST(NULLIF(P.CajasPedido,0)-P.CajasPrevision AS DECIMAL(12,2)) DifCajas"
                    Sql += ",CAST(P.UdPedido AS INT) UdPedido,CAST(P.UdPrevision AS INT) UdPrevision,CAST(NULLIF(P.UdPedido,0)-P.UdPrevision AS INT) DifUnidades"
                    Sql += ",CAST(P.kgPedido AS DECIMAL(12,2)) kgPedido,CAST(P.kgPrevision AS DECIMAL(12,2)) kgPrevision"
                    Sql += ",CAST(NULLIF(P.kgPedido,0)-P.kgPrevision AS DECIMAL(12,2)) Dif_kg"
                    ' Client/centre-specific packaging values override the article values, and a
                    ' zero override counts as missing.
                    Sql += ",A.PESO_MEDIO AS PesoMedioCaja,COALESCE(NULLIF(AC.UDS_CAJA,0),A.UDS_CAJA) As [Barquetas/caja], COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET) As [Cajas/pale]"
                    ' The pallet tare falls back to 18.5 when the pallet type has no tare or a
                    ' zero tare.
                    Sql += ",COALESCE(AC.TipoPalet,A.TIPO_PALET) As TipoPale,COALESCE(NULLIF(TPL.TARA,0),18.5) TaraPale"
                    Sql += ", A.PESO_MIN As PesoMin,A.PESO_MAX AS PesoMax"
                    Sql += ",COALESCE(NULLIF(AC.TARA_BQTA,0),A.TARA_BQTA) As TaraBarqueta, A.ENVASE As CodEnvase, ENV.DESCRIPCION As NombreEnvase"
                    Sql += ",COALESCE(NULLIF(TCJ.TARA,0),A.TARA) As TaraCaja, COALESCE(AC.TipoCaja,A.TIPO_CAJA) As CodCaja, TCJ.NOMBRE As NombreCaja"
                    Sql += ",A.Familia, A.TIPO_ARTICULO As TipoArticulo, A.Clase, A.FactorCalculoUd, A.COD_EAN As Ean13"
                    Sql += ",A.DIAS_CADUCIDAD_FRESCO As DiasCaducidad, A.DiasRetirada"
                    Sql += ",Case A.Tipo_Precio WHEN 1 THEN '/ud' ELSE '/kg' END AS TipoPrecio"
                    Sql += ",P.Origen,P.Destino"
                    Sql += ",P.CodPedido,P.LineaPedido"
                    Sql += ",C.EDI_ORDER AS N_pedido"
                    Sql += ",P.UsuarioCrea,P.FechaCrea,P.UsuarioModifica,P.FechaModifica,P.UsuarioAnulacion,P.FechaAnulacion,P.Observaciones"
                    Sql += " FROM P_OrdenProdPT P"
                    Sql += " LEFT JOIN P_OrdenProd OP ON OP.OrdenProd=P.OrdenProd"
                    Sql += " LEFT JOIN TB_TERCEROS T On T.COD_TERCERO=P.Cliente"
                    Sql += " LEFT JOIN TB_CENTROS TC On TC.COD_TERCERO=P.Cliente And TC.COD_CENTRO=P.Centro And TC.COD_TIPO=P.TipoCliente"
                    Sql += " LEFT JOIN ARTICULOS A On A.COD_ARTICULO=P.CodArticulo"
                    Sql += " LEFT JOIN dbo.TB_ENVASES As ENV On ENV.COD_ENVASE = A.ENVASE "
                    Sql += " LEFT JOIN dbo.TB_PEDIDOS As C On C.COD_PEDIDO=P.CodPedido"
                    Sql += " LEFT JOIN TB_DESCRIP_ARTICULOS2 AC ON AC.COD_TERCERO=TC.COD_TERCERO AND AC.COD_CENTRO=TC.COD_CENTRO AND AC.COD_ARTICULO=A.COD_ARTICULO"
                    Sql += " LEFT JOIN dbo.TB_TIPOS_CAJA As TCJ On TCJ.CODIGO = COALESCE(AC.TipoCaja,A.TIPO_CAJA)"
                    ' Pallet types are looked up in the same box-types table under a second alias.
                    Sql += " LEFT JOIN dbo.TB_TIPOS_CAJA As TPL On TPL.CODIGO = COALESCE(AC.TipoPalet,A.TIPO_PALET)"

                    Return Sql

                End Function

                ''' <summary>
                ''' Before the inherited delete, a row destined for Expedicion releases its
                ''' customer-order line by clearing OP_Codigo and OP_Linea.
                ''' </summary>
                Public Overrides Function Borrar_C(ByVal condicion As String) As Boolean

                    Dim dr As DataRow

                    dr = Me.Registro_C(condicion, False, "*")

                    If dr IsNot Nothing Then
                        Dim Destino As String = A_Texto(dr("Destino"))

                        ' Other Destino values need no unlinking.
                        Select Case Destino
                            Case "Expedicion"
                                Dim pedido As String = A_Texto(dr("CodPedido"))

                                If pedido <> "" Then
                                    Dim LineaPedido As Integer = _DB.A_Integer(dr("LineaPedido"))


                                    Dim Sql As String

                                    Sql = "UPDATE TB_ELEM_PEDIDO SET"
                                    Sql += " OP_Codigo=NULL"
                                    Sql += ",OP_Linea=0"
                                    Sql += " WHERE COD_PEDIDO=" + _DB.SQL.PonComillas(pedido)
                                    Sql += " AND SIGES_NMLINEA=" + LineaPedido.ToString

                                    ' If no order line was updated, the user is told, but the
                                    ' delete below still goes ahead.
                                    If _DB.EjecutarSql(Sql, False) = 0 Then
                                        MsgBox("Error actualizando el pedido")
                                    End If
                                End If

                        End Select

                    End If
                    ' The base delete runs whether or not a row was found or the order line was
                    ' updated.
                    Return MyBase.Borrar_C(condicion)
                End Function


                ''' <summary>
                ''' Builds the key for a new detail from the first four parts of Codigo and the next
                ''' free Detalle. Any fifth part of Codigo is ignored. Returns "" when
                ''' DimeSiguienteDetalle gives -1.
                ''' </summary>
                Public Function DimeNuevoCodigo(ByVal Codigo As String) As String
                    'Devuelve el siguiente código del texto que no exista ya
                    Dim Detalle As Integer = Me.DimeSiguienteDetalle(Codigo)
                    If Detalle > 0 Then
                        Dim CodigoOrig As String = vCad(Codigo, ",")
                        Dim PL As String = vCad(Codigo, ",")
                        Dim Fase As String = vCad(Codigo, ",")
                        Dim Orden As String = vCad(Codigo, ",")
                        Dim Nuevo As String

                        Nuevo = CodigoOrig + "," + PL + "," + Fase + "," + Orden + "," + Detalle.ToString
                        Return Nuevo
                    Else
                        Return ""
                    End If


                End Function

                ''' <summary>
                ''' Rows in Finalizada or Anulada state are closed to changes. Every other state,
                ''' including unknown text read as Pendiente, allows them.
                ''' </summary>
                Public Overloads Function PuedoActualizar(dr As DataRow) As Boolean

                    Select Case DimeEstado(dr)
                        Case Estados.Finalizada, Estados.Anulada
                            Return False
                        Case Else
                            Return True
                    End Select

                End Function

                Public Overloads Function PuedoActualizar(codigo As String) As Boolean

                    Select Case DimeEstado(codigo)
                        Case Estados.Finalizada, Estados.Anulada
                            Return False
                        Case Else
                            Return True
                    End Select

                End Function

                ''' <summary>
                ''' Reads the stored Estado text for the key and maps it through the shared name
                ''' lookup.
                ''' </summary>
                Public Overloads Function DimeEstado(codigo As String) As Estados

                    Dim estado As String = Me.ValorCampo_s(codigo, "Estado")

                    Return DimeEstadoDadoNombre(estado)

                End Function
                Public Overloads Function DimeEstado(dr As DataRow) As Estados

                    Dim estado As String = dr("Estado").ToString

                    Return DimeEstadoDadoNombre(estado)

                End Function

                ''' <summary>
                ''' Hides the inherited version so that instances of this class use the shared
                ''' lookup below.
                ''' </summary>
                Public Shadows Function DimeEstadoDadoNombre(estado As String) As Estados

                    Return __DimeEstadoDadoNombre(estado)

                End Function

                ''' <summary>
                ''' Matching is case-insensitive against the enum member names. For example,
                ''' "finalizada" gives Finalizada, while empty or unknown text gives Pendiente.
                ''' </summary>
                Public Shared Shadows Function __DimeEstadoDadoNombre(estado As String) As Estados

                    Select Case estado.ToUpper
                        Case Estados.Pendiente.ToString.ToUpper
                            Return Estados.Pendiente
                        Case Estados.Asignado_OP.ToString.ToUpper
                            Return Estados.Asignado_OP
                        Case Estados.Empezada.ToString.ToUpper
                            Return Estados.Empezada
                        Case Estados.Finalizada.ToString.ToUpper
                            Return Estados.Finalizada
                        Case Estados.Anulada.ToString.ToUpper
                            Return Estados.Anulada
                        Case Else
                            Return Estados.Pendiente
                    End Select

                End Function
                ''' <summary>
                ''' Gives one more than the highest Detalle on the line named by Codigo. Returns -1
                ''' when the line part is not numeric or the query yields nothing.
                ''' </summary>
                Public Function DimeSiguienteDetalle(ByVal Codigo As String) As Integer
                    'Devuelve el siguiente código del texto que no exista ya
                    Dim CodigoOrig As String
                    Dim PL As String
                    Dim Fase As String
                    Dim Orden As String

                    CodigoOrig = vCad(Codigo, ",")
                    PL = vCad(Codigo, ",")
                    Fase = vCad(Codigo, ",")
                    Orden = vCad(Codigo, ",")

                    ' Linea is placed in the SQL without quotes, so it has to be numeric for the
                    ' query to be valid.
                    If IsNumeric(Orden) Then

                        Dim Sql As String

                        Sql = "SELECT TOP 1 Detalle FROM " + Me.Tabla
                        Sql += " WHERE OrdenProd=" + _DB.SQL.PonComillas(CodigoOrig)
                        Sql += " AND Plantilla=" + _DB.SQL.PonComillas(PL)
                        Sql += " AND Fase=" + _DB.SQL.PonComillas(Fase)
                        Sql += " AND Linea=" + Orden
                        ' Descending order with TOP 1 selects the current highest Detalle.
                        Sql += " ORDER BY Detalle DESC"

                        Dim Resul() As Object = _DB.DimeValorCampos(Sql)

                        If Not Resul Is Nothing Then 'añadimos uno a lo que sea que esté
                            ' For example, existing details 1, 2 and 5 give 6.
                            Return CInt(Resul(0)) + 1
                        Else
                            Return -1
                        End If
                    Else
                        Return -1
                    End If
                End Function
                ''' <summary>
                ''' Devuelve la suma de unidades de todos los detalles de una linea
                ''' </summary>
                Public Function UnidadesTotales(ByVal OrdenProd As String, ByVal Plantilla As String, ByVal Fase As String, ByVal Linea As Integer, Optional ByRef peso_kg As Decimal = 0) As Decimal
                    Dim Sql As String

                    Sql = "SELECT SUM(Unidades),SUM(Peso_kg) Unidades FROM " + Me.Tabla
                    Sql += " WHERE OrdenProd=" + _DB.SQL.PonComillas(OrdenProd)
                    Sql += " AND Plantilla=" + _DB.SQL.PonComillas(Plantilla)
                    Sql += " AND Fase=" + _DB.SQL.PonComillas(Fase)
                    Sql += " AND Linea=" + Linea.ToString

                    Dim Resul() As Object = _DB.DimeValorCampos(Sql)

                    ' Without a result, -1 is returned and peso_kg keeps the value the caller
                    ' passed in.
                    If Not Resul Is Nothing Then
                        peso_kg = _DB.A_Decimal(Resul(1))
                        Return _DB.A_Decimal(Resul(0))
                    Else
                        Return -1
                    End If

                End Function

                ''' <summary>
                ''' Folds the line into detail 1. Detail 1 first receives the line's total units.
                ''' Then every other detail, or only those with zero units, is deleted. Finally
                ''' units and weights are realigned. Returns False, with nothing deleted, when
                ''' detail 1 cannot be updated.
                ''' </summary>
                Public Function EliminarDetalle(ByVal OrdenProd As String, ByVal Plantilla As String, ByVal Fase As String, ByVal Linea As Integer, ByVal soloEliminarLasVacias As Boolean) As Boolean
                    Dim Peso_kg As Decimal
                    ' The totals are taken before anything changes, so they reflect every detail
                    ' of the line.
                    Dim Unidades As Decimal = UnidadesTotales(OrdenProd, Plantilla, Fase, Linea, Peso_kg)

                    ' Detail 1 is the row that survives and holds the line's totals.
                    Dim cpoClave As String = OrdenProd & "," & Plantilla & "," & Fase & "," & Linea & ",1"
                    If Me.Actualizar(cpoClave, {"Unidades"}, {Unidades}, Nothing, "", False, False, True) Then
                        Dim Sql As String
                        Sql = "DELETE FROM " & Me.Tabla
                        Sql += " WHERE OrdenProd=" & _DB.SQL.PonComillas(OrdenProd)
                        Sql += " AND Plantilla=" & _DB.SQL.PonComillas(Plantilla)
                        Sql += " AND Fase=" & _DB.SQL.PonComillas(Fase)
                        Sql += " AND Linea=" & Linea.ToString
                        ' Detail 1 is never deleted.
                        Sql += " AND Detalle<>1"
                        If soloEliminarLasVacias Then Sql += " AND COALESCE(Unidades,0)=0"

                        Dim nR As Integer
                        nR = _DB.EjecutarSql(Sql, False)
                        ' Units and weights are realigned when at least one row was deleted, or
                        ' whenever only empty details were targeted, since others may remain.
                        If nR <> 0 OrElse soloEliminarLasVacias Then
                            AjustaUnidadesDetalle1(OrdenProd, Plantilla, Fase, Linea, Unidades, Peso_kg)
                        End If

                        Return True
                    Else
                        Return False
                    End If

                End Function


                ''' <summary>
                ''' Moves the difference between the target and the current line totals onto detail
                ''' 1. It then rewrites every detail's weight as units times the target weight per
                ''' unit. Worked example: details 1 (40 u) and 2 (60 u) with Peso_kg 200 and only
                ''' empty rows targeted. Detail 1 was raised to 100 u, so the current total is 160
                ''' u. The first UPDATE adds -60 back, and the weights become 40×2 = 80 and 60×2 =
                ''' 120.
                ''' </summary>
                Public Function AjustaUnidadesDetalle1(ByVal OrdenProd As String, ByVal Plantilla As String, ByVal Fase As String, ByVal Linea As Integer, ByVal Unidades As Decimal, ByVal peso_kg As Decimal) As Boolean


                    Dim PesoActual As Decimal
                    Dim UnidadesActuales As Decimal = UnidadesTotales(OrdenProd, Plantilla, Fase, Linea, PesoActual)

                    ' A zero weight means "keep the line's current total weight".
                    If peso_kg = 0 Then peso_kg = PesoActual

                    Dim Peso_x_Unidad As Decimal
                    ' With zero target units, the per-unit weight stays 0, so the second UPDATE
                    ' sets every detail's weight to 0.
                    If Unidades <> 0 Then Peso_x_Unidad = peso_kg / Unidades

                    Dim Dif_unidades As Decimal = Unidades - UnidadesActuales
                    Dim dif_kg As Decimal = peso_kg - PesoActual

                    Dim CondCab As String = "OrdenProd=" + _DB.SQL.PonComillas(OrdenProd)
                    CondCab += " AND Plantilla=" + _DB.SQL.PonComillas(Plantilla)
                    CondCab += " AND Fase=" + _DB.SQL.PonComillas(Fase)
                    CondCab += " AND Linea=" + Linea.ToString


                    Dim Sql As String

                    ' A.Numero is applied to each difference after converting it to Double,
                    ' because the differences are added inside the SQL text.
                    Sql = "UPDATE " + Me.Tabla + " SET Unidades=Unidades+(" + _DB.SQL.A_Numero(CDbl(Dif_unidades)) + ")"
                    Sql += ",Peso_kg=Peso_kg+(" + _DB.SQL.A_Numero(CDbl(dif_kg)) + ")"
                    Sql += " WHERE " + CondCab
                    Sql += " AND Detalle=1"
                    _DB.EjecutarSql(Sql, False)

                    ' This covers every detail of the line, detail 1 included, so its weight ends
                    ' up as units times Peso_x_Unidad.
                    Sql = "UPDATE " + Me.Tabla + " SET Peso_kg=Unidades*" + _DB.SQL.A_Numero(CDbl(Peso_x_Unidad))
                    Sql += " WHERE " + CondCab
                    _DB.EjecutarSql(Sql, False)

                    ' The affected-row counts of both statements are not checked, and True is
                    ' returned in every case.
                    Return True

                End Function

            End Class

        End Class
    End Class
End Class
