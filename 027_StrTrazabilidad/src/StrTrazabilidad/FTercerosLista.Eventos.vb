' Most handlers start from TerceroActual, which yields the focused third party's code, "" when
' none; those that need a record exit on "", while several document menus hand the value on even
' when empty. DatoTerceroActual adds a single-column read of that third party. Filter changes all
' route to RellenaLV, which rebuilds the list. Export and tariff printing work on the grid's
' selection instead of the focus.
Namespace StrTrazabilidad

    ' The handlers of FTercerosLista's filter buttons, boxes, grids and menus: each opens
    ' what its name says for the third party in focus.
    Partial Class FTercerosLista

        Private Sub BAgente_0_Click(sender As Object, e As EventArgs) Handles BAgente_0.Click
            ' The second argument is True in the list's filter pickers (agent, route, type) and
            ' False in the card's.
            _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente_0, True)
        End Sub

        Private Sub BRuta_Click(sender As Object, e As EventArgs) Handles BRuta.Click
            _ST.Core.Empresa.Rutas.WinPantallaSeleccionar(TRuta, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BTipoTercero_Click(sender As Object, e As EventArgs) Handles BTipoTercero.Click
            ' The combo index maps to a short type: 0 gives "", 1 "P", 2 "C"; Math.Max turns the
            ' -1 of no selection into 0, so an unset combo gives "" instead of an index out of
            ' range.
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoTercero, True, {"", "P", "C"}(Math.Max(0, CoTipoCorto.SelectedIndex)), Nothing)
        End Sub

        Private Sub Filtros_Changed(sender As Object, e As EventArgs) Handles CoTipoCorto.SelectedIndexChanged, ChVerCentrosTerceroActual.CheckedChanged, RehacerListaToolStripMenuItem.Click
            ' Each of these rebuilds the list at once, the Rehacer lista menu item included.
            RellenaLV()
        End Sub

        Private Sub TFiltro_KeyDown(sender As Object, e As KeyEventArgs) Handles TFiltro.KeyDown, TCentro.KeyDown
            ' The text filters apply only on Enter, so typing does not rebuild the list at each
            ' key.
            If e.KeyCode = Keys.Enter Then RellenaLV()
        End Sub

        Private Sub GridListaTerceros_DoubleClick(sender As Object, e As EventArgs) Handles GridListaTerceros.DoubleClick
            EditarTerceroActual()
        End Sub

        Private Sub GridListaCentros_DoubleClick(sender As Object, e As EventArgs) Handles GridListaCentros.DoubleClick
            EditarCentroActual()
        End Sub

        ' The flyout's labels of the third party and its centre open the card they show.
        Private Sub Fly_Tercero_Click(sender As Object, e As EventArgs) Handles Fly_LCodTercero.Click, Fly_LNombreTercero.Click, Fly_LTipoTercero.Click
            EditarTerceroActual()
        End Sub

        Private Sub Fly_Centro_Click(sender As Object, e As EventArgs) Handles Fly_LCodCentro.Click, Fly_LNombreCentro.Click
            EditarCentroActual()
        End Sub

        ' VENTAS and COMPRAS of the tool bar drop the third party's Ventas and Compras menus under them.
        Private Sub TSL_Ventas_Click(sender As Object, e As EventArgs) Handles TSL_Ventas.Click
            ' The label's Bounds are relative to ToolStrip1, which is why the point is given in
            ' its coordinates, placing the dropdown under the label's left edge.
            VentasMenuItem.DropDown.Show(ToolStrip1, New Point(TSL_Ventas.Bounds.Left, TSL_Ventas.Bounds.Bottom))
        End Sub

        Private Sub TSL_Compras_Click(sender As Object, e As EventArgs) Handles TSL_Compras.Click
            ComprasMenuItem.DropDown.Show(ToolStrip1, New Point(TSL_Compras.Bounds.Left, TSL_Compras.Bounds.Bottom))
        End Sub

        ' The block button's caption follows the third party in focus (its Click blocks or unblocks by it),
        ' and so does the Tercero actual menu's item, which shares that Click, when the menu opens.
        Private Sub TSBBloquear_MouseEnter(sender As Object, e As EventArgs) Handles TSBBloquear.MouseEnter, TerceroActualToolStripMenuItem.DropDownOpening
            Dim Cod As String = TerceroActual("", "", "")
            ' With nothing in focus the caption keeps its last text; the menu item copies it
            ' either way, so both read the same.
            If Cod <> "" Then TSBBloquear.Text = If(_ST.Core.Empresa.Terceros.EstaBloqueado(Cod, False, True), "Desbloquear", "Bloquear")
            ActualBloquearMenu.Text = TSBBloquear.Text
        End Sub

        ' PVPs del cliente: the prices of its PVP tariff (TarifaPvp of its centre, else of the third party).
        Private Sub TerceroActualPVPsMenuItem_Click(sender As Object, e As EventArgs) Handles TerceroActualPVPsMenuItem.Click
            Dim Tipo As String = "", Centro As String = ""
            ' Tipo and Centro start empty and are handed to TerceroActual with the call, then go
            ' on to DimeTarifa with the code.
            Dim Cod As String = TerceroActual(Tipo, Centro, "")
            If Cod = "" Then Exit Sub
            Dim Tarifa As String = _ST.Core.Empresa.Tarifas.DimeTarifa(False, Tipo, Cod, Centro, True)
            ' An empty tariff becomes a message instead of an empty tariff list.
            If Tarifa = "" Then MsgBox("El cliente " & Cod & " no tiene tarifa PVP") Else StrT.Datos.Tarifas.PantallaLista(MdiParent, Tarifa)
        End Sub

        ' The customer's units by article (TB_UD_TERCERO; UD_REC is the unit its order lines take).
        Private Sub UdsPedidoFacturacionRecCliente_Click(sender As Object, e As EventArgs) Handles UdsPedidofacturaciónrecClienteToolStripMenuItem.Click
            Dim Cod As String = TerceroActual("", "", "")
            If Cod = "" Then Exit Sub
            Dim F As New SW.FGrDatos
            ' The rows are filtered by the focused code and ordered by article.
            F.MostrarLista(_Sesion.Db, "SELECT * FROM TB_UD_TERCERO WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Cod) & " ORDER BY COD_ARTICULO", "Uds. del cliente " & Cod, False, True, True, False, False, Nothing)
        End Sub

        ' Estadística: the analysis of the third party in focus (data, sales and purchases by months, portfolio).
        Private Sub TSB_Estadistica_Click(sender As Object, e As EventArgs) Handles TSB_Estadistica.Click
            Dim Cod As String = TerceroActual("", "", "")
            If Cod = "" Then Exit Sub
            ' Using disposes the analysis form once its modal run ends.
            Using F As New CalriRia.FrmAnalisisTercero(_ST.Core, Cod)
                F.ShowDialog()
            End Using
        End Sub

        ''' <summary>The accounts of the third party's customer type (COD_TIPO_DEFECTO) and supplier type (COD_TIPO_P).</summary>
        Private Sub InformacionCuentasContables_Click(sender As Object, e As EventArgs) Handles InformaciónCuentasContablesToolStripMenuItem.Click
            If TerceroActual("", "", "") = "" Then Exit Sub
            ' Each type is read by its own query; a third party with no type set gives "", which
            ' is still passed to the DimeCuentas calls.
            Dim TipoC As String = DatoTerceroActual("COD_TIPO_DEFECTO"), TipoP As String = DatoTerceroActual("COD_TIPO_P")
            ' c has eleven slots and p eight to take every account the calls return, though only
            ' the first three of each are shown.
            Dim c(10) As String, p(7) As String
            _ST.Core.Empresa.TiposTercero.DimeCuentasCliente(TipoC, c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7), c(8), c(9), c(10))
            _ST.Core.Empresa.TiposTercero.DimeCuentasProveedor(TipoP, p(0), p(1), p(2), p(3), p(4), p(5), p(6), p(7))
            MsgBox("Tipo cliente " & TipoC & ": cliente " & c(0) & ", ventas " & c(1) & ", abonos " & c(2) & vbCrLf &
                   "Tipo proveedor " & TipoP & ": proveedor " & p(0) & ", compras " & p(1) & ", abonos " & p(2), MsgBoxStyle.Information, "Cuentas contables")
        End Sub

        Private Sub Vinculos_Refrescar(sender As Object, e As EventArgs) Handles GridView2.SelectionChanged, SplitCTercerosVinculos.SplitGroupPanelCollapsed
            Try
                ' Links are refreshed only while the split panel is open, and any exception is
                ' dropped so a selection change never brings up an error.
                If Not SplitCTercerosVinculos.Collapsed Then _ST.Core.Empresa.Docs.RefrescarVinculos(SplitCTercerosVinculos, _StrGridTerceros, _ST.Core.Empresa.Terceros)
            Catch ex As Exception
            End Try
        End Sub

        ' Clasificación de tipos de terceros: every type with its classification (CLASIFICACION), to edit it.
        Private Sub ClasificacionTiposTercerosMenuItem_Click(sender As Object, e As EventArgs) Handles ClasificacionTiposTercerosMenuItem.Click
            Dim F As New SW.FGrDatos
            ' Ordering by CLASIFICACION first groups the types of one classification together.
            F.MostrarLista(_Sesion.Db, "SELECT COD_TIPO_TERCERO,DS_TIPO,TIPO,CLASIFICACION FROM TB_TIPOS_TERCERO ORDER BY CLASIFICACION,COD_TIPO_TERCERO", "Clasificación de tipos de terceros", False, True, True, False, False, Nothing)
        End Sub

        Private Sub MaestroDeTercerosMenuItem_Click(sender As Object, e As EventArgs) Handles MaestroDeTercerosMenuItem.Click
            _ST.Core.Empresa.Terceros.WinPantallaMaestro(MdiParent, "")
        End Sub

        Private Sub MaestroDeCentrosMenuItem_Click(sender As Object, e As EventArgs) Handles MaestroDeCentrosMenuItem.Click
            _ST.Core.Empresa.Centros.WinPantallaMaestro(MdiParent, "")
        End Sub

        Private Sub CanalesEnvioDocMenuItem_Click(sender As Object, e As EventArgs) Handles CanalesEnvioDocMenuItem.Click
            _ST.Core.Empresa.CanalesEnvioDoc.WinPantallaMaestro(MdiParent, "")
        End Sub

        Private Sub TSB_Buscar_Click(sender As Object, e As EventArgs) Handles TSB_Buscar.Click
            _ST.Core.WinPantallaBuscador(MdiParent)
        End Sub

        ''' <summary>A column of the third party in focus, read from its table.</summary>
        Private Function DatoTerceroActual(Campo As String) As String
            ' The column comes from the table, not the grid; "" when nothing is in focus.
            Dim Cod As String = TerceroActual("", "", "")
            If Cod = "" Then Return ""
            ' FirstOrDefault gives Nothing when the row is missing, and the & "" here and in the
            ' lambda turns that or a DBNull value into "".
            Return _Sesion.Db.DataTable("SELECT " & Campo & " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Cod), Nothing, "Table", False).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "").FirstOrDefault & ""
        End Function

        Private Sub TSB_EnviarEmail_Click(sender As Object, e As EventArgs) Handles TSB_EnviarEmail.Click, EnviarPorEmailMenuItem.Click
            StrT.Utilidades.NuevoEmail(DatoTerceroActual("EMAIL"))
        End Sub

        Private Sub TSB_www_Click(sender As Object, e As EventArgs) Handles TSB_www.Click
            Try
                Dim w As String = DatoTerceroActual("WWW")
                ' Process.Start hands the address to the shell; a failure is shown by MostrarError
                ' instead of being raised.
                If w = "" Then MsgBox("El tercero no tiene página web") Else Process.Start(w)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        Private Sub BuscarCIFIncorrectosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarCIFIncorrectosToolStripMenuItem.Click
            Dim F As New SW.FListaMensajes
            ' Scans every third party in the table, not only the listed ones; a null NIF reaches
            ' CIF_EsCorrecto as "", and each one it rejects becomes a line.
            For Each r As DataRow In _Sesion.Db.DataTable("SELECT COD_TERCERO,NOMBRE,NIF FROM " & _ST.Core.Empresa.TablaTerceros & " ORDER BY COD_TERCERO", Nothing, "Table", False).Rows
                If Not CIF_EsCorrecto(r("NIF") & "") Then F.NuevaLinea(r("COD_TERCERO") & " " & r("NOMBRE") & " NIF: " & r("NIF"))
            Next
            ' Shown modally even when no line was added.
            F.ShowDialog()
        End Sub

        Private Sub VentasListaDePedidosMenuItem_Click(sender As Object, e As EventArgs) Handles VentasListaDePedidosMenuItem.Click, Fly_VLCodPedido.Click, Fly_VLFechaPedido.Click, Fly_VLPedidoBaseEur.Click
            ' The list opens filtered by the focused code, which may be "".
            StrT.Doc.PedV.PantallaLista(MdiParent, TerceroActual("", "", ""))
        End Sub

        Private Sub VentasListaDeAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles VentasListaDeAlbaranesMenuItem.Click
            StrT.Doc.AlbV.MostrarLista(True, MdiParent, "", TerceroActual("", "", ""))
        End Sub

        Private Sub VentasListaDeFacturasMenuItem_Click(sender As Object, e As EventArgs) Handles VentasListaDeFacturasMenuItem.Click, Fly_VLVentasEjeActual.Click, Fly_VLVentasEjeAnterior.Click, Fly_VLVentasMesActual.Click, Fly_VLVentasMesAnterior.Click
            StrT.Doc.Fra.PantallaLista(False, MdiParent, False, "", TerceroActual("", "", ""))
        End Sub

        Private Sub VentasNuevoPedidoMenuItem_Click(sender As Object, e As EventArgs) Handles VentasNuevoPedidoMenuItem.Click, Fly_VBNuevoPedido.Click
            Dim Tipo As String = "", Centro As String = ""
            Dim Cod As String = TerceroActual(Tipo, Centro, "")
            ' Tipo and Centro are passed to TerceroActual alongside the code and then on to the
            ' new order with it.
            StrT.Doc.PedV.PantallaNuevo(MdiParent, Cod, Centro, Tipo)
        End Sub

        Private Sub VentasNuevoAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles VentasNuevoAlbaranMenuItem.Click
            Dim Tipo As String = "", Centro As String = ""
            Dim Cod As String = TerceroActual(Tipo, Centro, "")
            StrT.Doc.AlbV.PantallaNuevo(MdiParent, Cod, Centro, Tipo)
        End Sub

        Private Sub VentasNuevaFacturaMenuItem_Click(sender As Object, e As EventArgs) Handles VentasNuevaFacturaMenuItem.Click
            ' The first argument is False for sales and True for purchases, matching the invoice
            ' lists.
            StrT.Doc.Fra.PantallaNueva(False, TerceroActual("", "", ""), "", MdiParent)
        End Sub

        Private Sub ComprasListaPedidosMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasListaPedidosMenuItem.Click
            StrT.Doc.PedC.PantallaLista(MdiParent, TerceroActual("", "", ""))
        End Sub

        Private Sub ComprasListaAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasListaAlbaranesMenuItem.Click
            StrT.Doc.AlbC.PantallaLista(MdiParent, "A", TerceroActual("", "", ""))
        End Sub

        Private Sub ComprasListaFacturasMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasListaFacturasMenuItem.Click
            StrT.Doc.Fra.PantallaLista(True, MdiParent, False, "", TerceroActual("", "", ""))
        End Sub

        Private Sub ComprasNuevoPedidoMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasNuevoPedidoMenuItem.Click
            ' Opens a blank purchase order; no third party is passed.
            StrT.Doc.PedC.PantallaNuevo()
        End Sub

        Private Sub ComprasNuevoAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasNuevoAlbaranMenuItem.Click
            StrT.Doc.AlbC.PantallaNuevo(TerceroActual("", "", ""))
        End Sub

        Private Sub ComprasNuevaFacturaMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasNuevaFacturaMenuItem.Click
            StrT.Doc.Fra.PantallaNueva(True, TerceroActual("", "", ""), "", MdiParent)
        End Sub

        ' Exportar a otra empresa: the selected third parties with their centres copied to the
        ' company chosen (Datos.Terceros.Exportar), a line each in the log.
        Private Sub ExportarAOtraEmpresaMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAOtraEmpresaMenuItem.Click
            Dim Dt As DataTable = SeleccionTerceros()
            ' No selection stops here, before the company is asked for.
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then Exit Sub
            Dim Empresa As String = _ST.Empresa.DimeEmpresa(FEmpresaSeleccionar.AccionesSeleccionEmpresa.TraspasarDatos, "Empresa de destino")
            If Empresa = "" Then Exit Sub
            ' A second connection, to the destination company, built from its connection string
            ' while _Sesion.Db stays on the current one.
            Dim Db As New SW.__DB(SL.__DB.TiposConexion.AccesoDirecto, _ST.Core.Sistema.Empresa.Conexion(Empresa), Empresa, Nothing, "", "", 45, Empresa)
            If Not Db.Conectar Then MsgBox("Error conectando empresa:" & Empresa) : Exit Sub
            Dim FLog As New SW.FListaMensajes
            For Each Dr As DataRow In Dt.Rows
                ' Each selected code is exported on its own through the destination connection,
                ' writing its lines to FLog.
                StrT.Datos.Terceros.Exportar(Db, Dr("Cod_Tercero").ToString, 0, FLog)
            Next
            ' Show, not ShowDialog, so the log stays open without blocking the list.
            FLog.Show()
        End Sub

        ' Selección › Imprimir › Tarifas: the sales tariff of each third party selected, printed with the report
        ' chosen among the tariffs' ones (as FTarifas prints a tariff).
        Private Sub TarifasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TarifasToolStripMenuItem.Click
            Dim Lista As DataTable = _StrGridTerceros.Seleccion()
            If Lista Is Nothing OrElse Lista.Rows.Count = 0 Then MsgBox("Seleccione los terceros") : Exit Sub
            ' Each selected code (column 0) maps to its sales tariff; codes with none are dropped
            ' and Distinct prints a shared tariff once, e.g. three third parties with tariffs A, A
            ' and none print A once.
            For Each Tarifa As String In Lista.Rows.Cast(Of DataRow).Select(Function(R) _ST.Core.Empresa.Tarifas.DimeTarifa(False, "", R.Item(0).ToString)).Where(Function(T) T <> "").Distinct
                ' One print per distinct tariff, each filtered by the current company's code and
                ' that tariff.
                _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("TF", "T.EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND T.TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa))
            Next
        End Sub

    End Class

End Namespace
