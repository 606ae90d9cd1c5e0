' Builds and edits the lines of a point-of-sale ticket held in _DtLineas, turning scanned codes
' into lines and, when _TPV_MoverAlmacenPT is set, marking the matching stock rows as sold. Scans
' enter through RegPluImporte (price-embedded PLU barcodes), RegTicketImporte (codes carrying a
' ticket number and an amount) and RegEanFijo_Id (stock identifiers or article EANs), and each
' adds its line through NuevaLinea. NuevaLinea uses CalculaPrecios when the caller does not fix
' both prices. It also refreshes the last-line panel, the customer display and the totals, and
' sets HayCambios, which TicketNuevo checks before clearing the ticket. The button handlers edit
' or remove lines and pick the customer whose code RegEanFijo_Id writes into the stock updates.
Imports System.Drawing.Printing
Imports DorraLor.DX
Imports NorsaNia
Imports CalriRia
Imports StrExtensiones


Namespace StrTrazabilidad
Partial Public Class FTpv
    Inherits System.Windows.Forms.Form


#Region "DECLARACIONES"

#End Region

#Region "FUNCIONES PRIVADAS"

    ''' <summary>
    ''' Asks before discarding a ticket with unsaved changes (HayCambios); answering No keeps the
    ''' ticket and returns False, otherwise Vaciar clears it and True lets the caller start a new
    ''' one.
    ''' </summary>
    Private Function TicketNuevo() As Boolean

        Try

            If HayCambios Then
                If MsgBox("EL TICKET ACUTAL NO HA SIDO GRABADO." & vbCrLf & "¿DESEA CANCELARLO?",
                          MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Else
                    Return False
                End If
            End If

            Vaciar()
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Adds a ticket line, or adds Uds to an existing line, and returns True once a line is
    ''' written. Codigo, the fixed prices, the ticket number or text and the scanned Ref decide
    ''' three things: which stock row is claimed, whether merging is allowed and where the prices
    ''' come from. NetoDado and IdPtDado prefill the net weight and stock id stored on the line.
    ''' </summary>
    Private Function NuevaLinea(ByVal Codigo As String, ByVal Uds As Double, ByVal CalcularPeso As Boolean, Optional ByVal PrecioFijadoSinIva As Double = 0, Optional ByVal PrecioFijadoConIva As Double = 0, Optional ByVal NumeroTicket As Integer = 0, Optional ByVal Ticket As String = "", Optional ByVal NetoDado As Double = 0, Optional ByVal IdPtDado As String = "", Optional ByVal TipIvaPredefinido As String = "", Optional ByVal Ref As String = "") As Boolean

        Try

            Dim Linea As Integer
            Dim Hecho As Boolean
            Dim x As Integer
            Dim Precio As Double
            Dim PrecioIva As Double

            Dim wTipIva As String = ""
            Dim wIdPt As String = IdPtDado
            Dim wFecha As Date
            Dim wNombreArticulo As String = ""
            Dim wNeto As Double = NetoDado
            Dim wDesc1 As String = ""

            ' A ticket number becomes the line description, e.g. 1234567 gives "N.1234567", unless
            ' the stock lookup below replaces it.
            If NumeroTicket <> 0 Then
                wDesc1 = "N." & NumeroTicket
            End If

            If TipIvaPredefinido <> "" Then
                wTipIva = TipIvaPredefinido
            End If

            ' Only for the generic TICKET article with no stock id given. The reception element
            ' whose OrigenDetalle matches the ticket number or the ticket text is claimed, with
            ' the query ordering newest first. It supplies the real article, the date and the net
            ' weight (gross minus tare).
            If (NumeroTicket <> 0 Or Ticket <> "") And Codigo = "TICKET" And IdPtDado = "" And _TPV_MoverAlmacenPT Then
                Dim ordOLD As String = "SELECT ID,COD_ARTICULO,FECHA,PESO_BRUTO-TARA FROM ELEM_RECEPCION" &
                                        " WHERE (OrigenDetalle='" & Format(NumeroTicket, "") & "' OR OrigenDetalle='" & Replace(Ticket, "'", "''") & "') ORDER BY FECHA DESC"
                Dim reg() = Sesion.Db.DimeValorCampos(ordOLD)
                If Not reg Is Nothing Then
                    wIdPt = reg(0).ToString
                    Codigo = reg(1).ToString
                    If IsDate(reg(2)) Then
                        wFecha = CDate(reg(2))
                    End If
                    wNeto = Sesion.Db.A_Double(reg(3))

                    If Codigo <> "" Then
                        wNombreArticulo = ST.Core.Empresa.Articulos.DimeNombre(Codigo)
                        wTipIva = ST.Core.Empresa.Articulos.DimeTipoIva(False, Codigo)
                    Else
                        wNombreArticulo = ""
                    End If
                    ' The caller's VAT type wins over the article's own.
                    If TipIvaPredefinido <> "" Then
                        wTipIva = TipIvaPredefinido
                    End If

                    ' The description becomes the ticket number followed by the article name.
                    wDesc1 = NumeroTicket & " " & wNombreArticulo
                    ' Marks the claimed element as sold at the current time, with destination
                    ' 'Expedicion'.
                    Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET FECHAVENTA=" & Sesion.Db.SQL.A_Fecha(Now, False) &
                                          ",Destino='Expedicion' WHERE ID='" & wIdPt & "'", False)
                End If
            ElseIf Ticket = "PLU" And _TPV_MoverAlmacenPT Then
                ' For PLU scans, the oldest unsold stock row of that article whose ETI_EAN13
                ' equals the full scanned code is claimed. Its FECHA_VENTA is stamped, so the
                ' query's FECHA_VENTA IS NULL filter will not return that labelled item again.
                Dim ord As String = "SELECT ID,COD_ARTICULO,FECHA,PESO_BRUTO-TARA FROM " & ST.Core.Empresa.TablaPT &
                                            " WHERE COD_ARTICULO='" & Replace(Codigo, "'", "''") & "' AND FECHA_VENTA IS NULL AND ETI_EAN13='" & Replace(Ref, "'", "''") & "' ORDER BY FECHA"
                Dim reg2() = Sesion.Db.DimeValorCampos(ord)
                If Not reg2 Is Nothing Then
                    wIdPt = reg2(0).ToString
                    Sesion.Db.EjecutarSql("UPDATE " & ST.Core.Empresa.TablaPT & " SET FECHA_VENTA=" & Sesion.Db.SQL.A_Fecha(Now, False) &
                                          " WHERE ID='" & wIdPt & "'", False)
                End If
            End If

            ' Merging applies only to plain scans: a ticket number or either fixed price always
            ' creates a new line. Only rows with an empty Id (no stock identifier) and the same
            ' code, compared ignoring case, are merged.
            If NumeroTicket = 0 And PrecioFijadoSinIva = 0 And PrecioFijadoConIva = 0 Then
                If _DtLineas IsNot Nothing Then
                    For Each Fila As DataRow In _DtLineas.Rows
                        If Fila("Id").ToString = "" Then
                            If UCase(Fila("Código").ToString) = UCase(Codigo) Then
                                Dim NumLinea As Integer = Sesion.Db.A_Integer(Fila("Línea"))
                                Dim Cantidad As Double = Sesion.Db.A_Double(Fila("Cantidad"))
                                Dim NuevaCantidad As Double = Cantidad + Uds
                                _DtLineas.Rows(NumLinea - 1)("Cantidad") = NuevaCantidad
                                LineaCalcular(NumLinea)
                                x = NumLinea
                                Hecho = True
                                Exit For
                            End If
                        End If

                    Next
                End If
            End If

            If PrecioFijadoConIva <> 0 Then
                If Codigo <> "TICKET" And Ticket <> "PLU" Then
                    If PrecioIva <> 0 And wNeto = 0 Then
                        wNeto = PrecioFijadoConIva * Uds / PrecioIva
                    End If
                End If
                ' The fixed price with VAT replaces whatever PrecioIva held.
                PrecioIva = PrecioFijadoConIva
            End If

            ' CalculaDtLineas("") builds the table when none exists yet.
            If _DtLineas Is Nothing Then CalculaDtLineas("")

            If Not Hecho Then
                Dim rw() As Object
                ' The 15 values follow the column order of _DtLineas: number, code, description,
                ' units, price without VAT, price with VAT, amount without VAT, three zeros, VAT
                ' type, ticket number, net weight, article name and stock id.
                rw = New Object(14) {}
                If _DtLineas Is Nothing Then
                    x = 1
                Else
                    x = _DtLineas.Rows.Count + 1
                End If
                rw(0) = x
                rw(1) = Codigo
                rw(2) = wDesc1
                rw(3) = Uds

                ' Unless both fixed prices are given, CalculaPrecios reads the article and
                ' overwrites Precio, PrecioIva, wTipIva and wNombreArticulo through ByRef. A PLU
                ' scan passes only the price with VAT, so it takes this path.
                If PrecioFijadoConIva = 0 Or PrecioFijadoSinIva = 0 Then
                    CalculaPrecios(Codigo, wNombreArticulo, Precio, PrecioIva, wTipIva, Uds, 0, "", "")
                Else
                    Precio = PrecioFijadoSinIva
                    PrecioIva = PrecioFijadoConIva
                End If

                ' Fills the name when prices were fixed and no reception element supplied one.
                If wNombreArticulo = "" Then
                    If Codigo <> "" Then
                        wNombreArticulo = ST.Core.Empresa.Articulos.DimeNombre(Codigo)
                    End If
                End If

                rw(4) = Precio
                rw(5) = PrecioIva
                rw(6) = Precio * Uds
                rw(7) = 0
                rw(8) = 0
                rw(9) = 0
                rw(10) = wTipIva
                rw(11) = Format(NumeroTicket, "")

                rw(12) = wNeto
                rw(13) = wNombreArticulo
                rw(14) = wIdPt

                If _DtLineas Is Nothing Then
                    _DtLineas = New DataTable
                End If
                _DtLineas.Rows.Add(rw)
                Hecho = True
            End If

            If Hecho Then
                ' LineaCalcular runs for both new and merged lines; the merge path has already
                ' called it once.
                LineaCalcular(x)

                ' The panel shows the price with VAT, and its amount is Uds × PrecioIva, e.g. 3 ×
                ' 1.21 = 3.63 in FormatoMoneda. For a merged line these fields show the units just
                ' scanned, not the line total.
                LUL_Numero.Text = CStr(x)
                LUL_Codigo.Text = Codigo
                LUL_Nombre.Text = wDesc1
                LUL_Uds.Text = Format(Uds, "")
                LUL_Precio.Text = Format(PrecioIva, "")
                LUL_Importe.Text = Format(Uds * PrecioIva, ST.Core.Empresa.FormatoMoneda)

                ' The units box resets to 1 for the next scan.
                TUds.Text = "1"

                FrUltimaLinea.Visible = True

                ' The customer display line is the description fitted to 10 characters, then the
                ' formatted amount padded to 9, then a space.
                Dim ln As String = wDesc1.AjustaLongitud(10, True)
                ln = ln & LUL_Importe.Text.STR_PonEspacios(9, True, False)
                ln = ln & " "

                VisorMandarLinea(ln)

            End If

            ' HayCambios makes TicketNuevo ask before clearing, and the totals are recomputed
            ' after every call that gets this far.
            HayCambios = True
            CalcularTotales()

            Return Hecho

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' The change is the amount delivered minus the total, both read back from the screen texts.
    ''' For example, a total of 12.50 with 20 delivered shows 7.50 in black, while 10 delivered
    ''' shows -2.50 in red.
    ''' </summary>
    Private Function CalculaCambio() As Boolean
        Try
            Dim Total As Double = LImporteTotal.Text.A_Double
            Dim Entregado As Double = TEntregado.Text.A_Double
            Dim Cambio As Double

            Cambio = Entregado - Total
            If Cambio >= 0 Then
                LCambio.ForeColor = Color.Black
            Else
                LCambio.ForeColor = Color.Red
            End If
            LCambio.Text = Format(Cambio, ST.Core.Empresa.FormatoMoneda)

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Handles price-embedded barcodes, where the first seven characters hold a prefix and the PLU
    ''' and the next five hold the amount in cents. For example, 2812345012508 is cut to
    ''' 281234501250, which gives Plu 2812345, the PLU code 12345 and an amount of 01250 / 100 =
    ''' 12.50.
    ''' </summary>
    Private Function RegPluImporte(ByVal Ref As String, ByVal Uds As Double, ByVal TipIvaPredefinido As String, ByVal CodArticulo As String, ByVal CalcularPeso As Boolean) As Boolean

        Try
            Dim Importe As Double
            Dim wRef As String = Ref

            ' Only the first 12 characters are used, so the EAN-13 check digit is dropped.
            If Ref.Length > 12 Then
                Ref = Ref.Substring(0, 12)
            End If

            Importe = Ref.Substring(7).A_Double / 100

            Dim cadena2 As String
            Dim Plu As String = Ref.Substring(0, 7)
            cadena2 = Plu.Substring(2)

            ' With no article given by the caller, the article is found by its 5-digit PLU or by
            ' the whole 7-character prefix. The search is limited to codes of T followed by
            ' exactly six characters, since each underscore in LIKE matches one character. The VAT
            ' type then comes from the article unless the caller fixed one.
            If CodArticulo = "" Then
                '28/01/2019
                Dim wOrden As String = "SELECT COD_ARTICULO FROM ARTICULOS WHERE (ETI_PLU='" & Replace(cadena2, "'", "''") & "' OR ETI_EAN_PRE_IMPORTE='" & Replace(Plu, "'", "''") & "') AND COD_ARTICULO LIKE 'T______'"

                Dim reg() = Sesion.Db.DimeValorCampos(wOrden)
                If reg Is Nothing Then

                Else
                    CodArticulo = reg(0).ToString
                    If TipIvaPredefinido = "" Then
                        TipIvaPredefinido = ST.Core.Empresa.Articulos.DimeTipoIva(False, CodArticulo)
                    End If
                End If
            End If

            ' For an unknown PLU it beeps four times and opens the new-article screen with the
            ' full scanned code; cancelling returns False.
            If CodArticulo = "" Then
                Beep()
                Beep()
                Beep()
                Beep()
                If StrTrazabilidad.StrT.Datos.Articulos.PantallaNuevoArticuloTpv(LTipoTercero.Text, wRef) Then
                    ' The retry receives the full scanned code, so the line it adds and its stock
                    ' lookup use the whole EAN. CalcularPeso is also reset to False.
                    Return RegPluImporte(wRef, Uds, "", "", False)
                Else
                    Return False
                End If
            End If

            ' The amount goes in as the fixed price with VAT, and Ticket "PLU" triggers the stock
            ' claim in NuevaLinea. The full code goes in as Ref to match ETI_EAN13. On success the
            ' reference box is cleared for the next scan.
            If NuevaLinea(CodArticulo, Uds, CalcularPeso, 0, Importe, 0, "PLU", 0, "", TipIvaPredefinido, wRef) Then
                TReferencia.Text = ""
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Uses the same 12-character layout, but here the first seven characters are a ticket number
    ''' and the last five the amount in cents. For example, 000123400450 gives an amount of 00450 /
    ''' 100 = 4.50.
    ''' </summary>
    Private Function RegTicketImporte(ByVal Ref As String, ByVal Uds As Double, ByVal TipIvaPredefinido As String, ByVal CodArticulo As String, ByVal CalcularPeso As Boolean) As Boolean

        Try
            Dim Importe As Double
            Dim NumTicket As Integer
            Dim wRef As String = Ref

            If Ref.Length > 12 Then
                Ref = Ref.Substring(0, 12)
            End If

            Dim Cadena As String = Ref.Substring(7)

            Importe = Cadena.A_Double / 100

            NumTicket = Ref.Substring(0, 7).A_Integer
            '16-11-19 BUSCO ARTICULO
            Dim wOrden As String = "SELECT COD_ARTICULO FROM ARTICULOS WHERE ETI_EAN_PRE_IMPORTE='" & NumTicket & "'"
            ' An article whose ETI_EAN_PRE_IMPORTE equals the ticket number gets the line.
            ' Otherwise the generic TICKET article is used, which makes NuevaLinea look the ticket
            ' up among the reception elements.
            Dim reg() = Sesion.Db.DimeValorCampos(wOrden)
            If Not reg Is Nothing Then
                CodArticulo = reg(0).ToString
            End If

            If CodArticulo = "" Then
                CodArticulo = "TICKET"
            End If
            Dim TipoIva As String = TipIvaPredefinido
            If TipoIva = "" Then TipoIva = ST.Core.Empresa.Articulos.DimeTipoIva(False, CodArticulo)
            ' NuevaLinea receives both the ticket number and the full scanned code as Ticket, so
            ' it can match OrigenDetalle by either.
            If NuevaLinea(CodArticulo, Uds, CalcularPeso, 0, Importe, NumTicket, wRef, 0, "", TipIvaPredefinido, "") Then
                TReferencia.Text = ""
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Fills the article name, VAT type and both prices through ByRef. If the article does not
    ''' exist, it shows a message, selects the reference text and returns False. The net price is
    ''' resolved in this order: the tariff without VAT (TPV_TarifaSinIva), then the caller's
    ''' incoming PrecioSinIva, then the tariff with VAT (TPV_TarifaConIva), then PRECIO_PVP taken as
    ''' a price with VAT, and finally a price typed in by the user.
    ''' </summary>
    Private Function CalculaPrecios(ByVal CodArticulo As String, ByRef Nombre As String,
                                    ByRef PrecioSinIva As Double, ByRef PrecioConIva As Double, ByRef TipIva As String,
                                    ByVal Uds As Double, ByVal Peso As Double, ByVal Estado As String, ByVal Marca As String) As Boolean


        Dim Orden As String = "SELECT NOMBRE,PRECIO_PVP,TipoIvaVenta FROM ARTICULOS WHERE COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "'"

        Dim reg() = Sesion.Db.DimeValorCampos(Orden)

        If reg Is Nothing Then
            Beep()
            Beep()
            Beep()
            If CodArticulo = "TICKET" Then
                MsgBox("Debe crear un artículo con el código=TICKET")
            Else
                MsgBox("Artículo '" & CodArticulo & "' no encontrado")
            End If
            TReferencia.SelectAll()
            Return False
        Else

            Nombre = reg(0).ToString
            Dim Precio As Double = Sesion.Db.A_Double(reg(1))
            TipIva = reg(2).ToString

            Dim TipoIva As Double = 0
            ' Iva is used as a percentage, e.g. 21 multiplies the net price by 1.21.
            Dim Iva As Double = ST.Core.Sistema.TiposIva.DimeTipoIva(TipIva, TipoIva)

            Dim TarifaSinIva As String = ST.Core.ParametroConfiguracion("TPV_TarifaSinIva")

            ' The tariff lookup also receives Uds, Peso, Estado and Marca; a zero result leaves
            ' the incoming price untouched.
            If TarifaSinIva <> "" Then
                Dim Precio2 As Double = ST.Core.Empresa.Tarifas.DimePrecio(False, TarifaSinIva, CodArticulo, Uds, Peso, "", "", False, Estado, Marca, False, Nothing, 0)
                If Precio2 <> 0 Then
                    PrecioSinIva = Precio2
                End If
            End If

            PrecioConIva = PrecioSinIva * (1 + Iva / 100)

            '12-02-19 SI NO ME HA DEVUELTO ARTICULO DE LA TARIFA, PONGO EL PRECIO DE VENTA ACUTAL.

            '28/05/2019... BUSCAR EN TARIFA CON IVA
            If PrecioSinIva = 0 Then

                ' When no net price has been found, the tariff with VAT or else PRECIO_PVP is
                ' taken as a gross price and turned back into a net one, e.g. 12.10 at 21% gives
                ' 10.00.
                Dim TarifaConIva As String = ST.Core.ParametroConfiguracion("TPV_TarifaConIva")
                Dim Precio2 As Double = 0
                If TarifaConIva <> "" Then
                    Precio2 = ST.Core.Empresa.Tarifas.DimePrecio(False, TarifaConIva, CodArticulo, Uds, Peso, "", "", False, Estado, Marca, False, Nothing, 0)
                End If
                If Precio2 = 0 Then
                    Precio2 = Precio
                End If
                If Precio2 <> 0 Then
                    PrecioConIva = Precio2
                    PrecioSinIva = PrecioConIva / (1 + Iva / 100)
                End If
            End If

            ' As a last resort the operator types the net price, and the gross price follows from
            ' it.
            If PrecioSinIva = 0 Then
                Beep()
                Beep()
                Beep()
                Dim Cadena As String = ""
                SW.Util.StrInputBox("PRECIO SIN IVA:", Cadena, True, False, "TPV", False, False, True, False)
                PrecioSinIva = Cadena.A_Double
                PrecioConIva = PrecioSinIva * (1 + Iva / 100)
            End If

            Return True
        End If
    End Function
    ''' <summary>
    ''' Ref is tried first as a finished-product id, then as a reception element id, then as an
    ''' article EAN; the first match decides which table later records the sale.
    ''' </summary>
    Private Function RegEanFijo_Id(ByVal Ref As String, ByVal Uds As Double) As Boolean
        Try
            Dim wPrecio As Double
            Dim wPrecioIva As Double
            Dim wCodArticulo As String

            Dim EsPT As Boolean = False
            Dim EsElemRecep As Boolean = False

            Dim wTablaIdentif As String = ""

            If ST.Core.Empresa.ProduccionElementos.EsPT(Ref) Then
                '27/11/23
                EsPT = True
                wTablaIdentif = ST.Core.Empresa.TablaPT
            Else
                If ST.Core.Empresa.ProduccionElementos.Existe(Ref, "", "", "", False, True) Then
                    EsElemRecep = True
                    wTablaIdentif = "ELEM_RECEPCION"
                Else
                    ' For a plain EAN, an unknown code can be created on the spot and is then
                    ' scanned again recursively. A known code adds a line of Uds units, priced by
                    ' CalculaPrecios inside NuevaLinea.
                    wCodArticulo = Sesion.Db.DimeValorCampo("SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_EAN='" & Replace(Ref, "'", "''") & "'")
                    If wCodArticulo = "" Then
                        If MsgBox("NO ENCONTRADO " & Ref & vbCrLf & "¿DESEA CREARLO?",
                          MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            If StrTrazabilidad.StrT.Datos.Articulos.PantallaNuevoArticuloTpv(LTipoTercero.Text, Ref) Then
                                Return RegEanFijo_Id(Ref, Uds)
                            End If
                        End If
                    Else
                        If NuevaLinea(wCodArticulo, Uds, False, 0, 0, 0, "", 0, "", "", "") Then
                            TReferencia.Text = ""
                            If _TPV_MoverAlmacenPT Then
                                ' When stock is moved, one unsold TIENDA row per unit is marked
                                ' sold with the customer code, oldest first by FECHA then ID. CInt
                                ' rounds, so 2.6 units claim three rows. If there are fewer rows
                                ' than units, the remaining units stay unclaimed.
                                For I As Integer = 1 To CInt(Uds)
                                    '10/06/21 SACAR UNICAMENTE DE TIENDA
                                    If Not EsPT Then
                                        Dim ord As String = "SELECT ID FROM " & ST.Core.Empresa.TablaPT &
                                                " WHERE COD_ARTICULO='" & wCodArticulo & "' AND COD_UBICACION='TIENDA' AND FECHA_VENTA IS NULL ORDER BY FECHA,ID"
                                        Dim wIdPt As String = Sesion.Db.DimeValorCampo(ord)
                                        If wIdPt <> "" Then
                                            Sesion.Db.EjecutarSql("UPDATE " & ST.Core.Empresa.TablaPT & " SET FECHA_VENTA=" & Sesion.Db.SQL.A_Fecha(Now, False) & ",COD_PEDIDO='TIENDA',COD_VENTA='" & Replace(TCodigoCliente.Text, "'", "''") & "' WHERE ID='" & wIdPt & "'", False)
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
            End If
            If EsPT Or EsElemRecep Then
                ' Identified items are read by ID for the article, net weight, stored sale price,
                ' state and brand. A missing row shows a message and the function ends returning
                ' False.
                Dim cad As String = "SELECT COD_ARTICULO,PESO_BRUTO-TARA,PrecioVenta,ESTADO,MARCA FROM " & wTablaIdentif & " WHERE ID='" & Replace(Ref, "'", "''") & "'"
                Dim reg2() = Sesion.Db.DimeValorCampos(cad)
                If reg2 Is Nothing Then
                    MsgBox("No encontrada " & Ref)
                    Exit Function
                End If
                wPrecio = Sesion.Db.A_Double(reg2(2))
                wCodArticulo = reg2(0).ToString
                Dim wEstado As String = reg2(3).ToString
                Dim wMarca As String = reg2(4).ToString
                Dim wPeso As Double = Sesion.Db.A_Double(reg2(1))

                Dim Nombre As String = ""
                Dim TipIva As String = ""
                ' The stored PrecioVenta goes in as the incoming net price. A nonzero tariff price
                ' overrides it, and the fallbacks apply only when both are zero.
                CalculaPrecios(wCodArticulo, Nombre, wPrecio, wPrecioIva, TipIva, Uds, wPeso, wEstado, wMarca)

                ' The line quantity is the net weight, not Uds, and Ref becomes the stock id.
                ' Because both prices are fixed, NuevaLinea neither merges nor reprices this line.
                If NuevaLinea(wCodArticulo, wPeso, False, wPrecio, wPrecioIva, 0, "", wPeso, Ref, TipIva, "") Then
                    TReferencia.Text = ""
                    If EsElemRecep Then
                        ' The first reception element sold on a ticket creates its number as a
                        ' yyyyMMddHHmmss timestamp, and later elements on the same ticket reuse
                        ' _TPV_Ticket.
                        If LTicketTpv.Text = "" Then
                            _TPV_Ticket = Format(Now, "yyyyMMddHHmmss")
                            LTicketTpv.Text = _TPV_Ticket
                        End If

                        ' The element records the sale: destination, customer, date, the ticket as
                        ' its order code, and the price without VAT.
                        cad = "UPDATE ELEM_RECEPCION SET"
                        '16/01/21 LO INVERTO PORQUE AL PARECER MIRAN MAS EL TICKET
                        cad = cad & " Destino='Expedicion'"
                        cad = cad & ",DestinoDetalle='" & Replace(TCodigoCliente.Text, "'", "''") & "'"
                        cad = cad & ",FechaVenta=" & Sesion.Db.SQL.A_Fecha(Now, False)

                        cad = cad & ",Cod_Pedido_Venta='" & _TPV_Ticket & "'"
                        cad = cad & ",Cod_Cliente='" & Replace(TCodigoCliente.Text, "'", "''") & "'"
                        cad = cad & ",PrecioVenta=" & Sesion.Db.SQL.A_Numero(wPrecio)
                        cad = cad & " WHERE ID='" & Replace(Ref, "'", "''") & "'"
                        Sesion.Db.EjecutarSql(cad, False)


                    End If


                End If

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Edits the selected grid line by asking for the quantity and then the price without VAT. Each
    ''' value is written, through row index Línea - 1, only when its prompt is accepted.
    ''' LineaCalcular and CalcularTotales then refresh the amounts. Non-numeric input makes CDbl
    ''' throw, and the error handler catches it.
    ''' </summary>
    Private Sub BEditarLinea_Click(sender As Object, e As EventArgs) Handles BEditarLinea.Click
        Try
            Dim Linea As DataRow

            Linea = _StrGrLineas.FilaActual()
            If Linea Is Nothing Then
                MsgBox("SELECCIONE ANTES LA LINEA A BORRAR")
            Else
                Dim NumeroLinea As Integer = Sesion.Db.A_Integer(Linea("Línea"))
                Dim Cadena As String = Linea("Cantidad").ToString
                If SW.Util.StrInputBox("Cantidad:", Cadena, True, False, "", False, False, False, False) Then
                    _DtLineas.Rows(NumeroLinea - 1)("Cantidad") = CDbl(Cadena)
                End If
                Cadena = Linea("Precio").ToString
                If SW.Util.StrInputBox("Precio sin iva:", Cadena, True, False, "", False, False, False, False) Then
                    _DtLineas.Rows(NumeroLinea - 1)("Precio") = CDbl(Cadena)
                End If
                LineaCalcular(NumeroLinea)

                CalcularTotales()

            End If

            TReferencia.Focus()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, BorrarLinea receives Rows.Count, which is the number of the last line.
    ''' On success the grid is refilled from the table's DataSet, the totals are recomputed and the
    ''' last-line panel is hidden.
    ''' </summary>
    Private Sub BBorrarUltimaLinea_Click(sender As Object, e As EventArgs) Handles BBorrarUltimaLinea.Click
        Try
            If MsgBox("¿Desea anular la última línea?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If BorrarLinea(_DtLineas.Rows.Count, False) Then
                    _StrGrLineas.RellenaLista(_DtLineas.DataSet)
                    SW.Util.DarMensaje("OK")
                    CalcularTotales()
                    FrUltimaLinea.Visible = False
                    TReferencia.Focus()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the customer selector for type "C", filtered by LTipoTercero and given TCodigoCliente,
    ''' and ColocarCliente then fills the customer fields. Focus returns to the code box when the
    ''' selection is cancelled or no name is resolved; otherwise it goes to the reference box if
    ''' that box is enabled.
    ''' </summary>
    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        Try

            If StrTrazabilidad.StrT.Datos.Terceros.SeleccionarTercerosPorTipo(TCodigoCliente, "C", LTipoTercero.Text, False, "", "", "", "", "", "", "A", False, "", "", "") Then
                ColocarCliente()
                If LNombreCliente.Text = "" Then
                    TCodigoCliente.Focus()
                Else
                    If TReferencia.Enabled Then
                        TReferencia.Focus()
                    Else
                        TCodigoCliente.Focus()
                    End If
                End If
            Else
                TCodigoCliente.Focus()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region


#Region "PROPIEDADES CONTROLES DISEÑADOR"

#End Region

End Class
End Namespace
