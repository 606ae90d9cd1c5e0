' This is the warehouse tab of the shipments form. It loads the stock grid of received elements
' whose destination is 'Almacen' and hosts the buttons that act on those elements and on the
' current delivery note. The grid query comes from a configured listing's SQL when one is set, and
' otherwise from a default query. The default query returns one row per element when
' ChAlmacenDetallado is checked and per-article totals when it is not. Chart handlers copy the
' date and article filter into _grafico before each redraw. Most document buttons take the current
' code from CodDocActual, and some refresh afterwards through RellenaAlmacen, RellenaLineas or
' Rellenar.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DorraLor
Imports StrExtensiones
Imports NorsaNia
Imports StrMenuDesign
Imports StrPrint
Imports StrProduccion
Imports CalriRia
Imports StrVNC
Imports SL
Imports SW

Imports StrTrazabilidad.ModGlobal
Imports System.Data.SqlClient
Imports StrMail
Imports System.Drawing.Imaging
Imports DevExpress.Pdf
Imports PelvoTra
Imports StrSincro
Imports DevExpress.XtraSplashScreen

Namespace StrTrazabilidad
Partial Public Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

#Region "TAB ALMACEN"
#Region "Funciones auxiliares"

    ''' <summary>
    ''' Builds the default stock query from the detail check. A non-empty condition is appended
    ''' verbatim after WHERE, and an empty one produces no WHERE clause. In detailed mode P.Id is
    ''' the first column, so each row identifies one element. In summary mode rows are grouped by
    ''' article, name and origin.
    ''' </summary>
    Private Function SqlListaAlmacenDefecto(condicion As String) As String
        ' The FROM clause is accumulated separately so that the detailed branch can add the orders
        ' join before it is appended to the query.
        Dim DeExistencias As String = "ELEM_RECEPCION P WITH(NOLOCK)"
        DeExistencias &= " JOIN ARTICULOS A WITH(NOLOCK) On A.COD_ARTICULO=P.COD_ARTICULO"
        'Movidas para totales
        Dim groupBy As String = ""
        'Campos de consulta
        Dim Sql = "Select "
        If ChAlmacenDetallado.Checked Then
            Sql &= "P.Id, P.Cod_Palet SSCC,"
            ' A LEFT JOIN keeps elements that have no preassigned sales order. For those rows
            ' Plataforma comes back NULL.
            DeExistencias &= " LEFT JOIN TB_PEDIDOS C WITH(NOLOCK) ON C.COD_PEDIDO=P.COD_PEDIDO_VENTA"
        End If
        Sql &= "P.COD_ARTICULO Codigo,A.Nombre,P.Origen"
        If ChAlmacenDetallado.Checked Then
            Sql &= ",P.LoteOrigen Lote,P.Lote2Origen Lote2, P.Fecha_Prod FechaProduccion"
            Sql &= ",P.FechaEnvasado"
            ' EnvasadoJul is the day of the year of the packing date, falling back to the
            ' production date. It is computed as the days since 1 January of that year plus one,
            ' so 5 February gives 35 + 1 = 36. The '01/01/' literal reads the same whether the
            ' server parses dates day-first or month-first.
            Sql &= ",CAST((DateDiff(Day, Convert(DateTime, '01/01/' + convert(varchar(4), datepart(year,COALESCE(P.FechaEnvasado,P.FECHA_PROD)) )),COALESCE(P.FechaEnvasado,P.FECHA_PROD)) + 1 ) AS VARCHAR) EnvasadoJul"
            ' This column is added only for EsECM companies or company code SUME. It is 'R' plus
            ' the day of the month reached by adding the article's DiasRetirada to the packing
            ' date. For example, packed on the 28th of a 31-day month with 6 days gives the 3rd,
            ' so 'R3'.
            If ModGlobal._ST.Core.Sistema.Empresa.EsECM OrElse ModGlobal._ST.Core.Sistema.Empresa.Codigo = "SUME" Then Sql &= ",'R'+CAST(DAY(COALESCE(P.FechaEnvasado,P.FECHA_PROD)+A.DiasRetirada) AS VARCHAR) R"
            Sql &= ",A.Peso_Medio PesoMedioArt"
            ' Net weight per unit, rounded to two decimals. NULLIF turns a zero net weight or zero
            ' units into NULL instead of a division error. For example, gross 110, tare 10 and 40
            ' units gives 2.5.
            Sql &= ",ROUND(NULLIF(P.Peso_Bruto-P.Tara,0)/NULLIF(P.NumUnidades,0),2) [PesoMedio] "
            ' Percentage by which the net weight differs from the expected weight, which is the
            ' article average weight times units. For example, net 100 against 2.4 × 40 = 96 gives
            ' 100 × 4 / 96 = 4.17.
            Sql &= ",CAST(100*(nullif(P.Peso_Bruto-P.Tara,0)-(A.Peso_Medio*P.NumUnidades))/NULLIF(A.Peso_Medio*P.NumUnidades,0) as DECIMAL(12,2)) [%Desv.Peso]"

        End If
        If ChAlmacenDetallado.Checked Then
            ' NULLIF on the gross weight makes PesoNeto NULL when no gross weight is recorded,
            ' rather than a negative tare.
            Sql &= ",P.Peso_Bruto Bruto, P.Tara,NULLIF(P.Peso_Bruto,0)-P.Tara PesoNeto"
        Else
            ' SUM skips those NULL net weights, so unweighed elements add nothing to the total.
            ' The groupBy list must match the non-aggregated columns selected earlier.
            Sql &= ",COUNT(P.ID) [Nº registros],SUM(NULLIF(P.Peso_bruto,0)-P.Tara) PesoNeto"
            groupBy = "P.Cod_articulo,A.Nombre,P.Origen"

        End If
        If ChAlmacenDetallado.Checked Then
            Sql &= ",P.NumPalets Palets,P.NumCajas Cajas,P.NumUnidades Unidades,P.PartidaT PaletInicial"
            Sql &= ",P.COD_PEDIDO_VENTA PedidoPreasginado,C.NOMBRE_CENTRO Plataforma"
        Else
            ' In summary mode the palet, box and unit counts are totalled per article and origin
            ' group.
            Sql &= ",SUM(P.NumPalets) Palets,SUM(P.NumCajas) Cajas,SUM(P.NumUnidades) Unidades"
        End If

        Sql &= " FROM " & DeExistencias
        If condicion <> "" Then
            Sql &= " WHERE " & condicion
        End If
        ' GROUP BY is emitted only in summary mode, the only branch that sets groupBy.
        If Not ChAlmacenDetallado.Checked AndAlso groupBy <> "" Then Sql &= " GROUP BY " & groupBy
        ' Ordering by P.COD_ARTICULO works in both modes because that column is also in the
        ' summary grouping.
        Sql &= " ORDER BY P.COD_ARTICULO"

        Return Sql
    End Function
#End Region


    ''' <summary>
    ''' Loads the warehouse grid. It picks the configuration parameter for detailed or summary mode
    ''' and builds the 'Almacen' filter plus an optional location filter. It then runs either the
    ''' configured listing SQL or the default query. It returns the grid manager's result, or False
    ''' after showing any exception.
    ''' </summary>
    Private Function RellenaAlmacen() As Boolean
        Try
            Dim NombreListaDX = "ExpedicionAlmacen"
            If _StrGridAlmacen Is Nothing Then
                ' The grid manager is created on the first call only and reused afterwards,
                ' keeping its initial list name and layout key.
                _StrGridAlmacen = New XtraGridManager(GridAlmacen, _Sesion.Db, NombreListaDX, "Evdebex2", "")
            End If
            Dim Lista As String = "Evdebex2"
            Dim codGeneracion As String
            If ChAlmacenDetallado.Checked Then
                codGeneracion = "ExpeSqlListaAlmacenD"
                ' The _Det suffix keeps the detailed and summary column sets under separate saved
                ' layouts.
                Lista &= "_Det"
            Else
                codGeneracion = "ExpeSqlListaAlmacen"
            End If
            Dim filtro = "P.Destino='Almacen'"
            ' The location fragment is concatenated directly after the Destino condition, so it
            ' must carry its own connector.
            If TUbicacion.Text <> "" Then filtro &= _ST.Core.dbE.SQL.DimeFiltroSucesivo("P", "COD_UBICACION", TUbicacion.Text, False, False, ";")

            'Si existe el SQL del listado configurado, lo usamos... Si no, se usará lo de por defecto
            Dim listaAlmacen = _ST.Core.ParametroConfiguracion(codGeneracion)
            Dim miSql = ""
            If listaAlmacen <> "" Then
                LListadoAlmacen.Text = listaAlmacen
                ' The listing's ISQL field holds the query text, with placeholders where the
                ' filter goes.
                miSql = _ST.Conexion.Listados.ValorCampo_s(listaAlmacen, "ISQL", False)

                ' Three placeholder forms are accepted. {WFiltro} receives the filter with WHERE
                ' in front, while {Filtro} and @@C@@ receive the bare filter.
                miSql = miSql.Replace("{WFiltro}", " WHERE " & filtro)
                miSql = miSql.Replace("{Filtro}", filtro)
                miSql = miSql.Replace("@@C@@", filtro)
            Else
                LListadoAlmacen.Text = ""
            End If
            ' A configured listing whose ISQL is blank falls back to the default query. In that
            ' case the label still shows the listing name, and the layout key stays Evdebex2.
            If String.IsNullOrWhiteSpace(miSql) Then
                miSql = SqlListaAlmacenDefecto(filtro)
            Else
                ' With configured SQL, the grid layout is stored under the listing's name instead
                ' of Evdebex2.
                Lista = listaAlmacen
            End If

            Return _StrGridAlmacen.RellenaLista(NombreListaDX, Lista, miSql, "")

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Clicking the location label reloads the grid with the current location text.
    ''' </summary>
    Private Sub LUbicacion_Click(sender As Object, e As EventArgs) Handles LUbicacion.Click
        RellenaAlmacen()
    End Sub

#End Region

#Region "Matriz"

    Private Sub ChGraficoPorLineas_CheckedChanged(sender As Object, e As EventArgs) Handles ChGraficoPorPlataforma.CheckedChanged, ChGraficoPorLineas.CheckedChanged
        Try
            ' Both chart check buttons share this handler. The event from an unchecked button is
            ' ignored, and drawing errors are swallowed.
            If Not CType(sender, CheckButton).Checked Then Exit Sub
            DibujarGrafico()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BRefrescarGrafico_Click(sender As Object, e As EventArgs) Handles BRefrescarGrafico.Click
        DibujarGrafico()
    End Sub

    Private Sub TArticulo_EditValueChanged(sender As Object, e As EventArgs) Handles TArticulo.EditValueChanged
        Try
            ' Article changes are ignored until the chart object exists.
            If _grafico Is Nothing Then Exit Sub
            _grafico.filtroArticulo = TArticulo.Text
            DibujarGrafico()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Redraws the chart for the date in TFecha. It chooses the lines view or the platform view
    ''' from ChGraficoPorLineas. It returns False when the date is invalid, the chart is missing, or
    ''' drawing throws.
    ''' </summary>
    Private Function DibujarGrafico() As Boolean
        Try
            If Not IsDate(TFecha.Text) Then Exit Function
            If _grafico Is Nothing Then Exit Function
            _grafico.fecha = TFecha.Text
            If ChGraficoPorLineas.Checked Then
                Return _grafico.Dibujar(__GraficoProduccion.tiposGrafico.Lineas)
            Else
                Return _grafico.Dibujar(__GraficoProduccion.tiposGrafico.Plataforma)

            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

    Private Sub BEditarAlbaran_Click(sender As Object, e As EventArgs) Handles BEditarAlbaran.Click
        Try
            Try
                ' CodDocActual(True) returns an empty code when there is no note to edit, and in
                ' that case nothing happens.
                Dim codPedido = CodDocActual(True)

                If codPedido <> "" Then
                    If MsgBox("El albarán ya está preparado. ¿Desea editarlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(codPedido, Nothing)
                        ' After editing, the lines are reloaded so they reflect the changes made
                        ' in the delivery-note screen.
                        RellenaLineas(True)
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BExpedicionConLector_Click(sender As Object, e As EventArgs) Handles BExpedicionConLector.Click
        Try
            ' Opens the scanner shipment screen for the current document. An empty code is passed
            ' through unchanged.
            _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector(CodDocActual(False), False)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BInventario_Click(sender As Object, e As EventArgs) Handles BInventario.Click
        Try
            Dim ubicacion = TUbicacion.Text
            ' The location must be filled in and must exist. It is both the source of the elements
            ' and the target they return to after scanning.
            If ubicacion = "" OrElse Not _ST.Core.Empresa.Ubicaciones.Existe(ubicacion, False) Then

                MsgBox("Indique antes la UBICACION de la cámara a inventariar en la casilla de la izquierda")
                Exit Sub
            End If
            ' Answering No skips the move to 'INV' and goes straight to the reader form. Finding
            ' no records does the same.
            If MsgBox("¿Desea pasar antes todos los elementos a la cámara de inventario?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The location is quoted through PonComillas before it is concatenated into the
                ' query.
                Dim Sql = "SELECT ID FROM ELEM_RECEPCION WHERE Destino='Almacen' AND COD_UBICACION=" & _Sesion.Db.SQL.PonComillas(ubicacion)
                Dim dt = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    MsgBox("No había registros")
                Else
                    Dim nreg = dt.Rows.Count
                    Dim msg = "Se pasarán " & nreg.ToString & " registros a la cámara 'INV' y volverán a la cámara '" & ubicacion & "' tras escanearlos"
                    If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim corregidos As Integer = 0
                        ProgressBarC.Visible = True
                        ProgressBarC.Properties.Minimum = 0
                        ' The maximum equals the record count and the step is 1, so each element
                        ' advances the bar once.
                        ProgressBarC.Properties.Maximum = nreg
                        ProgressBarC.Properties.Step = 1
                        ProgressBarC.EditValue = 0
                        ProgressBarC.ShowProgressInTaskBar = True
                        ProgressBarC.Properties.PercentView = True
                        Me.Refresh()
                        Cursor.Current = Cursors.WaitCursor
                        Util.DarMensaje("Cambiando registros...espere..")
                        Dim cont As Integer = 0
                        For Each dr As DataRow In dt.Rows
                            cont += 1
                            ProgressBarC.PerformStep()
                            ProgressBarC.Update()
                            Dim id = dr(0).ToString
                            ' Elements are moved one at a time, and only successful moves are
                            ' counted. The final message may therefore report fewer than nreg.
                            If _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(id, "INV", False, "", "", "") Then corregidos += 1
                        Next
                        Cursor.Current = Cursors.Default
                        ProgressBarC.Visible = False
                        MsgBox(corregidos & " registros pasados a inventario." & vbCrLf &
                               "Ahora pasaremos a leer los elementos que están en la cámara " & ubicacion)

                    Else
                        ' Cancelling at the second confirmation exits without opening the reader.
                        MsgBox("Proceso cancelado.") : Exit Sub
                    End If


                End If
            Else


            End If




            Dim opInv = New FrmOpLector(_ST.Core, "", False)
            ' The reader is first fed the code '55' followed by the location, so 'C1' gives
            ' '55C1'. The form is then shown modally.
            opInv.ProcesarId("55" & ubicacion, False, 0, False, "")
            opInv.ShowDialog()

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try


    End Sub

    Private Sub BExpedicionPesaje_Click(sender As Object, e As EventArgs) Handles BExpedicionPesaje.Click
        Try
            Dim coPedido = CodDocActual(False)
            Dim SoloPesar As Boolean = True
            Dim texto As String = ""
            ' SoloPesar is passed as True, together with the current document and the date text.
            StrT.Datos.Produccion.ExpedicionPesaje(coPedido, SoloPesar, texto, TFecha.Text)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

#Region "TAB ALMACEN"

    Private Sub ChDetallado_CheckedChanged(sender As Object, e As EventArgs) Handles ChDetallado.CheckedChanged
        ' ChDetallado drives the header list's detail mode, separately from ChAlmacenDetallado,
        ' which drives the warehouse grid.
        RellenaListaCab(ChDetallado.Checked)
    End Sub
    Private Sub BAlmacenAgruparPalets_Click(sender As Object, e As EventArgs) Handles BAlmacenAgruparPalets.Click
        Try
            ModGlobal._ST.Core.Empresa.Operaciones.WinPantallaAgruparPalets()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BAlmacenAgruparCajas_Click(sender As Object, e As EventArgs) Handles BAlmacenAgruparCajas.Click
        _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", False)
    End Sub
    Private Sub BOpBorrarIds_Click(sender As Object, e As EventArgs) Handles BOpBorrarIds.Click
        ModGlobal._ST.Core.Empresa.ProduccionElementos.WinPantallaBorrarElementos()
    End Sub
    Private Sub BAlmacenAsignarPedido_Click(sender As Object, e As EventArgs) Handles BAlmacenAsignarPedido.Click
        Try
            ' Assignment needs detailed mode because summary rows are aggregates, not individual
            ' elements.
            If ChAlmacenDetallado.Checked Then

                Dim dt As DataTable = _StrGridAlmacen.Seleccion
                ' The whole selection is passed at once, and the grid reloads only when the
                ' assignment reports success.
                If _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(dt, "") Then
                    Util.DarMensaje("OK")
                    RellenaAlmacen()
                End If
            Else
                MsgBox("Pulse la opción de almacén detallado")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub GridAlmacen_Click(sender As Object, e As EventArgs) Handles GridAlmacen.Click
    End Sub

    Private Sub GridView4_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView4.SelectionChanged
        Try
            ' Partial assignment is enabled only when exactly one row is selected. Errors while
            ' checking the selection are swallowed.
            If _StrGridAlmacen.Seleccion Is Nothing Then
                BAsignacionParcial.Enabled = False
            Else
                If _StrGridAlmacen.Seleccion.Rows.Count = 1 Then
                    BAsignacionParcial.Enabled = True
                Else
                    BAsignacionParcial.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BAsignacionParcial_Click(sender As Object, e As EventArgs) Handles BAsignacionParcial.Click
        Try
            'Para asignar un pedido a un PALET
            If ChAlmacenDetallado.Checked Then
                If _StrGridAlmacen.Seleccion IsNot Nothing Then
                    If _StrGridAlmacen.Seleccion.Rows.Count = 1 Then
                        ' The first column of the selected row is taken as the element id, which
                        ' is P.Id in the default detailed query.
                        Dim id = _StrGridAlmacen.Seleccion.Rows(0).Item(0).ToString
                        If id <> "" Then
                            ' The grid reloads only when the single-id assignment screen reports
                            ' success.
                            If _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionPorId("", id) Then RellenaAlmacen()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
#End Region

    Private Sub BEditarPedido_Click(sender As Object, e As EventArgs) Handles BEditarPedido.Click
        Try
            Dim cod = CodDocActual(False)
            If cod <> "" Then
                _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(cod, Nothing)
                ' Rellenar refreshes the whole form after the edit, not just the lines.
                Rellenar()
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ChFechaHasta_CheckedChanged(sender As Object, e As EventArgs) Handles ChFechaHasta.CheckedChanged
        Try
            ' The end-date controls appear only when a date range is chosen. The label switches
            ' between a 'from' date and a single delivery date.
            TFechaHasta.Visible = ChFechaHasta.Checked
            BFechaHasta.Visible = ChFechaHasta.Checked
            If ChFechaHasta.Checked Then
                LFecha.Text = "F. desde"
                ' When the range is switched on and the end date is invalid, it is seeded with the
                ' start date.
                If Not IsDate(TFechaHasta.Text) Then TFechaHasta.Text = TFecha.Text
            Else
                LFecha.Text = "F. entrega"

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BFechaHasta_Click(sender As Object, e As EventArgs) Handles BFechaHasta.Click
        Try
            Util.MostrarCalendario(TFechaHasta, "")
            Rellenar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TFechaHasta_Leave(sender As Object, e As EventArgs) Handles TFechaHasta.Leave
        Try
            If Not IsDate(TFechaHasta.Text) Then
                ' An invalid end date is replaced with today's short date before the refresh.
                TFechaHasta.Text = Format(Now(), "d")
            End If
            Rellenar()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BObsPreparacion_Click(sender As Object, e As EventArgs) Handles BObsPreparacion.Click
        Try
            ' Toggles the panel that shows the preparation notes.
            SplitCPedV.Collapsed = Not SplitCPedV.Collapsed
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Fills the preparation notes for the current document. The box is cleared when the panel is
    ''' collapsed or there is no document. Otherwise DimeTercero fills the customer and address
    ''' codes and returns the party type, which are used to read the centre's ObsPrepPedV field. The
    ''' function never sets a return value, so it returns False.
    ''' </summary>
    Private Function ColocaObsPreparacion() As Boolean
        Try
            If SplitCPedV.Collapsed Then
                TObsPrepPedV.Text = ""
            Else
                Dim idd = CodDocActual(False)
                If String.IsNullOrWhiteSpace(idd) Then
                    TObsPrepPedV.Text = ""
                Else
                    Dim CodCliente As String = ""
                    Dim CodDir As String = ""
                    Dim Tipo = _ST.Core.Empresa.Docs.AlbV.DimeTercero(idd, CodCliente, CodDir, "", "")
                    TObsPrepPedV.Text = _ST.Core.Empresa.Centros.DimeDatoTerceroCentro_s(CodCliente, Tipo, CodDir, "ObsPrepPedV")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    Private Sub SplitCPedV_SplitGroupPanelCollapsed(sender As Object, e As SplitGroupPanelCollapsedEventArgs) Handles SplitCPedV.SplitGroupPanelCollapsed
        ' The notes are recalculated whenever the panel's collapsed state changes.
        ColocaObsPreparacion()
    End Sub

    Private Sub BOpPesajePiezas_Click(sender As Object, e As EventArgs) Handles BOpPesajePiezas.Click
        Try
            Dim articulo = ""
            Dim ParaSeleccionar As String = ""
            Dim Texto As String = ""
            ' The piece-weighing screen is opened with an empty article and empty selection text.
            StrT.Datos.Produccion.PantallaPiezas(articulo, ParaSeleccionar, Texto)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BEtiGenerica_Click(sender As Object, e As EventArgs) Handles BEtiGenerica.Click
        _ST.Core.Empresa.Etiquetas.SacarRistraGenerica()
    End Sub

    Private Sub BOpDividirPesada_Click(sender As Object, e As EventArgs) Handles BOpDividirPesada.Click
        StrT.Operaciones.DividirElementos("", False)
    End Sub

    Private Sub BOpEntradaTransf_Click(sender As Object, e As EventArgs) Handles BOpEntradaTransf.Click
        Try
            Dim tipo = _ST.Core.ParametroConfiguracion("TipoEntrTransf")
            ' A TipoEntrTransf value of "2" selects the channel-based transformation entry. Any
            ' other value, including empty, uses the standard entry.
            If tipo = "2" Then
                StrT.Operaciones.EntradaTransformacion.IniciarCanales(Nothing)
            Else
                StrT.Operaciones.EntradaTransformacion.Iniciar(0, False, "", Nothing, "")
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            ' Reloads the warehouse grid and shows any error.
            RellenaAlmacen()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BExpCuartos_Click(sender As Object, e As EventArgs) Handles BExpCuartos.Click
        Try
            ' Opens the channels shipment screen for the current document.
            _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales(CodDocActual(False))
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub


End Class
End Namespace
