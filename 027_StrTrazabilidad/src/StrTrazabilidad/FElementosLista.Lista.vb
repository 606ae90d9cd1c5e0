' Builds the SQL behind the elements grid from the form's location radios, grouping check boxes
' and current filter, then hands it to _StrGrid to fill. RellenaLV has two paths: an ungrouped
' one, which either uses a saved listing's SQL or a default column list (from a configured file or
' assembled by location), and a grouped one, where each checked option adds a column to both the
' SELECT list and the GROUP BY clause with weights, counts and pieces aggregated. The filter from
' DimeFiltro is kept in _UltimoFiltro and the final text in UltimaSql. Nothing is queried until
' the first activation sets _FormCargado. MostrarFiltros shows or hides filter groups, DimeTabla
' supplies the source table, and closing empties the grid.
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when it skips (form not loaded yet or no grid) or after a fill attempt. Returns
    ''' False when a depot order filter is incompatible with the chosen listing or with grouping,
    ''' when no grouping column is checked, or when an exception is shown.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            ' Until the first Activated event sets _FormCargado, calls fall through reporting
            ' success, so control events raised during load never run a query.
            If Not _FormCargado Then Return True
            If _StrGrid Is Nothing Then Return True

            ' Moves to the first tab page and repaints the form before the query runs.
            TabC.SelectedIndex = 0

            Me.Refresh()

            ' CodListado starts from the CoLista selection but every branch below rewrites it,
            ' because it ends up as the grid's list code identifying the layout used.
            Dim CodListado As String = SW.Form.Control.Combo.CodigoSeleccionado(CoLista, ""), Listado As String = "", Sql As String = ""

            ' The filter is rebuilt on every fill and stored before the SQL is assembled, because
            ' the depot branch appends its own condition to _UltimoFiltro.
            _UltimoFiltro = DimeFiltro()

            If RaSinAgrupar.Checked Then

                ' An empty or "(Defecto)" selection means the built-in query; any other code takes
                ' the SQL of a saved listing.
                If CodListado = "" Or CodListado = "(Defecto)" Then

                    Dim CamposLista As String = ""
                    If RaUbicaRecepcion.Checked Then
                        CodListado = "Recepc"
                    ElseIf RaUbicaTransf.Checked Then
                        CodListado = "Transf"
                    ElseIf RaUbicaProducido.Checked Then
                        CodListado = "Produc"
                    ElseIf RaUbicaAlmacen.Checked Then
                        CodListado = "Almacen"
                    ElseIf RaUbicaVendido.Checked Then
                        CodListado = "Vendido"
                    Else
                        CodListado = "Todos"
                    End If
                    ' A non-empty parameter is treated as a file path whose whole text becomes the
                    ' column list.
                    CamposLista = _ST.Core.ParametroConfiguracion("ArchivoCampos" & CodListado)
                    If CamposLista <> "" Then CamposLista = IO.File.ReadAllText(CamposLista)
                    ' Only when neither the parameter nor the file yields text is the default list
                    ' built here.
                    If CamposLista = "" Then


                        ' Columns every location gets. PesoNeto is gross minus tare, and NULLIF
                        ' turns a zero gross weight into NULL: gross 0 and tare 2 gives NULL
                        ' rather than -2.
                        CamposLista = "P.Id,P.COD_CORTO CodCorto,P.COD_ARTICULO as Código,A.Nombre,P.Familia"
                        CamposLista &= ",P.Tara,NULLIF(P.PESO_BRUTO,0)-P.TARA AS PesoNeto,P.Ud,P.Num_Bultos Uds,P.Origen,P.Destino"
                        CamposLista &= ",P.TipoRegistro"

                        ' Each location enables column groups for origin (purchase), destination
                        ' (transformation entry), production and sale. For example, Almacen adds
                        ' origin and production, Vendido adds origin, production and sale, and no
                        ' location adds all four.
                        Dim LoteO As Boolean = False, LoteD As Boolean = False, LoteP As Boolean = False, LoteV As Boolean = False

                        If RaUbicaRecepcion.Checked Then
                            LoteO = True : LoteD = True
                        ElseIf RaUbicaTransf.Checked Then
                            LoteO = True : LoteD = True
                        ElseIf RaUbicaProducido.Checked Then
                            LoteP = True : LoteV = True
                        ElseIf RaUbicaAlmacen.Checked Then
                            LoteO = True : LoteP = True
                        ElseIf RaUbicaVendido.Checked Then
                            LoteO = True : LoteP = True : LoteV = True
                        Else
                            LoteO = True : LoteD = True : LoteP = True : LoteV = True
                        End If

                        If LoteO Then
                            ' ImporteCompra is purchase price times origin quantity, e.g. 3.5 × 10
                            ' = 35.
                            CamposLista &= ",P.FechaRec,P.CodPedidoCompra as PedidoCompra,P.LinPedidoCompra,P.Proveedor,P.Precio_Compra,P.Precio_Compra*P.CantidadOrigen AS ImporteCompra"
                        End If

                        If LoteD Then
                            CamposLista &= ",P.FECHA_ENTRADA as FechaTransf,P.Fecha_Escaner,P.LoteDestino,P.Lote2Destino"
                            CamposLista &= ",P.Cod_Personal AS Operario,P.Coste_Desh_Kg,P.ParteDestino,P.SeriePrDestino,P.Cod_Acabado"
                        End If

                        If LoteP Then
                            CamposLista &= ",P.FECHA_PROD AS FechaProd,P.LoteOrigen,P.Lote2Origen,P.ParteOrigen,P.SeriePrOrigen"
                        End If

                        If LoteV Then
                            ' ImporteVenta is computed the same way from sale price and
                            ' destination quantity.
                            CamposLista &= ",P.FechaVenta,P.Cod_Pedido_venta as PedidoVenta,P.LIN_PEDIDO LinPedidoVenta,P.Cod_Cliente"
                            CamposLista &= ",P.PrecioVenta,P.PrecioVenta*P.CantidadDestino AS ImporteVenta"
                        End If

                        ' Every column from here on is added for all locations.
                        CamposLista &= ",P.Fecha_Cad,P.Fecha_Pref,P.COD_UBICACION AS Ubicacion,P.Fecha_Ubica"
                        CamposLista &= ",P.Estado,P.Marca,P.Cod_Palet Palet,P.CodCaja Caja,P.Id_Inicial"
                        CamposLista &= ",P.Fecha_Matanza,P.Orden,P.Crotal,P.Crotal_Propio"
                        CamposLista &= ",P.MatVId,P.MatVLinea"
                        CamposLista &= ",P.Pais_Origen,P.Fecha_Nacimiento,P.Pais_Crianza"
                        CamposLista &= ",P.Clasificacion,P.PartidaT,P.Partida"
                        CamposLista &= ",P.CantidadOrigen,P.CantidadDestino,P.Tipo_Pr"
                        CamposLista &= ",P.CH_Dividida Dividido,P.Fecha_Div"
                        CamposLista &= ",P.Contador,P.TotalContador,P.Cont_ET,P.IdContainer,P.Tercero_Interno,P.FichaDAC"
                        CamposLista &= ",P.CH_Finalizado Finalizado"

                        ' En la sql estándar del selector solo añadimos el documento de deposito en funcion de la ubicación
                        If TCodPedidoDepo.Text <> "" Then
                            ' Añadimos el documento del movimiento de almacén si es que hay un filtro de pedido de depósito
                            CamposLista &= ",M.Origen UbicaOrigen,M.Destino UbicaDestino,M.Fecha FechaMovDepo,M.Puesto PuestoMov,M.CodPedidoDepo"
                            ' The depot variant gets its own list code, e.g. "Recepc" becomes
                            ' "Recepc_Depo". This happens only for the built default list, so a
                            ' list read from file keeps the plain code.
                            CodListado &= "_Depo"
                        End If
                    End If

                    ' The source table from DimeTabla is aliased P and joined to ARTICULOS as A on
                    ' article code. NOLOCK reads without shared locks, so uncommitted rows can
                    ' appear.
                    Sql = "SELECT " & CamposLista &
                          " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla(DimeTabla()) & " P WITH(NOLOCK)"
                    Sql &= " JOIN " & _Sesion.Db.SQL.ColocarPrefijoTabla("ARTICULOS") & " A WITH(NOLOCK) ON P.COD_ARTICULO=A.COD_ARTICULO"

                    ' The movement join is added whenever a depot order is typed, even when the
                    ' columns came from the file. It yields one row per matching movement of an
                    ' element.
                    If TCodPedidoDepo.Text <> "" Then
                        ' Añadimos la subtabla si tenemos código de documento de deposito
                        Sql &= " JOIN TB_ALMACEN_MOV M WITH(NOLOCK) ON M.Elemento=P.Id"
                        ' Only movements with differing origin and destination for the quoted
                        ' order code are kept. The condition goes into _UltimoFiltro so the stored
                        ' filter matches what was run.
                        _UltimoFiltro &= " AND M.Origen<>M.Destino AND M.CodPedidoDepo=" & SQL_EntreComillas(TCodPedidoDepo.Text, "'")
                    End If

                    If _UltimoFiltro <> "" Then Sql &= " WHERE " & _UltimoFiltro
                    ' Rows come out ordered by article code, then by element Id.
                    Sql &= " ORDER BY P.COD_ARTICULO,P.ID"
                Else
                    ' The SQL is taken from the saved listing definition for CodListado.
                    Sql = _ST.Core.Herramientas.Listados.DimeInstruccionSql(CodListado, Listado, False)

                    If TCodPedidoDepo.Text <> "" Then
                        ' A saved listing is accepted with a depot order only if its SQL, compared
                        ' case-insensitively, mentions TB_ALMACEN_MOV. Otherwise it returns False
                        ' without filling the grid.
                        If InStr(Sql.ToUpper(), "TB_ALMACEN_MOV") = 0 Then
                            MsgBox("El listado seleccionado no es compatible con los movimientos de deposito debido a que no contiene un join a la tabla TB_ALMACEN_MOV")
                            Return False
                        End If
                    End If

                    CorrigeSqlListado(Sql, Listado)
                End If
            Else
                ' Los listados agrupados no son compatibles con los movimientos de deposito
                If TCodPedidoDepo.Text <> "" Then
                    ' Grouped output cannot carry the depot filter, so the method stops and
                    ' returns False.
                    MsgBox("El filtro de código de pedido de deposito NO es compatible con los listados agrupados.")
                    Return False
                End If


                ' NSelect collects select expressions with aliases, and Ficha collects the same
                ' expressions without aliases for GROUP BY. The two must stay in step. NFicha
                ' counts select columns, and LineasTotal records "index<TAB>format<TAB>" pairs for
                ' date and weight columns.
                Dim NFicha As Integer = 0, NSelect = "", Ficha As String = "", LineasTotal As String = ""

                ' Each checked option appends a suffix in this fixed order, so palet plus article
                ' yields "Agrupado-PL-ART" and each combination has its own list code.
                CodListado = "Agrupado"

                ' Column of P joined to ARTICULOS; it switches when grouping by box or pallet
                ' article.
                Dim CampoGroupByArticulo = "COD_ARTICULO"

                If ChAgruparPalet.Checked Then

                    ' When this configuration parameter is non-empty, Cod_Corto is grouped and
                    ' shown alongside the pallet code.
                    Dim EsMecaluxSolicitaPalet As String = _ST.Core.ParametroConfiguracion("MecaluxSolicitaPalet")
                    Dim EsMecaluxPalet As String = ""
                    If EsMecaluxSolicitaPalet <> "" Then
                        EsMecaluxPalet = ",P.Cod_Corto"
                    End If
                    CodListado &= "-PL"
                    NFicha += 1
                    ' A comma is added only when the list already has content; the same pattern
                    ' repeats for every option below.
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.COD_PALET As Palet" & EsMecaluxPalet
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.COD_PALET" & EsMecaluxPalet
                End If

                If ChAgruparCaja.Checked Then
                    CodListado &= "-CJ"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.CodCaja As Caja"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.CodCaja"
                End If

                If ChAgruparOrigen.Checked Then
                    CodListado &= "-Or"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.Origen"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.Origen"
                End If

                If ChAgruparDestino.Checked Then
                    CodListado &= "-DS"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.Destino"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.Destino"
                End If

                If CHAgruparOperario.Checked Then
                    CodListado &= "-OP"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.COD_PERSONAL As Operario"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.COD_PERSONAL"
                End If

                If ChAgruparProveedor.Checked Then
                    CodListado &= "-PRO"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.Proveedor"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.Proveedor"
                End If

                If ChAgruparCliente.Checked Then
                    CodListado &= "-CLI"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.COD_Cliente"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.COD_Cliente"
                End If

                If ChAgruparFechaRecepcion.Checked Then
                    CodListado &= "-FREC"
                    ' The index is recorded before NFicha is incremented, so it is the zero-based
                    ' column position. With palet and caja checked first, NFicha is 2 and
                    ' "2<TAB>d<TAB>" is recorded.
                    LineasTotal &= NFicha.ToString & vbTab & "d" & vbTab

                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.FechaRec As F_Recepcion"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.FechaRec"
                End If

                If ChAgruparFechaEntradaTransformacion.Checked Then
                    CodListado &= "-FET"
                    LineasTotal &= NFicha.ToString & vbTab & "d" & vbTab

                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.FECHA_ENTRADA As F_Transformacion"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.FECHA_ENTRADA"
                End If

                If ChAgruparFechaProduccion.Checked Then
                    CodListado &= "-FPROD"
                    LineasTotal &= NFicha.ToString & vbTab & "d" & vbTab

                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    ' Style 103 renders the date as dd/mm/yyyy text. Converting back to datetime
                    ' drops the time, so all rows of one production day fall into one group.
                    NSelect &= "convert(datetime, convert(varchar(10),P.FECHA_PROD,103)) As F_Produccion"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "convert(datetime, convert(varchar(10),P.FECHA_PROD,103))"
                End If

                If ChAgruparFechaExpedicion.Checked Then
                    CodListado &= "-FEXP"
                    LineasTotal &= NFicha.ToString & vbTab & "d" & vbTab

                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.FechaVenta As F_Expedicion"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.FechaVenta"
                End If

                ' The article options are exclusive in priority order: ChAgruparArticulo wins over
                ' ArtCaja, which wins over ArtPalet. Each adds two columns, code and name, and
                ' A.Nombre must be grouped because it is selected without an aggregate.
                If ChAgruparArticulo.Checked Then
                    CodListado &= "-ART"
                    NFicha += 2
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.COD_ARTICULO As Codigo,A.Nombre"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.COD_ARTICULO,A.Nombre"
                Else
                    If ChAgruparArtCaja.Checked Then
                        CodListado &= "-ARTCAJA"
                        NFicha += 2
                        If NSelect <> "" Then NSelect &= ","
                        NSelect &= "P.CodArticuloCaja As Codigo,A.Nombre"
                        If Ficha <> "" Then Ficha &= ","
                        Ficha &= "P.CodArticuloCaja,A.Nombre"
                        ' The join then matches P.CodArticuloCaja to A.COD_ARTICULO, so the name
                        ' shown belongs to the box article.
                        CampoGroupByArticulo = "CodArticuloCaja"
                    ElseIf ChAgruparArtPalet.Checked Then
                        CodListado &= "-ARTPALET"
                        NFicha += 2
                        If NSelect <> "" Then NSelect &= ","
                        NSelect &= "P.CodArticuloPalet As Codigo,A.Nombre"
                        If Ficha <> "" Then Ficha &= ","
                        Ficha &= "P.CodArticuloPalet,A.Nombre"
                        ' The same applies to the pallet article: the join uses CodArticuloPalet.
                        CampoGroupByArticulo = "CodArticuloPalet"
                    End If
                End If

                If ChAgruparTipoRegistro.Checked Then
                    CodListado &= "-TREG"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.TipoRegistro"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.TipoRegistro"
                End If

                If ChAgruparMarca.Checked Then
                    CodListado &= "-MARCA"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.MARCA As Marca"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.MARCA"
                End If

                If ChAgruparUbicacion.Checked Then
                    CodListado &= "-UBI"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.COD_UBICACION As Ubicacion"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.COD_UBICACION"
                End If

                If ChAgruparLoteDestino.Checked Then
                    CodListado &= "-LDS"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.LoteDestino"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.LoteDestino"
                End If

                If ChAgruparLoteOrigen.Checked Then
                    CodListado &= "-LOR"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.LoteOrigen"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.LoteOrigen"
                End If

                If ChAgruparLote2Destino.Checked Then
                    CodListado &= "-L2DS"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.Lote2Destino"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.Lote2Destino"
                End If

                If ChAgruparLote2Origen.Checked Then
                    CodListado &= "-L2OR"
                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.Lote2Origen"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.Lote2Origen"
                End If

                If ChAgruparFechaCaducidad.Checked Then
                    CodListado &= "-FCAD"
                    LineasTotal &= NFicha.ToString & vbTab & "d" & vbTab

                    NFicha += 1
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.FECHA_CAD As F_Caducidad"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.FECHA_CAD"
                End If

                If ChAgruparFechaPref.Checked Then
                    CodListado &= "-FPREF"
                    NFicha += 1
                    LineasTotal &= NFicha.ToString & vbTab & "d" & vbTab
                    If NSelect <> "" Then NSelect &= ","
                    NSelect &= "P.FECHA_PREF As F_Preferente"
                    If Ficha <> "" Then Ficha &= ","
                    Ficha &= "P.FECHA_PREF"
                End If

                ' Records the format for the summed weight column at the current index.
                LineasTotal &= NFicha.ToString & vbTab & "#,###,##0.00" & vbTab

                NFicha += 1
                If NSelect <> "" Then NSelect &= ","
                ' SUM skips the NULLs that NULLIF gives for zero gross weight. The column stays
                ' out of GROUP BY.
                NSelect &= "SUM(NULLIF(P.PESO_BRUTO,0)-P.TARA) As PesoNeto"

                ' If no grouping option was checked, there is nothing to group by. The method
                ' returns False with no query and no message.
                If Ficha = "" Then Return False

                NFicha += 1
                If NSelect <> "" Then NSelect &= ","
                ' Ud is always grouped, so rows with different units never merge into one total.
                NSelect &= "P.Ud"
                If Ficha <> "" Then Ficha &= ","
                Ficha &= "P.Ud"

                NFicha += 1
                ' NSelect is non-empty at this point, so the comma is prepended unconditionally.
                ' These give the element count and the summed pieces per group.
                NSelect &= ",COUNT(P.ID) As NumElementos"

                NFicha += 1
                NSelect &= ",SUM(P.NUM_BULTOS) As Piezas"

                NSelect = NSelect & ""

                Sql = "SELECT " & NSelect
                Sql &= " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla(DimeTabla()) & " P WITH(NOLOCK)"
                ' The join column follows CampoGroupByArticulo; without an article option it stays
                ' COD_ARTICULO.
                Sql &= " JOIN " & _Sesion.Db.SQL.ColocarPrefijoTabla("ARTICULOS") & " A WITH(NOLOCK) ON P." & CampoGroupByArticulo & "=A.COD_ARTICULO"

                If _UltimoFiltro <> "" Then Sql &= " WHERE " & _UltimoFiltro
                If Ficha <> "" Then Sql &= " GROUP BY " & Ficha

            End If

            ' Keeps the exact SQL executed, including any depot condition.
            UltimaSql = Sql

            ' The grid receives the list code before it is filled with the query.
            _StrGrid.CodigoLista = CodListado

            ' A failed fill shows ErrorEx only when it is set, and the method still updates the
            ' count and returns True.
            If Not _StrGrid.RellenaLista(Sql) Then
                If _StrGrid.ErrorEx IsNot Nothing Then
                    MsgBox(_StrGrid.ErrorEx.ToString)
                End If
            End If

            ' The record label shows the grid's row count after the fill.
            Dim NReg As Integer = _StrGrid.GridV.RowCount

            LNRegistros.Text = Format(NReg, "")
            Return True

        Catch ex As Exception
            ' After the error is shown, the Function falls through and returns False, the Boolean
            ' default.
            SW.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Opens the article selector with TArticulo as the target and COD_ARTICULO,NOMBRE passed as
    ''' its column lists.
    ''' </summary>
    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", "", False,
                                        "COD_ARTICULO,NOMBRE",
                                        "COD_ARTICULO,NOMBRE",
                                        "COD_ARTICULO",
                                        False)
    End Sub

    Private Sub BFamilia_Click(sender As Object, e As EventArgs) Handles BFamilia.Click
        ' Opens the family selector for TFamilia; the brace placeholders are passed as literal
        ' text.
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia,
                                                             "{Codigo},{Nombre}",
                                                             "",
                                                             True,
                                                             "{OmitirAnulados}",
                                                             "{CampoCodigo}",
                                                             False,
                                                             Nothing,
                                                             "")
    End Sub


    ''' <summary>
    ''' Activated fires every time the form regains focus. The flag limits this work to the first
    ''' activation, and it is set before RellenaLV so that method's guard lets the fill through.
    ''' </summary>
    Private Sub FElementosLista_Activated(sender As Object, e As EventArgs) Handles Me.Activated


        Try
            If Not _FormCargado Then
                _FormCargado = True
                ' DimeFiltro runs before LInfoFiltro is read; the grid fills automatically only
                ' when that label has text. Exceptions here are swallowed.
                Dim Ap As String = DimeFiltro()
                If LInfoFiltro.Text.Trim <> "" Then
                    RellenaLV()
                End If


            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FElementosLista_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' End stops the whole application immediately when FinalizarAlCerrar is set, not just
            ' this form.
            If FinalizarAlCerrar Then End
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Starts with all four lot groups allowed. The location radio, then the origin and destination
    ''' combos, can only switch groups off, never back on. Example: Almacen with destination
    ''' "Expedicion" hides destination and sale.
    ''' </summary>
    Private Function MostrarFiltros() As Boolean
        Try
            Dim LotesOrigen = True, LotesDestino = True, LotesProduccion = True,
                LotesVenta = True

            If RaUbicaAlmacen.Checked Then
                LotesDestino = False
                LotesVenta = False
            ElseIf RaUbicaTransf.Checked Then
                LotesVenta = False
            ElseIf RaUbicaVendido.Checked Then
                LotesDestino = False
            ElseIf RaUbicaRecepcion.Checked Then
                LotesProduccion = False
            ElseIf RaUbicaProducido.Checked Then
                LotesOrigen = False
            End If


            ' "Reagrupacion" and any other origin text leave the flags unchanged.
            Select Case CoOrigen.Text
                Case "Recepcion"
                    LotesProduccion = False
                Case "Transformacion"
                    LotesOrigen = False
                Case "Reagrupacion"

            End Select

            ' An empty destination or "Reagrupacion" changes nothing. Any unlisted text disables
            ' destination and sale, like "Almacen".
            Select Case CoDestino.Text
                Case "Almacen"
                    LotesDestino = False
                    LotesVenta = False
                Case "Transformacion"
                    LotesVenta = False
                Case "Expedicion"
                    LotesDestino = False
                Case "Reagrupacion"
                Case ""

                Case Else
                    LotesDestino = False
                    LotesVenta = False
            End Select


            ' A group's check box is visible when the group is allowed. Its panel is visible only
            ' when the group is allowed and the box is also checked.
            ChCompras.Visible = LotesOrigen
            If LotesOrigen Then LotesOrigen = ChCompras.Checked
            GrCompra.Visible = LotesOrigen
            ' The slaughter and country panels follow ChMatanza alone, whatever the location.
            GrMatanza.Visible = ChMatanza.Checked
            GrPaises.Visible = ChMatanza.Checked
            ChEntrTransformacion.Visible = LotesDestino
            If LotesDestino Then LotesDestino = ChEntrTransformacion.Checked
            GrEntrTransformacion.Visible = LotesDestino
            If LotesDestino Then
                ' The Tag mirrors the panel's visibility as "1" or "0".
                GrEntrTransformacion.Tag = "1"
            Else
                GrEntrTransformacion.Tag = "0"
            End If

            ChProduccion.Visible = LotesProduccion
            If LotesProduccion Then LotesProduccion = ChProduccion.Checked
            GrProduccion.Visible = LotesProduccion
            If LotesProduccion Then
                GrProduccion.Tag = "1"
            Else
                GrProduccion.Tag = "0"
            End If

            ChVenta.Visible = LotesVenta
            If LotesVenta Then LotesVenta = ChVenta.Checked
            GrVentas.Visible = LotesVenta

            ' The grouping panel is shown whenever ChAgrupacion is checked, regardless of
            ' location.
            GrAgrupacion.Visible = ChAgrupacion.Checked

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' The table name is the trimmed toolstrip text, defaulting to ELEM_RECEPCION when empty. The
    ''' same default is returned after an error.
    ''' </summary>
    Private Function DimeTabla() As String
        Try
            Dim Tabla As String = TST_Tabla.Text.Trim
            If Tabla = "" Then Tabla = "ELEM_RECEPCION"
            Return Tabla
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return "ELEM_RECEPCION"
        End Try

    End Function

    ''' <summary>
    ''' The grid is emptied as the form closes. Exceptions are ignored so a failure here never
    ''' cancels the close.
    ''' </summary>
    Private Sub FElementosLista_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            _StrGrid.VaciarLista()

        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
