' Recalculates the stored amounts of the sales delivery-note lines for one order, then refreshes
' each line's customer receiving unit. A second class adds an invoice master whose sales variant
' can recompute customer credit risk. RecalculaLineas first fills in currency, exchange rates and
' the VAT-included flag from the header when the caller gives no currency. It then copies the
' header discount onto the lines and refreshes the VAT and surcharge rates valid on the delivery
' date. After that it writes base, discount, tax and converted amounts back row by row, taking
' either a VAT-included path or a net-price path. Once the rows are written it calls
' CalcularUdRecCliente, while FraVCalculaRiesgos walks the company's credit records and passes
' each customer to the client module.
Imports DevExpress.XtraEditors
Imports StrControles
Imports DorraLor
Imports DrameZa
Imports NorsaNia
Imports NorsaNia.__Maestro
Imports StrExtensiones.Extensiones
Imports SW.Util

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __LineasAlbV
                Inherits __Maestro
                ''' <summary>
                ''' Returns True once every selected row has been processed, and False only when an
                ''' exception is caught and shown. Linea 0 recalculates all lines of the order, and
                ''' any other value restricts the row query to that line number. The ByRef currency,
                ''' rate, format and VAT-included arguments are loaded from the header only when
                ''' Divisa arrives empty. A caller passing a currency must therefore also pass
                ''' matching rates and formats, and a caller passing an empty one gets the loaded
                ''' values back. noDarMensajes suppresses every message box raised in the loop.
                ''' </summary>
                Public Function RecalculaLineas(codPedido As String, Optional ByVal Linea As Integer = 0, Optional ByRef Divisa As String = "", Optional ByRef CambioPts As Double = 0, Optional ByRef CambioEur As Double = 0, Optional ByRef FormatoM As String = "", Optional ByRef FormatoPrecios As String = "", Optional ByRef ivaIncl As Boolean = False, Optional noDarMensajes As Boolean = False) As Boolean
                    Try
                        Dim wLnSelect As String
                        ' The line filter is appended to the row query only; the header-discount
                        ' copy below still touches every line of the order.
                        If Linea <> 0 Then
                            wLnSelect = " And SIGES_NMLINEA=" & Linea
                        Else
                            wLnSelect = ""
                        End If
                        ' Loaded only when the caller gave no currency. If the header row is
                        ' missing, the rates stay as passed (zero by default), so the converted
                        ' amounts written later come out as zero.
                        If Divisa = "" Then ' Se carga a efectos de lineas
                            Dim wSql As String
                            wSql = "Select CH_IVA_INCLUIDO,DIVISA,CAMBIO_PTS,CAMBIO_EUR FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido)
                            Dim campos = _DB.DimeValorCampos(wSql)
                            If campos IsNot Nothing Then
                                ivaIncl = _DB.A_Boolean(campos(0))
                                Divisa = campos(1).ToString
                                CambioPts = _DB.A_Double(campos(2))
                                CambioEur = _DB.A_Double(campos(3))
                                ' Fills FormatoM and FormatoPrecios for the loaded currency;
                                ' FormatoM is the pattern that every Format(...).A_Double and
                                ' CDbl(Format(...)) below uses to round money amounts.
                                _core.Sistema.Monedas.DimeCambioPTS(Divisa, 0, FormatoM, FormatoPrecios)
                            End If
                        End If
                        ' Copies the header discount type and value onto this order's lines before
                        ' they are read, so TIP_DESCAB and DESCAB in the row query reflect the
                        ' current header.
                        _DB.EjecutarSql("UPDATE " & Tabla & " SET TIP_DESCAB=C.TIP_DESC,DESCAB=C.DESCUENTO FROM " & _core.Empresa.Docs.TablaAlbVCab & " C JOIN " & _core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO WHERE L.COD_PEDIDO=" & SQL_EntreComillas(codPedido))
                        Dim wRegIva As String
                        ' The tax regime and the delivery date feed DimeTipos, so each line gets
                        ' the rates valid on the delivery date.
                        wRegIva = _core.Empresa.Docs.AlbV.ValorCampo_s(codPedido, "RegIva")
                        Dim wFechaEntrega As Date
                        wFechaEntrega = _core.Empresa.Docs.AlbV.DimeFechaEntrega(codPedido)
                        Dim mSql = "SELECT UD_REAL,KG_REAL,PORC_IVA,PORC_RECARGO,SIGES_NMLINEA"
                        mSql &= ",TIPO_PRECIO,PRECIO,PRECIO_IVA_INCLUIDO,TIP_DESCAB,DESCAB"
                        mSql &= ",TIP_DESC1,DESC1,TIP_DESC2,DESC2,TIP_DESC3,DESC3,TIP_DESC4,DESC4,TIP_DESC5,DESC5,UD_FACT,CodIva"
                        mSql &= " FROM " & Tabla & " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) & wLnSelect
                        ' The first columns are read by position (0 units, 1 kilograms, 2 VAT %, 3
                        ' surcharge %, 4 line number, 5 price type, 6 price, 7 VAT-included price,
                        ' 8 header discount type), so this column order must stay in step with the
                        ' indexes used in the loop.
                        mSql &= " ORDER BY Orden,SIGES_NMLINEA"
                        Dim dt As DataTable
                        dt = _DB.DataTable(mSql)
                        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                            For Each row As DataRow In dt.Rows
                                Dim CantidadPedida As Double ' La cantidad en la unidad pedida
                                Dim Precio As Double  'precio en la unidad de facturacion
                                Dim Base As Double
                                Dim ImpteDescuento As Double
                                Dim Cuota As Double
                                Dim CuotaRecargo As Double
                                Dim PrecioNeto As Double 'precio desglosado (si no tiene descuento lineal)
                                Dim BaseNeta As Double  'desglosado y con descuentos
                                Dim CuotaNeta As Double
                                Dim CuotaIvaNeta As Double
                                Dim CuotaNetaRecargo As Double
                                Dim BaseTotalNeta As Double
                                Dim ImpDescCab As Double
                                Dim Cantidad_Uds As Double
                                Dim Cantidad_Kgs As Double
                                Dim Ud_Fact As String
                                Cantidad_Uds = _DB.A_Double(row(0))
                                Cantidad_Kgs = _DB.A_Double(row(1))
                                Ud_Fact = row("UD_FACT").ToString()
                                Dim PorcIva As Double = _DB.A_Double(row(2))
                                Dim PorcRecargo As Double = _DB.A_Double(row(3))
                                Dim Linea_ As Integer = _DB.A_Integer(row(4))
                                Dim codIva As String = row("CodIva").ToString
                                Dim PorcIvaAplicable As Double
                                Dim PorcRecargoAplicable As Double
                                ' Looks up the VAT and surcharge rates for the delivery date,
                                ' regime and the line's VAT code. When either differs from the
                                ' stored one, the line is updated first and the new rates are used
                                ' for every amount below.
                                _core.Sistema.TiposOperacion.DimeTipos(wFechaEntrega, wRegIva, codIva, PorcIvaAplicable, PorcRecargoAplicable)
                                If PorcIvaAplicable <> PorcIva Or PorcRecargoAplicable <> PorcRecargo Then
                                    PorcIva = PorcIvaAplicable
                                    PorcRecargo = PorcRecargoAplicable
                                    Dim oCol(1) As String
                                    Dim oVal(1) As Object
                                    oCol(0) = "PORC_IVA"
                                    oVal(0) = PorcIvaAplicable
                                    oCol(1) = "PORC_RECARGO"
                                    oVal(1) = PorcRecargoAplicable
                                    _core.Empresa.Docs.AlbV.Lineas.ActualizarLinea(codPedido, Linea_, oCol, oVal)
                                End If
                                Precio = _DB.A_Double(row(6))
                                Dim precioIncl As Double = _DB.A_Double(row(7))
                                Dim CtaDesc1 As Double = _DB.A_Double(row("DESC1"))
                                Dim CtaDesc2 As Double = _DB.A_Double(row("DESC2"))
                                Dim CtaDesc3 As Double = _DB.A_Double(row("DESC3"))
                                Dim CtaDesc4 As Double = _DB.A_Double(row("DESC4"))
                                Dim CtaDesc5 As Double = _DB.A_Double(row("DESC5"))
                                ' Rows with a line number of zero or less are not recalculated;
                                ' they only raise a message.
                                If Linea_ > 0 Then
                                    Dim TipoPrecio As Integer = _DB.A_Integer(row(5))
                                    ' Price type 1 prices by units and any other value prices by
                                    ' kilograms. The same choice picks the quantity used below and
                                    ' the default billing unit when UD_FACT is empty.
                                    If TipoPrecio = 1 Then
                                        If Ud_Fact = "" Then Ud_Fact = "UD"
                                    Else
                                        If Ud_Fact = "" Then Ud_Fact = "KG"
                                    End If
                                    ' VAT-included path: the stored VAT-included price times the
                                    ' quantity gives the gross amount, and base and taxes are
                                    ' split out of it. Despite its name, CantidadPedida holds this
                                    ' gross money amount from here on.
                                    If ivaIncl = True Then
                                        If TipoPrecio = 1 Then
                                            CantidadPedida = Format(precioIncl * Cantidad_Uds, FormatoM).A_Double
                                        Else
                                            CantidadPedida = Format(precioIncl * Cantidad_Kgs, FormatoM).A_Double
                                        End If
                                        ' Per-line discounts are not applied in this path; they
                                        ' are only reported.
                                        If Not (CtaDesc1 = 0 And CtaDesc2 = 0 And CtaDesc3 = 0 And CtaDesc4 = 0 And CtaDesc5 = 0) Then
                                            If Not noDarMensajes Then MsgBox("No se pueden aplicar descuentos en líneas con precios iva incluido")
                                            ImpteDescuento = 0
                                        End If
                                        BaseNeta = CantidadPedida
                                        CuotaNeta = 0
                                        Dim wTipoDescuento = row(8).ToString()
                                        ' Only header discount type P (a percentage of the rounded
                                        ' gross amount) is applied. An empty type means no header
                                        ' discount, and any other type is reported and skipped,
                                        ' which leaves CuotaNeta at zero.
                                        If wTipoDescuento = "" Then
                                        ElseIf wTipoDescuento = "P" Then
                                            Dim wPorcDescuento As Double = _DB.A_Double(row("DESCAB"))
                                            CuotaNeta = Format(Format(BaseNeta, FormatoM).A_Double * wPorcDescuento / 100, FormatoM).A_Double
                                        Else
                                            If Not noDarMensajes Then MsgBox("DESCUENTO " & row(8).ToString & " No disponible")
                                        End If
                                        ' Splits the gross amount into a base using
                                        ' gross*100/(100+VAT+surcharge), then takes the surcharge
                                        ' from the base and VAT as the remainder. Example: 10
                                        ' units at 12.10 with 21% VAT and no surcharge give gross
                                        ' 121.00, base 100.00, surcharge 0 and VAT 21.00. These
                                        ' pre-discount taxes are stored as IVASD and RECSD.
                                        Base = CDbl(Format((100 * CantidadPedida) / (100 + PorcIva + PorcRecargo), ""))
                                        CuotaRecargo = CDbl(Format((PorcRecargo / 100) * Base, FormatoM))
                                        Cuota = CDbl(Format((CantidadPedida - Base) - CuotaRecargo, FormatoM))
                                        'Ahora con el descuento aplicable
                                        CantidadPedida -= CuotaNeta
                                        ' Repeats the split after the header discount. In the
                                        ' example, a 10% header discount takes 12.10 off the
                                        ' 121.00, leaving 108.90, which gives base 90.00 and VAT
                                        ' 18.90.
                                        Base = CDbl(Format((100 * CantidadPedida) / (100 + PorcIva + PorcRecargo), ""))
                                        BaseTotalNeta = Base
                                        CuotaNetaRecargo = CDbl(Format((PorcRecargo / 100) * Base, FormatoM))
                                        CuotaIvaNeta = CDbl(Format((CantidadPedida - Base) - CuotaNetaRecargo, FormatoM))

                                        ' The net unit price is the discounted base divided by the
                                        ' quantity in the pricing unit, 90.00/10 = 9.00 in the
                                        ' example, and zero when the quantity is zero.
                                        If TipoPrecio = 1 Then
                                            If Cantidad_Uds <> 0 Then PrecioNeto = Base / Cantidad_Uds Else PrecioNeto = 0
                                        Else
                                            If Cantidad_Kgs <> 0 Then PrecioNeto = Base / Cantidad_Kgs Else PrecioNeto = 0
                                        End If
                                        ' The unadjusted net price is kept because PRECIO and
                                        ' PRECIO_NETO are written from it, while PRECIO_PTS and
                                        ' PRECIO_EUR use PrecioNeto after the adjustment below.
                                        Dim PrecioNetoImp As Double = PrecioNeto
                                        ' With no discount and a euro rate of exactly 1, a net
                                        ' price within 0.01 of the stored price is replaced by the
                                        ' stored price, so rounding in the split does not alter
                                        ' the converted price.
                                        If CuotaNeta = 0 Then
                                            If CambioEur = 1 Then
                                                If PrecioNeto <> Precio Then
                                                    If Math.Abs(Precio - PrecioNeto) < 0.01 Then
                                                        PrecioNeto = Precio
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' Writes the line in one statement. IMPORTE, IMP_TRAS_DL
                                        ' and IMP_NETO receive the discounted base, IMP_DESC the
                                        ' header discount, CUOTA_IVA and CUOTA_RECARGO the
                                        ' post-discount taxes, and IVASD and RECSD the
                                        ' pre-discount ones. The VAT-included price is written
                                        ' back unchanged.
                                        Dim mSql2 = "UPDATE " & _core.Empresa.Docs.AlbV.Lineas.Tabla & " SET IMPORTE=" & _DB.SQL.A_Numero(Base) & ",IMP_TRAS_DL=" & _DB.SQL.A_Numero(Base) & ",PRECIO=" & _DB.SQL.A_Numero(PrecioNetoImp) & ",PRECIO_NETO=" & _DB.SQL.A_Numero(PrecioNetoImp) & ",IMP_DESC=" & _DB.SQL.A_Numero(Format(CuotaNeta, FormatoM)) & ",IMP_NETO=" & _DB.SQL.A_Numero(BaseTotalNeta) & ",CUOTA_IVA=" & _DB.SQL.A_Numero(Format(CuotaIvaNeta, FormatoM)) & ", CUOTA_RECARGO=" & _DB.SQL.A_Numero(Format(CuotaNetaRecargo, FormatoM)) & ",PRECIO_IVA_INCLUIDO=" & _DB.SQL.A_Numero(precioIncl) & ",IVASD=" & _DB.SQL.A_Numero(Format(Cuota, FormatoM)) & ",RECSD=" & _DB.SQL.A_Numero(Format(CuotaRecargo, FormatoM))
                                        ' Converted amounts multiply the net base and the net
                                        ' price by the header's exchange rates.
                                        mSql2 &= ",BASE_PTS=" & _DB.SQL.A_Numero(BaseTotalNeta * CambioPts) & ",BASE_EUR=" & _DB.SQL.A_Numero(BaseTotalNeta * CambioEur) & ",PRECIO_PTS=" & _DB.SQL.A_Numero(PrecioNeto * CambioPts) & ",PRECIO_EUR=" & _DB.SQL.A_Numero(PrecioNeto * CambioEur)
                                        mSql2 &= " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) & " AND SIGES_NMLINEA=" & Linea_
                                        _DB.EjecutarSql(mSql2)
                                    Else
                                        ' Net-price path: the base is the price times the quantity
                                        ' in the pricing unit, rounded with FormatoM.
                                        Dim Uds_ As Double
                                        If TipoPrecio = 1 Then
                                            Uds_ = Cantidad_Uds
                                        Else
                                            Uds_ = Cantidad_Kgs
                                        End If
                                        Base = CDbl(Format(Precio * Uds_, FormatoM))
                                        ' Combines the five line discounts in cascade rather than
                                        ' adding them. For example, 10% and 5% give 100 -
                                        ' 0.90*0.95*100 = 14.5%. On a base of 200.00 that is
                                        ' 29.00, leaving 171.00.
                                        Dim porcDescuento = 100 - (1 - CtaDesc1 / 100) * (1 - CtaDesc2 / 100) * (1 - CtaDesc3 / 100) * (1 - CtaDesc4 / 100) * (1 - CtaDesc5 / 100) * 100
                                        ImpteDescuento = CDbl(Format(CDbl(Format(Base, FormatoM)) * porcDescuento / 100, FormatoM))
                                        BaseNeta = Base - ImpteDescuento
                                        Dim wTipoDescuento = row(8).ToString()
                                        ' The header percentage applies to the amount left after
                                        ' line discounts. Continuing the example, 10% of 171.00 is
                                        ' 17.10, so the final base is 153.90 and the total
                                        ' discount is 46.10. Any other non-empty type is reported
                                        ' and ignored.
                                        If wTipoDescuento = "" Then
                                        ElseIf wTipoDescuento = "P" Then
                                            Dim wPorcDescuento As Double = _DB.A_Double(row("DESCAB"))
                                            ImpDescCab = CDbl(Format(CDbl(Format(BaseNeta, FormatoM)) * wPorcDescuento / 100, FormatoM))
                                        Else
                                            If Not noDarMensajes Then MsgBox("Descuento no disponible " & codPedido)
                                        End If

                                        'Ahora con el descuento aplicable
                                        CuotaNeta = ImpDescCab + ImpteDescuento
                                        BaseTotalNeta = BaseNeta - ImpDescCab
                                        ' The net unit price is the final base over the quantity;
                                        ' with zero quantity the stored price is kept instead.
                                        If Uds_ <> 0 Then PrecioNeto = BaseTotalNeta / Uds_ Else PrecioNeto = Precio
                                        ' Same snapping rule as in the VAT-included path, but here
                                        ' it also affects the stored PRECIO_NETO.
                                        If CuotaNeta = 0 Then
                                            If CambioEur = 1 Then
                                                If PrecioNeto <> Precio Then
                                                    If Math.Abs(Precio - PrecioNeto) < 0.01 Then
                                                        PrecioNeto = Precio
                                                    End If
                                                End If
                                            End If
                                        End If

                                        ' These pre-discount taxes on the gross base feed IVASD
                                        ' and RECSD, while CUOTA_IVA and CUOTA_RECARGO below are
                                        ' computed on the final net base.
                                        CuotaRecargo = (PorcRecargo / 100) * Base
                                        Cuota = (PorcIva / 100) * Base
                                        ' PRECIO_IVA_INCLUIDO is rebuilt from the net price plus
                                        ' both rates, so in this path it follows the discounts.
                                        Dim mSql2 = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET IMPORTE=" & _DB.SQL.A_Numero(Base) & ",IMP_DESC=" & _DB.SQL.A_Numero(Format(CuotaNeta, FormatoM)) & ",IMP_NETO=" & _DB.SQL.A_Numero(Format(BaseTotalNeta, FormatoM)) & ",CUOTA_IVA=" & _DB.SQL.A_Numero(Format((PorcIva / 100) * BaseTotalNeta, FormatoM)) & ", CUOTA_RECARGO=" & _DB.SQL.A_Numero(Format((PorcRecargo / 100) * BaseTotalNeta, FormatoM)) & ",PRECIO_IVA_INCLUIDO=" & _DB.SQL.A_Numero(PrecioNeto * (1 + PorcIva / 100 + PorcRecargo / 100)) & ",PRECIO_NETO=" & _DB.SQL.A_Numero(PrecioNeto) & ",IVASD=" & _DB.SQL.A_Numero(Format(Cuota, FormatoM)) & ",RECSD=" & _DB.SQL.A_Numero(Format(CuotaRecargo, FormatoM))
                                        mSql2 &= ",BASE_PTS=" & _DB.SQL.A_Numero(Format(BaseTotalNeta, FormatoM) * CambioPts) & ",BASE_EUR=" & _DB.SQL.A_Numero(Format(BaseTotalNeta, FormatoM) * CambioEur) & ",PRECIO_PTS=" & _DB.SQL.A_Numero(PrecioNeto * CambioPts) & ",PRECIO_EUR=" & _DB.SQL.A_Numero(PrecioNeto * CambioEur)
                                        ' IMP_DESC_CAB and IMP_DESC_LINEAS keep the two discount
                                        ' parts apart, and IMP_TRAS_DL holds the amount after line
                                        ' discounts only.
                                        mSql2 &= ",IMP_DESC_CAB=" & _DB.SQL.A_Numero(ImpDescCab) & ",IMP_DESC_LINEAS=" & _DB.SQL.A_Numero(ImpteDescuento) & ",IMP_TRAS_DL=" & _DB.SQL.A_Numero(BaseNeta)
                                        ' CANTIDAD and UD_FACT record the quantity and unit that
                                        ' the price applies to, including the defaulted unit.
                                        mSql2 &= ",CANTIDAD=" & _DB.SQL.A_Numero(Uds_) & ",UD_FACT=" & SQL_EntreComillas(Ud_Fact)
                                        mSql2 &= " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) & " AND SIGES_NMLINEA=" & Linea_
                                        _DB.EjecutarSql(mSql2)
                                    End If
                                Else
                                    If Not noDarMensajes Then MsgBox("ERROR AL RECALCULAR: EL NUMERO DE LINEA ES CERO" & vbLf & "CODIGO PEDIDO:" & codPedido)
                                End If
                            Next
                        End If
                        ' Runs after the loop even when no rows were read. Its result is not
                        ' checked, and it shows its own errors without changing this function's
                        ' return value.
                        CalcularUdRecCliente(codPedido)
                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Refreshes UD_REC_CLI on every line of the order from TB_UD_TERCERO, keyed by the
                ''' header's customer, centre and party type plus the line's article. Returns True
                ''' when the feature is off, when there are no lines, or after all updates. Returns
                ''' False for an empty order code, a missing header or a caught exception.
                ''' </summary>
                Private Function CalcularUdRecCliente(codPedido As String) As Boolean
                    Try
                        ' The AlbVCalcularUdRecCli configuration parameter switches this lookup
                        ' on; zero skips it.
                        If _core.ParametroConfiguracion("AlbVCalcularUdRecCli").A_Integer = 0 Then Return True
                        If codPedido <> "" Then
                            Dim mSql As String
                            mSql = "SELECT COD_TERCERO,COD_CENTRO,TIPO_TERCERO"
                            mSql &= " FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & codPedido.SQL_EntreComillas()
                            Dim oTercero = _DB.DimeValorCampos(mSql)
                            If oTercero IsNot Nothing Then
                                Dim wCliente As String = oTercero(0).ToString()
                                Dim wCentro As String = oTercero(1).ToString()
                                Dim wTipoTercero As String = oTercero(2).ToString()
                                mSql = "SELECT COD_ARTICULO,SIGES_NMLINEA FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido)
                                Dim dt = _DB.DataTable(mSql)
                                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
                                For Each row As DataRow In dt.Rows
                                    Dim codArticulo As String = row(0).ToString()
                                    Dim siges_linea = _DB.A_Integer(row(1))
                                    mSql = "SELECT UD_REC FROM TB_UD_TERCERO WHERE COD_TERCERO=" & SQL_EntreComillas(wCliente) & " AND COD_CENTRO=" & SQL_EntreComillas(wCentro) & " AND TIPO_TERCERO=" & SQL_EntreComillas(wTipoTercero) & " AND COD_ARTICULO=" & SQL_EntreComillas(codArticulo)
                                    Dim UdRec As String = _DB.DimeValorCampo(mSql)
                                    ' Without a matching entry the column is set to SQL NULL, so
                                    ' any earlier value is cleared rather than kept.
                                    If UdRec = "" Then
                                        UdRec = "NULL"
                                    Else
                                        UdRec = SQL_EntreComillas(UdRec)
                                    End If
                                    _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET UD_REC_CLI=" & UdRec & " WHERE COD_PEDIDO=" & SQL_EntreComillas(codPedido) & " AND SIGES_NMLINEA=" & siges_linea)
                                Next
                                Return True
                            Else
                                Return False
                            End If
                        End If
                        Return False
                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function
            End Class

            ''' <summary>
            ''' Invoice master whose maestro name decides both its description and whether
            ''' FraVCalculaRiesgos may run.
            ''' </summary>
            Public Class __Fra
                Inherits __Maestro
                Private _core As __Core

                Public Sub New(core_ As __Core, ByVal maestro As String, ByVal tablaC As String)
                    ' Builds the base master on the given table with COD_FACTURA as key. A maestro
                    ' name other than FraV or FraC leaves DescripcionMaestro unset.
                    MyBase.New(core_.Conexion, maestro, Crear_DD(tablaC, "C", "", "COD_FACTURA", "", "Usu_Crea", "Fecha_Crea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 25), "Facturas")
                    Select Case maestro
                        Case "FraV"
                            DescripcionMaestro = "Facturas de venta"
                        Case "FraC"
                            DescripcionMaestro = "Facturas de compra"
                    End Select
                    _core = core_
                End Sub
                ''' <summary>
                ''' Valid only for the FraV master; any other name throws. When FraVComprobarRiesgo
                ''' is non-zero, each customer in TB_CREDITOS for the current company is passed, in
                ''' code order, to the client module for recalculation. It returns True whether or
                ''' not the parameter enabled the work.
                ''' </summary>
                Public Function FraVCalculaRiesgos() As Boolean
                    If NombreMaestro = "FraV" Then
                        If _core.ParametroConfiguracion("FraVComprobarRiesgo").A_Integer <> 0 Then
                            Dim mSql As String
                            mSql = "SELECT COD_TERCERO,SEGURO FROM TB_CREDITOS WHERE EMPRESA=" & SQL_EntreComillas(_core.Sistema.Empresa.Codigo) & " ORDER BY COD_TERCERO"
                            Dim dt = _DB.DataTable(mSql)
                            If dt IsNot Nothing Then
                                For Each dr As DataRow In dt.Rows
                                    Dim wCliente = dr(0).ToString()
                                    _core.Empresa.Clientes.FraVCalculaRiesgoTercero(wCliente)
                                Next
                            End If
                        End If
                        Return True
                    End If
                    Throw New Exception("Maestro incorrecto: " & NombreMaestro)
                End Function

            End Class

        End Class
    End Class
End Class
