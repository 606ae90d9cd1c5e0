' Builds the dated stock movements in MRP_Mov for each article of a planning header Id, and the
' purchase suggestions that keep the running balance above a minimum stock. GeneraMovimientos
' collects optional current stock, open purchase and sales orders, and formula consumption and
' output from planned production. It converts units where the article defines a conversion and
' writes each movement through NuevoMovimiento. It then derives a minimum stock from the next
' week's consumption and calls CalculaSaldos, which walks the rows in date order, keeps the
' balance and inserts Sugerencia rows on allowed reception days; a second CalculaSaldos pass
' settles the rows once suggestions exist. AgruparSugerencias can afterwards merge suggestions
' that fall on the same day.
Imports SL
Imports NorsaNia
Imports CalriRia
Imports SW
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports StrExtensiones

Namespace StrTrazabilidad
Friend Class __MrpMov
    Inherits __Maestro

    ''' <summary>
    ''' The data dictionary names the table MRP_Mov with the key fields Id,CodArticulo,Movimiento.
    ''' AgruparSugerencias builds its record keys for Actualizar and Borrar as those three values
    ''' joined by commas in the same order, so the key list and that code must change together.
    ''' </summary>
    Public Sub New(ByVal Cnx As __Conexion)
        MyBase.New(Cnx, "MrpMov", __Maestro.Crear_DD("MRP_Mov", "MrpM", "", "Id,CodArticulo,Movimiento", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Movimientos de MRP", 300)
        MyBase.OmitirLogCrear = True
    End Sub


    ''' <summary>
    ''' Decides whether the article needs a unit conversion and returns the factor. Only articles
    ''' whose TIPO_UD is "S", in any case, qualify. The initial unit is KG when TIPO_PRECIO is 0 and
    ''' UD_FACT otherwise; the final unit is UD_PROD. When both units are filled and differ, the
    ''' factor comes from the table lookup overload, which also sets hayConversion. In every other
    ''' case the result is 1 and hayConversion is set only when the article is not found, so callers
    ''' must initialise it to False. udInicial and udFinal are left unchanged in those cases.
    ''' </summary>
    Private Function DimeFactorConversion(ByVal codArticulo As String, ByRef hayConversion As Boolean,
                                          Optional ByRef udInicial As String = "", Optional ByRef udFinal As String = "",
                                          Optional ByVal fLog As FListaMensajes = Nothing) As Decimal
        Try

            Dim rdo As Decimal = 1
            Dim campos As Object() = _ST.Core.Empresa.Articulos.ValorCampos(codArticulo, "TIPO_PRECIO,TIPO_UD,UD_FACT,UD_PROD", False)
            If campos Is Nothing Then
                hayConversion = False
            Else
                Dim tipoPrecio As Integer = Extensiones.A_Integer_O(campos(0))
                Dim tipoUd As String = campos(1).ToString
                If tipoUd.ToUpper = "S" Then
                    Dim UdInicial1 As String = ""
                    If tipoPrecio = 0 Then
                        UdInicial1 = "KG"
                    Else
                        UdInicial1 = campos(2).ToString
                    End If
                    Dim udFinal1 As String = campos(3).ToString
                    If UdInicial1 <> udFinal1 AndAlso udFinal1 <> "" AndAlso UdInicial1 <> "" Then
                        udInicial = UdInicial1
                        udFinal = udFinal1
                        ' The ByRef unit pair is assigned before the lookup, so it is filled even
                        ' when no factor is found; callers must check hayConversion before relying
                        ' on udInicial and udFinal.
                        Return DimeFactorConversion(codArticulo, UdInicial1, udFinal1, hayConversion, fLog)
                    End If
                End If
            End If

            Return rdo
        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Looks up the factor in MRP_ConversionUds for the exact unit pair, accepting rows for this
    ''' article or the generic codes '*' and '%'. Several rows can match; the descending sort on
    ''' CodArticulo fixes their order, and the value DimeValorCampo returns is taken as the factor.
    ''' A non-numeric or empty result means no conversion: hayConversion becomes False, the miss is
    ''' logged when fLog is given, and the factor is 1 so quantities pass through unchanged. Errors
    ''' are shown and also yield 1.
    ''' </summary>
    Private Function DimeFactorConversion(ByVal codArticulo As String, ByVal udInicial As String, ByVal udFinal As String,
                                          ByRef hayConversion As Boolean, Optional ByVal fLog As FListaMensajes = Nothing) As Decimal
        Try

            Dim sql As String = "Select FactorConversion FROM MRP_ConversionUds"
            'Hay que buscar una conversión para este   artículo especial. Ojo que pueden existir varias
            'líneas para el artículo, así que decidimos el orden más prioritario Pan, PanS, %, *
            sql &= " WHERE (CodArticulo='*' OR CodArticulo='%' OR CodArticulo=" & _Sesion.Db.SQL.PonComillas(codArticulo) & ")"
            sql &= " AND UdInicial=" & _Sesion.Db.SQL.PonComillas(udInicial)
            sql &= " AND UdFinal=" & _Sesion.Db.SQL.PonComillas(udFinal)
            sql &= " ORDER BY CodArticulo DESC"
            Dim sFactor As String = _Sesion.Db.DimeValorCampo(sql)
            If IsNumeric(sFactor) Then
                hayConversion = True
                Return sFactor.A_Decimal
            Else
                If fLog IsNot Nothing Then fLog.NuevaLinea("**** No hay conversión de " & udInicial & " --> " & udFinal & " en el artículo " & codArticulo)
                hayConversion = False
                Return 1 'Si no hay conversión no hay factor
            End If
        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Writes the movements of one article for planning header id between desde and hasta and
    ''' returns how many rows were added. Rows are added in this order: optional stock, purchases,
    ''' sales, then formula consumption and output; a zero stock row follows only if none was added,
    ''' and balances and suggestions come last. Purchases and output add quantity while sales and
    ''' consumption subtract it, so CalculaSaldos sees stock plus incoming minus outgoing. On an
    ''' exception the error is shown and the function returns 0, its default value.
    ''' </summary>
    Public Function GeneraMovimientos(id As Integer, codArticulo As String, ByVal desde As Date, hasta As Date, ByVal incluirStock As Boolean,
                             Optional ByVal fLog As FListaMensajes = Nothing) As Integer
        Try
            ' A year of 2000 or earlier acts as "no period given", and then both desde and hasta
            ' are read from MRP_Cab. If the header is missing or its Desde is not a date, the
            ' passed dates are kept unchanged.
            If desde.Year <= 2000 Then
                Dim sql1 = "Select C.Desde,C.Hasta"
                sql1 &= " FROM MRP_Cab C"
                sql1 &= " WHERE C.Id=" & id.ToString
                Dim dr1 As DataRow = _DB.DimeDataRow(sql1)
                If dr1 IsNot Nothing Then
                    If IsDate(dr1(0)) Then
                        desde = CDate(dr1(0))
                        hasta = CDate(dr1(1))
                    End If
                End If
            End If
            Dim nLineas As Integer = 0
            ''''''''''''''''''''''''''''''''''''''
            'Insertamos el stock actual
            ''''''''''''''''''''''''''''''''''''''
            Dim sql As String
            ' The stock source is set by configuration parameters, and the table, article field
            ' and quantity field must all be filled before it is queried. A single row is read.
            ' The stock row is dated desde with orden -10 so that it sorts before other movements
            ' of that date in CalculaSaldos, which orders by Fecha then Orden.
            If incluirStock Then
                Dim tablaStock = _ST.Core.ParametroConfiguracion("MRP_StockTabla")
                If tablaStock <> "" Then
                    Dim campoArtCP = _ST.Core.ParametroConfiguracion("MRP_StockCampoCodArt")
                    Dim campoQty = _ST.Core.ParametroConfiguracion("MRP_StockCampoQTY")
                    Dim campoUd = _ST.Core.ParametroConfiguracion("MRP_StockCampoUd")
                    If campoArtCP <> "" And campoQty <> "" Then
                        sql = "SELECT " & campoQty & "," & campoUd & " FROM " & tablaStock
                        sql &= " WHERE " & campoArtCP & "=" & _DB.SQL.PonComillas(codArticulo)
                        sql &= " AND " & campoQty & " Is Not NULL"
                        Dim dr As DataRow = _DB.DimeDataRow(sql)
                        If dr IsNot Nothing Then
                            Dim cantidad As Decimal = CDec(dr(0))
                            Dim ud As String = dr(1).ToString
                            If NuevoMovimiento(id, codArticulo, tiposMov.Stock, cantidad, ud, desde, "", "", 0, "", -10) Then nLineas += 1
                        End If
                    End If
                End If
            End If
            'Todas las cantidades saldrán en cajas si es necesario.

            ''''''''''''''''''''''''''''''''''''''
            'Calculamos si hay conversiones de ud. PROD <--> KG ideixar
            ''''''''''''''''''''''''''''''''''''''
            Dim hayConv As Boolean = False
            Dim udI As String = ""
            Dim udF As String = ""
            ' The factor is computed once per article and reused for purchases and sales. Any row
            ' whose unit equals udI is multiplied by it and relabelled udF; rows in other units
            ' are kept as they are. Example: a factor of 0.2 turns a line of 50 in udI into 10 in
            ' udF.
            Dim factorConversion = Me.DimeFactorConversion(codArticulo, hayConv, udI, udF, fLog)

            ''''''''''''''''''''''''''''''''''''''
            'Vemos las compras
            ''''''''''''''''''''''''''''''''''''''
            'Todas las cantidades saldrán en cajas si es necesario.
            sql = "Select coalesce(L.UDS*L.TIPO_PRECIO,0)+coalesce(L.KGS*(1-L.TIPO_PRECIO),0) Cantidad"
            ' For TIPO_PRECIO 1 the quantity is UDS, and the unit is UD_COMPRA or UD_FACT when
            ' UD_COMPRA is NULL. For TIPO_PRECIO 0 the quantity is KGS and the unit is KG. Only
            ' lines of headers that are neither cancelled nor closed are taken, filtered by
            ' CondicionFechas on FECHA_ENTREGA with the period bounds. Each line becomes a
            ' positive Compra row dated at its delivery date, with the order and third party
            ' codes.
            sql &= ",C.FECHA_ENTREGA,C.COD_PEDIDO,C.COD_TERCERO"
            sql &= ",CASE L.TIPO_PRECIO WHEN 0 THEN 'KG' ELSE COALESCE(A.UD_COMPRA,A.UD_FACT) END UD"
            sql &= " FROM TB_ALBC_CAB C"
            sql &= " JOIN TB_ALBC_LIN L On L.COD_PEDIDO=C.COD_PEDIDO"
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
            sql &= " WHERE C.FECHA_ANULACION Is NULL AND C.FECHA_CIERRE IS NULL"
            sql &= " And L.COD_ARTICULO=" & _DB.SQL.PonComillas(codArticulo)
            sql &= _DB.SQL.CondicionFechas("C.FECHA_ENTREGA", Format(desde, "d"), Format(hasta, "d"), True, False)
            Dim dtCompras As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
            If dtCompras IsNot Nothing AndAlso dtCompras.Rows.Count > 0 Then
                For Each dr As DataRow In dtCompras.Rows
                    Dim cantidad As Decimal = CDec(dr(0))
                    Dim fechaEntrega As Date = CDate(dr(1))
                    Dim codDoc = dr(2).ToString
                    Dim codTercero As String = dr(3).ToString
                    Dim ud As String = dr(4).ToString
                    If hayConv And ud = udI Then
                        cantidad *= factorConversion
                        ud = udF
                    End If
                    If NuevoMovimiento(id, codArticulo, tiposMov.Compra, cantidad, ud, fechaEntrega, codDoc, codTercero) Then nLineas += 1
                Next
            End If

            ''''''''''''''''''''''''''''''''''''''
            'Vemos las ventas
            ''''''''''''''''''''''''''''''''''''''
            'Todas las cantidades saldrán en cajas si es necesario.
            sql = "Select coalesce(L.UDS*L.TIPO_PRECIO,0)+coalesce(L.PESO*(1-L.TIPO_PRECIO),0) Cantidad"
            ' Uses the same selection as purchases but reads open sales orders, with PESO for
            ' weighed lines and UD_EXPED as the preferred unit. The quantity is negated before it
            ' is written, so each Venta row lowers the running balance.
            sql &= ",C.FECHA_ENTREGA,C.COD_PEDIDO,C.COD_TERCERO"
            'La unidad puede ser KG o UNIDAD
            sql &= ",CASE L.TIPO_PRECIO WHEN 0 THEN 'KG' ELSE COALESCE(A.UD_EXPED,A.UD_FACT) END UD"
            sql &= " FROM TB_PEDIDOS C"
            sql &= " JOIN TB_ELEM_PEDIDO L On L.COD_PEDIDO=C.COD_PEDIDO"
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
            sql &= " WHERE C.FECHA_ANULACION IS NULL AND C.FECHA_CIERRE IS NULL"
            sql &= " And L.COD_ARTICULO=" & _DB.SQL.PonComillas(codArticulo)
            sql &= _DB.SQL.CondicionFechas("C.FECHA_ENTREGA", Format(desde, "d"), Format(hasta, "d"), True, False)
            Dim dtVentas = _DB.DataTable(sql, Nothing, "Table", False)
            If dtVentas IsNot Nothing AndAlso dtVentas.Rows.Count > 0 Then
                For Each dr As DataRow In dtVentas.Rows
                    Dim cantidad As Decimal = CDec(dr(0))
                    Dim fechaEntrega As Date = CDate(dr(1))
                    Dim codDoc = dr(2).ToString
                    Dim codTercero As String = dr(3).ToString
                    Dim ud As String = dr(4).ToString
                    If hayConv And ud = udI Then
                        cantidad *= factorConversion
                        ud = udF
                    End If
                    If NuevoMovimiento(id, codArticulo, tiposMov.Venta, -cantidad, ud, fechaEntrega, codDoc, codTercero) Then nLineas += 1
                Next
            End If

            ''''''''''''''''''''''''''''''''''''''
            'Vemos los consumos según las formulas
            ''''''''''''''''''''''''''''''''''''''
            'Solo valen para auxiliares
            'Solo actualizo el stock mínimo si alguno de los días siguientes tiene consumos
            sql = "SELECT P.Fecha FechaProd,P.TipoFormula,P.Formula,P.Version,P.Cantidad CantidadP,P.Ud UdP"
            sql &= ",F.Desde,F.Hasta,F.Cantidad CantidadF,F.Ud UdF"
            sql &= ",L.TipoLinea,L.CodArticulo,L.Cantidad_IN,L.Ud_IN,L.Cantidad_OUT,L.Ud_OUT"
            sql &= ",-P.Cantidad*L.Cantidad_IN/NULLIF(F.Cantidad,0) Cant_IN"
            sql &= ",P.Cantidad*L.Cantidad_OUT/NULLIF(F.Cantidad,0) Cant_OUT"
            sql &= ",A.MRP_PorcRoturas,A.MRP_DiasConsumoStockSeg,A.STOCK_MIN"
            sql &= " FROM MRP_Produccion P"
            sql &= " JOIN MRP_Formulas F ON F.TipoFormula=P.TipoFormula AND F.Formula=P.Formula AND F.Version=P.Version"
            sql &= " JOIN MRP_FormulasLin L ON L.TipoFormula=F.TipoFormula AND L.Formula=F.Formula AND L.Version=F.Version"
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo"
            sql &= " WHERE P.TipoFormula='AUXILIARES' AND L.CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
            sql &= _DB.SQL.CondicionFechas("P.FECHA", Format(desde, "d"), Format(hasta, "d"), True, False)
            sql &= " ORDER BY P.Fecha,L.Orden"

            ' consumoSemanal only ever receives Cant_IN values, which are negative, so it stays
            ' zero or below until it is negated after the loop.
            Dim consumoSemanal As Decimal = 0 'Suma de los consumos en próxima semana
            Dim diasSeg As Decimal = 0 'Días de seguridad de stock (de la ficha del artículo)
            Dim stockMinimo As Decimal = 0   'Stock mínimo del artículo
            Dim dtMov As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
            ' With no consumption rows, diasSeg stays 0, so no automatic minimum is computed and
            ' the minimum already stored on the MRP_Lin row is used as the threshold.
            If dtMov Is Nothing OrElse dtMov.Rows.Count = 0 Then
                stockMinimo = Me.DimeStockMinimo(id, codArticulo) 'No tiene consumos hay que crear sugerencias
            Else
                ' The article columns are the same on every row because all rows share this
                ' article. They are read while nFila is still 0, which covers the rows up to and
                ' including the first one with a valid production date.
                Dim nFila As Integer = 0 'Para acceder solo al primer movimeitno

                For Each dr As DataRow In dtMov.Rows
                    If nFila = 0 Then   'Actualizamos los datos del primer día (Un consumo en el próximo período)
                        diasSeg = Extensiones.A_Decimal_O(dr("MRP_DiasConsumoStockSeg"))
                        stockMinimo = Extensiones.A_Decimal_O(dr("STOCK_MIN"))
                    End If
                    Dim fechaProd As Date
                    If Not IsDate(dr("FechaProd")) Then
                        Continue For
                    End If
                    fechaProd = CDate(dr("FechaProd"))
                    nFila += 1
                    Dim codFormulaPlanificada As String = dr("TipoFormula").ToString & "-" & dr("Formula").ToString & "-" & dr("Version").ToString
                    Dim continuar As Boolean = True

                    ' A production outside the formula's Desde to Hasta validity, a production
                    ' unit different from the formula unit, or a zero formula quantity each log a
                    ' message and skip the row. All three checks run before the skip, so a row
                    ' with several problems logs each of them.
                    If IsDate(dr("Desde")) AndAlso IsDate(dr("Hasta")) Then
                        Dim desdeF As Date = CDate(dr("Desde"))
                        Dim hastaF As Date = CDate(dr("Hasta"))
                        If desdeF > fechaProd OrElse hastaF < fechaProd Then
                            If fLog IsNot Nothing Then fLog.NuevaLinea("**** La fecha no es válida para la producción " & codFormulaPlanificada)
                            continuar = False
                        End If
                    End If
                    Dim uF As String = dr("UdF").ToString
                    Dim uP As String = dr("UdP").ToString
                    If uF <> uP Then
                        If fLog IsNot Nothing Then fLog.NuevaLinea("**** La UNIDAD NO ES VALIDA: " & "Ud_formula:" & uF & " <> Ud_prod:" & uP & "    " & codFormulaPlanificada)
                        continuar = False
                    End If
                    If Extensiones.A_Decimal_O(dr("CantidadF")) = 0 Then
                        If fLog IsNot Nothing Then fLog.NuevaLinea("**** Cantidad de fórmula cero: " & codFormulaPlanificada)
                        continuar = False
                    End If
                    If Not continuar Then Continue For
                    Dim tipoLinea As String = dr("TipoLinea").ToString
                    Dim ud As String = ""
                    Dim cantidad As Decimal
                    Dim tipoMov As tiposMov
                    Select Case tipoLinea
                        Case "IN"
                            cantidad = CDec(dr("Cant_IN"))
                            'Aplicamos el % de roturas
                            Dim porcRoturas As Decimal = Extensiones.A_Decimal_O(dr("MRP_PorcRoturas"))
                            ' Example: a Cant_IN of -10 with MRP_PorcRoturas 10 gives -10 × 1.1 =
                            ' -11, so breakage makes the consumption larger in magnitude. Only
                            ' consumption dated within the first seven days from desde is added to
                            ' consumoSemanal.
                            If porcRoturas <> 0 Then
                                cantidad *= 1 + porcRoturas / 100
                            End If
                            'Actualizamos el consumo semanal para calcular el stock mínimo
                            If fechaProd < DateAdd(DateInterval.Day, 7, desde) Then
                                consumoSemanal += cantidad
                            End If

                            ud = dr("UD_IN").ToString
                            tipoMov = tiposMov.Consumo
                        ' OUT lines are formulas that produce this article, so the positive
                        ' Cant_OUT becomes a Produccion row that raises the balance. Any other
                        ' TipoLinea is logged and skipped.
                        Case "OUT"
                            cantidad = CDec(dr("Cant_OUT"))
                            ud = dr("UD_OUT").ToString
                            tipoMov = tiposMov.Produccion
                        Case Else
                            If fLog IsNot Nothing Then fLog.NuevaLinea("Tipo de línea incorrecto:" & tipoLinea & "   " & codFormulaPlanificada)
                            Continue For
                    End Select
                    'Añadimos el movimiento
                    If NuevoMovimiento(id, codArticulo, tipoMov, cantidad, ud, fechaProd, codFormulaPlanificada, "") Then
                        nLineas += 1
                    Else
                        If fLog IsNot Nothing Then fLog.NuevaLinea("*** Error grabando " & codFormulaPlanificada & " - " & codArticulo & " - " & tipoMov.ToString)

                    End If
                Next
            End If
            'Actualizar el stock mínimo y añadirlo al proceso de cálculo de stocks
            Dim stockMiniFinal As Decimal = 0
            ' The weekly demand is divided by 5.5 days and multiplied by the safety days, and the
            ' larger of that and the stored minimum is kept. Example: a demand of 110 gives 20 per
            ' day; with 3 safety days that is 60, and against a minimum of 40 the value 60 is
            ' written to MRP_Lin.StockMin for this header and article. Nothing is written when
            ' there is no demand or no safety days.
            consumoSemanal = -consumoSemanal  'Pasamos a positivo porque lo vendemos
            If consumoSemanal > 0 And diasSeg <> 0 Then
                Dim consumoDiario As Decimal = consumoSemanal / 5.5  'Pasamos los 6 días a 5, para tener en cuenta sábados y domingo sin pro.
                stockMiniFinal = Math.Max(consumoDiario * diasSeg, stockMinimo)
                If stockMiniFinal > stockMinimo Then        'Actualizamos el stock mínimo del artículo en la tabla. No lo actualizamos directamente para poder saber cuando hemos metido un stock mínimo automático
                    sql = "UPDATE MRP_Lin SET StockMin=" & _DB.SQL.A_Numero(stockMiniFinal) & " WHERE ID=" & id.ToString & " AND CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
                    _DB.EjecutarSql(sql, False)
                End If
            End If
            ' When no demand was computed, stockMiniFinal is still 0 here, so this line makes the
            ' stored minimum the threshold that is passed to CalculaSaldos.
            stockMiniFinal = Math.Max(stockMiniFinal, stockMinimo)

            'Añadimos el stock mínimo si hemos creado el stock pero no hemos puesto todavía ningún 
            'movimiento.
            If nLineas = 0 And stockMiniFinal > 0 Then
                ' A zero-quantity Stock row at desde gives CalculaSaldos at least one row to
                ' evaluate. An article with no movements but with a minimum can therefore still
                ' get a suggestion covering that minimum.
                Dim udProd As String = _ST.Core.Empresa.Articulos.ValorCampo_s(codArticulo, "UD_PROD", False)
                If NuevoMovimiento(id, codArticulo, tiposMov.Stock, 0, udProd, desde, "", "", 0, "", -10) Then nLineas += 1
            End If


            ' The first pass may insert Sugerencia rows that were not in the table it read, so
            ' their Orden and the balances around them are not yet settled. The second pass runs
            ' with omitirCrearSugerencias True: it reads all rows again, suggestions included,
            ' renumbers Orden and rewrites the balances without creating more suggestions.
            Dim hayMas = False  'Hay sugerencias de compras eliminadas
            CalculaSaldos(id, desde, codArticulo, stockMiniFinal, hayMas) 'Calculamos los saldos vigentes
            If hayMas Then
                CalculaSaldos(id, desde, codArticulo, stockMiniFinal, False, True) 'Calculamos los saldos vigentes
            End If
            Return nLineas

        Catch ex As Exception
            MsgBox(ex.ToString)
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Creamos todos los movimientos posibles excepto el stock.
    ''' </summary>
    ''' <param name="id">Identificador del object MrpCab</param>
    ''' <param name="fLog"></param>
    ''' <returns>Número de artículos con movimientos creados</returns>
    Public Function GeneraMovimientos(id As Integer, Optional ByVal barraProgreso As BarEditItem = Nothing,
                                      Optional ByVal fLog As FListaMensajes = Nothing) As Integer
        ' Runs the single-article generation for every MRP_Lin article of header id, using the
        ' header's Desde and Hasta and never including stock. When a progress bar is given, it is
        ' set up as a percentage bar with one step per article. Returns the number of articles
        ' that got at least one movement row; a header without lines returns 0.
        Dim nLineastotal As Integer = 0
        Dim nArts As Integer = 0
        Dim sql As String = "Select L.CodArticulo,C.Desde,C.Hasta"
        sql &= " FROM MRP_Cab C"
        sql &= " JOIN MRP_Lin L On L.ID=C.ID"
        sql &= " WHERE C.Id=" & id.ToString
        Dim dt1 As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
        If dt1 Is Nothing OrElse dt1.Rows.Count = 0 Then Return 0
        Dim nArticulos As Integer = dt1.Rows.Count
        '
        If barraProgreso IsNot Nothing Then
            barraProgreso.Caption = "Movimientos"
            barraProgreso.EditValue = 0
            Dim repositoryItemProgressBar1 As RepositoryItemProgressBar = DirectCast(barraProgreso.Edit, RepositoryItemProgressBar)
            repositoryItemProgressBar1.PercentView = True 'It is omitted by default
            repositoryItemProgressBar1.Maximum = nArticulos
        End If
        '
        Dim nFila As Integer = 0
        For Each dr1 As DataRow In dt1.Rows
            nFila += 1
            If barraProgreso IsNot Nothing Then
                barraProgreso.EditValue = nFila
                barraProgreso.Refresh()
            End If
            Dim codArticulo As String = dr1(0).ToString
            If barraProgreso IsNot Nothing Then
                barraProgreso.Caption = "Mov." & nFila & "/" & nArticulos & "    " & codArticulo
            End If
            Dim desde As Date = CDate(dr1(1))
            Dim hasta As Date = CDate(dr1(2))
            ' The dates come straight from the header, so the fallback for years up to 2000
            ' applies only when the header dates themselves are that early. Passing False means
            ' the configured stock table is not read in this path.
            If GeneraMovimientos(id, codArticulo, desde, hasta, False, fLog) <> 0 Then
                nArts += 1
            Else
                nLineastotal += 1
            End If
        Next

        Return nArts
    End Function
    ''' <summary>
    ''' Pasamos los días a número
    ''' </summary>
    ''' <param name="fecha"></param>
    ''' <param name="L"></param>
    ''' <param name="M"></param>
    ''' <param name="X"></param>
    ''' <param name="J"></param>
    ''' <param name="V"></param>
    ''' <param name="S"></param>
    ''' <param name="D"></param>
    ''' <returns></returns>
    Private Function dimeDias(ByVal fecha As Date, ByVal L As Boolean, ByVal M As Boolean, ByVal X As Boolean,
                 ByVal J As Boolean, ByVal V As Boolean, ByVal S As Boolean, ByVal D As Boolean) As Integer

        ' Counts how many days to step back from fecha to reach the nearest allowed reception day,
        ' with fecha itself counting as 0. DiaSemanaNumero is read as 1 for Monday through 7 for
        ' Sunday, and each case tests the days backwards from that weekday. Example: a Wednesday
        ' with only Monday allowed gives 2, and with only Thursday allowed gives 6. When no day is
        ' allowed the result is 0, so the date is kept.
        If Not L And Not M And Not X And Not J And Not V And Not S And Not D Then Return 0 'todos los días son válidos

        Dim n As Integer = 0   '(0=L,1=M,2=X,3=J,4=V,5=S,6=D)
        Select Case Datos.Fecha.DiaSemanaNumero(fecha)
            Case 1 'Lunes
                If L Then
                    n = 0
                ElseIf D Then
                    n = 1
                ElseIf S Then
                    n = 2
                ElseIf V Then
                    n = 3
                ElseIf J Then
                    n = 4
                ElseIf X Then
                    n = 5
                ElseIf M Then
                    n = 6
                End If
            Case 2 'Martes
                If M Then
                    n = 0
                ElseIf L Then
                    n = 1
                ElseIf D Then
                    n = 2
                ElseIf S Then
                    n = 3
                ElseIf V Then
                    n = 4
                ElseIf J Then
                    n = 5
                ElseIf X Then
                    n = 6
                End If
            Case 3
                If X Then
                    n = 0
                ElseIf M Then
                    n = 1
                ElseIf L Then
                    n = 2
                ElseIf D Then
                    n = 3
                ElseIf S Then
                    n = 4
                ElseIf V Then
                    n = 5
                ElseIf J Then
                    n = 6
                End If
            Case 4
                If J Then
                    n = 0
                ElseIf X Then
                    n = 1
                ElseIf M Then
                    n = 2
                ElseIf L Then
                    n = 3
                ElseIf D Then
                    n = 4
                ElseIf S Then
                    n = 5
                ElseIf V Then
                    n = 6
                End If
            Case 5
                If V Then
                    n = 0
                ElseIf J Then
                    n = 1
                ElseIf X Then
                    n = 2
                ElseIf M Then
                    n = 3
                ElseIf L Then
                    n = 4
                ElseIf D Then
                    n = 5
                ElseIf S Then
                    n = 6
                End If
            Case 6
                If S Then
                    n = 0
                ElseIf V Then
                    n = 1
                ElseIf J Then
                    n = 2
                ElseIf X Then
                    n = 3
                ElseIf M Then
                    n = 4
                ElseIf L Then
                    n = 5
                ElseIf D Then
                    n = 6
                End If
            Case 7
                If D Then
                    n = 0
                ElseIf S Then
                    n = 1
                ElseIf V Then
                    n = 2
                ElseIf J Then
                    n = 3
                ElseIf X Then
                    n = 4
                ElseIf M Then
                    n = 5
                ElseIf L Then
                    n = 6
                End If
        End Select
        Return n
    End Function

    ''' <summary>
    ''' Devuelve el stock mínimo asignado por defecto
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="codArticulo"></param>
    ''' <returns></returns>
    Private Function DimeStockMinimo(ByVal id As Integer, codArticulo As String) As Decimal
        ' Reads the minimum stock stored on the MRP_Lin row for this header and article, and
        ' returns 0 when that row does not exist.
        Dim sql As String = "Select L.StockMin"
        sql &= " FROM MRP_Lin L"
        sql &= " WHERE L.Id=" & id.ToString
        sql &= " AND L.CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
        Dim dr As DataRow = _DB.DimeDataRow(sql)
        If dr IsNot Nothing Then
            Return Extensiones.A_Decimal_O(dr(0))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Juntamos las sugerencias consecutivas para que si se concatenan porque llega una y después otra a la misma 
    ''' fecha, sean una sola sugerencia. Actualizamos la cantidad de la primera sugerencia y borramos la segunda.
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="codArticulo"></param>
    ''' <returns></returns>
    Public Function AgruparSugerencias(ByVal id As Integer, ByVal codArticulo As String) As Boolean
        ' Merges the Sugerencia rows of one article that share a date into the earliest of them.
        ' The query keeps only suggestions, ordered by Fecha, Orden and Movimiento, so rows with
        ' equal dates are adjacent. Each merge adds the quantity to the earlier row through
        ' Actualizar and deletes the later one through Borrar. The merged total and the earlier
        ' movement number are carried forward, so three suggestions on one day all end in the
        ' first. Returns False only when an exception occurs.
        Try
            Dim sql As String = "Select M.Movimiento,M.Fecha,M.Cantidad,M.Ud,M.Saldo,M.Orden"
            sql &= ",M.CantidadFalta,M.CantidadComprar,A.C_CANTIDAD_PEDIDO_MIN,A.C_CANTIDAD_LOTE"
            sql &= ",A.MRP_Rec_L,A.MRP_Rec_M,A.MRP_Rec_X,A.MRP_Rec_J,A.MRP_Rec_V,A.MRP_Rec_S,A.MRP_Rec_D"
            sql &= ",M.TipoMov,A.CH_RECEPCION,M.Fecha"
            sql &= " FROM MRP_Mov M"
            sql &= " JOIN ARTICULOS A On A.COD_ARTICULO=M.CodArticulo"
            sql &= " WHERE M.Id=" & id.ToString
            sql &= " And M.CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
            sql &= " And M.TipoMov='Sugerencia'"
            sql &= " ORDER BY M.Fecha,M.Orden,M.Movimiento"
            Dim dt As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
            Dim tipoAnt As String = ""
            Dim movAnt As Integer = 0
            Dim cantidadAnt As Decimal = 0
            Dim orden As Integer = 0
            Dim fechaAnt As DateTime
            For Each dr As DataRow In dt.Rows
                orden += 1
                Dim movimiento As Integer = _DB.A_Integer(dr("Movimiento"))
                Dim tipoMov = dr("TipoMov").ToString
                Dim cantidad As Decimal = _DB.A_Decimal(dr("Cantidad"))
                Dim fecha As DateTime
                ' A missing date falls back to Now, which will rarely equal the previous row's
                ' date, so such a suggestion is normally left as it is. The first row is compared
                ' against the unset fechaAnt.
                If IsDate(dr("Fecha")) Then
                    fecha = CDate(dr("Fecha"))
                Else
                    fecha = Now
                End If
                If fechaAnt = fecha And tipoMov = "Sugerencia" Then 'Dos sugerencias la misma fecha
                    If tipoAnt = tipoMov Then   'Son consecutivas
                        Dim cod1 = id.ToString & "," & codArticulo & "," & movAnt
                        Dim cod2 = id.ToString & "," & codArticulo & "," & movimiento
                        Dim cantidad2 = cantidadAnt + cantidad
                        ' Borrar runs only when the update succeeds. A failed update leaves both
                        ' rows in place, and the next comparison uses this row's own number and
                        ' quantity.
                        If Me.Actualizar(cod1, {"Cantidad"}, {cantidad2}, Nothing, "", False, False, True) Then
                            Me.Borrar(cod2)
                            cantidad = cantidad2
                            movimiento = movAnt
                        End If
                    End If
                End If
                tipoAnt = tipoMov
                movAnt = movimiento
                cantidadAnt = cantidad
                fechaAnt = fecha
            Next
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Calcula la cantidad que nos falta y la cantidad a comprar, primero del stock, después de las entradas,
    ''' Concretamente calcula las cantidades equivalentes a stock mínimo + faltas.
    ''' </summary>
    ''' <returns></returns>
    Public Function CalculaSaldos(ByVal id As Integer, desde As DateTime, codArticulo As String,
                                  ByVal stockSeg As Decimal, Optional ByRef haySugerencias As Boolean = False, Optional omitirCrearSugerencias As Boolean = False) As Boolean
        ' Walks the movements in Fecha, Orden and Movimiento order, keeping a running saldo and
        ' comparing it with stockSeg. When stockSeg minus the balance is positive, a purchase
        ' suggestion is inserted on a reception day, and its amount is added to the balance for
        ' the rows that follow. Each row's Saldo, Orden, CantidadFalta and CantidadComprar are
        ' written back only when one of them changed. A negative stockSeg means the stored minimum
        ' is used; on an exception the function returns False.
        Try
            ' Uses the same date sentinel as GeneraMovimientos, but only desde is taken from the
            ' header.
            If desde.Year <= 2000 Then
                Dim sql1 = "Select C.Desde"
                sql1 &= " FROM MRP_Cab C"
                sql1 &= " WHERE C.Id=" & id.ToString
                Dim dr1 As DataRow = _DB.DimeDataRow(sql1)
                If dr1 IsNot Nothing Then
                    If IsDate(dr1(0)) Then
                        desde = CDate(dr1(0))
                    End If
                End If
            End If
            If stockSeg < 0 Then
                stockSeg = Me.DimeStockMinimo(id, codArticulo)    'Este es el stock mínimo que hay que mantener.
            End If
            Dim sql As String = "Select M.Movimiento,M.Fecha,M.Cantidad,M.Ud,M.Saldo,M.Orden"
            sql &= ",M.CantidadFalta,M.CantidadComprar,A.C_CANTIDAD_PEDIDO_MIN,A.C_CANTIDAD_LOTE"
            sql &= ",A.MRP_Rec_L,A.MRP_Rec_M,A.MRP_Rec_X,A.MRP_Rec_J,A.MRP_Rec_V,A.MRP_Rec_S,A.MRP_Rec_D"
            sql &= ",M.TipoMov,A.CH_RECEPCION"
            sql &= " FROM MRP_Mov M"
            sql &= " JOIN ARTICULOS A On A.COD_ARTICULO=M.CodArticulo"
            sql &= " WHERE M.Id=" & id.ToString
            sql &= " And M.CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
            sql &= " ORDER BY M.Fecha,M.Orden,M.Movimiento"
            Dim dt As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
            Dim nFila As Integer = 0
            Dim saldo As Decimal = 0
            For Each dr As DataRow In dt.Rows
                nFila += 1
                Dim movimiento As Integer = _DB.A_Integer(dr("Movimiento"))
                Dim fecha As DateTime = CDate(dr("Fecha"))
                Dim cantidad As Decimal = _DB.A_Decimal(dr("Cantidad"))
                Dim ud = dr("Ud").ToString
                Dim saldoActual = _DB.A_Decimal(dr("Saldo"))
                Dim orden = _DB.A_Integer(dr("Orden"))
                Dim cantidadF = _DB.A_Decimal(dr("CantidadFalta"))
                Dim cantidadC = _DB.A_Decimal(dr("CantidadComprar"))
                Dim tipoMov As String = dr("TipoMov").ToString
                Dim chRecep As Boolean = Extensiones.A_Boolean_O(dr("CH_RECEPCION"))     'No se toca este misterio, requiere actividad del usuario para que entre el artículo.
                saldo += cantidad
                ' Example: a stockSeg of 50 and a balance of 20 give a CantidadFalta of 30. A
                ' balance of 70 gives -20, which is written but creates no suggestion.
                Dim stockF = stockSeg - saldo   'Si no tenemos ni una unidad (cantidad falta positiva)
                Dim cantidadSugerida As Decimal        'Esta es la sugerencia de compra
                ' A suggestion is only built for articles with CH_RECEPCION set. For all other
                ' articles cantidadSugerida stays 0 and only the balance columns are written.
                If stockF > 0 And chRecep Then
                    Dim minPedir As Decimal = Extensiones.A_Decimal_O(dr("C_CANTIDAD_PEDIDO_MIN"))
                    ' The order is at least the minimum order quantity, then rounded up to whole
                    ' lots. Example: 30 short, minimum 40 and lot 12 give 40, then
                    ' Ceiling(40/12)=4 lots, so cantidadSugerida=48.
                    cantidadSugerida = Math.Max(stockF, minPedir)
                    Dim lote As Decimal = Extensiones.A_Decimal_O(dr("C_CANTIDAD_LOTE"))
                    If lote <> 0 Then
                        Dim n As Integer = CInt(Math.Ceiling(cantidadSugerida / lote))
                        cantidadSugerida = CDec(n) * lote
                    End If
                    '¿Ya hemos comprado en el día anterior?
                    Try

                        ' nFila is 1-based, so dt.Rows(nFila) is the next movement. When that
                        ' movement is a purchase, no suggestion is made here. Any error in this
                        ' check is ignored and leaves cantidadSugerida as computed.
                        If dt.Rows.Count > nFila Then
                            If dt.Rows(nFila)("TipoMov").ToString = "Compra" Then cantidadSugerida = 0
                        End If
                    Catch ex As Exception

                    End Try
                Else
                    cantidadSugerida = 0
                End If
                If cantidadSugerida > 0 And Not omitirCrearSugerencias Then    'Creamos una sugerencia
                    Dim recL As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_L"))
                    Dim recM As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_M"))
                    Dim recX As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_X"))
                    Dim recJ As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_J"))
                    Dim recV As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_V"))
                    Dim recS As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_S"))
                    Dim recD As Boolean = Extensiones.A_Boolean_O(dr("MRP_Rec_D"))
                    ' The reception date starts at the movement date, moved back to the nearest
                    ' allowed weekday. While EsFestivo reports a holiday for "*", the date steps
                    ' back one more day and again to an allowed weekday, for at most 20 checks;
                    ' after that a message is shown and the last date is used.
                    Dim fechac As Date = DateAdd(DateInterval.Day, -dimeDias(fecha, recL, recM, recX, recJ, recV, recS, recD), fecha) 'Buscamos el primer día válido para recepcinar
                    '
                    Dim n As Integer = 0
                    While True
                        n += 1
                        If n > 20 Then
                            MsgBox("Llevo 20 iteraciones buscando la fecha de compra para el artículo:" & codArticulo)
                            Exit While
                        End If
                        If _ST.Conexion.Fechas.Festivos.EsFestivo(fechac, "*") Then
                            fechac = DateAdd(DateInterval.Day, -1, fechac)
                            fechac = DateAdd(DateInterval.Day, -dimeDias(fechac, recL, recM, recX, recJ, recV, recS, recD), fechac) 'Buscamos el primer día válido para recepcinar
                        Else
                            Exit While
                        End If
                    End While


                    Dim diasRetraso As Integer = 0   'Los días de desviación respecto a la fecha de llegada
                    ' A date before the period start is clamped to desde, and diasRetraso records the
                    ' shift as a negative count. Example: desde the 10th and fechac the 7th give
                    ' diasRetraso = -3.
                    If fechac < desde Then
                        diasRetraso = CInt(DateDiff(DateInterval.Day, desde, fechac))
                        fechac = desde
                    End If
                    ' Orden nFila-1 sorts the suggestion just before the current movement when
                    ' both share a date, and diasRetraso is stored as DiasRetrasoSug. Adding the
                    ' amount to saldo lets the following rows in this same pass count it as
                    ' already covered, even though they were read before the insert.
                    NuevoMovimiento(id, codArticulo, tiposMov.Sugerencia, cantidadSugerida, ud, fechac, "SUGERENCIA", "", 0, "", nFila - 1, diasRetraso)
                    haySugerencias = True
                    saldo += cantidadSugerida
                End If
                'Actualizamos los datos en la tabla
                If saldoActual <> saldo Or orden <> nFila Or stockF <> cantidadF Or cantidadSugerida <> cantidadC Then
                    sql = "UPDATE MRP_Mov Set Saldo=" & _DB.SQL.A_Numero(saldo)
                    If tipoMov = "Stock" And Not omitirCrearSugerencias Then
                        sql &= ",Orden=-10"
                    Else
                        sql &= ",Orden=" & nFila.ToString
                    End If
                    sql &= ",CantidadFalta=" & _DB.SQL.A_Numero(stockF)
                    sql &= ",CantidadComprar=" & _DB.SQL.A_Numero(cantidadSugerida)
                    sql &= " WHERE Id=" & id.ToString
                    sql &= " And CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
                    sql &= " And Movimiento=" & movimiento.ToString
                    _DB.EjecutarSql(sql, False)
                End If

            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Calculamos el nuevo número de movimiento posible
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="codArticulo"></param>
    ''' <returns></returns>
    Private Function DimeSiguienteMovimiento(ByVal id As Integer, codArticulo As String) As Integer
        ' Returns the highest existing number plus one, counted per header and article. Example:
        ' existing numbers 1, 2 and 5 give 6, and an article without rows starts at 1.
        Dim sql As String = "Select Movimiento FROM MRP_Mov WHERE Id=" & id.ToString
        sql &= " And CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
        sql &= " ORDER BY Movimiento DESC"
        Dim dr As DataRow = _DB.DimeDataRow(sql)
        If dr Is Nothing Then
            Return 1
        Else
            Return CInt(dr(0)) + 1
        End If
    End Function
    ''' <summary>
    ''' tipo.ToString is what NuevoMovimiento stores in TipoMov. CalculaSaldos and
    ''' AgruparSugerencias compare that column with the literal names "Stock", "Compra" and
    ''' "Sugerencia", so renaming a member changes the stored text and breaks those comparisons.
    ''' </summary>
    Public Enum tiposMov
        Stock
        Compra
        Venta
        Consumo
        Produccion
        Sugerencia
    End Enum

    ''' <summary>
    ''' Inserts one movement through the base Nuevo. Saldo starts at 0 and is filled later by
    ''' CalculaSaldos, and a movimiento of 0 requests the next free number. Orden places the row
    ''' among others on the same date, and diasRetrasoSugerencia goes to DiasRetrasoSug. Returns
    ''' True when Nuevo returns an object and False when it returns Nothing.
    ''' </summary>
    Friend Function NuevoMovimiento(ByVal id As Integer, ByVal CodArticulo As String, ByVal tipo As tiposMov, ByVal cantidad As Decimal,
                             ByVal ud As String, ByVal fecha As Date, ByVal documento As String, codTercero As String,
                             Optional ByVal movimiento As Integer = 0, Optional ByVal observacion As String = "",
                                     Optional orden As Integer = 0, Optional diasRetrasoSugerencia As Integer = 0) As Boolean
        'Nos aseguramos de que el número de movimiento no se repite.
        If movimiento = 0 Then
            movimiento = DimeSiguienteMovimiento(id, CodArticulo)
        End If
        Dim NombresCampo() As String = {"Id", "CodArticulo", "Movimiento", "TipoMov", "Cantidad", "Ud", "Saldo", "Fecha", "Orden", "Documento", "CodTercero", "observacion", "DiasRetrasoSug"}
        Dim ValoresCampo() As Object = {id, CodArticulo, movimiento, tipo.ToString, cantidad, ud, 0, fecha, orden, documento, codTercero, observacion, diasRetrasoSugerencia}
        If Me.Nuevo(NombresCampo, ValoresCampo, Nothing) Is Nothing Then Return False Else Return True
    End Function

End Class

End Namespace
