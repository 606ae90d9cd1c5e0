' The invoice list's menus and filter boxes act on one of three sets of invoices: the one in focus
' (Actual), the selected rows (Seleccion), or the whole filtered list (FiltroActual, which wraps
' UltimaSql as a subquery). EsCompra chooses the purchase or sales side throughout: tables, column
' names, counter codes and format codes. Several batch loops stop at the first failure the called
' method reports, while others carry on through the whole selection. Many handlers end with
' RehacerLista so the grid reloads. The EDI and accounting exports open their file in append mode,
' close it in a Finally, and show the collected messages only when there are some.
Namespace StrTrazabilidad

    ' The menu items and boxes of FFrasLista: each
    ' calls what Doc.Fra, Datos and the Core already hold for it, on the invoice in focus or the
    ' selection.
    Partial Class FFrasLista

        ''' <summary>
        ''' Purchase delivery notes come from Doc.AlbC's header table and sales notes from the
        ''' company's TablaAlbVCab. Together with ColumnaFactura, this lets VerAlbaranes and the
        ''' comparison join notes to invoices.
        ''' </summary>
        Private Function TablaAlbaranes() As String
            Return If(EsCompra, Doc.AlbC.Tabla("C", False), _ST.Core.Empresa.Docs.TablaAlbVCab)
        End Function

        ' The delivery notes' column that holds their invoice.
        Private Function ColumnaFactura() As String
            ' The two sides name the column differently, so joins must take the name from here
            ' instead of assuming the invoice header's name.
            Return If(EsCompra, "COD_FRA", "COD_FACTURA")
        End Function

        ' The invoices of the list as filtered (the "Filtro actual" menu).
        Private Function FiltroActual() As String
            ' Only this exact order clause is removed, so that UltimaSql can stand as derived
            ' table Q; any other ORDER BY text stays. The result starts with the bare column name,
            ' which lets ComparativoAlbFra prefix it with F. and CorrigeSqlListado put it after
            ' WHERE.
            Return "COD_FACTURA IN (SELECT COD_FACTURA FROM (" & UltimaSql.Replace(" ORDER BY FECHA,COD_FACTURA", "") & ") Q)"
        End Function

        ''' <summary>
        ''' An empty code means no invoice is in focus. The list reloads only when Duplicar returns
        ''' a non-empty string, so an empty return leaves the grid as it was.
        ''' </summary>
        Private Sub MenuActualDuplicar_Click(sender As Object, e As EventArgs) Handles MenuActualDuplicar.Click
            Dim Cod As String = Actual()
            If Cod <> "" AndAlso Doc.Fra.Duplicar(EsCompra, Cod) <> "" Then RehacerLista()
        End Sub

        ' The invoices of the selection go into the first one (same third party).
        Private Sub AgruparFrasMenuItem_Click(sender As Object, e As EventArgs) Handles AgruparFrasMenuItem.Click
            ' With selection {A, B, C}, B and then C are merged into A. A False from Agrupar stops
            ' the loop, but A is still recalculated and the list reloaded, so merges already done
            ' remain. With fewer than two invoices there is nothing to group.
            Dim S() As String = Seleccion()
            If S.Length < 2 Then Exit Sub
            For i As Integer = 1 To S.Length - 1
                If Not Doc.Fra.Agrupar(EsCompra, S(0), S(i)) Then Exit For
            Next
            Doc.Fra.Calcular(EsCompra, S(0), True)
            RehacerLista()
        End Sub

        Private Sub RegistrarCobroMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrarCobroMenuItem.Click
            Dim Cod As String = Actual()
            ' A True from PantallaCobro is the only thing that triggers the reload.
            If Cod <> "" AndAlso Doc.Fra.PantallaCobro(EsCompra, Cod, 0) Then RehacerLista()
        End Sub

        Private Sub ImprimirReciboMenu_Click(sender As Object, e As EventArgs) Handles ImprimirReciboMenu.Click
            Dim Cod As String = Actual()
            ' Each print gets a fresh print configuration.
            If Cod <> "" Then Doc.Fra.ImprimirReciboDX(EsCompra, Cod, New DrameZa.ControlImpresion.ConfiguracionImpresion)
        End Sub

        Private Sub ImprimirRecibosMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirRecibosMenuItem.Click
            ' The loop stops at the first receipt that fails to print, and the rest of the
            ' selection stays unprinted. The grid is not reloaded.
            For Each Cod In Seleccion()
                If Not Doc.Fra.ImprimirReciboDX(EsCompra, Cod, New DrameZa.ControlImpresion.ConfiguracionImpresion) Then Exit For
            Next
        End Sub

        Private Sub SeleccionEnviarPorEmailMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionEnviarPorEmailMenuItem.Click
            Dim S() As String = Seleccion()
            ' The whole selection goes to EnviarPorEmail in one call; an empty selection makes no
            ' call.
            If S.Length > 0 Then Doc.Fra.EnviarPorEmail(EsCompra, S)
        End Sub

        Private Sub SeleccionAsignarCuentas_Click(sender As Object, e As EventArgs) Handles SeleccionAsignarCuentas.Click
            ' Each invoice is handled on its own; no result is checked and the grid is not
            ' reloaded.
            For Each Cod In Seleccion()
                Doc.Fra.ColocarCuentas(TablaCab, TablaLin, Cod, EsCompra)
            Next
        End Sub

        Private Sub ReasignarCodigosEstadisticosMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarCodigosEstadisticosMenuItem.Click
            ' Like the accounts above: one call per invoice, no stop and no reload.
            For Each Cod In Seleccion()
                Doc.Fra.ColocarCodigosEstadisticos(Cod, TablaCab, TablaLin)
            Next
        End Sub

        ' An invoice already exported (FECHA_EXP) is told and not sent again until its mark is taken off.
        Private Sub ExportarFacturasMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarFacturasMenuItem.Click
            ' Already exported invoices are skipped, with the message handed to EstaExportada. A
            ' failed export ends the loop, and the list is reloaded either way.
            For Each Cod In Seleccion()
                If Doc.Fra.EstaExportada(EsCompra, Cod, True, "No se exporta de nuevo: quite antes su marca de exportada.") Then Continue For
                If Not Doc.Fra.Exportar(EsCompra, Cod) Then Exit For
            Next
            RehacerLista()
        End Sub

        ' The export mark is FECHA_EXP (Doc.Fra.EstaExportada).
        Private Sub QuitarMarcasDeExportadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitarMarcasDeExportadasToolStripMenuItem.Click
            Dim S() As String = Seleccion()
            ' OrElse checks the selection first, so an empty selection asks no question; nothing
            ' changes without a Yes.
            If S.Length = 0 OrElse MsgBox("¿Quitar las marcas de exportadas?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            For Each Cod In S
                ' Each invoice gets its own parameterized UPDATE, which clears both the date and
                ' the user of the export.
                _Sesion.Db.EjecutarSqlParametros("UPDATE " & TablaCab & " SET FECHA_EXP=NULL,USU_EXP=NULL WHERE COD_FACTURA={0}", {Cod})
            Next
            RehacerLista()
        End Sub

        Private Sub CambiarValorDeCampoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarValorDeCampoToolStripMenuItem.Click
            Dim Campo As String = ""
            ' AndAlso means a cancelled input box makes no change. The typed field name is applied
            ' by CambiarSeleccion to the grid's selection, keyed by COD_FACTURA, and a count of 0
            ' skips the reload.
            If StrInputBox("Campo cuyo valor desea cambiar", Campo, False, False, "", False, False, False, False) AndAlso
               Datos.CambiarSeleccion(_StrGrid.Seleccion, TablaCab, Campo, "", True, "", "", "COD_FACTURA") > 0 Then RehacerLista()
        End Sub

        Private Sub AsignarAgenciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarAgenciaToolStripMenuItem.Click
            ' T is never shown. It only carries the agency that SeleccionarAgencia picks, and its
            ' text becomes the AGENCIA value for the selection.
            Dim T As New TextBox
            If Datos.Terceros.SeleccionarAgencia(T, False) <> "" AndAlso
               Datos.CambiarSeleccion(_StrGrid.Seleccion, TablaCab, "AGENCIA", "Agencia", True, T.Text, "", "COD_FACTURA") > 0 Then RehacerLista()
        End Sub

        ' The same, on the invoice numbers typed (separated by ;).
        Private Sub HerramientasAsignarAgenciaMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasAsignarAgenciaMenuItem.Click
            Dim Cods As String = ""
            Dim T As New TextBox
            ' A cancel or an empty answer stops here, before the agency is asked for.
            If Not StrInputBox("Números de factura (separados por ;)", Cods, False, False, "", False, False, False, False) OrElse Cods = "" Then Exit Sub
            If Datos.Terceros.SeleccionarAgencia(T, False) = "" Then Exit Sub
            ' WHERE 1=1 lets the clause that DimeFiltroSucesivo builds from the ;-separated
            ' numbers be appended directly. The agency is the only parameter, {0}.
            _Sesion.Db.EjecutarSqlParametros("UPDATE " & TablaCab & " SET AGENCIA={0} WHERE 1=1" & _Sesion.Db.SQL.DimeFiltroSucesivo("", "COD_FACTURA", Cods, False, False, ";"), {T.Text})
            RehacerLista()
        End Sub

        Private Sub IntrTipEntAMenuItem_Click(sender As Object, e As EventArgs) Handles IntrTipEntAMenuItem.Click
            ' Same pattern as CambiarValorDeCampo, with the field fixed to INTRA_CODENTA and its
            ' caption given.
            If Datos.CambiarSeleccion(_StrGrid.Seleccion, TablaCab, "INTRA_CODENTA", "Código de tipo de entrega", True, "", "", "COD_FACTURA") > 0 Then RehacerLista()
        End Sub

        ' The selected sales invoices written one after another to the INVOIC file (GrabaFraEdi);
        ' each written one gets its EDI date, which GrabaFraEdi asks about the next time.
        Private Sub EdiMenuItem_Click(sender As Object, e As EventArgs) Handles EdiMenuItem.Click
            Dim S() As String = Seleccion()
            If S.Length = 0 Then Exit Sub
            ' An empty name means the save dialog was cancelled.
            Dim Archivo As String = SW.Util.FormGuardarArchivo("Archivo INVOIC a generar", "Invoic.asc", "Archivos INVOIC|*.asc")
            If Archivo = "" Then Exit Sub
            Dim FLista As New SW.FListaMensajes
            Dim FreeF As Integer = FreeFile()
            ' Append mode means that choosing an existing file adds these invoices after what it
            ' already holds.
            FileOpen(FreeF, Archivo, OpenMode.Append)
            Try
                For Each Cod In S
                    ' EDI_FECHA is set only for invoices that GrabaFraEdi reports as written. Its
                    ' messages collect in FLista, and the grid is not reloaded.
                    If GrabaFraEdi(Cod, FreeF, FLista) Then _Sesion.Db.EjecutarSqlParametros("UPDATE " & TablaCab & " SET EDI_FECHA={0} WHERE COD_FACTURA={1}", {Now, Cod})
                Next
            Finally
                ' The Finally releases the file number even if writing throws.
                FileClose(FreeF)
            End Try
            If FLista.TextoLineas() <> "" Then FLista.Show()
        End Sub

        Private Sub HerramientasImportarFrasMenu_Click(sender As Object, e As EventArgs) Handles HerramientasImportarFrasMenu.Click
            Doc.Fra.Importar(EsCompra)
            RehacerLista()
        End Sub

        Private Sub ContadoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresToolStripMenuItem.Click
            ' The counter codes differ by side and are passed as a single ;-joined string.
            Datos.Contadores.Mostrar(If(EsCompra, "FPC;FDC", "FPV;FD"))
        End Sub

        Private Sub OrigenDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrigenDeDatosToolStripMenuItem.Click
            DimeUltimaSQL(UltimaSql)
        End Sub

        Private Sub RiesgoTerceroMenuItem_Click(sender As Object, e As EventArgs) Handles RiesgoTerceroMenuItem.Click
            Dim DR As DataRow = Nothing
            ' Datos.Grid.Actual fills DR with the focused row and returns its code. An empty code
            ' means no row, so the risk is checked only with a row in focus.
            If Datos.Grid.Actual(_StrGrid, DR) <> "" Then _ST.Core.Empresa.Clientes.ComprobarRiesgoCliente(DR("COD_TERCERO").ToString, True)
        End Sub

        Private Sub CreditoTerceroMenuItem_Click(sender As Object, e As EventArgs) Handles CreditoTerceroMenuItem.Click
            Dim DR As DataRow = Nothing
            If Datos.Grid.Actual(_StrGrid, DR) = "" Then Exit Sub
            Dim F As New SW.FGrDatos
            ' The company and the third party are both quoted with PonComillas, filtering
            ' TB_CREDITOS rows by both.
            F.MostrarLista(_Sesion.Db, "SELECT * FROM TB_CREDITOS WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) &
                           " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(DR("COD_TERCERO").ToString), "CREDITO Y CAUCIÓN", False, False, False, False, False, Nothing)
        End Sub

        Private Sub RecalcularRiestgoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularRiestgoToolStripMenuItem.Click
            ' This recalculates through the sales invoices' object whichever side the list shows,
            ' and the grid is not reloaded.
            _ST.Core.Empresa.Docs.FraV.FraVCalculaRiesgos()
        End Sub

        ' The delivery notes that make the invoice in focus, or those of the list.
        Private Sub VerAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles VerAlbaranesMenuItem.Click, VerAlbaranesToolStripMenuItem.Click
            ' W starts as the whole filtered list. Only the ToolStrip item narrows it to the
            ' invoice in focus, and with none in focus it does nothing.
            Dim W As String = FiltroActual()
            If sender Is VerAlbaranesToolStripMenuItem Then
                Dim Cod As String = Actual()
                If Cod = "" Then Exit Sub
                W = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(Cod)
            End If
            Dim F As New SW.FGrDatos
            ' Notes are matched on the side's column against TablaCab's COD_FACTURA. On purchases,
            ' for example, the filter reads COD_FRA IN (SELECT COD_FACTURA FROM the header table
            ' WHERE W).
            F.MostrarLista(_Sesion.Db, "SELECT * FROM " & TablaAlbaranes() & " WHERE " & ColumnaFactura() & " IN (SELECT COD_FACTURA FROM " & TablaCab & " WHERE " & W & ")", "Albaranes de las facturas", False, False, False, False, False, Nothing)
        End Sub

        ' The base of each listed invoice beside the sum of its delivery notes' bases (only those
        ' that differ for DiferenciasAlbFra).
        Private Sub ComparativoAlbFraMenuItem_Click(sender As Object, e As EventArgs) Handles ComparativoAlbFraMenuItem.Click, DiferenciasAlbFraMenuItem.Click
            ' The inner JOIN leaves out invoices with no delivery notes. F.BASE_EUR is in the
            ' GROUP BY so it can sit beside SUM(A.BASE_EUR).
            Dim Sql As String = "SELECT F.COD_FACTURA,F.COD_TERCERO,F.RAZON_SOCIAL,F.BASE_EUR AS BASE_FRA,SUM(A.BASE_EUR) AS BASE_ALB" &
                                " FROM " & TablaCab & " F JOIN " & TablaAlbaranes() & " A ON A." & ColumnaFactura() & "=F.COD_FACTURA" &
                                " WHERE F." & FiltroActual() &
                                " GROUP BY F.COD_FACTURA,F.COD_TERCERO,F.RAZON_SOCIAL,F.BASE_EUR"
            ' Rounding the difference to two decimals hides sub-cent gaps. Bases of 100.00 and
            ' 100.004 differ by -0.004, which rounds to 0, so the invoice is not listed.
            If sender Is DiferenciasAlbFraMenuItem Then Sql &= " HAVING ROUND(F.BASE_EUR-SUM(A.BASE_EUR),2)<>0"
            Dim F As New SW.FGrDatos
            F.MostrarLista(_Sesion.Db, Sql & " ORDER BY F.COD_FACTURA", "Albaranes y facturas", False, False, False, False, False, Nothing)
        End Sub

        Private Sub ExportarArchivoTextoMenu_Click(sender As Object, e As EventArgs) Handles ExportarArchivoTextoMenu.Click
            ' The side code (FC or FV) and the filtered list are passed to ExportarAArchivoTexto.
            ExportarAArchivoTexto(If(EsCompra, "FC", "FV"), FiltroActual(), "", 0)
        End Sub

        Private Sub ListadosStrInformesMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosStrInformesMenuItem.Click
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme(If(EsCompra, "FC", "FV"), FiltroActual(), Nothing)
        End Sub

        Private Sub ExportarStrGeneradorArchivosMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarStrGeneradorArchivosMenuItem.Click
            ' The default format is the side's configuration parameter. The user may change it,
            ' and cancelling the box stops the export.
            Dim Formato As String = _ST.Core.ParametroConfiguracion(If(EsCompra, "FraCFmtExportacion", "FraVFmtExportacion"))
            If Not StrInputBox("Formato de exportacion:", Formato, False, False, "", False, False, False, False) Then Exit Sub
            Dim GA As New StrGeneradorArchivos.ClGeneradorArchivos
            GA.EjecutarPlantilla(_Sesion.Db, Formato, FiltroActual(), False, "", "", "", "")
        End Sub

        Private Sub ActualEditarNexus_Click(sender As Object, e As EventArgs) Handles ActualEditarNexus.Click
            Dim Cod As String = Actual()
            ' In a single-line If the colon keeps both statements under the condition, so the
            ' reload also happens only with an invoice in focus.
            If Cod <> "" Then Doc.Fra.EditarCamposCabecera(Cod, EsCompra) : RehacerLista()
        End Sub

        ' The lines of the invoice in focus, in the lower grid of SplitC (shown from the start:
        ' the item comes checked), and hidden when unchecked.
        Private Sub VerLineasMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles VerLineasMenuItem.CheckedChanged, GridView1.FocusedRowChanged
            ' This handler runs both on the menu's check and on focus moves in GridView1, so the
            ' lines follow the focused invoice. Nothing happens until FormCargado is True.
            If Not FormCargado Then Exit Sub
            SplitC.Panel2Collapsed = Not VerLineasMenuItem.Checked
            If Not VerLineasMenuItem.Checked Then Exit Sub
            ' The lines grid manager is created on first use and then reused.
            If _StrGridLin Is Nothing Then _StrGridLin = New DorraLor.XtraGridManager(GridLineas, _Sesion.Db, If(EsCompra, "StrT_FraCLin", "StrT_FraVLin"), "", "")
            Dim Cod As String = Datos.Grid.Actual(_StrGrid, Nothing)
            ' The lines are ordered by NUM_LINEA.
            _StrGridLin.RellenaLista("SELECT * FROM " & TablaLin & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(Cod) & " ORDER BY NUM_LINEA")
            LNLineas.Text = Format(_StrGridLin.GridV.RowCount, "")
        End Sub

        Private Sub TSerie_TextChanged(sender As Object, e As EventArgs) Handles TSerie.TextChanged, TFecha_1.TextChanged
            ' Each change of the series or of TFecha_1 reloads the list, so typed text reloads it
            ' once per keystroke.
            RehacerLista()
        End Sub

        ' The exercise box: a double click picks one of the exercises the invoices have.
        Private Sub TEjercicio_DoubleClick(sender As Object, e As EventArgs) Handles TEjercicio.DoubleClick
            ' An empty result means nothing was chosen, and the box and list stay as they were.
            Dim Ejercicio As String = _Sesion.Db.WPantalla_SeleccionarUnDato("SELECT DISTINCT EJERCICIO FROM " & TablaCab & " WHERE EJERCICIO IS NOT NULL ORDER BY EJERCICIO", "Seleccione ejercicio")
            If Ejercicio <> "" Then TEjercicio.Text = Ejercicio : RehacerLista()
        End Sub

        Private Sub TSerie_DoubleClick(sender As Object, e As EventArgs) Handles TSerie.DoubleClick
            Doc.SeleccionarSerie(If(EsCompra, "FPC", "FPV"), TSerie)
        End Sub

        Private Sub TDelegacion_DoubleClick(sender As Object, e As EventArgs) Handles TDelegacion.DoubleClick
            _ST.Core.Empresa.Delegaciones.Seleccionar(False, TDelegacion)
        End Sub

        ' The links (vínculos) of the invoice in focus, in the right panel while it is open, as the
        ' delivery-note lists show theirs.
        Private Sub SplitCCabVinculos_SplitGroupPanelCollapsed(sender As Object, e As EventArgs) Handles SplitCCabVinculos.SplitGroupPanelCollapsed, GridView1.SelectionChanged
            ' The links are refreshed only while the panel is open. Handling SelectionChanged
            ' keeps them in step with the grid.
            If FormCargado AndAlso Not SplitCCabVinculos.Collapsed Then _ST.Core.Empresa.Docs.RefrescarVinculos(SplitCCabVinculos, _StrGrid, If(EsCompra, _ST.Core.Empresa.Docs.FraC, _ST.Core.Empresa.Docs.FraV))
        End Sub

        ' The branch typed: its name beside it, and the list of its invoices.
        Private Sub TDelegacion_Leave(sender As Object, e As EventArgs) Handles TDelegacion.Leave
            ' An empty branch clears the name without a lookup; the list reloads in both cases.
            LDelega.Text = If(TDelegacion.Text = "", "", _ST.Core.Empresa.Delegaciones.DimeNombre_Y_Mas(TDelegacion.Text))
            RehacerLista()
        End Sub

        ' The selected invoices written one after another to the accounting file in the format
        ' asked (Doc.Fra.Contabilidad: 1 Contaplus, 2 KrFinances, 4 KrFinances 4), one entry each
        ' from the number asked; each one written gets the posted mark (CH_CONTA).
        Private Sub ContabilizarMenuItem_Click(sender As Object, e As EventArgs) Handles ContabilizarMenuItem.Click
            Dim S() As String = Seleccion()
            If S.Length = 0 Then Exit Sub
            ' Both input boxes start from 1, and cancelling either one stops before any file is
            ' chosen.
            Dim Tipo As String = "1", Asiento As String = "1"
            If Not StrInputBox("Formato (1 Contaplus, 2 KrFinances, 4 KrFinances 4)", Tipo, True, False, "", False, False, False, False) Then Exit Sub
            If Not StrInputBox("Primer número de asiento", Asiento, True, False, "", False, False, False, False) Then Exit Sub
            Dim Archivo As String = SW.Util.FormGuardarArchivo("Archivo de contabilidad a generar", "CONTABIF.TXT", "Archivos de texto|*.txt")
            If Archivo = "" Then Exit Sub
            Dim FLista As New SW.FListaMensajes
            ' N advances only for invoices that Exportar reports as written. Starting at 100 with
            ' three invoices where the second fails gives entries 100, then 101 for the third.
            Dim N As Integer = CInt(Asiento), T As Integer = CInt(Tipo)
            Dim FreeF As Integer = FreeFile()
            ' Append mode keeps what an existing file holds.
            FileOpen(FreeF, Archivo, OpenMode.Append)
            Try
                For Each Cod In S
                    ' The loop does not stop on a failure; each invoice is tried.
                    If Doc.Fra.Contabilidad.Exportar(FreeF, TablaCab, Cod, N, T, FLista) Then N += 1
                Next
            Finally
                FileClose(FreeF)
            End Try
            If FLista.TextoLineas() <> "" Then FLista.Show()
            RehacerLista()
        End Sub

        ' The posted mark taken off the selection (or the invoice in focus), so it can be posted again.
        Private Sub DescontabilizarMenuItem_Click(sender As Object, e As EventArgs) Handles DescontabilizarMenuItem.Click, DescontabilizarToolStripMenuItem.Click
            ' The ToolStrip item gives {""} when no invoice is in focus, which the S(0) check
            ' catches.
            Dim S() As String = If(sender Is DescontabilizarToolStripMenuItem, {Actual()}, Seleccion())
            If S.Length = 0 OrElse S(0) = "" OrElse MsgBox("¿Descontabilizar " & S.Length & " facturas?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            For Each Cod In S
                ' This clears the posted flag together with its date and user.
                _Sesion.Db.EjecutarSqlParametros("UPDATE " & TablaCab & " SET CH_CONTA=0,FECHA_CONTA=NULL,USUARIO_CONTA=NULL WHERE COD_FACTURA={0}", {Cod})
            Next
            RehacerLista()
        End Sub

        ' The selected invoices moved (Doc.Fra.Mover: header, lines, summary and details) to the
        ' same tables of the company chosen, and taken out of this one.
        Private Sub MoverAOtrasTablasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoverAOtrasTablasToolStripMenuItem.Click
            Dim S() As String = Seleccion()
            If S.Length = 0 Then Exit Sub
            ' An empty company means the choice was cancelled.
            Dim Empresa As String = _ST.Empresa.DimeEmpresa(FEmpresaSeleccionar.AccionesSeleccionEmpresa.TraspasarDatos, "Empresa de destino")
            If Empresa = "" Then Exit Sub
            If MsgBox("¿Mover " & S.Length & " facturas a la empresa " & Empresa & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' This is a separate direct connection to the destination company, built from its
            ' connection in Sistema.Empresa.
            Dim Db As New SW.__DB(SL.__DB.TiposConexion.AccesoDirecto, _ST.Core.Sistema.Empresa.Conexion(Empresa), Empresa, Nothing, "", "", 45, Empresa)
            ' The colon keeps both the message and Exit Sub under the condition.
            If Not Db.Conectar Then MsgBox("Error conectando empresa:" & Empresa) : Exit Sub
            For Each Cod In S
                ' The first failed move ends the loop. Invoices already moved stay in the
                ' destination, and the list is reloaded either way.
                If Not Doc.Fra.Mover(_Sesion.Db, Db, Cod, EsCompra, True) Then MsgBox("No se pudo mover la factura " & Cod) : Exit For
            Next
            RehacerLista()
        End Sub

        Private Sub TFormaPago_DoubleClick(sender As Object, e As EventArgs) Handles TFormaPago.DoubleClick
            Datos.FormasPago.Seleccionar(TFormaPago)
        End Sub

        Private Sub TMedioPago_DoubleClick(sender As Object, e As EventArgs) Handles TMedioPago.DoubleClick
            Datos.FormasPago.MediosPago.Seleccionar(TMedioPago)
        End Sub

        ' A number typed in "from" is also the "to" when that is empty.
        Private Sub TNumero_0_Leave(sender As Object, e As EventArgs) Handles TNumero_0.Leave, TNumeroD_0.Leave
            ' Typing 120 in TNumero_0 with TNumero_1 empty sets TNumero_1 to 120, a one-number
            ' range; a "to" already typed is kept. TNumeroD_0 pairs with TNumeroD_1 in the same
            ' way.
            Dim Hasta As TextBox = If(sender Is TNumero_0, TNumero_1, TNumeroD_1)
            If Hasta.Text = "" Then Hasta.Text = DirectCast(sender, TextBox).Text
        End Sub

    End Class

End Namespace
