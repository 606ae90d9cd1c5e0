' Copies a sales delivery note, looked up by its order code, into an existing sales invoice as
' invoice lines, and looks up a customer's or supplier's most recent price for an article.
' ImportarAlbV reads the note header, adds its IMP_P_VERDE amount to the invoice header, and picks
' one of three layouts: one line per note, one per source line, or one per store. Each line is
' written through NuevaLinea. IncluirDetallesAlbV can then hang the note's article lines under a
' summary line as detail rows. Several ByRef arguments carry invoice-level references from one
' call to the next, so the caller must pass the same variables each time it imports another note
' into the same invoice.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DevExpress.Pdf
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DorraLor.DX
Imports DrameZa.DX
Imports StrTrazabilidad.StrT
Imports StrLib
Imports DevExpress.XtraGrid.Columns
Imports NorsaNia.DX.DX
Imports SW
Imports CalriRia
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc
        Partial Friend Class Fra

            Public Shared Function ImportarAlbV(ByRef CodFactura As String, ByVal FechaFra As Date, ByRef CodPedido As String, ByRef IncluirDetalle As Boolean _
                                            , Optional ByRef RegIvaPredefinido As String = "", Optional ByRef Divisa As String = "" _
                                            , Optional ByRef DescuentoCab As Double = 0 _
                                            , Optional ByRef RefPedidoFra As String = "", Optional ByRef RefAlbaranFra As String = "" _
                                            , Optional ByRef NCTerceroFra As String = "", Optional ByRef NCCentroFra As String = "" _
                                            , Optional ByRef NCSeccionFra As String = "" _
                                            , Optional ByRef NombreCentro As String = "", Optional ByRef PDesc2 As Double = 0 _
                                            , Optional ByRef CodPedidoOrigen As String = "" _
                                            , Optional ByRef AlbaranOrigen As String = "" _
                                            , Optional ByVal TipoLineas As LineasAlb = LineasAlb.UnaLineaPorLinea _
                                            , Optional ByVal DescripLinea As Boolean = True _
                                            , Optional ByVal FechaDeAlbaran As Boolean = False _
                                            , Optional ByVal UsarFechaEntrega As Boolean = True _
                                            , Optional ByVal PonerRefCliente As Boolean = True _
                                            , Optional ByVal PonerRefPedido As Boolean = True _
                                            , Optional ByVal OmitirLineasSinUd As Boolean = True _
                                           , Optional ByVal TotalEnObs As Boolean = True _
                                        , Optional ByVal TotalBrutoObs As Boolean = False _
                                        , Optional ByVal OmitirEnvases As Boolean = False _
                                           ) As Boolean
                Dim Linea As Integer
                Dim RefPedidoTercero As String
                Dim RefAlbaranSerie As String
                Dim RefAlbaran As Integer
                Dim IvaCuota As Double
                Dim PorcIva As Double
                Dim ImporteNeto As Double
                Dim ImporteBase As Double
                Dim RecargoCuota As Double
                Dim PorcRecargo As Double
                ' Merges the header discount and the second discount into one percentage, applied
                ' one after the other rather than added. For example, DescuentoCab 10 and PDesc2 5
                ' give 100*(0.10+0.05-0.005) = 14.5.
                Dim PorcDescuentoFra As Double = 100 * (DescuentoCab / 100 + PDesc2 / 100 - PDesc2 / 100 * DescuentoCab / 100)
                Dim S As String
                Dim SqlSel As String
                Dim CodIva As String
                Dim ConcepFact As String
                Dim Obs As String
                Dim TipoPrecio As Integer
                Dim PrecioDivisa As Double
                Dim PrecioEur As Double
                Dim UdReales As Decimal
                Dim CantidadKg As Double
                Dim EsNuevaFra As Boolean
                Dim DelTercero As String
                Dim FechaEntrega As Date
                Dim FechaCierre As Date
                Dim RefArreglo As String
                Dim CodArticulo As String
                Dim RefAlbaranCliente As String
                Dim RefPedidoPropio As String
                Dim NCTercero As String
                Dim NCCentro As String
                Dim NCSeccion As String
                Dim ObsGenerada As String
                Dim Dto1 As Double
                Dim DescripLineaVar As String
                Dim DescartarLinea As Boolean
                Dim EstadoLin As String


                Try
                    ' Averiguar el número de línea para empezar por él
                    SqlSel = "SELECT NUM_LINEA FROM " & TablaFraVLin
                    ' CodFactura goes through PonComillas before it is joined into the SQL text,
                    ' and every other code joined into a query in this file is handled the same
                    ' way.
                    SqlSel &= " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)
                    SqlSel &= " ORDER BY NUM_LINEA DESC"
                    Dim Lineas() = _Sesion.Db.DimeValorCampos(SqlSel)
                    Linea = 1
                    If Lineas IsNot Nothing Then Linea = _Sesion.Db.A_Integer(Lineas(0)) + 1

                    Dim LlevaIva As Boolean
                    Dim LlevaRecargoEq As Boolean
                    If RegIvaPredefinido <> "" Then
                        LlevaIva = _ST.Core.Sistema.TiposOperacion.LlevaIva(RegIvaPredefinido, LlevaRecargoEq)
                    End If

                    ' Datos del PEDIDO
                    SqlSel = "SELECT COD_CENTRO,SIGES_CDSERIE,SIGES_CDNUMERO,IMPORTE_NETO,CUOTA_IVA,CUOTA_RECARGO,IMP_P_VERDE,IMPORTE_BASE,EDI_DESADV,EDI_ORDER,REF_PED_CLIENTE,NC_PROVEEDOR,NC_CENTRO,NC_SECCION,FECHA_ENTREGA,REF_ARREGLO,FECHA_CIERRE"
                    SqlSel &= ",CENTRO_COSTE,CENTRO_COSTE2,CENTRO_COSTE3"
                    SqlSel &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                    SqlSel &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    SqlSel &= ""
                    Dim DatosPedido() = _Sesion.Db.DimeValorCampos(SqlSel)
                    If DatosPedido Is Nothing Then
                        MsgBox("PEDIDO '" & CodPedido & "' NO ENCONTRADO")
                    Else

                        DelTercero = DatosPedido(0).ToString
                        RefAlbaranSerie = DatosPedido(1).ToString
                        RefAlbaran = _Sesion.Db.A_Integer(DatosPedido(2))

                        ' Builds the printable note reference from series and number, so series
                        ' "A" and number 123 give "A-123".
                        RefPedidoTercero = RefAlbaranSerie & "-" & RefAlbaran
                        PrecioEur = _Sesion.Db.A_Double(DatosPedido(6))
                        ImporteBase = _Sesion.Db.A_Double(DatosPedido(7))

                        ObsGenerada = ""
                        ' When TotalEnObs is set, the note total is kept for the description of
                        ' the first "LF" line. It is the gross base when TotalBrutoObs is set, and
                        ' otherwise the IMPORTE_NETO text.
                        If TotalEnObs Then
                            If TotalBrutoObs Then
                                ObsGenerada = Format(ImporteBase, "")
                            Else
                                ObsGenerada = DatosPedido(3).ToString
                            End If
                        End If

                        RefAlbaranCliente = DatosPedido(8).ToString
                        RefPedidoPropio = DatosPedido(9).ToString
                        ' REF_PED_CLIENTE is used as our order reference only when EDI_ORDER is
                        ' empty. When both are filled, the EDI value wins.
                        If DatosPedido(10).ToString <> "" And DatosPedido(9).ToString = "" Then RefPedidoPropio = DatosPedido(10).ToString
                        NCTercero = DatosPedido(11).ToString
                        NCCentro = DatosPedido(12).ToString
                        NCSeccion = DatosPedido(13).ToString

                        ' A date that does not parse is reported and replaced by the OLE
                        ' Automation base date, so the import carries on with that placeholder
                        ' instead of stopping.
                        If IsDate(DatosPedido(14)) Then
                            FechaEntrega = CDate(DatosPedido(14))
                        Else
                            MsgBox("Fecha entrega incorrecta " & CodPedido)
                            FechaEntrega = Date.FromOADate(0)
                        End If
                        If IsDate(DatosPedido(16)) Then
                            FechaCierre = CDate(DatosPedido(16))
                        Else
                            MsgBox("Fecha CIERRE incorrecta " & CodPedido)
                            FechaCierre = Date.FromOADate(0)
                        End If
                        RefArreglo = DatosPedido(15).ToString
                        ' A non-empty repair reference is wrapped for the concept text, so "X"
                        ' becomes "(Ref.X)". An empty one adds nothing.
                        If RefArreglo <> "" Then RefArreglo = "(Ref." & RefArreglo & ")"

                        Dim DptoCoste_1 As String
                        Dim DptoCoste_2 As String
                        Dim DptoCoste_3 As String
                        DptoCoste_1 = DatosPedido(17).ToString
                        DptoCoste_2 = DatosPedido(18).ToString
                        DptoCoste_3 = DatosPedido(19).ToString

                        ' The amount is added to the header's running value rather than
                        ' overwriting it, so importing several notes into one invoice accumulates
                        ' their amounts.
                        _Sesion.Db.EjecutarSql("UPDATE " & TablaFraVCab _
                                              & " SET IMP_P_VERDE=IMP_P_VERDE+" & _Sesion.Db.SQL.A_Numero(PrecioEur) _
                                              & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura), False)

                        ' Linea = 1 means the invoice had no lines, so this note seeds the
                        ' invoice-level references. For later notes, any reference that differs
                        ' from the seeded one is blanked, so the ByRef values end up holding only
                        ' what every imported note shares. For example, two notes from different
                        ' centres leave NCCentroFra empty.
                        If Linea = 1 Then
                            RefPedidoFra = RefPedidoPropio
                            RefAlbaranFra = RefAlbaranCliente
                            NCTerceroFra = NCTercero
                            NCCentroFra = NCCentro
                            NCSeccionFra = NCSeccion
                            CodPedidoOrigen = CodPedido
                            AlbaranOrigen = RefPedidoTercero
                        Else
                            If RefPedidoFra <> RefPedidoPropio Then RefPedidoFra = ""
                            If RefAlbaranFra <> RefAlbaranCliente Then RefAlbaranFra = ""
                            If NCTerceroFra <> NCTercero Then NCTerceroFra = ""
                            If NCCentroFra <> NCCentro Then NCCentroFra = ""
                            If NCSeccionFra <> NCSeccion Then NCSeccionFra = ""
                            If CodPedidoOrigen <> CodPedido Then CodPedidoOrigen = ""
                            If AlbaranOrigen <> RefPedidoTercero Then AlbaranOrigen = ""
                        End If

                        ' The per-note and per-store layouts sum amounts grouped by VAT rate,
                        ' surcharge and VAT code, so each group becomes one row. The per-line
                        ' layout reads each source line in note order.
                        Select Case TipoLineas
                            Case LineasAlb.UnaLineaPorAlbaran, LineasAlb.UnaLineaPorCentro
                                'SQL LINEAS
                                SqlSel = "SELECT PORC_IVA,PORC_RECARGO,SUM(IMP_NETO),SUM(CUOTA_IVA),SUM(CUOTA_RECARGO),CodIva,SUM(IMP_TRAS_DL) AS IMPL FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin _
                                                        & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) _
                                                        & " GROUP BY PORC_IVA,PORC_RECARGO,CodIva"
                            Case LineasAlb.UnaLineaPorLinea
                                SqlSel = "SELECT L.PORC_IVA,L.PORC_RECARGO,L.IMP_NETO,L.CUOTA_IVA"
                                SqlSel &= ",L.CUOTA_RECARGO,L.CodIva,L.UD_REAL,L.KG_REAL"
                                SqlSel &= ",L.TIPO_PRECIO,L.PRECIO,L.COD_ARTICULO"
                                SqlSel &= ",L.CONCEPTO,L.IMPORTE AS IMPL,L.IMP_DESC"
                                SqlSel &= ",L.DESC1,L.ESTADO,L.DESCRIPCION"
                                SqlSel &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
                                SqlSel &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                                SqlSel &= " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                                ' The LEFT JOIN keeps lines whose article is not in ARTICULOS.
                                ' COALESCE counts those as not packaging, so OmitirEnvases only
                                ' drops lines whose article is flagged as packaging.
                                If OmitirEnvases Then SqlSel &= " AND COALESCE(A.EsEnvase,0)=0"
                                SqlSel &= " ORDER BY L.SIGES_NMLINEA"
                            Case Else
                                MsgBox("NO DISPONIBLE")
                                Exit Function
                        End Select

                        ' EsNuevaFra makes the per-line layout write its "LF" heading line once
                        ' per call, before the first article line of this note.
                        EsNuevaFra = True
                        Dim Tbl_Lin = _Sesion.Db.DataTable(SqlSel)
                        If Tbl_Lin Is Nothing OrElse Tbl_Lin.Rows.Count = 0 Then
                            MsgBox("LINEAS DEL PEDIDO " & CodPedido & " NO ENCONTRADAS")
                        Else

                            For Each DR_Lin As DataRow In Tbl_Lin.Rows
                                IvaCuota = _Sesion.Db.A_Double(DR_Lin.Item(0))
                                RecargoCuota = _Sesion.Db.A_Double(DR_Lin.Item(1))
                                ImporteNeto = _Sesion.Db.A_Double(DR_Lin.Item(2))
                                PorcIva = _Sesion.Db.A_Double(DR_Lin.Item(3))
                                PorcRecargo = _Sesion.Db.A_Double(DR_Lin.Item(4))
                                CodIva = DR_Lin.Item("CodIva").ToString
                                ' IMPL is the grouped IMP_TRAS_DL sum in the summary layouts and
                                ' the line IMPORTE in the per-line layout. Both queries alias it
                                ' so this read works for every layout.
                                ImporteBase = _Sesion.Db.A_Double(DR_Lin.Item("IMPL"))

                                ' A forced regime without VAT zeroes the rate and amount of every
                                ' row, and one without surcharge does the same for the surcharge.
                                ' A forced regime with both keeps the values read from the note.
                                If RegIvaPredefinido <> "" Then
                                    If Not LlevaIva Then
                                        IvaCuota = 0
                                        PorcIva = 0
                                    End If
                                    If Not LlevaRecargoEq Then
                                        RecargoCuota = 0
                                        PorcRecargo = 0
                                    End If
                                End If

                                ' One invoice line is written per VAT group. A note holding two
                                ' VAT rates therefore produces two "ALB." lines, each carrying its
                                ' group's base as the price with quantity 1.
                                If TipoLineas = LineasAlb.UnaLineaPorAlbaran Then
                                    ConcepFact = "ALB. " & RefAlbaranSerie & "-" & Format(RefAlbaran, "00000") & RefArreglo
                                    ' FechaDeAlbaran appends either the delivery date or, when
                                    ' UsarFechaEntrega is off, the closing date, in the short date
                                    ' format.
                                    If FechaDeAlbaran Then
                                        If Not UsarFechaEntrega Then
                                            ConcepFact &= "-" & Format(FechaCierre, "d")
                                        Else
                                            ConcepFact &= "-" & Format(FechaEntrega, "d")
                                        End If
                                    End If
                                    If PonerRefCliente Then If RefAlbaranCliente <> "" Then ConcepFact &= " (su ref." & RefAlbaranCliente & ")"
                                    If PonerRefPedido Then If RefPedidoPropio <> "" Then ConcepFact &= " (" & RefPedidoPropio & ")"

                                    ' The "ContabCuentaVentas" configuration value is passed to
                                    ' NuevaLinea in the position the other layouts fill with an
                                    ' empty string.
                                    Obs = _ST.Core.ParametroConfiguracion("ContabCuentaVentas")
                                    If NuevaLinea(False, FechaFra, TablaFraVCab, TablaFraVLin, CodFactura, Linea, 1, DelTercero, 1, 0, "ALB", ConcepFact, "", ImporteBase _
                                                , Divisa, 0, 0, 0, PorcDescuentoFra, CodIva, IvaCuota, RecargoCuota, 0, CodPedido _
                                                , Date.MinValue, Date.MinValue, False _
                                                , RefPedidoPropio, RefAlbaranCliente, Obs, False, "" _
                                                , DptoCoste_1, DptoCoste_2, DptoCoste_3) Then

                                        ' Detail rows are attached before Linea is incremented, so
                                        ' they point at the summary line just written.
                                        If IncluirDetalle Then
                                            Call IncluirDetallesAlbV(CodFactura, Linea, CodPedido, True)
                                        End If
                                        Linea = Linea + 1
                                    Else
                                        MsgBox("Error grabando línea " & Linea & " - " & ConcepFact)
                                        ' When a write fails, the function leaves with its default
                                        ' False and skips marking the note as invoiced. Lines
                                        ' written earlier in this call stay in place.
                                        Exit Function
                                    End If

                                ElseIf TipoLineas = LineasAlb.UnaLineaPorLinea Then
                                    EstadoLin = DR_Lin.Item("ESTADO").ToString
                                    UdReales = _Sesion.Db.A_Decimal(DR_Lin.Item("UD_REAL"))
                                    CantidadKg = _Sesion.Db.A_Double(DR_Lin.Item("KG_REAL"))
                                    PrecioDivisa = _Sesion.Db.A_Double(DR_Lin.Item("PRECIO"))
                                    TipoPrecio = _Sesion.Db.A_Integer(DR_Lin.Item("TIPO_PRECIO"))
                                    CodArticulo = DR_Lin.Item("COD_ARTICULO").ToString
                                    Dto1 = _Sesion.Db.A_Double(DR_Lin.Item("DESC1"))

                                    If DescripLinea Then
                                        DescripLineaVar = DR_Lin.Item("DESCRIPCION").ToString
                                    Else
                                        DescripLineaVar = ""
                                    End If

                                    DescartarLinea = False

                                    ' The heading line has quantity 0, price 0 and code "LF", and
                                    ' carries ObsGenerada as its description. Clearing ObsGenerada
                                    ' afterwards keeps the total text on this single heading line.
                                    If EsNuevaFra Then
                                        ConcepFact = "Alb. " & RefAlbaranSerie & "-" & RefAlbaran & RefArreglo
                                        If FechaDeAlbaran Then
                                            If Not UsarFechaEntrega Then
                                                ConcepFact &= "-" & Format(FechaCierre, "d")
                                            Else
                                                ConcepFact &= "-" & Format(FechaEntrega, "d")
                                            End If
                                        End If
                                        If PonerRefCliente Then If RefAlbaranCliente <> "" Then ConcepFact &= " (su ref." & RefAlbaranCliente & ")"
                                        If PonerRefPedido Then If RefPedidoPropio <> "" Then ConcepFact &= " (" & RefPedidoPropio & ")"

                                        If NuevaLinea(False, FechaFra, TablaFraVCab, TablaFraVLin, CodFactura, Linea, 1 _
                                                      , DelTercero, 0, 0, "LF", ConcepFact, ObsGenerada, 0, Divisa _
                                                      , 0, 0, 0, PorcDescuentoFra, CodIva, IvaCuota _
                                                      , RecargoCuota, 0, CodPedido _
                                                      , Date.MinValue, Date.MinValue _
                                                      , False, RefPedidoPropio, RefAlbaranCliente _
                                                      , "", False _
                                                      , "", DptoCoste_1, DptoCoste_2, DptoCoste_3) Then
                                            Linea += 1
                                        Else
                                            MsgBox("Error grabando Línea 'LF' ")
                                            Exit Function
                                        End If

                                        ObsGenerada = ""
                                        EsNuevaFra = False
                                    End If

                                    ' Units and kilograms are both treated as zero below 0.00001.
                                    ' A line is dropped only when both are zero and
                                    ' OmitirLineasSinUd is set, so a line weighed only in
                                    ' kilograms is still written.
                                    If Math.Abs(UdReales) < 0.00001 And Math.Abs(CantidadKg) < 0.00001 Then
                                        If OmitirLineasSinUd Then DescartarLinea = True
                                    End If
                                    ConcepFact = DR_Lin.Item("CONCEPTO").ToString
                                    ' The empty Then branch means a dropped line writes nothing
                                    ' and uses up no line number, so the numbering stays
                                    ' consecutive.
                                    If DescartarLinea Then
                                    Else

                                        ' Unlike the summary layouts, this passes the line's own
                                        ' price type, units, kilograms, article, price, first
                                        ' discount and status, along with the merged header
                                        ' discount.
                                        If NuevaLinea(False, FechaFra, TablaFraVCab, TablaFraVLin, CodFactura, Linea, TipoPrecio, DelTercero, UdReales, CantidadKg, CodArticulo _
                                                , ConcepFact, DescripLineaVar, PrecioDivisa, Divisa, Dto1, 0, 0 _
                                                , PorcDescuentoFra, CodIva, IvaCuota, RecargoCuota, 0, CodPedido _
                                                , Date.MinValue, Date.MinValue, False, RefPedidoPropio, RefAlbaranCliente, "", False, EstadoLin, DptoCoste_1 _
                                                , DptoCoste_2, DptoCoste_3) Then
                                            Linea += 1
                                        Else
                                            MsgBox("Error grabando Linea " & ConcepFact)
                                            Exit Function
                                        End If
                                    End If

                                ElseIf TipoLineas = LineasAlb.UnaLineaPorCentro Then
                                    ' Looks for an existing line of this invoice with the same VAT
                                    ' code and store. An empty store is matched with IS NULL,
                                    ' because an equality test against NULL never matches.
                                    SqlSel = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura) & " AND CodIva=" & _Sesion.Db.SQL.PonComillas(CodIva)
                                    If DelTercero = "" Then
                                        SqlSel &= "AND DEL_TERCERO IS NULL"
                                    Else
                                        SqlSel &= "AND DEL_TERCERO=" & _Sesion.Db.SQL.PonComillas(DelTercero)
                                    End If

                                    S = "SELECT NUM_LINEA FROM " & TablaFraVLin & " WHERE " & SqlSel
                                    Dim Vs() = _Sesion.Db.DimeValorCampos(S)
                                    ' With no matching line, a new store line is created with
                                    ' quantity 1 and the group base as its price. Otherwise the
                                    ' base is added to the existing line's price, so two notes
                                    ' from the same store and VAT code end up as one line with the
                                    ' summed amount, marked "VARIOS".
                                    If Vs Is Nothing Then
                                        ' Crear nueva línea
                                        ConcepFact = "TIENDA " & DelTercero & " - " & NombreCentro
                                        If NuevaLinea(False, FechaFra, TablaFraVCab, TablaFraVLin, CodFactura, Linea, 1, DelTercero, 1, 0, "ALB", ConcepFact, "", ImporteBase _
                                                      , Divisa, 0, 0, 0, PorcDescuentoFra, CodIva, IvaCuota _
                                                      , RecargoCuota, 0, CodPedido _
                                                      , Date.MinValue, Date.MinValue, False, RefPedidoPropio, RefAlbaranCliente, "", False, "" _
                                                      , DptoCoste_1, DptoCoste_2, DptoCoste_3) Then
                                            If IncluirDetalle Then
                                                Call IncluirDetallesAlbV(CodFactura, Linea, CodPedido, True)
                                            End If
                                            Linea = Linea + 1
                                        Else
                                            MsgBox("Error grabando línea " & Linea & " - " & ConcepFact)
                                            Exit Function
                                        End If

                                    Else
                                        ' Agregar a linea existente
                                        SqlSel = "UPDATE " & TablaFraVLin & " SET ALBARAN='VARIOS' "
                                        SqlSel &= ",PRECIO_DIVISA=PRECIO_DIVISA+" & _Sesion.Db.SQL.A_Numero(ImporteBase)
                                        SqlSel &= " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura) _
                                               & " AND NUM_LINEA=" & Vs(0).ToString
                                        ' A zero return from EjecutarSql is taken as no row
                                        ' updated. That case is reported, but the loop carries on
                                        ' with the next group.
                                        If _Sesion.Db.EjecutarSql(SqlSel, False) = 0 Then
                                            MsgBox("ERROR AL GRABAR LINEA " & CodPedido)
                                        End If

                                    End If

                                Else
                                    ' OTROS TIPOS DE LINEAS
                                    MsgBox("NO DISPONIBLE")
                                End If
                            Next
                        End If
                    End If

                    ' The function returns whatever MarcarComoFacturado returns for this note and
                    ' invoice. The early exits and the exception handler return the Boolean
                    ' default, False.
                    Return AlbV.MarcarComoFacturado(CodPedido, CodFactura)
                Catch ex As Exception
                    Call SW.Util.MostrarError(ex)
                End Try

            End Function
            ''' <summary>
            ''' Copies every line of a delivery note, in note order, as detail rows under invoice
            ''' line Linea. Numbering starts at 1 and only advances on a successful save, so rows
            ''' that fail leave no gaps. It returns False when EsNuevaFra is off or the note has no
            ''' lines.
            ''' </summary>
            Private Shared Function IncluirDetallesAlbV(ByVal CodFactura As String, ByVal Linea As Integer, ByVal CodPedido As String, ByVal EsNuevaFra As Boolean) As Boolean

                Dim LineaDetalle As Integer
                Dim SqlSel As String

                Try

                    ' Only the fresh-invoice case is handled, with numbering starting at 1. Any
                    ' other case shows a message and returns False.
                    If EsNuevaFra Then
                        LineaDetalle = 1
                    Else
                        MsgBox("Falta desarrollo para fras existentes ")
                        Exit Function
                    End If
                    SqlSel = "SELECT COD_ARTICULO,CONCEPTO,UD_REAL,KG_REAL,TIPO_PRECIO,PRECIO,IMPORTE "
                    SqlSel &= "FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " "
                    SqlSel &= "WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) & " "
                    SqlSel &= "ORDER BY SIGES_NMLINEA"
                    Dim Tbl = _Sesion.Db.DataTable(SqlSel)
                    If Tbl Is Nothing OrElse Tbl.Rows.Count = 0 Then Exit Function

                    For Each DR As DataRow In Tbl.Rows
                        ' The columns are passed by position in the order of the SELECT above:
                        ' article, concept, units, kilograms, price type, price and amount.
                        If GrabarDetallesLinea(0, CodFactura, Linea, LineaDetalle, DR(0).ToString, DR(1).ToString _
                                               , _Sesion.Db.A_Double(DR(2)), _Sesion.Db.A_Double(DR(3)), _Sesion.Db.A_Integer(DR(4)) _
                                               , _Sesion.Db.A_Double(DR(5)), _Sesion.Db.A_Double(DR(6))) Then
                            LineaDetalle = LineaDetalle + 1
                        End If
                    Next
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try

            End Function

            ''' <summary>
            ''' Returns the most recent positive euro price for one article, from invoices of the
            ''' given third party dated within a configurable number of days. It returns 0 when
            ''' either code is empty, nothing matches, or an error is shown.
            ''' </summary>
            Public Shared Function DimeUltimoPrecio(ByVal EsCompra As Boolean, ByVal TipoTercero As String, ByVal CodTercero As String _
                                             , ByVal CodArticulo As String) As Double
                Dim Tabla As String
                Dim TablaLin As String
                Dim S As String
                Dim Vt
                Dim NumDias As Integer

                Try
                    If CodTercero = "" Or CodArticulo = "" Then
                        DimeUltimoPrecio = 0
                        Exit Function
                    End If
                    Tabla = ""
                    TablaLin = ""
                    ' Tabla and TablaLin start empty and are passed to DimeTablas, which is chosen
                    ' by EsCompra. They are then used as the header and line tables of the query,
                    ' joined on COD_FACTURA.
                    DimeTablas(EsCompra, Tabla, TablaLin, "", "")


                    S = "SELECT TOP 1 L.PRECIO_EUR"
                    S &= " FROM " & Tabla & " C JOIN " & TablaLin & " L"
                    S &= " ON C.COD_FACTURA=L.COD_FACTURA"
                    S &= " WHERE C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                    S &= " AND C.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                    S &= " AND L.CODIGO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                    ' Zero and negative prices are excluded, so a free or credited line never
                    ' counts as the last price.
                    S &= " AND L.PRECIO_EUR>0 "
                    Dim Propiedad = ""
                    If EsCompra Then
                        Propiedad = "FraCComprUltimoPrDia"
                    Else
                        Propiedad = "FraVComprUltimoPrDia"
                    End If
                    ' The day window comes from a purchase or sales configuration parameter, taken
                    ' as an absolute value, so -30 and 30 both mean 30 days. A zero, which also
                    ' covers a missing value if A_Integer turns it into 0, falls back to 90.
                    NumDias = Math.Abs(_ST.Core.ParametroConfiguracion(Propiedad).A_Integer)
                    If NumDias = 0 Then NumDias = 90

                    ' The cut-off is counted back from the current moment, so with 90 days only
                    ' invoices dated on or after now minus 90 days qualify. TOP 1 with the
                    ' descending date order then picks the newest of them.
                    S &= " AND C.FECHA>=" & _Sesion.Db.SQL.A_Fecha(DateAdd(DateInterval.Day, -1 * NumDias, Now), False)
                    S &= " ORDER BY C.FECHA DESC"

                    Vt = _Sesion.Db.DimeValorCampos(S)
                    ' When nothing is found, the function ends without assigning, so a Double
                    ' result of 0 is returned.
                    If Not Vt Is Nothing Then
                        DimeUltimoPrecio = _Sesion.Db.A_Double(Vt(0))
                        Exit Function
                    End If

                Catch ex As Exception
                    Call SW.Util.MostrarError(ex)
                End Try

            End Function

        End Class
    End Class
End Namespace
