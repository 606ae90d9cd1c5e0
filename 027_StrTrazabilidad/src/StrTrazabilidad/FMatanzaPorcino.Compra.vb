' Turns the slaughter records of one supplier and batch into a purchase settlement. The click
' handler checks the batch, takes a new settlement code and reads the purchase options from
' FMatanzaPorcinoTipoCompra, which it shows only for company VAQ. It writes the header to
' TB_CABLIQ, adds one line per article or a single live-purchase line, then decomiso, discount and
' incident lines. Finally it stores the totals, tags the batch rows with the settlement code and
' opens FLiquidacionEditar on the result. The settlement code and running totals are local to the
' handler, so the steps must run in this order.
Imports SW.Util
Imports CalriRia.__Core.StrT.Doc
Imports StrText.ModTextos
Imports DorraLor.__DX
Imports SW.__SW

Imports DevExpress.XtraLayout
Imports SW.__DB
Imports PelveDor.__Gadget
Imports CalriRia.__Core
Imports CalriRia.__Core.StrT
Imports CalriRia.__Core.StrT.Datos
Imports StrProduccion.ModTrazabilidad
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FMatanzaPorcino
    Inherits Form

#Region "Declarar variables constantes"
    ''' <summary>
    ''' Material type written into the TipoMat column of each new settlement header.
    ''' </summary>
    Dim _TipoMat$

    ''' <summary>
    ''' Batch key that is read together with TCodTercero to pick the slaughter rows to settle.
    ''' </summary>
    Public WithEvents TPartida As TextBox
    Public WithEvents TCodTercero As TextBox

#End Region

#Region "Funciones Compra"
    ''' <summary>
    ''' Database writes made before an abort or an exception are kept. Early exits, such as bad
    ''' data, no code, a cancelled dialog, a bad currency or no articles, happen before the header
    ''' is inserted.
    ''' </summary>
    Private Sub BComprar_Click(sender As Object, e As EventArgs) Handles BComprar.Click
        Try

            Dim CodTercero$ = TCodTercero.Text, Partida$ = TPartida.Text, Sql$, SqlIva$, SqlDetalle$, CodLiq$, SqlArti$
            Dim CodArticulo$ = "", ContLiq%, Uds#, NetoPartida#, ContadorPrec%
            Dim PrecioKg#, Neto#, Importe#, ImporteBruto#
            Dim NombreDivisa$ = "", Eur$ = "", RefTercero$ = ""
            Dim PrecioExc#, CambioEurPts#, CambioPtsEur#
            Dim Divisa$ = "", CodAlbTte$
            Dim DescuentoPP# = 0, CodTte$ = "", HayTransporte As Boolean = False, BaseTte#
            Dim Cuota_Retencion#, PorcRetencion#, PorcIva#, CuotaIva#, RegimenIva$
            Dim PorcImporteTte#
            Dim FLiq As FLiquidacionEditar
            Dim DT As DataTable, TipoDto$ = ""
            Dim ArticulosDto$ = "", TipoMatDto$ = "", PrecioVivo#, PrecioCanal#
            Dim PorcDescuento# = 0, ImporteDescuentoPeso#, ImporteDescuentoImporte#
            Dim CalcularPorcPeso As Boolean, CalcularPorcImporte As Boolean
            Dim ImporteDescuentoDto#, ImporteDescuentoDtoEur#, BrutoDescuento#
            Dim CodTipoTercero$ = ""
            Dim NumLineasDesc% = 0, PesosDesc# = 0
            Dim NumCochinos%
            Dim Fecha As Date, FechaMatanza As Date

            Dim Compra_Venta_Vivo As Boolean, AplicarDto As Boolean, Concepto$

            Dim GR As DataTable, NumReg%, NombreArt$
            Dim CodTipoIva$
            Dim DescArticulo$ = "", NumEstructsPrecSSN%, PorctKilobal#

            ' DatosCompraOK must pass before anything is read or written.
            If Not DatosCompraOK() Then Exit Sub

            ' If the planning row is not flagged EsCompra, the user may flag it. Answering No
            ' still goes on with the settlement. Only a Yes whose UPDATE touches zero rows stops
            ' it.
            If Not StrExtensiones.Extensiones.A_Boolean(ClMatanzaPorcino.Planificacion.DimeValorCampo(CodTercero, Partida, "EsCompra")) Then
                If MsgBox("La partida " & Partida & " NO está marcada como COMPRA en la planificación. ¿Desea marcarla?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Sql = "UPDATE TB_MATANZA_PLANIF SET EsCompra=1 WHERE PROVEEDOR=" & CodTercero.SQL_EntreComillas("'") & " AND PARTIDA=" & Partida.SQL_EntreComillas("'")
                    If _Sesion.Db.EjecutarSql(Sql, False) = 0 Then
                        MsgBox("NO HA SIDO POSIBLE MARCARLA.")
                        Exit Sub
                    End If
                End If
            End If

            '14/10/2021
            If Not ClMatanzaPorcino.DatosMatanzaTercero(_TablaMat, CodTercero, Partida, PorcDescuento, ArticulosDto, TipoDto, TipoMatDto, DescuentoPP, ImporteDescuentoDto, ImporteDescuentoDtoEur) Then Exit Sub

            ' The new settlement code is the key for the header, every line and every row update
            ' that follows, so an empty code aborts at once.
            CodLiq = ClMatanzaPorcino.DimeCodigoLiquidacion()
            If CodLiq = "" Then
                MsgBox("Código incorrecto")
                Exit Sub
            End If


            Dim FDiv As New FMatanzaPorcinoTipoCompra(_TablaMat)

            FDiv.Tercero = CodTercero
            FDiv.Partida = Partida
            FDiv.DescuentoPP = DescuentoPP
            ' The dialog is shown only for VAQ. Other companies still read the controls below,
            ' which then keep the values they were built with.
            If _ST.Core.Sistema.Empresa.Codigo = "VAQ" Then
                FDiv.ShowDialog()
                If FDiv.Cancelado Then
                    DarMensaje("Cancelado")
                    FDiv.Dispose()
                    Exit Sub
                End If
            End If

            ' The dialog may change the prompt-payment discount that DatosMatanzaTercero returned,
            ' so its value replaces the earlier one.
            DescuentoPP = FDiv.DescuentoPP

            Divisa = FDiv.TDivisa.Text
            Uds = FDiv.TUds.Text.A_Double
            Neto = FDiv.TNeto.Text.A_Double
            PrecioExc = FDiv.TPrecio.Text.A_Double
            Concepto = FDiv.TConcepto.Text
            Compra_Venta_Vivo = FDiv.OTipo_1.Checked
            AplicarDto = FDiv.ChDto.Checked

            If FDiv.ChTransporte.Checked Then
                HayTransporte = True
                CodTte = FDiv.TTTE.Text
                BaseTte = FDiv.TBaseTte.Text.A_Double
            End If

            PrecioVivo = FDiv.LPrecioVivo.Text.A_Double
            PrecioCanal = FDiv.LPrecioCanal.Text.A_Double

            FDiv.Close()
            FDiv.Dispose()

            ' An empty currency falls back to the euro. DimeCambioPTS also fills CambioEurPts, Eur
            ' and NombreDivisa, and Eur later serves as the format string for rounding amounts. A
            ' zero rate means the currency is unusable.
            If Divisa = "" Then Divisa = _ST.Core.MonedaEur
            CambioPtsEur = _ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, CambioEurPts, Eur, NombreDivisa)
            If CambioPtsEur = 0 Then
                MsgBox("DIVISA MAL DEFINIDA")
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            ' The inner join with ARTICULOS leaves out batch rows whose article has no ARTICULOS
            ' entry. An empty result stops the handler before any header exists.
            SqlArti = "SELECT DISTINCT " & _TablaMat & ".COD_ARTICULO,ARTICULOS.NOMBRE FROM " & _TablaMat & ",ARTICULOS WHERE " & _TablaMat & ".COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND " & _TablaMat & ".PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida) & " AND " & _TablaMat & ".COD_ARTICULO=ARTICULOS.COD_ARTICULO"
            DT = _Sesion.Db.DataTable(SqlArti, Nothing, "Table", False)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                MsgBox("NO HAY REGISTROS QUE LIQUIDAR!!")
                Exit Sub
            End If

            CodAlbTte = ""

            'Cabecera liquidación
            Sql = "COD_LIQ" & vbTab & _Sesion.Db.SQL.PonComillas(CodLiq)
            ' The header is built as alternating column-name and value pairs separated by tabs,
            ' which NuevoRegistro turns into the TB_CABLIQ insert.
            Sql += vbTab & "COD_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(CodTercero)
            Sql += vbTab & "PARTIDA" & vbTab & _Sesion.Db.SQL.PonComillas(Partida)

            ' This one date serves as the purchase date, the transport delivery-note dates and the
            ' VAT lookup date for every article.
            Fecha = _ST.Core.DimeFecha(False)
            Sql += vbTab & "FECHA_COMPRA" & vbTab & _Sesion.Db.SQL.A_Fecha(Fecha, False)
            Sql += vbTab & "DIVISA" & vbTab & _Sesion.Db.SQL.PonComillas(Divisa)
            Sql += vbTab & "CAMBIO_PTS" & vbTab & _Sesion.Db.SQL.A_Numero(CambioPtsEur)
            Sql += vbTab & "CAMBIO_EUR" & vbTab & _Sesion.Db.SQL.A_Numero(CambioEurPts)
            Sql += vbTab & "P_DTO" & vbTab & _Sesion.Db.SQL.A_Numero(DescuentoPP)
            Sql += vbTab & "TipoMat" & vbTab & _Sesion.Db.SQL.PonComillas(_TipoMat)


            ' TTE_BASE_EUR is added whenever transport is ticked. TTE_ALBC is added only when the
            ' carrier has a default third-party type and the delivery note is created.
            If HayTransporte Then

                'TTE_BASE_EUR
                Sql += vbTab & "TTE_BASE_EUR" & vbTab & _Sesion.Db.SQL.A_Numero(BaseTte)

                SqlIva = "SELECT COD_TIPO_DEFECTO FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTte)
                CodTipoIva = _Sesion.Db.DimeValorCampo(SqlIva)
                If CodTipoIva = "" Then
                    MsgBox("NO PUEDO GRABAR EL TRANSPORTE PORQUE '" & CodTte & "' NO TIENE ASIGNADO EL TIPO DE TERCERO")
                Else
                    RegimenIva = _ST.Core.Empresa.Terceros.DimeRegIva(True, CodTte, "", CodTipoIva)
                    ' GrabarCabecera returns the new delivery-note code, or an empty string, in
                    ' which case no line or reference is written.
                    CodAlbTte = StrT.Doc.AlbC.GrabarCabecera(Fecha, Fecha, CodTipoIva, CodTte,
                                                             "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                                             False, "", "", "", "", "", "", "", False, "", "", False,
                                                             "", "", "", 0, "", "")
                    If CodAlbTte <> "" Then
                        RefTercero = "LIQ:" & CodLiq
                        ' The carrier's delivery note gets the reference LIQ: plus the settlement
                        ' code, which ties it to this settlement.
                        _Sesion.Db.EjecutarSql("UPDATE TB_ALBC_CAB SET REF_TERCERO='" & RefTercero & "' WHERE COD_PEDIDO='" & CodAlbTte & "'", False)
                        Sql += vbTab & "TTE_ALBC" & vbTab & _Sesion.Db.SQL.PonComillas(CodAlbTte)

                        NombreArt = _ST.Core.Empresa.Articulos.DimeNombre("TTE")
                        CodTipoIva = _ST.Core.Empresa.Articulos.DimeTipoIva(True, "TTE")

                        ' A missing TTE article only raises a warning. The line is still attempted
                        ' with an empty name.
                        If NombreArt = "" Then
                            MsgBox("DEBE CREAR UN ARTICULO CON EL CODIGO 'TTE' PARA QUE PUEDA GENERAR LA COMPRA DEL TRANSPORTE")
                        End If
                        _ST.Core.Sistema.TiposOperacion.DimeTipos(Fecha, RegimenIva, CodTipoIva, PorcImporteTte, 0)
                        ' The transport delivery note is closed only when NuevaLinea returns a
                        ' positive result.
                        If StrT.Doc.AlbC.NuevaLinea(CodAlbTte, 1, 1, 0, 1, 0, 1, "TTE", NombreArt, BaseTte, CodTipoIva, PorcImporteTte) <= 0 Then
                        Else
                            StrT.Doc.AlbC.Cerrar(CodAlbTte, False, False, False, "", "", 0, False)
                        End If

                    End If
                End If


            End If


            ' A failed header insert stops the handler before any matanza row is tagged or any
            ' line is written.
            If Not _Sesion.Db.NuevoRegistro("TB_CABLIQ", Sql, False, "") Then
                'imposible guardar cabecera liq
                MsgBox("Error grabando cabecera")
                Exit Sub
            End If

            CodTipoTercero = StrT.Datos.Terceros.DimeTipoTercero(True, CodTercero, "")
            If CodTipoTercero = "" Then CodTipoTercero = "PR"

            ' Each distinct article gets its own pass. PorcIva and PorcRetencion are overwritten
            ' on every pass, so the header totals use the values of the last article processed.
            For Each DR As DataRow In DT.Rows

                CodArticulo = DR.Item(0).ToString
                Dim DescParaLiquidacion As String = ""

                PorcIva = DimeIVA(Fecha, CodTercero, CodArticulo, PorcRetencion, DescParaLiquidacion, "", 0)

                DescArticulo = DR.Item(1).ToString

                '14/10/2021
                PrecioKg = 0
                ' The price counter, net weight and amount are reset for each article, because
                ' they feed that article's average price and line.
                ContadorPrec = 0
                NetoPartida = 0
                Importe = 0

                ' For VAQ buying on the carcass, the price per kilo comes from the canal and live
                ' prices once per article. For other companies it comes later, row by row.
                If _ST.Core.Sistema.Empresa.Codigo = "VAQ" Then
                    If Not Compra_Venta_Vivo Then
                        PrecioKg = DimePrecioCanal(TipoDto, PrecioVivo, PrecioCanal, CodArticulo, "")
                    End If
                End If

                ' BrutoDescuento and NumReg count decomiso for this article only. PesosDesc and
                ' NumLineasDesc keep adding up across all articles for the single live-purchase
                ' decomiso line.
                BrutoDescuento = 0
                NumReg = 0

                SqlDetalle = "SELECT * FROM " & _TablaMat & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida) & " AND COD_ARTICULO='" & CodArticulo & "'"
                GR = _Sesion.Db.DataTable(SqlDetalle, Nothing, "Table", False)
                If GR Is Nothing OrElse GR.Rows.Count = 0 Then
                Else

                    Dim FDecomiso As String
                    FDecomiso = _ST.Core.FormatoPeso
                    ' A live purchase formats net weight with "0", so weights are rounded to whole
                    ' kilos. Otherwise the company weight format applies.
                    If Compra_Venta_Vivo Then FDecomiso = "0"

                    Dim DrH As DataRow

                    For Each DrH In GR.Rows

                        ' Each row overwrites the slaughter date, so the header gets the date of
                        ' the last row read.
                        FechaMatanza = CDate(DrH.Item(4))
                        Dim Tara# = _Sesion.Db.A_Double(DrH.Item(6))
                        Dim Bruto# = _Sesion.Db.A_Double(DrH.Item(7))
                        Dim NetoLinea# = _Sesion.Db.A_Double(DrH.Item("NETO_MODIF"))

                        'peso del decomiso
                        Dim PesoDecomiso# = _Sesion.Db.A_Double(DrH.Item("PESO_DECOMISO"))
                        If PesoDecomiso <> 0 Then
                            BrutoDescuento += PesoDecomiso
                            NumReg += 1

                            PesosDesc += PesoDecomiso
                            NumLineasDesc += 1

                        End If

                        ' With MatPUsarNeto set to nonzero, the net weight is recomputed as Bruto
                        ' minus Tara instead of NETO_MODIF. For example, 110 minus 5 gives 105.
                        If StrExtensiones.Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("MatPUsarNeto")) <> 0 Then
                            NetoLinea = Bruto - Tara
                        End If

                        Dim IdCompra$ = DrH.Item("ID_COMPRA").ToString
                        ' Rows without an ID_COMPRA are first passed to reception.
                        If IdCompra = "" Then ClMatanzaPorcino.PasarARecepcion(DrH.Item(0).ToString, _TablaMat, False)

                        If _ST.Core.Sistema.Empresa.Codigo <> "VAQ" Then

                            PrecioKg = 0
                            ' DimePrecioCompra sets both the price and NumEstructsPrecSSN for each
                            ' row. For VAQ the handler never sets NumEstructsPrecSSN, so it stays
                            ' at 0.
                            ClMatanzaPorcino.DimePrecioCompra(CodTercero, CodArticulo, Now, NetoLinea, PrecioKg, NumEstructsPrecSSN)
                        End If

                        Dim PrecSinIva#

                        ' When NumEstructsPrecSSN is 1, the returned price is taken as the whole
                        ' row amount. Otherwise it is multiplied by the weight. For example, 100
                        ' kg at 1.5 gives 150.00.
                        If NumEstructsPrecSSN = 1 Then PrecSinIva = Format(PrecioKg, Gl_FormatoEur) Else PrecSinIva = Format(NetoLinea * PrecioKg, Gl_FormatoEur)

                        ContadorPrec += 1

                        NetoPartida += Format(NetoLinea, FDecomiso).A_Double
                        ' Each row's amount is rounded with the Eur format before it is added, so
                        ' the article total is a sum of rounded row amounts.
                        Importe += Format(PrecSinIva, Eur).A_Double

                        ' Each matanza row is tagged with the settlement code. A failed update
                        ' warns and the loop goes on.
                        If CodLiq <> "" Then
                            Sql = "UPDATE " & _TablaMat
                            Sql = Sql & " SET COD_LIQ='" & CodLiq & "'"
                            Sql = Sql & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(DrH.Item(0).ToString)
                            If _Sesion.Db.EjecutarSql(Sql, False) = 0 Then
                                MsgBox("Error actualizando registro")
                            End If
                        End If


                    Next
                End If

                ' A live purchase writes no per-article lines. Its article pass only tags rows and
                ' gathers decomiso weights.
                If Not Compra_Venta_Vivo Then

                    ContLiq += 1

                    If _ST.Core.Sistema.Empresa.Codigo <> "VAQ" Then

                        ' Outside VAQ the line price is an average. It is the amount per animal
                        ' when NumEstructsPrecSSN is 1, otherwise the amount per kilo. For
                        ' example, 450.00 over 300 kg gives 1.5, and 450.00 over 3 animals gives
                        ' 150.
                        If NumEstructsPrecSSN = 1 Then
                            If ContadorPrec <> 0 Then PrecioKg = Importe / ContadorPrec
                        Else
                            If NetoPartida <> 0 Then PrecioKg = Importe / NetoPartida
                        End If

                    End If

                    ' The article line carries the row count and net kilos. Its amount is added to
                    ' the gross total only when NuevaLineaLiq succeeds.
                    If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, NumEstructsPrecSSN, ContadorPrec, NetoPartida, CodArticulo, DescArticulo, PrecioKg, CambioPtsEur, CambioEurPts, Eur, Importe) Then
                        ImporteBruto += Importe
                        'Linea decomiso
                        If BrutoDescuento <> 0 Then
                            ' Decomiso becomes a negative line priced at the article's average
                            ' price, with negated count and kilos. For example, 20 kg at 1.5 gives
                            ' -30.00.
                            Dim CodArtDecomiso = DimeArticuloDecomiso(DescArticulo)
                            Importe = -(BrutoDescuento * PrecioKg)
                            ContLiq += 1
                            If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, NumEstructsPrecSSN, -NumReg, -BrutoDescuento, CodArtDecomiso, DescArticulo, PrecioKg, CambioPtsEur, CambioEurPts, Eur, Importe) Then
                                ImporteBruto += Importe
                            End If
                        End If
                    Else
                        MsgBox("Fallo al grabar línea " & ContLiq)
                    End If

                End If

            Next

            ' A live purchase is settled as one line with no article, built from the dialog's
            ' units, net weight, price and concept.
            If Compra_Venta_Vivo Then

                ContLiq += 1
                If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, 0, CInt(Uds), Neto, "", Concepto, PrecioExc, CambioPtsEur, CambioEurPts, Eur, Importe) Then
                    ImporteBruto += Importe

                    If PesosDesc <> 0 Then

                        ' Decomiso from all articles goes into one negative line, using the
                        ' description of the last article looped.
                        Dim CodArtDecomiso = DimeArticuloDecomiso(DescArticulo)
                        Importe = -(PesosDesc * PrecioKg)
                        ContLiq += 1

                        If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, 0, -NumLineasDesc, -PesosDesc, CodArtDecomiso, DescArticulo, PrecioExc, CambioPtsEur, CambioEurPts, Eur, Importe) Then
                            ImporteBruto += Importe
                        End If

                    End If

                Else
                    MsgBox("Error al grabar línea " & ContLiq)
                End If

                ' Discounts apply only to live purchases with the dialog's discount box ticked.
                ' They are worked out per article again from the batch rows.
                If AplicarDto Then
                    SqlArti = "SELECT DISTINCT " & _TablaMat & ".COD_ARTICULO,ARTICULOS.NOMBRE FROM " & _TablaMat & ",ARTICULOS WHERE " & _TablaMat & ".COD_ARTICULO=ARTICULOS.COD_ARTICULO AND " & _TablaMat & ".COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND " & _TablaMat & ".PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida)
                    DT = _Sesion.Db.DataTable(SqlArti, Nothing, "Table", False)
                    If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                    Else

                        For Each DR As DataRow In DT.Rows
                            CodArticulo = DR.Item(0).ToString

                            ' DimeDescuento fills the two discount prices and decides whether a
                            ' weight-based discount, an amount-based one, or both are written.
                            If DimeDescuento(ArticulosDto, PrecioVivo, PrecioCanal, Uds, CodArticulo, DR.Item(1).ToString, ImporteDescuentoPeso, ImporteDescuentoImporte, CalcularPorcPeso, CalcularPorcImporte) Then

                                ' The stored discount percentage becomes the carcass-to-live
                                ' ratio. For example, 77 gives 0.77. When it is zero the user is
                                ' asked, with 0.77 offered as the default.
                                PorctKilobal = PorcDescuento / 100

                                If PorctKilobal = 0 Then
                                    Cursor.Current = Cursors.Default
                                    PorctKilobal = InputBox("PESO CANAL/PESO VIVO=", , Format(0.77)).A_Double
                                End If
                                Dim CodTipoDto$
                                ' A ratio of zero or less, such as a blank or non-numeric answer,
                                ' skips this article's discount.
                                If PorctKilobal > 0 Then
                                    ' Per article, this gives the record count and the summed
                                    ' Bruto minus Tara weight of the batch.
                                    SqlArti = "SELECT COUNT(ID),SUM(BRUTO-TARA) FROM " & _TablaMat & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida) & " GROUP BY COD_ARTICULO HAVING COD_ARTICULO='" & CodArticulo & "' ORDER BY COD_ARTICULO"
                                    Dim DTPesos As DataTable = _Sesion.Db.DataTable(SqlArti, Nothing, "Table", False)
                                    If DTPesos Is Nothing OrElse DTPesos.Rows.Count = 0 Then
                                    Else

                                        With DTPesos.Rows(0)
                                            ' The line description includes the article name and
                                            ' the summed weight, and is cut to 30 characters.
                                            CodTipoDto = "DESCUENTO " & _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo) & " (" & .Item(1).ToString & ")"
                                            If Len(CodTipoDto) > 30 Then CodTipoDto = CodTipoDto.Substring(0, 30)
                                            If CalcularPorcPeso Then

                                                ContLiq += 1
                                                ' Carcass weight divided by the ratio gives the live
                                                ' weight to discount. For example, 770 kg at 0.77
                                                ' gives a line of -1000 kg priced at
                                                ' ImporteDescuentoPeso.
                                                If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, 0, _Sesion.Db.A_Integer(.Item(0)), -(_Sesion.Db.A_Double(.Item(1)) / PorctKilobal), "", CodTipoDto, ImporteDescuentoPeso, CambioPtsEur, CambioEurPts, Eur, Importe) Then
                                                    ImporteBruto += Importe
                                                Else
                                                    MsgBox("Fallo al grabar línea " & ContLiq & " de liquidación")
                                                End If

                                            End If

                                            If CalcularPorcImporte Then
                                                ContLiq += 1
                                                ' The amount-based discount passes the negated
                                                ' record count where the weight-based line passes
                                                ' kilos, priced at ImporteDescuentoImporte.
                                                If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, 0, _Sesion.Db.A_Integer(.Item(0)), -_Sesion.Db.A_Double(.Item(0)), "", CodTipoDto, ImporteDescuentoImporte, CambioPtsEur, CambioEurPts, Eur, Importe) Then
                                                    ImporteBruto += Importe
                                                End If

                                            End If

                                        End With

                                    End If

                                End If

                            End If

                        Next

                    End If

                End If

            End If

            ' Incidents flagged CH_DESCONTAR for this batch become negative lines, in
            ' incident-number order, whatever the purchase mode.
            Sql = "SELECT * FROM TB_MAQ_INCIDENCIAS WHERE CH_DESCONTAR=1 AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida) & " ORDER BY NUM_INCIDENCIA"
            GR = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            If GR Is Nothing OrElse GR.Rows.Count = 0 Then
            Else
                For Each DH As DataRow In GR.Rows

                    ContLiq += 1

                    Dim Descripcion As String = DH.Item("INCIDENCIA").ToString
                    Dim DescripcionInc$ = ""
                    ' The incident text is looked up by its code. When none is found, "Dto." plus
                    ' the incident's own description is used.
                    Sql = "SELECT INCIDENCIA FROM TB_INCIDENCIAS_EVDEBEX WHERE COD_INCIDENCIA='" & Descripcion & "'"
                    Dim ConsDescrip As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If Not ConsDescrip Is Nothing Then
                        DescripcionInc = ConsDescrip(0).ToString
                    End If

                    If DescripcionInc = "" Then
                        DescripcionInc = "Dto." & DH.Item("DESCRIPCION").ToString
                    End If
                    If ClMatanzaPorcino.NuevaLineaLiq(CodLiq, ContLiq, 0, _Sesion.Db.A_Integer(DH.Item("UDS")), -_Sesion.Db.A_Double(DH.Item("KGS")), "", DescripcionInc, _Sesion.Db.A_Double(DH.Item("PRECIO")), CambioPtsEur, CambioEurPts, Eur, Importe) Then
                        ImporteBruto += Importe
                    Else
                        MsgBox("Fallo al grabar línea " & ContLiq & " de liquidación")
                    End If
                Next
            End If
            ' If no matanza row was read, the date keeps its default, whose year is below 100, so
            ' the current time is used instead.
            If FechaMatanza.Year < 100 Then FechaMatanza = Now
            Sql = "UPDATE TB_CABLIQ SET"
            Sql = Sql & " FECHA_MATANZA=" & _Sesion.Db.SQL.A_Fecha(FechaMatanza, False)
            ' The gross total is rounded with the Eur format. The base then takes off the
            ' prompt-payment discount. For example, 1000.00 with 2 gives 980.00.
            Importe = Format(ImporteBruto, Eur).A_Double
            Sql = Sql & ",IMPORTE_BRUTO=" & _Sesion.Db.SQL.A_Numero(Importe)
            If DescuentoPP <> 0 Then
                Importe = Importe * (100 - DescuentoPP) / 100
            End If

            Sql = Sql & ",IMPORTE_BASE=" & _Sesion.Db.SQL.A_Numero(Importe)
            Sql = Sql & ",PORC_RETENCION=" & _Sesion.Db.SQL.A_Numero(PorcRetencion)
            ' Retention and VAT are worked out on the discounted base. For example, 980.00 at 10%
            ' VAT and 2% retention gives 98.00 and 19.60, so 1058.40 is left to pay.
            Cuota_Retencion = Format(PorcRetencion / 100 * Importe, Eur).A_Double
            Sql = Sql & ",RETENCION=" & _Sesion.Db.SQL.A_Numero(Cuota_Retencion)
            Sql = Sql & ",PORC_IVA=" & _Sesion.Db.SQL.A_Numero(PorcIva)
            CuotaIva = Format(PorcIva / 100 * Importe, Eur).A_Double
            Sql = Sql & ",CUOTA_IVA=" & _Sesion.Db.SQL.A_Numero(CuotaIva)
            Sql = Sql & ",PTE_PAGO=" & _Sesion.Db.SQL.A_Numero(Importe + CuotaIva - Cuota_Retencion)
            ' The peseta and euro figures multiply the base, retention and VAT by the two rates
            ' returned for the chosen currency.
            Sql = Sql & ",BASE_PTS=" & _Sesion.Db.SQL.A_Numero(Importe * CambioPtsEur)
            Sql = Sql & ",BASE_EUR=" & _Sesion.Db.SQL.A_Numero(Importe * CambioEurPts)
            Sql = Sql & ",RET_PTS=" & _Sesion.Db.SQL.A_Numero(Cuota_Retencion * CambioPtsEur)
            Sql = Sql & ",RET_EUR=" & _Sesion.Db.SQL.A_Numero(Cuota_Retencion * CambioEurPts)
            Sql = Sql & ",IVA_PTS=" & _Sesion.Db.SQL.A_Numero(CuotaIva * CambioPtsEur)
            Sql = Sql & ",IVA_EUR=" & _Sesion.Db.SQL.A_Numero(CuotaIva * CambioEurPts)


            If Compra_Venta_Vivo Then
                Sql = Sql & ",COMPRA_VIVO='S'"
            Else
                Sql = Sql & ",COMPRA_VIVO='N'"
            End If
            Sql = Sql & " WHERE COD_LIQ='" & CodLiq & "'"

            _Sesion.Db.EjecutarSql(Sql, False)

            ' The settlement is recalculated after the totals are stored, so the recalculation
            ' sees every line written above.
            ClMatanzaPorcino.RecalcularLiquidacion(CodLiq)

            DarMensaje("Liquidación OK")
            If _ST.Core.Sistema.Empresa.Codigo = "VAQ" Then
                ' Only VAQ gets the first-grade price calculation, which runs after the
                ' recalculation.
                ClMatanzaPorcino.CalcularPrecioPrimera(CodLiq)
            End If
            ' The animal count comes from the saved settlement and is stored on the batch together
            ' with the settlement code.
            NumCochinos = ClMatanzaPorcino.DimeNumeroCochinos(CodLiq, 0)

            Sql = "UPDATE TB_MAQ_PARTIDAS SET N_COCHINOS=" & NumCochinos & ",COD_LIQ='" & CodLiq & "' WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida)

            _Sesion.Db.EjecutarSql(Sql, False)

            ' Every row of the batch is tagged here, including rows left out of the article join
            ' above.
            Sql = "UPDATE " & _TablaMat & " SET COD_LIQ='" & CodLiq & "' WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida)
            _Sesion.Db.EjecutarSql(Sql, False)

            Cursor.Current = Cursors.Default
            ' The new settlement opens for editing in a modal dialog.
            FLiq = New FLiquidacionEditar
            FLiq.CodLiq = CodLiq
            FLiq.ShowDialog()

        Catch ex As Exception
            ' Any exception ends the handler here, with the error shown, and earlier database
            ' writes stay in place.
            MostrarError(ex, "")
        End Try
    End Sub
#End Region


End Class

End Namespace
