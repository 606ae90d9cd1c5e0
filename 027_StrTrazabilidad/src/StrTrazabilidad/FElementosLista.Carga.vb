' Sets up and drives the element list screen of FElementosLista. The Load handler gates menus by
' permission and configuration, fills the filter combos, wires F12 selection on the lookup boxes
' and builds the grid manager and the list-printing helper. It then turns the FiltroInicial string
' into filter-control values through ColocaDatosFiltroInicial. Date boxes share arrow-key handlers
' and have calendar buttons, and the material and location buttons open lookup screens. Two menu
' handlers assign an operator by scanning and delete the selected elements; the deletion reads IDs
' from Seleccion and refreshes the list with RellenaLV afterwards.
Imports SL
Imports SW
Imports SW.Form
Imports StrLib
Imports NorsaNia
Imports DevExpress.XtraGrid
Imports DorraLor
Imports StrTrazabilidad.StrT
Imports StrTrazabilidad.StrT.Core
Imports CalriRia.Core.Elementos
Imports CalriRia.Core.Elementos.TiposElementos
Imports CalriRia.Core.Entorno
Imports StrTrazabilidad.StrT.Core.Sistema
Imports CalriRia.Core.Herramientas
Imports CalriRia.Core.Herramientas.Listados
Imports CalriRia.Core.Herramientas.Informes
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form


#Region "Botones comando"
    ''' <summary>
    ''' Order matters here: combos and defaults are filled before ColocaDatosFiltroInicial runs, so
    ''' values taken from the initial filter overwrite those defaults, and the data-table selector
    ''' is set last. Any exception stops the remaining steps and is only reported through
    ''' Util.MostrarError, leaving the form partly configured.
    ''' </summary>
    Private Sub FElementosLista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Without the ACCESO_DEPOSITO permission for the current profile, the move-to-deposit
            ' menu entry is disabled and the deposit check box is hidden; with it, both keep their
            ' designer state.
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO", False) = False Then
                SeleccionPasarADepositoMenuItem.Enabled = False
                ChDeposito.Visible = False
            End If

            ' Only for this one company code is the sublot label renamed; every other company
            ' keeps the designer text.
            If _ST.Core.Sistema.Empresa.Codigo = "CARP" Then
                LSublote.Text = "Picada/sublote"
            End If

            ' The toolbar label shows the configured name of the weighings table.
            TST_Tabla.Text = _ST.Core.ParametroConfiguracion("TablaPesadas")
            ' Colocamos los eventos principales de selección 
            TArticulo.ColocarEventosSeleccionarF12()
            StrT.Datos.Articulos.menuContextual(TArticulo)
            Me.TUbicacion.ColocarEventosSeleccionarF12()
            Me.TMarca.ColocarEventosSeleccionarF12()
            Me.TOperario.ColocarEventosSeleccionarF12()
            Me.TProveedor.ColocarEventosSeleccionarF12()
            Me.TSeriePr.ColocarEventosSeleccionarF12()
            Me.TSeriePrOrigen.ColocarEventosSeleccionarF12()
            Me.TSeriePrDestino.ColocarEventosSeleccionarF12()
            Me.TDespiece.ColocarEventosSeleccionarF12()
            Me.TDestinoTipoTransf.ColocarEventosSeleccionarF12()
            Me.TDestinoProceso.ColocarEventosSeleccionarF12()
            Me.TOrigenTipoTransf.ColocarEventosSeleccionarF12()
            Me.TOrigenProceso.ColocarEventosSeleccionarF12()
            Me.TFechaMatanzaDesde.ColocarEventosSeleccionarF12()
            Me.TFechaMatanzaHasta.ColocarEventosSeleccionarF12()
            Me.TFCadDesde.ColocarEventosSeleccionarF12()
            Me.TFCadHasta.ColocarEventosSeleccionarF12()
            Me.TFPrefDesde.ColocarEventosSeleccionarF12()
            Me.TFPrefHasta.ColocarEventosSeleccionarF12()


            ' Inicializamos el control de la rejilla
            _StrGrid = New XtraGridManager(Me.GridControl1, _Sesion.Db, "StrT_Elem", "", "")


            ' The list helper is bound to the CoLista combo and the print menu, with
            ' CorrigeSqlListado passed to it as a delegate; the object is kept only in this local
            ' variable.
            Dim ListadoLista As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, Me.CoLista, CalriRia.__Core.__Herramientas.__Listados.Tipos.Seleccion, Me.ImprimirMenuItem, AddressOf CorrigeSqlListado, NorsaNia.__Listados.TiposMenus.Ninguno, False)


            ' Rellenamos el combo de orígenes
            Dim Sql As String = "SELECT 'PE-'+Etapa AS Origen FROM " + _Sesion.Db.SQL.ColocarPrefijoTabla("TbEtapas")
            ' The same query, with each stage prefixed by 'PE-', fills both the origin-detail and
            ' destination-detail combos; ColocarPrefijoTabla supplies the table name's prefix.
            _Sesion.Db.Combo_Rellenar(Sql, Me.CoOrigenDetalle, 15, True)
            ' Rellenamos el combo de destino 
            _Sesion.Db.Combo_Rellenar(Sql, Me.CoDestinoDetalle, 15, True)
            ' Rellenamos el combo de Orígen y Destino 
            RellenaComboOrigen(Me.CoOrigen, True)
            RellenaComboDestino(Me.CoDestino)
            ' Rellenamos Bloquedos 
            Me.CoBloqueado.Items.Add("Si")
            Me.CoBloqueado.Items.Add("No")
            Me.CoBloqueado.Items.Add("Todos")
            Me.CoBloqueado.SelectedIndex = 2
            ' Rellenamos Situación 
            Me.CoSituacion.Items.Add("Provisional")
            Me.CoSituacion.Items.Add("Definitivos")
            Me.CoSituacion.Items.Add("Todos")
            Me.CoSituacion.SelectedIndex = 1
            ' Rellenamos el combo estado
            Me.CoEstado.Items.Add("")
            Me.CoEstado.Items.Add("Fresco")
            Me.CoEstado.Items.Add("Congelado")
            ' Index 0 is the blank entry, so no state is chosen by default.
            Me.CoEstado.SelectedIndex = 0
            Me.CoPrecios.Items.Add("Todos")
            Me.CoPrecios.Items.Add("Sin precio coste")
            Me.CoPrecios.Items.Add("Sin precio venta")
            Me.CoPrecios.SelectedIndex = 0

            Me.CoFinalizado.Items.Add("Todos")
            Me.CoFinalizado.Items.Add("Pte.Finalizar")
            Me.CoFinalizado.Items.Add("Finalizados")
            Me.CoFinalizado.SelectedIndex = 0

            ' MP_EditarPesadas is read as an integer: 0 disables the element, selection and tools
            ' menus plus the delete and edit buttons; any other value enables them explicitly,
            ' overriding the designer state.
            If _ST.Core.ParametroConfiguracion("MP_EditarPesadas").A_Integer = 0 Then
                Me.ElementoActualMenuItem.Enabled = False
                Me.SeleccionMenuItem.Enabled = False
                Me.HerramientasMenuItem.Enabled = False
                Me.TSB_Borrar.Enabled = False
                Me.TSB_Editar.Enabled = False
            Else
                Me.ElementoActualMenuItem.Enabled = True
                Me.SeleccionMenuItem.Enabled = True
                Me.HerramientasMenuItem.Enabled = True
                Me.TSB_Borrar.Enabled = True
                Me.TSB_Editar.Enabled = True
            End If

            ' Runs after the defaults above, so any field named in FiltroInicial replaces them;
            ' the Boolean result is not used.
            ColocaDatosFiltroInicial(FiltroInicial)


            ' Printable lists for the "PR" key are loaded into the same print menu the list helper
            ' was given.
            StrT.Informes.ListasEnPantalla.CargaMenuListados("PR", Me.ImprimirMenuItem)

            ' Rellenamos la tabla abierta
            Me.TSC_TablaDatos.Items.Add("Tabla Inicial")
            ' The position of each entry is its index; index 0, "Tabla Inicial", is the one
            ' selected at the end of Load.
            Me.TSC_TablaDatos.Items.Add("Tabla Backup")
            Me.TSC_TablaDatos.Items.Add("Vista Almacén")
            Me.TSC_TablaDatos.Items.Add("Vista Almacén MP")
            Me.TSC_TablaDatos.Items.Add("Vista Almacén PT")
            Me.TSC_TablaDatos.Items.Add("Vista MP")
            Me.TSC_TablaDatos.Items.Add("Vista PT")
            Me.TSC_TablaDatos.Items.Add("Vista Recepción")
            Me.TSC_TablaDatos.Items.Add("Vista Expedición")
            Me.TSC_TablaDatos.Items.Add("Tabla usuario")
            Me.TSC_TablaDatos.Items.Add("Tabla Auxiliares")

            ' "Procesados" is appended only when processed elements exist, so it is always the
            ' last entry; otherwise the two menu items that change processed data are hidden.
            If _ST.Core.Empresa.ProduccionElementos.ElementosProcesados.ExistenElementosProcesados Then
                Me.TSC_TablaDatos.Items.Add("Procesados")
            Else
                Me.SelCambiarValorDeCampoProcesadosMenuItem.Visible = False
                Me.ModificarTablaDatosProcesadosMenuItem.Visible = False
            End If

            ' Each grouping flag can only turn its control on; a false value leaves the control as
            ' designed.
            If _ST.Core.ParametroConfiguracion("RolAgrupado").A_Boolean Then
                RaAgrupados.Checked = True
            End If
            If _ST.Core.ParametroConfiguracion("RolAgrupPorArtCajas").A_Boolean Then
                ChAgruparArtCaja.Checked = True
            End If
            If _ST.Core.ParametroConfiguracion("RolAgrupPorArtPale").A_Boolean Then
                ChAgruparArtPalet.Checked = True
            End If

            ' The lot-declaration entry is visible exactly when the company reports EsECM.
            Me.DeclararLotesEnSGIMenuItem.Visible = _ST.Core.Sistema.Empresa.EsECM

            ' The saved list name is placed in CoLista only in ungrouped mode; with RolAgrupado
            ' set the combo keeps what it had.
            If RaAgrupados.Checked = False Then
                Dim Lista As String = _ST.Core.ParametroConfiguracion("ListaRol")
                SW.Form.Control.Combo.Situar(Me.CoLista, Lista)
            End If

            ' Chosen last, once the filters and grouping options are already in place.
            Me.TSC_TablaDatos.SelectedIndex = 0
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Recursively reads an SQL-like condition string and copies recognised field values into the
    ''' filter controls. Text is upper-cased, a leading "AND " is dropped, and parenthesised groups
    ''' and " AND " joins are split into separate calls. Each remaining "field = value" piece is
    ''' matched by field name, unknown fields are ignored, and an exception is reported and ends
    ''' parsing.
    ''' </summary>
    Private Function ColocaDatosFiltroInicial(ByVal Filtro As String) As Boolean
        Try
            ' The loop ends only when Filtro becomes empty or a parenthesised group returns, so
            ' every pass depends on the steps below shortening Filtro.
            Do While Filtro <> ""

                ' Upper-casing applies to the values too, so text written to the controls is upper
                ' case; for example 'ca%' becomes 'CA%'.
                Filtro = Filtro.Trim.ToUpper
                ' The length test keeps Substring(0, 4) in range; "AND" on its own is not
                ' stripped.
                If Filtro.Length > 4 Then
                    If Filtro.Substring(0, 4) = "AND " Then
                        Filtro = Filtro.Substring(4)
                    End If
                End If
                If Filtro.Length = 0 Then
                    Exit Do
                End If
                If Filtro.Substring(0, 1) = "(" Then
                    '(PROVEEDOR LIKE '%sa%' or PROVEEDOR LIKE '%ab$%') AND ART LIKE 'ca%'
                    Dim Texto As String = Filtro.STR_TextoEntreTexto("(", ")", 0)
                    ' Otro skips Texto plus its two parentheses. For "(X = 1) AND Y = 2" with
                    ' Texto "X = 1", Otro is " AND Y = 2", and the recursive call trims it and
                    ' drops the leading AND.
                    Dim Otro As String = Filtro.Substring(Texto.Length + 2)
                    ColocaDatosFiltroInicial(Texto)
                    ColocaDatosFiltroInicial(Otro)

                    ' Returning here ends this call; both halves were already handled by the
                    ' recursive calls.
                    Return True
                End If


                ' Worked split: for "ART = 'CA' AND MARCA = 'X'", InStr gives 11. Substring(0, 11)
                ' trimmed leaves "ART = 'CA'" for this pass, and Substring(15) passes "MARCA =
                ' 'X'" to a recursive call that is applied first.
                If InStr(Filtro, " AND ") > 0 Then
                    Dim Pos As Integer = InStr(Filtro, " AND ")
                    Dim F As String = Filtro
                    Filtro = F.Substring(0, Pos).Trim
                    F = F.Substring(Pos + 4).Trim
                    ColocaDatosFiltroInicial(F)
                End If
                ' A null entry date selects the in-warehouse location option, and the phrase is
                ' removed so it is not read as a field.
                If InStr(Filtro, "FECHA_ENTRADA IS NULL") > 0 Then
                    Me.RaUbicaAlmacen.Checked = True
                    Filtro = Filtro.Replace("FECHA_ENTRADA IS NULL", "")
                End If

                Dim Campo As String = SL.Datos.VCad(Filtro, "=")
                If InStr(Campo, ".") > 0 Then
                    SL.Datos.VCad(Campo, ".")
                End If
                ' An entry-date lower or upper bound goes to its own end of the range.
                If Campo.Trim = "FECHAENTRADA >" Then
                    Campo = "FECHAENTRADADESDE"
                ElseIf Campo.Trim = "FECHAENTRADA <" Then
                    Campo = "FECHAENTRADAHASTA"
                End If
                ' After the range checks, any remaining " >" or " <" is removed, so
                ' "FECHAPRODUCCION >" becomes FECHAPRODUCCION and fills both its Desde and Hasta
                ' boxes.
                Campo = Campo.Replace(" >", "")
                Campo = Campo.Replace(" <", "")
                Dim Dato As String = SL.Datos.VCad(Filtro, "  ")
                ' Quotes are stripped, so 'CA' is written as CA.
                Dato = Dato.Replace("'", "")
                Select Case Campo.ToUpper
                    Case "ID"
                        ' An ID is accepted only at exactly 13 characters; any other length leaves
                        ' TId unchanged.
                        If Len(Dato) = 13 Then
                            Me.TId.Text = Dato
                        End If
                    Case "COD_ARTICULO", "ARTICULO"
                        Me.TArticulo.Text = Dato
                    Case "COD_UBICACION"
                        Me.TUbicacion.Text = Dato
                    Case "DESTINO"
                        ' TRANSFORMACION and EXPEDICION each select their location option;
                        ' REAGRUPACION and any other value leave the options unchanged.
                        Select Case Dato
                            Case "TRANSFORMACION"
                                RaUbicaTransf.Checked = True
                            Case "REAGRUPACION"
                            Case "EXPEDICION"
                                RaUbicaVendido.Checked = True
                        End Select
                    Case "MARCA"
                        Me.TMarca.Text = Dato
                    Case "PARTIDAT"
                        TPartidaT.Text = Dato
                    ' A plain equality sets both ends of the range to the same value.
                    Case "FECHAENTRADA"
                        Me.TFechaEntradaDesde.Text = Dato
                        Me.TFechaEntradaHasta.Text = Dato
                    Case "FECHAENTRADADESDE"
                        Me.TFechaEntradaDesde.Text = Dato
                    Case "FECHAENTRADAHASTA"
                        Me.TFechaEntradaHasta.Text = Dato
                    Case "FECHAPRODUCCION"
                        Me.TFechaProduccionDesde.Text = Dato
                        Me.TFechaProduccionHasta.Text = Dato
                    Case "FECHAPRODUCCIONDESDE"
                        Me.TFechaProduccionDesde.Text = Dato
                    Case "FECHAPRODUCCIONHASTA"
                        Me.TFechaProduccionHasta.Text = Dato
                    Case "PEDIDOCOMPRA"
                        Me.TPedidoCompra.Text = Dato
                    Case "PEDIDOVENTA", "CODPEDIDOVENTA"
                        Me.TPedidoVenta.Text = Dato
                    Case "PROVEEDOR"
                        Me.TProveedor.Text = Dato
                    Case "CLIENTE"
                        Me.TCliente.Text = Dato
                    Case "ENALMACEN"
                        ' A value of 1 selects the warehouse option and 0 the transformation
                        ' option; other values change nothing.
                        Select Case Dato
                            Case "1"
                                RaUbicaAlmacen.Checked = True
                            Case "0"
                                RaUbicaTransf.Checked = True
                        End Select
                    Case "LOTEORIGEN"
                        Me.TLoteOrigen.Text = Dato
                    Case "LOTEDESTINO"
                        Me.TLoteDestino.Text = Dato
                    Case "TIPOTRORI"
                        Me.TOrigenTipoTransf.Text = Dato
                    Case "TIPOTRDES"
                        Me.TDestinoTipoTransf.Text = Dato
                    Case "PROCESOORI"
                        Me.TOrigenProceso.Text = Dato
                    Case "PROCESODES"
                        Me.TDestinoProceso.Text = Dato
                End Select
            Loop
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' One handler serves both entry-date boxes; the sender is cast to TextBox before the key is
    ''' passed on.
    ''' </summary>
    Private Sub TFechaEntradaDesde_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaEntradaHasta.KeyDown, TFechaEntradaDesde.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    Private Sub TFechaCreacionDesde_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaCreacionHasta.KeyDown, TFechaCreacionDesde.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub

    Private Sub TFechaMatanzaDesde_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaMatanzaHasta.KeyDown, TFechaMatanzaDesde.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub

    Private Sub TFechaProduccionDesde_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaProduccionHasta.KeyDown, TFechaProduccionDesde.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    Private Sub TFechaRecepcionDesde_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaRecepcionHasta.KeyDown, TFechaRecepcionDesde.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    Private Sub TFechaVentaDesde_KeyDown(sender As Object, e As KeyEventArgs) Handles TFechaVentaHasta.KeyDown, TFechaVentaDesde.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub

    ' material 
    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipoArticulo.Click
        ' Picks from TB_ART_TIPOS, showing TIPO and DESCRIPCION, with the TIPO column named as the
        ' value for TTipoArticulo.
        _ST.Core.Utilidades.Seleccionar(TTipoArticulo, "TIPO,DESCRIPCION", "TB_ART_TIPOS", "", "", "TIPO", "Seleccione tipo", True, Nothing, "")
    End Sub
    Private Sub BUbicacion_Click(sender As Object, e As EventArgs) Handles BUbicacion.Click
        ' The brace tokens are passed as given to the location selection screen, which is given
        ' TUbicacion to fill.
        _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionar(Me.TUbicacion, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub BFechaEntradaDesde_Click(sender As Object, e As EventArgs) Handles BFechaEntradaDesde.Click
        ' Each date button opens the calendar for its matching text box, and the Desde and Hasta
        ' buttons below follow the same pattern.
        Util.MostrarCalendario(Me.TFechaEntradaDesde, "")
    End Sub

    Private Sub BFechaEntradaHasta_Click(sender As Object, e As EventArgs) Handles BFechaEntradaHasta.Click
        Util.MostrarCalendario(Me.TFechaEntradaHasta, "")
    End Sub
    Private Sub BFechaCreacionDesde_Click(sender As Object, e As EventArgs) Handles BFechaCreacionDesde.Click
        Util.MostrarCalendario(Me.TFechaCreacionDesde, "")
    End Sub

    Private Sub BFechaCreacionHasta_Click(sender As Object, e As EventArgs) Handles BFechaCreacionHasta.Click
        Util.MostrarCalendario(Me.TFechaCreacionHasta, "")
    End Sub

    Private Sub BFechaRecepcionDesde_Click(sender As Object, e As EventArgs) Handles BFechaRecepcionDesde.Click
        Util.MostrarCalendario(Me.TFechaRecepcionDesde, "")
    End Sub

    Private Sub BFechaRecepcionHasta_Click(sender As Object, e As EventArgs) Handles BFechaRecepcionHasta.Click
        Util.MostrarCalendario(Me.TFechaRecepcionHasta, "")
    End Sub

    Private Sub BFechaMatanzaDesde_Click(sender As Object, e As EventArgs) Handles BFechaMatanzaDesde.Click
        Util.MostrarCalendario(Me.TFechaMatanzaDesde, "")
    End Sub

    Private Sub BFechaMatanzaHasta_Click(sender As Object, e As EventArgs) Handles BFechaMatanzaHasta.Click
        Util.MostrarCalendario(Me.TFechaMatanzaHasta, "")

    End Sub

    Private Sub BFechaProduccionDesde_Click(sender As Object, e As EventArgs) Handles BFechaProduccionDesde.Click
        Util.MostrarCalendario(Me.TFechaProduccionDesde, "")

    End Sub

    Private Sub BFechaProduccionHasta_Click(sender As Object, e As EventArgs) Handles BFechaProduccionHasta.Click
        Util.MostrarCalendario(Me.TFechaProduccionHasta, "")

    End Sub

    Private Sub BFechaVentaDesde_Click(sender As Object, e As EventArgs) Handles BFechaVentaDesde.Click
        Util.MostrarCalendario(Me.TFechaVentaDesde, "")

    End Sub

    Private Sub BFechaVentaHasta_Click(sender As Object, e As EventArgs) Handles BFechaVentaHasta.Click
        Util.MostrarCalendario(Me.TFechaVentaHasta, "")

    End Sub
#End Region
#Region "Menú"
    Private Sub AsignarOperarioMenu_Click(sender As Object, e As EventArgs) Handles AsignarOperarioMenu.Click
        Try
            Dim Listado As New FIdEscanear
            ' Opens the scan screen in operator-assignment mode with ELEM_RECEPCION, COD_PERSONAL
            ' and ID as its arguments.
            Listado.MostrarPantalla(FIdEscanear.TiposOperacion.AsignarOperario, "ELEM_RECEPCION", "COD_PERSONAL", "ID")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub SelAnularMenuItem_Click(sender As Object, e As EventArgs) Handles SelAnularMenuItem.Click
        Try
            ' Only the STR and SYSTEM users pass; anyone else gets the message and nothing is
            ' deleted.
            Select Case _ST.Usuario
                Case "STR", "SYSTEM"
                Case Else
                    MsgBox("Sólo el usuario STR puede borrar una selección")
                    Exit Sub
            End Select

            If MsgBox("¿Está seguro de que desea eliminar totalmente los elementos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim Ok As Integer = 0
            Dim Error0 As Integer = 0
            Dim FList = New FListaMensajes

            ' Column 0 of each selected row holds the element ID; empty IDs are skipped and
            ' counted neither as deleted nor as failed.
            For Each Rw As DataRow In Seleccion.Rows
                Dim IdBorrar As String = Rw.Item(0).ToString
                If IdBorrar <> "" Then
                    Dim ElError As String = ""
                    ' Worked count: with 5 selected rows, one empty ID and one failed delete, the
                    ' summary shows "3 registros borrados" and "1 FALLOS *****", and the failure
                    ' line carries that ID and its error text.
                    If _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdBorrar, False, ElError, False, False, False, True, "") Then
                        Ok += 1
                    Else
                        Error0 += 1
                        FList.NuevaLinea("Fallo borrando " & IdBorrar & "   " & ElError)
                    End If
                End If
            Next
            FList.NuevaLinea(Ok & " registros borrados")
            If Error0 > 0 Then
                FList.NuevaLinea(Error0 & " FALLOS *****")
            End If
            ' The message list is shown modally and disposed before RellenaLV refills the grid
            ' after the deletions.
            FList.ShowDialog()
            FList.Dispose()
            RellenaLV()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

End Class
End Namespace
