' Each handler acts either on the focused document or on the grid's selection. The focused
' document's code comes from CodPedidoActual, and the handler does nothing when that code is
' empty. The selection is read as an array of codes by Datos.Grid.Seleccion, or as a table by
' SeleccionCab. Changes go through Doc.AlbC, Datos.CambiarSeleccion or Utilidades.Firma and are
' followed by RellenaLV so the grid shows them, while prints and viewers leave the list untouched.
' The table names _TablaC, _TablaL and _TablaR are shared with the rest of the form, are switched
' between live and backup by TSM_UsarBackup, and are the targets of CambiarSeleccion. Reports take
' their filter from DimeFiltro over C and L.
Namespace StrTrazabilidad
Partial Friend Class FAlbCLista

    ' The list's menu items and buttons that open what their names say: the current document's
    ' screens and prints (the current row of the grid), the selection's prints and field changes,
    ' the filter pickers and the reports, all through what StrT.Doc.AlbC / PedC already hold.

    ' The header grid's selection with its first column (the code) named COD_PEDIDO, the key that
    ' CambiarSeleccion updates by; Nothing when the lines tab is shown.
    Private Function SeleccionCab() As DataTable
        ' Only tab index 0 is accepted. On any other tab the user is told, and every caller stops
        ' on the Nothing before touching a table.
        If XtraTabControl1.SelectedTabPageIndex <> 0 Then
            MsgBox("Realice esta operación seleccionando en las cabeceras")
            Return Nothing
        End If
        Dim t As DataTable = _StrGrid.Seleccion
        ' Renaming the first column in place lets CambiarSeleccion match rows by COD_PEDIDO
        ' whatever the grid titled it. A Nothing or column-less table is returned as it is, and
        ' callers check only for Nothing.
        If t IsNot Nothing AndAlso t.Columns.Count > 0 Then t.Columns(0).ColumnName = "COD_PEDIDO"
        Return t
    End Function

    Private Sub ImprimirPedidoMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPedidoMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Doc.AlbC.ImprimePedido(cod)
    End Sub

    Private Sub ImprimirOrdenCompraMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirOrdenCompraMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Doc.AlbC.ImprimeOrdenCompra(cod)
    End Sub

    ' The print button prints the current document as TSB_VistaPrevia shows it: a closed one as
    ' a delivery note, an open one as an order.
    Private Sub TSB_Imprimir_MouseDown(sender As Object, e As MouseEventArgs) Handles TSB_Imprimir.MouseDown
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        ' A True answer from EstaCerrado prints the delivery note; anything else prints the order.
        If _ST.Core.Empresa.Docs.AlbC.EstaCerrado(cod, Date.MinValue, False) Then Doc.AlbC.ImprimeAlbaran(cod) Else Doc.AlbC.ImprimePedido(cod)
    End Sub

    ' Each selected document sent to print with the same printer options, chosen once.
    Private Sub ImprimirSeleccion(imprimir As Action(Of String, DrameZa.ControlImpresion.ConfiguracionImpresion))
        ' An empty or missing selection stops before the printer options are asked for. Empty
        ' codes inside a selection are skipped later, in the loop.
        Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
        If rows Is Nothing OrElse rows.Length = 0 Then MsgBox("No hay selección") : Exit Sub
        Dim conf As New DrameZa.ControlImpresion.ConfiguracionImpresion
        ' Cancelling the options ends the job. Otherwise the same conf is passed to every call, so
        ' a selection of 5 codes asks for options once and then makes five print calls.
        If Not DrameZa.ControlImpresion.FijarOpcionesImpresion(conf) Then Exit Sub
        For Each cod As String In rows
            If cod <> "" Then imprimir(cod, conf)
        Next
    End Sub

    Private Sub SelImprimirPedidoMenu_Click(sender As Object, e As EventArgs) Handles SelImprimirPedidoMenu.Click
        ' The four selection prints pass conf and True, unlike the single-document prints above,
        ' which pass only the code.
        ImprimirSeleccion(Sub(c, conf) Doc.AlbC.ImprimePedido(c, conf, True))
    End Sub

    Private Sub SelImprimirOrdenCompraMenu_Click(sender As Object, e As EventArgs) Handles SelImprimirOrdenCompraMenu.Click
        ImprimirSeleccion(Sub(c, conf) Doc.AlbC.ImprimeOrdenCompra(c, conf, True))
    End Sub

    Private Sub SelImprimirAlbCMenu_Click(sender As Object, e As EventArgs) Handles SelImprimirAlbCMenu.Click
        ImprimirSeleccion(Sub(c, conf) Doc.AlbC.ImprimeAlbaran(c, conf, True))
    End Sub

    Private Sub SelImprimirListaElementosMenu_Click(sender As Object, e As EventArgs) Handles SelImprimirListaElementosMenu.Click
        ImprimirSeleccion(Sub(c, conf) Doc.AlbC.ImprimeListaPesadas(c, conf, True))
    End Sub

    Private Sub ClonarPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClonarPedidoToolStripMenuItem.Click
        Dim cod As String = CodPedidoActual()
        ' The list is refilled only when ClonarVarios reports that something was made.
        If cod <> "" AndAlso Doc.AlbC.ClonarVarios(cod) Then RellenaLV()
    End Sub

    Private Sub MostrarFichaProveedorMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarFichaProveedorMenuItem.Click
        Dim cod As String = CodPedidoActual()
        If cod = "" Then Exit Sub
        ' The supplier comes from the document's COD_TERCERO field; an empty value opens nothing.
        Dim pro As String = Doc.AlbC.DimeValorCampo(cod, "COD_TERCERO")
        If pro <> "" Then Datos.Terceros.PantallaEditar(pro)
    End Sub

    Private Sub VerFichaDeCalidadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerFichaDeCalidadToolStripMenuItem.Click
        Dim cod As String = CodPedidoActual()
        ' The backup flag goes along with the code, as it does in the reports below.
        If cod <> "" Then Doc.AlbC.MostrarFichaCalidad(cod, TSM_UsarBackup.Checked)
    End Sub

    Private Sub TSM_CalidadVerDatos_Click(sender As Object, e As EventArgs) Handles TSM_CalidadVerDatos.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Doc.AlbC.MostrarFichasCalidad(cod)
    End Sub

    Private Sub TSM_RegistrarFichasCalidad_Click(sender As Object, e As EventArgs) Handles TSM_RegistrarFichasCalidad.Click
        Dim cod As String = CodPedidoActual()
        If cod <> "" Then Datos.FichasCalidad.MostrarPantallaCalidadAlbC(cod)
    End Sub

    ' The list reads the backup database's tables while this item is checked.
    Private Sub TSM_UsarBackup_Click(sender As Object, e As EventArgs) Handles TSM_UsarBackup.Click
        ' The three names are re-read together from Doc.AlbC.Tabla with the same flag, so header,
        ' lines and R tables are never taken from different sources.
        _TablaC = Doc.AlbC.Tabla("C", TSM_UsarBackup.Checked) : _TablaL = Doc.AlbC.Tabla("L", TSM_UsarBackup.Checked) : _TablaR = Doc.AlbC.Tabla("R", TSM_UsarBackup.Checked)
        RellenaLV()
    End Sub

    Private Sub FirmarAprobacionMenuItem_Click(sender As Object, e As EventArgs) Handles FirmarAprobacionMenuItem.Click
        Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
        If rows Is Nothing OrElse rows.Length = 0 Then MsgBox("No hay selección") : Exit Sub
        ' Firmar receives the whole array of selected codes, and the list is refilled whatever it
        ' does.
        Utilidades.Firma.Firmar(Utilidades.Firma.TiposDoc.PedC, Utilidades.Firma.Operaciones.Aprobacion, rows)
        RellenaLV()
    End Sub

    Private Sub CambiarValorDeCampoMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarValorDeCampoMenuItem.Click
        Dim sel As DataTable = SeleccionCab()
        If sel Is Nothing Then Exit Sub
        Dim campo As String = ""
        ' The field name is typed freely, and an empty answer stops. The label and value are
        ' passed empty here, and the list is refilled only when CambiarSeleccion reports more than
        ' zero rows changed.
        If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", campo, False, False, "", False, False, False, False) AndAlso campo <> "" Then
            If Datos.CambiarSeleccion(sel, _TablaC, campo, "", True, "", "", "COD_PEDIDO", LInfo) > 0 Then RellenaLV()
        End If
    End Sub

    Private Sub AsignarDepositoOrigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarDepçositoOrigenToolStripMenuItem.Click
        Dim sel As DataTable = SeleccionCab()
        If sel Is Nothing Then Exit Sub
        ' With Nothing as its target, Seleccionar returns the chosen deposit instead of filling a
        ' box, unlike BDepOrigen_Click. An empty return changes nothing.
        Dim dep As String = _ST.Core.Utilidades.Seleccionar(Nothing, "SELECT DEPOSITO,DESCRIPCION FROM TB_COMPRAS_DEP ORDER BY DEPOSITO", "Dep.origen", False)
        If dep <> "" AndAlso Datos.CambiarSeleccion(sel, _TablaC, "DEP_ORIGEN", "Depósito origen", True, dep, "", "COD_PEDIDO", LInfo) > 0 Then RellenaLV()
    End Sub

    Private Sub MeSelAsociarExpediente_Click(sender As Object, e As EventArgs) Handles MeSelAsociarExpediente.Click
        Dim sel As DataTable = SeleccionCab()
        If sel Is Nothing Then Exit Sub
        ' The code returned by the expediente picker is written to EXPEDIENTE across the
        ' selection; an empty code stops.
        Dim exped As String = _Sesion.Expedientes.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")
        If exped <> "" AndAlso Datos.CambiarSeleccion(sel, _TablaC, "EXPEDIENTE", "Expediente", True, exped, "", "COD_PEDIDO", LInfo) > 0 Then RellenaLV()
    End Sub

    ' Marked invoiced as invoicing marks a note (its invoice code and ESTADO F); unmarked as
    ' deleting the invoice leaves it (no code, ESTADO C).
    Private Sub SelMarcarFacturadoMenu_Click(sender As Object, e As EventArgs) Handles SelMarcarFacturadoMenu.Click
        Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
        If rows Is Nothing OrElse rows.Length = 0 Then MsgBox("No hay selección") : Exit Sub
        Dim fra As String = InputBox("Factura:")
        If fra = "" Then Exit Sub
        Dim n As Integer
        For Each cod As String In rows
            ' Each code is updated on its own, and n counts only the updates Actualizar reports as
            ' done. With 10 selected and 2 failing, the message says 8.
            If cod <> "" AndAlso Doc.AlbC.Actualizar(cod, {"COD_FRA", "ESTADO"}, {fra, "F"}, True) Then n += 1
        Next
        DarMensaje(n & " marcados como facturados")
        RellenaLV()
    End Sub

    Private Sub SelDesmarcarFacturadoMenu_Click(sender As Object, e As EventArgs) Handles SelDesmarcarFacturadoMenu.Click
        Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
        If rows Is Nothing OrElse rows.Length = 0 Then MsgBox("No hay selección") : Exit Sub
        ' The question counts the whole selection, empty codes included, while the message
        ' afterwards counts only successful updates.
        If MsgBox("¿Quitar la marca de facturado de " & rows.Length & " documentos?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim n As Integer
        For Each cod As String In rows
            ' DBNull.Value clears COD_FRA instead of writing an empty string.
            If cod <> "" AndAlso Doc.AlbC.Actualizar(cod, {"COD_FRA", "ESTADO"}, {DBNull.Value, "C"}, True) Then n += 1
        Next
        DarMensaje(n & " desmarcados")
        RellenaLV()
    End Sub

    Private Sub ComprasDeUnArticuloMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasDeUnArticuloMenuItem.Click
        ' The article code is taken from TCodArt as typed, with the same DimeFiltro arguments as
        ' the other reports in this file.
        Doc.AlbC.Informes.ComprasDeUnArticulo(TCodArt.Text, DimeFiltro("C", "L", False, False), 0, TSM_UsarBackup.Checked)
    End Sub

    ' The filter's purchases summed by article, in the article's sales unit, or by article and supplier.
    Private Sub ComprasPorArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasPorArticulosMenuItem.Click, ComprasPorArticulosuDMenuItem.Click, ComprasPorArticulosYProveedoresMenuItem.Click
        ' Articulos is the default, kept by the plain item. The other two items are recognised by
        ' comparing the sender by reference.
        Dim agrupar = Doc.AlbC.Informes.Agrupacion.Articulos
        If sender Is ComprasPorArticulosuDMenuItem Then agrupar = Doc.AlbC.Informes.Agrupacion.ArticulosUdVenta
        If sender Is ComprasPorArticulosYProveedoresMenuItem Then agrupar = Doc.AlbC.Informes.Agrupacion.ArticulosProveedores
        Doc.AlbC.Informes.ComprasPorArticulos(DimeFiltro("C", "L", False, False), agrupar, TSM_UsarBackup.Checked)
    End Sub

    Private Sub InformesACStrInformesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformesACStrInformesToolStripMenuItem.Click
        _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("AC", DimeFiltro("C", "L", False, False))
    End Sub

    Private Sub ImportarExpedicionDeOtraEmpresaMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarExpedicionDeOtraEmpresaMenuItem.Click
        If Doc.AlbC.ImportarExpedicionDeOtraConexion() Then RellenaLV()
    End Sub

    ' The SGI import screen, whose Compras option brings in purchase delivery notes.
    Private Sub ImportarAlbcDeSgiMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarAlbcDeSgiMenuItem.Click
        ' The import is reached through Doc.AlbV, and the list is refilled afterwards whatever the
        ' import did.
        Doc.AlbV.ImportarDeSGI()
        RellenaLV()
    End Sub

    Private Sub BDepOrigen_Click(sender As Object, e As EventArgs) Handles BDepOrigen.Click
        ' With a target box and True, the chosen deposit is placed straight into TDepOrigen.
        _ST.Core.Utilidades.Seleccionar(TDepOrigen, "SELECT DEPOSITO,DESCRIPCION FROM TB_COMPRAS_DEP ORDER BY DEPOSITO", "Dep.origen", True)
    End Sub

    Private Sub BTercerosInternos_Click(sender As Object, e As EventArgs) Handles BTercerosInternos.Click
        _ST.Core.Empresa.Terceros.SeleccionarTercerosInternos(TTercerosInternos, True)
    End Sub

    ' The expediente named in the filter opened on its screen, as the document screen's label does.
    Private Sub LExpedientes_DoubleClick(sender As Object, e As EventArgs) Handles LExpedientes.DoubleClick
        ' When the filter holds several codes separated by ';', only the first is opened.
        If TExpedientes.Text <> "" Then _Sesion.Expedientes.WinPantallaEditar(TExpedientes.Text.Split(";"c)(0), "")
    End Sub

End Class
End Namespace
