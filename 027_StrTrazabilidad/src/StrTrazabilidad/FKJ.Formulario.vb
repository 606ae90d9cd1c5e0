' Shows warehouse stock, open order lines and imported or pending production movements, building
' SQL filter text from the form's boxes and combos and passing it to shared data helpers that fill
' the list views and the grid. Load fills the combos, picks the starting tab, reads configuration
' values, restores the grid layout, creates the labelling panel and then fills the stock list;
' closing saves the grid layout. Changing the list type or grouping clears and refills the stock
' list, while F5 refills the order-lines grid. The movement list is queried only after the form
' has been activated, because RellenaLvMov checks the _Activado flag that Activated sets.
Imports SW.Form.Control
Imports SW.Util
Imports SW.Form.__Eventos
Imports StrControles
Imports StrText
Imports PelveDor
Imports CalriRia.__Core.__Utilidades.__Etiquetado

Namespace StrTrazabilidad
Partial Public Class FKJ
    Inherits Form
#Region "Variables formulario - Declaraciones"
#Disable Warning IDE1006 ' Estilos de nombres: los elementos visibles públicamente deben comenzar con letra mayúscula
	''' <summary>
	''' Filter inputs for RellenaLineas: each one that is not empty adds one condition to the
	''' order-lines query.
	''' </summary>
	Public WithEvents TCliente As TextBox
    Public WithEvents L_L_1 As Label
    Public WithEvents BCliente As Button
    Public WithEvents GrFEntrega As GroupBox
    Public WithEvents BFEntregaFin As Button
    Public WithEvents BFEntregaIni As Button
    Public WithEvents TFEntregaFin As TextBox
    Public WithEvents TFEntregaIni As TextBox
    Public WithEvents LFecha_1 As Label
    Public WithEvents LFecha_0 As Label
    Public WithEvents TCodArt As TextBox
    Public WithEvents BCodArt As Button
    Public WithEvents l_l_3 As Label
    Public WithEvents BTerceroInterno As Button
    Public WithEvents TTerceroInterno As TextBox
    Public WithEvents L_L_16 As Label
#Enable Warning IDE1006 ' Estilos de nombres: los elementos visibles públicamente deben comenzar con letra mayúscula

#End Region


#Region "Variables formulario - Métodos"

    ''' <summary>
    ''' Builds the stock filter by appending a condition for family, article and batch in turn, then
    ''' hands it to RellenarListadoAlmacen with the chosen list type and the grouped/detailed choice
    ''' so that it fills LV.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try

            Dim Filtros As String = _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", TFamilia.Text, omitirVacios:=False, igual:=False)
            Filtros &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "COD_ARTICULO", TArticulo.Text, omitirVacios:=False, igual:=False)
            ' The batch column depends on the list type: "KJ" filters BatchName under alias K, and
            ' any other type ("STR") filters LOTE under alias P.
            Select Case CoTipoLista.Text
                Case "KJ"
                    Filtros &= _Sesion.Db.SQL.DimeFiltroSucesivo("K", "BatchName", TLote.Text, omitirVacios:=False, igual:=False)
                Case Else
                    Filtros &= _Sesion.Db.SQL.DimeFiltroSucesivo("P", "LOTE", TLote.Text, omitirVacios:=False, igual:=False)
            End Select
            ' The filter is built by concatenating the pieces, so the leading and trailing spaces
            ' are trimmed before it is passed on.
            Filtros = Filtros.Trim
            StrTrazabilidad.StrT.Datos.Almacen.KJ.RellenarListadoAlmacen(LV, CoTipoLista.Text, RaAgrupado.Checked, Filtros, "")

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

#End Region

#Region "Formulario"

    ''' <summary>
    ''' Setting _Activado here lets RellenaLvMov run. Any movement refresh raised during Load, such
    ''' as the one from setting CoTipoMovimiento.SelectedIndex, returns early without opening the
    ''' external connection.
    ''' </summary>
    Private Sub FKJ_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

            _Activado = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid layout that Load restores with LeerLayout. Errors are swallowed so that
    ''' closing is never blocked.
    ''' </summary>
    Private Sub FKJ_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            DataGr.DataGr.GuardarLayout("")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' F5 refills the order-lines grid only while the TabAlmacen tab and its TabSolicitarMercancia
    ''' sub-tab are both selected.
    ''' </summary>
    Private Sub FKJ_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F5
                    If TabC.SelectedTab Is TabAlmacen Then

                        If TabStock.SelectedTab Is TabSolicitarMercancia Then
                            RellenaListaSolic()
                        End If
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The order of setup matters: combos get their items before their SelectedIndex is set,
    ''' because setting the index raises the change handlers that read those items.
    ''' </summary>
    Private Sub FKJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ColocarEventosSeleccionarF12(TFamilia)
            ColocarEventosSeleccionarF12(TArticulo)

            StrTrazabilidad.StrT.Datos.Articulos.menuContextual(TArticulo)
            ColocarEventosSeleccionarF12(TFEntregaIni)
            ColocarEventosSeleccionarF12(TFEntregaFin)
            ColocarEventosSeleccionarF12(TCliente)
            ColocarEventosSeleccionarF12(TCodArt)
            ColocarEventosSeleccionarF12(TTerceroInterno)

            ' Index 0 is "STR" and index 1 is "KJ". Company code "EC" starts on "KJ". Setting the
            ' index already raises CoTipoLista_SelectedIndexChanged, which clears and fills LV
            ' before the final RellenaLV call.
            CoTipoLista.Items.Add("STR")
            CoTipoLista.Items.Add("KJ")
            If _ST.Core.Sistema.Empresa.Codigo = "EC" Then
                CoTipoLista.SelectedIndex = 1
            Else
                CoTipoLista.SelectedIndex = 0
            End If

            WindowState = FormWindowState.Maximized

            ' Stock, Movimientos and Configuracion select tabs 0, 1 and 2. Any other z_Accion
            ' value leaves the designer's default tab.
            Select Case z_Accion
                Case FKJ.Accion.Stock
                    TabC.SelectedIndex = 0
                Case FKJ.Accion.Movimientos
                    TabC.SelectedIndex = 1
                Case FKJ.Accion.Configuracion
                    TabC.SelectedIndex = 2
            End Select


            ' These resource codes and names come from configuration. RellenaLvMov uses the codes
            ' as Resource filters, and the CoTipoMovimiento handler shows the names in LNombreId.
            TResourceEntradaTransformacion.Text = _ST.Core.ParametroConfiguracion("KJ_Resource_ET")
            TNombreResourceEntradaTransformacion.Text = _ST.Core.ParametroConfiguracion("KJ_Nombre_ET")

            TResourceProducto.Text = _ST.Core.ParametroConfiguracion("KJ_Resource_PT")
            TNombreResourceProducto.Text = _ST.Core.ParametroConfiguracion("KJ_Nombre_PT")

            TCadenaConexion.Text = _ST.Core.ParametroConfiguracion("KJ_CadenaConexion")

            ' The connection-string group is hidden from anyone who is not an administrator.
            If _ST.Core.Sistema.EsAdministrador(True) = False Then
                GrConexion.Visible = False
            End If

            ' Index 0 lists rows whose SortGroup is null or not 'I' (pending). Index 1 lists rows
            ' with SortGroup 'I' (imported).
            CoTipoListaMov.Items.Add("KJ-Pendiente importar")
            CoTipoListaMov.Items.Add("KJ-Importados")
            CoTipoListaMov.SelectedIndex = 0

            ' The index positions match the Select Case blocks in RellenaLvMov and the change
            ' handler: 0 gives no resource filter, 1 is transformation entry and 2 is product
            ' weighing.
            CoTipoMovimiento.Items.Add("")
            CoTipoMovimiento.Items.Add("Entrada Transformación")
            CoTipoMovimiento.Items.Add("Pesaje Producto")
            CoTipoMovimiento.SelectedIndex = 0

            CoTipoExpedicion.Items.Add("{Según tercero interno}")
            CoTipoExpedicion.Items.Add("Forzar bandeja EXTERNA")
            CoTipoExpedicion.Items.Add("Forzar bandeja INTERNA")
            CoTipoExpedicion.Items.Add("Forzar ubicación")
            CoTipoExpedicion.SelectedIndex = 0

            CoLote.Items.Add("")
            CoLote.Items.Add("{Según tercero interno}")
            CoLote.Items.Add("Hemosa%")
            CoLote.Items.Add("Tello%")

            ' The positions map to the ORDER BY choices in RellenaLineas: order and line, article,
            ' or customer then order and line.
            CoOrden.Items.Add("Pedido")
            CoOrden.Items.Add("Artículo")
            CoOrden.Items.Add("Código cliente")
            CoOrden.SelectedIndex = 0

            ' Fills the forced-destination combo with the groups and descriptions from
            ' TB_KJ_DESTINOS_GRUPOS, sorted by group.
            _Sesion.Db.Combo_Rellenar("SELECT Grupo,Descripcion FROM TB_KJ_DESTINOS_GRUPOS ORDER BY Grupo ", CoDestinoForzado, 15)

            ' Has its own Try so that a failure to read the layout does not stop the rest of Load.
            Try
                DataGr.DataGr.AllowUserToOrderColumns = True
                DataGr.DataGr.LeerLayout("")
            Catch ex As Exception

            End Try

            ' Ties the label combos, label, preview button and printer combo to the PaletKJ label
            ' type.
            _panelEtiquetado = New __PanelEtiquetado(_ST.Core, CoEtiqueta, LEtiqueta, BVerEtiqueta, CoEtiquetadora, LKJ, TiposEtiqueta.PaletKJ)

            RellenaLV()
        Catch ex As Exception
            MostrarError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Only tab index 0 has a refill. On any other tab nothing is queried.
    ''' </summary>
    Private Function RellenaListaSolic() As Boolean
        Try

            Select Case TabC.SelectedIndex
                Case 0
                    Return RellenaLineas()

            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Joins the order header and line tables on COD_PEDIDO. It keeps orders that are neither
    ''' closed nor cancelled and lines with no ID_PT, and each row starts with Solicitar set to 1.
    ''' </summary>
    Private Function RellenaLineas() As Boolean
        Try

            Dim Sql As String

            Sql = "SELECT CAST(1 AS BIT) AS Solicitar,L.COD_PEDIDO AS CodigoPedido,L.SIGES_NMLINEA AS Linea,L.COD_ARTICULO AS Codigo,L.CONCEPTO AS Concepto,L.UDS AS Uds,L.PESO AS KgPedido,C.COD_TERCERO AS Cliente,C.NOMBRE_TERCERO AS Nombre"
            Sql &= ",C.FECHA_ENTREGA,L.TIPO_ALMACEN AS PEDIDO_KJ,L.DESCRIPCION,L.ESTADO,C.TERCERO_INTERNO,L.LOTE as LotePrevisto,l.id_pt AS Destino"
            Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
            Sql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND C.FECHA_CIERRE IS NULL AND C.FECHA_ANULACION IS NULL"
            ' Unless ChIncluirSolicitadas is ticked, lines that already have ETI_PREP set are left
            ' out.
            If ChIncluirSolicitadas.Checked = False Then
                Sql &= " AND L.ETI_PREP IS NULL"
            End If
            Sql &= " AND L.ID_PT IS NULL"


            ' z_Filtro is appended as raw SQL after AND, so it must be a complete condition.
            If z_Filtro <> "" Then
                Sql &= " AND " & z_Filtro
            End If

            ' The filters for order, customer, article and internal third party are each added
            ' only when their box has text, and ";" is passed as the separator argument to
            ' DimeFiltroSucesivo.
            If TCodPedido.Text <> "" Then
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_PEDIDO", TCodPedido.Text, False, False, ";")
            End If

            If TCliente.Text <> "" Then
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TCliente.Text, False, False, ";")
            End If
            If TCodArt.Text <> "" Then
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "COD_ARTICULO", TCodArt.Text, False, False, ";")
            End If


            If TTerceroInterno.Text <> "" Then
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TERCERO_INTERNO", TTerceroInterno.Text, False, False, ";")
            End If

            ' A date condition is added when either delivery-date bound is filled, with both texts
            ' passed to CondicionFechas.
            If TFEntregaIni.Text <> "" Or TFEntregaFin.Text <> "" Then
                Sql &= _Sesion.Db.SQL.CondicionFechas("C.FECHA_ENTREGA", TFEntregaIni.Text, TFEntregaFin.Text, True)
            End If


            ' Any CoOrden index other than 0, 1 or 2 adds no ORDER BY clause.
            Select Case CoOrden.SelectedIndex
                Case 0
                    Sql &= " ORDER BY C.COD_PEDIDO,L.SIGES_NMLINEA"
                Case 1
                    Sql &= " ORDER BY L.COD_ARTICULO"
                Case 2
                    Sql &= " ORDER BY C.COD_TERCERO,C.COD_PEDIDO,L.SIGES_NMLINEA"
            End Select

            Dim CampoClave As String = "-"
            ' Returns True when the grid fills. Otherwise it shows a message and falls through
            ' without an explicit result.
            If _Sesion.Db.DataGr_RellenaLista(DataGr.DataGr, Nothing, Sql) Then
                Return True
            Else
                MsgBox("Error al rellenar lista")
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Handles both radio buttons. Items and columns are cleared so that the refill builds the
    ''' columns for the new grouped or detailed mode.
    ''' </summary>
    Private Sub RaAgrupado_CheckedChanged(sender As Object, e As EventArgs) Handles RaAgrupado.CheckedChanged, RaDetallado.CheckedChanged
        Try

            LV.Items.Clear()
            LV.Columns.Clear()
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub CopiarListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarListaToolStripMenuItem.Click
        LV.Copiar(True)
    End Sub

    Private Sub CerrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub BuscarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarToolStripMenuItem.Click
        LV.BuscarTexto()
    End Sub

    Private Sub BuscarSiguienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarSiguienteToolStripMenuItem.Click
        LV.BuscarTexto(True)
    End Sub

    Private Sub RehacerListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RehacerListaToolStripMenuItem.Click
        RellenaLV()
    End Sub

    Private Sub TSB_Lista_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Lista.ButtonClick
        RellenaLV()
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click

        LV.Imprimir("Listado de almacén KJ")
    End Sub

    ''' <summary>
    ''' Switching between STR and KJ changes the query and its columns, so the list is cleared
    ''' before it is refilled.
    ''' </summary>
    Private Sub CoTipoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoLista.SelectedIndexChanged
        LV.Items.Clear()
        LV.Columns.Clear()
        RellenaLV()
    End Sub


    ''' <summary>
    ''' Opens the family picker, which writes the selected code into TFamilia for the stock filter.
    ''' </summary>
    Private Sub BFamilia_Click(sender As Object, e As EventArgs) Handles BFamilia.Click
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}")
    End Sub

    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        Dim Cod As String = ""

        StrTrazabilidad.StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", Cod)
    End Sub

    ''' <summary>
    ''' When RellenaExportProduced succeeds, the KJ_ExportProduced table is shown in a separate grid
    ''' window through the session database.
    ''' </summary>
    Private Sub TSB_VerProduccion_Click(sender As Object, e As EventArgs) Handles TSB_VerProduccion.Click
        Try

            Dim Db As SW.__DB = Nothing
            If StrTrazabilidad.StrT.Datos.Almacen.KJ.Host.RellenaExportProduced(Db) Then
                Dim Gr As New SW.FGrDatos
                Gr.MostrarLista(_Sesion.Db, "SELECT * FROM KJ_ExportProduced", "PRODUCCIÓN KJ")
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Queries t_Host_ExportProductionStatistics on the connection returned by ConectarBBDD. For
    ''' example, CoTipoListaMov 1 with CoTipoMovimiento 2 gives WHERE (SortGroup='I') followed by a
    ''' Resource filter on TResourceProducto.Text. Sql is declared outside the Try so that
    ''' MostrarError can show the statement that failed.
    ''' </summary>
    Private Function RellenaLvMov() As Boolean
        Dim Sql As String = ""
        Try

            If _Activado = False Then
                Return True
            End If

            Dim Db As SW.__DB = Nothing
            ' If the connection cannot be made, nothing is queried and the list is left as it was.
            If StrTrazabilidad.StrT.Datos.Almacen.KJ.ConectarBBDD(Db) Then
                Sql = "SELECT * FROM t_Host_ExportProductionStatistics"
                Select Case CoTipoListaMov.SelectedIndex
                    Case 0
                        Sql &= " WHERE (SortGroup IS NULL OR SortGroup<>'I')"
                    Case 1
                        Sql &= " WHERE (SortGroup='I')"
                End Select
                Select Case CoTipoMovimiento.SelectedIndex
                    Case 0
                        'Nada
                    Case 1
                        Sql &= Db.SQL.DimeFiltroSucesivo("", "Resource", TResourceEntradaTransformacion.Text, False, False, ";")
                    Case 2
                        Sql &= Db.SQL.DimeFiltroSucesivo("", "Resource", TResourceProducto.Text, False, False, ";")
                    Case 3
                        'Nada
                End Select
                If TMovLote.Text <> "" Then
                    Sql &= Db.SQL.DimeFiltroSucesivo("", "BatchName", TMovLote.Text, False, False, ";")
                End If

                SW.Form.Control.LV.RellenaLV(LvMov, Db.DataTable(Sql))
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, Sql)
        End Try
    End Function
    ''' <summary>
    ''' Shows the configured name for the chosen resource, or blank for no filter, and then
    ''' refreshes the movement list.
    ''' </summary>
    Private Sub CoTipoMovimiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoMovimiento.SelectedIndexChanged
        Try

            Select Case CoTipoMovimiento.SelectedIndex
                Case 1
                    LNombreId.Text = TNombreResourceEntradaTransformacion.Text
                Case 2
                    LNombreId.Text = TNombreResourceProducto.Text
                Case Else
                    LNombreId.Text = ""
            End Select

            RellenaLvMov()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the family picker for the movement tab and writes the selected code into TMovFamilia.
    ''' </summary>
    Private Sub BMovFamilia_Click(sender As Object, e As EventArgs) Handles BMovFamilia.Click
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TMovFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}")
    End Sub

    Private Sub BMovArticulo_Click(sender As Object, e As EventArgs) Handles BMovArticulo.Click
        Dim Cod As String = ""

        StrTrazabilidad.StrT.Datos.Articulos.Seleccionar(TMovArticulo, True, "", Cod)
    End Sub

    ''' <summary>
    ''' Refreshes the movement list with the current type, movement and batch filters.
    ''' </summary>
    Private Sub TSS_MovLista_ButtonClick(sender As Object, e As EventArgs) Handles TSS_MovLista.ButtonClick
        RellenaLvMov()
    End Sub

#End Region

End Class

End Namespace
