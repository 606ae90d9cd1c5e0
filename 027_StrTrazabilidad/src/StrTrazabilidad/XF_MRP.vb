' Manages MRP plans on one screen: it lists plan headers, the article lines of the selected plan,
' the movements of the selected line, and the plan's suggestion movements, each in its own grid.
' Load builds the four grid managers. The first Activated sets _FormCargado, and RellenaMRP will
' not query anything until that flag is set. RellenaMRP reloads according to the selected tab, and
' IdActual reads the current header row and copies its Id and name into two pairs of labels; the
' suggestion query later reads its Id back from LMrp2. Toolbar actions pass create, edit, cancel,
' reactivate, calculate, delete and print to _Sesion.MRP and then refresh the affected grids.
Namespace StrTrazabilidad
Public Class XF_MRP

#Region "Variables"

    ''' <summary>
    ''' Set to True on the first Activated and never cleared; RellenaMRP returns False while it is
    ''' still False, so nothing is queried before the form is first shown.
    ''' </summary>
    Private _FormCargado As Boolean

    ''' <summary>
    ''' Held for the life of the form after the Enter-to-tab and select-all-on-enter behaviours are
    ''' attached to it.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos

    ''' <summary>
    ''' The four managers (C = headers, L = lines, M = movements, S = suggestions) are created in
    ''' Load and emptied in FormClosing. The current row of C drives IdActual and the listing
    ''' filter, and the current row of L drives the movement query.
    ''' </summary>
    Private _StrGridC As DorraLor.XtraGridManager
    Private _StrGridL As DorraLor.XtraGridManager
    Private _StrGridM As DorraLor.XtraGridManager
    Private _StrGridS As DorraLor.XtraGridManager

#End Region


#Region "Form"

    Private Sub XF_MRP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            _Eventos = New SW.Form.__Eventos
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)

            ' The date field named here is the one CondicionSqlFechas filters on, under alias C,
            ' when headers are loaded.
            GrFecha.MostrarCampoFecha("Fecha")

            ' Each manager receives its grid, the session database and a layout key equal to the
            ' table it shows.
            _StrGridC = New DorraLor.XtraGridManager(GridCab, _Sesion.Db, "MRP_Cab", "Evdebex", "")
            _StrGridL = New DorraLor.XtraGridManager(GridLin, _Sesion.Db, "MRP_Lin", "Evdebex", "")
            _StrGridM = New DorraLor.XtraGridManager(GridMov, _Sesion.Db, "MRP_Mov", "Evdebex", "")
            _StrGridS = New DorraLor.XtraGridManager(GridSugerencias, _Sesion.Db, "MRP_Sug", "Evdebex", "")

            ' The option order matters: index 0/1/2 selects the WHERE clause in RellenaMRP_Cab and
            ' the button visibility in CoAnulacion_SelectedIndexChanged, so reordering the options
            ' changes both.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoAnulacion, {"Activos", "Anulados", "Todos"}, False, "Activos", False, False, False)

            ' Registers the MrpLinea listing on CoLista with CorrigeSqlListadoLineaActual as its
            ' callback, so the listing's SQL is rewritten against the current header before it
            ' runs.
            Dim o As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoLista, CalriRia.__Core.__Herramientas.__Listados.Tipos.MrpLinea, BSI_Listados, AddressOf CorrigeSqlListadoLineaActual)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub XF_MRP_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

            If Not _FormCargado Then
                _FormCargado = True
                Me.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Listing callback: replaces the table placeholders and restricts the query to the current
    ''' header. With header Id 15 selected, {Filtro} becomes "C.Id=15" and {WFiltro} becomes " WHERE
    ''' C.Id=15". With no header row, both use "0=1", so the listing returns no rows. Returns True
    ''' on success; after an exception the error is shown and the default False is returned.
    ''' </summary>
    Public Function CorrigeSqlListadoLineaActual(ByRef SSQL As String, Formatos_DS As String) As Boolean
        Try

            SSQL = SSQL.Replace("{C}", "MRP_Cab")
            SSQL = SSQL.Replace("{L}", "MRP_Lin")
            SSQL = SSQL.Replace("{M}", "MRP_Mov")
            SSQL = SSQL.Replace("{A}", "ARTICULOS")

            Dim VSQLFiltroMRP As String = ""

            ' The filter always ends up non-empty ("0=1" or "C.Id=n"), so the WHERE branch below
            ' is the one taken.
            If _StrGridC.FilaActual Is Nothing Then
                VSQLFiltroMRP = "0=1"
            Else
                ' Item(0) is C.Id because RellenaMRP_Cab selects Id as the first column; changing
                ' that column order breaks this filter.
                VSQLFiltroMRP = "C.Id=" & _StrGridC.FilaActual.Item(0).ToString
            End If
            SSQL = SSQL.Replace("{Filtro}", VSQLFiltroMRP)


            If VSQLFiltroMRP = "" Then
                SSQL = SSQL.Replace("{WFiltro}", "")
            Else
                SSQL = SSQL.Replace("{WFiltro}", " WHERE " & VSQLFiltroMRP)
            End If

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub XF_MRP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Empties the grids from the most dependent one (suggestions) back to the headers.
            _StrGridS.VaciarLista()
            _StrGridM.VaciarLista()
            _StrGridL.VaciarLista()
            _StrGridC.VaciarLista()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try

            Me.Close()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub XF_MRP_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F5
                    RellenaMRP()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function RellenaMRP() As Boolean
        Try
            ' Calls that arrive before the first Activated, including ones from events raised
            ' while Load runs, return here without touching the database.
            If Not _FormCargado Then Return False

            ' Tab 2 shows suggestions, tab 1 shows lines plus movements, and every other tab shows
            ' headers.
            Select Case XtraTabC.SelectedTabPageIndex
                Case 2
                    RellenaMRP_Sug()
                Case 1
                    ' Lines are refilled first because RellenaMRP_Mov reads _StrGridL.FilaActual,
                    ' and that row must come from the freshly loaded line grid.
                    RellenaMRP_Lin()
                    RellenaMRP_Mov()
                Case Else
                    RellenaMRP_Cab()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

#End Region

#Region "Funciones"

    Private Function RellenaMRP_Cab() As Boolean
        Try

            ' Id must remain the first column; CorrigeSqlListadoLineaActual reads it as Item(0).
            Dim VSql As String = "SELECT C.Id,C.Nombre,C.Fecha,C.Desde,C.Hasta,C.FechaCalculo,C.FechaCrea"
            VSql &= " FROM MRP_Cab C"
            ' Index 0 keeps rows whose FechaAnulacion is null (active), 1 keeps rows where it is
            ' set (cancelled), and anything else keeps all. WHERE 0=0 means every branch leaves a
            ' WHERE clause for the date condition appended next.
            Select Case CoAnulacion.SelectedIndex
                Case 0
                    VSql &= " WHERE FechaAnulacion IS NULL"
                Case 1
                    VSql &= " WHERE FechaAnulacion IS NOT NULL"
                Case Else
                    VSql &= " WHERE 0=0"
            End Select

            VSql &= GrFecha.CondicionSqlFechas(_Sesion.Db.TipoConexion, "C", True)

            Return _StrGridC.RellenaLista(VSql)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function RellenaMRP_Lin() As Boolean
        Try

            ' IdActual(True) warns when no header is selected and refreshes the MRP labels; an Id
            ' of 0 leaves the line grid empty.
            Dim VId As Integer = IdActual(True)
            If VId = 0 Then Return _StrGridL.VaciarLista

            ' Column order is relied on: RellenaMRP_Mov and the line buttons read Item(0) as L.Id
            ' and Item(1) as L.CodArticulo.
            Dim VSql As String = "SELECT L.Id,L.CodArticulo,A.Nombre,L.Orden,A.TipoAux,X.Descripcion TipoAuxiliar"
            VSql &= ",A.CH_VENTAS Ventas,A.CH_RECEPCION Compras"
            VSql &= ",A.STOCK_MIN StockMinimo, A.STOCK_MAX StockMaximo"
            VSql &= ",A.C_Cantidad_pedido_min CantidadMinimaPedido,A.C_Cantidad_Lote CantidadLote"
            VSql &= ",A.Tipo_Articulo TipoArticulo, A.Clase, A.Familia"
            VSql &= ",L.STOCKMIN StockSeguridad,L.StockInicial,L.Ud"

            VSql &= " FROM MRP_Lin L"

            VSql &= " LEFT JOIN Articulos A ON A.COD_ARTICULO=L.CodArticulo"
            VSql &= " LEFT JOIN TB_ART_TIPOS_AUX X ON X.TipoAux=A.TipoAux"

            ' VId is an Integer, so only digits are concatenated into the SQL text.
            VSql &= " WHERE L.Id=" & VId.ToString
            VSql &= " ORDER BY L.Orden"

            Return _StrGridL.RellenaLista(VSql)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function RellenaMRP_Mov() As Boolean
        Try

            ' Movements follow the current line row: Item(0) is the MRP Id and Item(1) is the
            ' article code, matching the SELECT order in RellenaMRP_Lin.
            Dim VFila As DataRow = _StrGridL.FilaActual
            If VFila Is Nothing Then Return _StrGridM.VaciarLista

            Dim VId As Integer = VFila.Item(0)
            Dim VCodArticulo As String = VFila.Item(1).ToString
            ' Either a zero Id or a blank article code (for example a line whose code is empty)
            ' empties the movement grid instead of querying.
            If VId = 0 Or VCodArticulo = "" Then Return _StrGridM.VaciarLista

            Dim VSql As String = "SELECT M.Id,M.CodArticulo,M.Movimiento"
            VSql &= ",M.TipoMov,M.Cantidad,M.Ud,M.Saldo,M.CantidadFalta,M.CantidadComprar,M.Fecha,M.Orden,M.Documento"
            VSql &= ",M.CodTercero,T.Nombre NombreTercero,M.Observacion"

            VSql &= " FROM MRP_Mov M"

            ' This is an inner join, so movements whose article is missing from Articulos do not
            ' appear.
            VSql &= " JOIN Articulos A On A.COD_ARTICULO=M.CodArticulo"

            VSql &= " LEFT JOIN TB_TERCEROS T On T.COD_TERCERO=M.CodTercero"

            VSql &= " WHERE M.Id=" & VId.ToString
            ' The article code is quoted through SQL_EntreComillas because it is a string key.
            VSql &= " AND M.CodArticulo=" & VCodArticulo.SQL_EntreComillas("'")
            VSql &= " ORDER BY M.Fecha,M.Orden"
            Return _StrGridM.RellenaLista(VSql)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function RellenaMRP_Sug() As Boolean
        Try

            ' The Id comes from the LMrp2 label set by IdActual, not from the header grid, so it
            ' reflects the header read on the last IdActual call; "0" (no selection) empties the
            ' grid.
            Dim VIdMrp As Integer = LMrp2.Text.A_Integer
            If VIdMrp = 0 Then Return _StrGridS.VaciarLista

            Dim VSql As String = "SELECT M.Id,M.CodArticulo,A.Nombre,M.Movimiento"
            VSql &= ",M.TipoMov,M.Cantidad,M.Ud,M.Fecha,M.DiasRetrasoSug,M.Orden,M.Documento"
            VSql &= ",M.CodTercero,T.Nombre NombreTercero,M.Observacion"

            VSql &= " FROM MRP_Mov M"

            VSql &= " JOIN Articulos A On A.COD_ARTICULO=M.CodArticulo"


            VSql &= " LEFT JOIN TB_TERCEROS T On T.COD_TERCERO=M.CodTercero"

            VSql &= " WHERE M.Id=" & VIdMrp.ToString
            ' Only Sugerencia movements, covering every article of the plan.
            VSql &= " AND M.TipoMov='Sugerencia'"
            VSql &= " ORDER BY M.Fecha,M.Orden"
            Return _StrGridS.RellenaLista(VSql)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BBI_Lista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Lista.ItemClick
        RellenaMRP()
    End Sub

    Private Sub BBI_Nuevo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Nuevo.ItemClick
        Try

            ' Opens the new-MRP screen, then reloads the headers so the new plan can appear.
            _Sesion.MRP.WinPantallaNuevo(-1, "", Nothing, Nothing, "")
            RellenaMRP_Cab()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Single source for the selected plan. It returns the header Id and mirrors the Id and name
    ''' into both label pairs, or returns 0 and resets the labels to "0" and "" when no row is
    ''' current. After an exception, the error is shown and the Integer default 0 is returned, so
    ''' callers that test VId &gt; 0 do nothing.
    ''' </summary>
    Private Function IdActual(Optional darMensaje As Boolean = False) As Integer
        Try
            Dim VFila As DataRow = _StrGridC.FilaActual
            If VFila Is Nothing Then
                ' The alert is shown only when darMensaje is True and closes after 3000 ms.
                If darMensaje Then DorraLor.__XtraAlerta.sh_mostrar(Me, "MRP", "Seleccione antes un MRP", "", Nothing, Nothing, 3000, DevExpress.XtraBars.Alerter.AlertFormLocation.BottomRight)
                Me.LMrp.Text = "0"
                Me.LMrpNombre.Text = ""

                Me.LMrp2.Text = "0"
                Me.LMrpNombre2.Text = ""
                Return 0
            End If

            ' Read by column name, unlike the positional reads used elsewhere.
            Dim VId As Integer = VFila.Item("Id")
            LMrp.Text = VId.ToString
            LMrpNombre.Text = VFila.Item("Nombre").ToString

            ' The second pair mirrors the first; LMrp2 is the value RellenaMRP_Sug parses.
            LMrp2.Text = LMrp.Text
            LMrpNombre2.Text = LMrpNombre.Text

            Return VId

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BBI_Editar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Editar.ItemClick
        Try

            Dim VId As Integer = IdActual(True)
            ' Editing opens only for a real selection, and the headers are reloaded afterwards to
            ' show the changes.
            If VId > 0 Then
                _Sesion.MRP.WinPantallaEditar(VId, "")
                RellenaMRP_Cab()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Anular_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Anular.ItemClick
        Try
            Dim VId As Integer = IdActual(True)
            If VId > 0 Then
                ' The confirmation and the reload happen only when Anular reports success.
                If _Sesion.MRP.Anular(VId) Then
                    SW.Util.DarMensaje("¡Anulado:" & VId & "!")
                    RellenaMRP()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoAnulacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoAnulacion.SelectedIndexChanged
        Try

            ' The active view offers Anular, the cancelled view offers Activar, and the all view
            ' hides both. The current tab is then reloaded with the new filter.
            Select Case CoAnulacion.SelectedIndex
                Case 0
                    BBI_Activar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    BBI_Anular.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case 1
                    BBI_Activar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    BBI_Anular.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Case 2
                    BBI_Activar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    BBI_Anular.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select

            RellenaMRP()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Activar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Activar.ItemClick
        Try
            Dim VId As Integer = IdActual(True)
            If VId > 0 Then
                ' Mirrors Anular: confirmation and reload happen only when Activar returns True.
                If _Sesion.MRP.Activar(VId) Then
                    SW.Util.DarMensaje("¡Activado:" & VId & "!")
                    RellenaMRP()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Calcular_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Calcular.ItemClick
        ' The outer Finally hides the progress bar and restores the cursor on every path,
        ' including when no plan is selected or the inner catch has handled an error.
        Try

            Try
                Dim VId As Integer = IdActual(True)
                If VId > 0 Then
                    BarraProgreso.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    ' Repaints the bar and the form before CalcularMRP runs on the UI thread, so
                    ' the bar is visible while the calculation reports progress to it.
                    BarraProgreso.Refresh()
                    Me.Refresh()
                    Cursor.Current = Cursors.WaitCursor

                    If _Sesion.MRP.CalcularMRP(VId, BarraProgreso) Then
                        SW.Util.DarMensaje("¡Calculado:" & VId & "!")
                        RellenaMRP()
                    End If
                    BarraProgreso.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    BarraProgreso.Refresh()
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        Finally
            BarraProgreso.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub BBI_VistaPrevia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_VistaPrevia.ItemClick
        Imprimir(True)
    End Sub

    ''' <summary>
    ''' Shared by preview and print; vistaPrevia selects between them, and "MRP" is passed through
    ''' to WinImprimir.
    ''' </summary>
    Private Function Imprimir(vistaPrevia As Boolean) As Boolean
        Try

            Dim VId As Integer = IdActual(True)
            If VId > 0 Then
                _Sesion.MRP.WinImprimir(VId, "MRP", vistaPrevia)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BBI_Imprimir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Imprimir.ItemClick
        Imprimir(False)
    End Sub

    Private Sub BBI_Impresora_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Impresora.ItemClick
        Try

            Dim VPrinter As System.Drawing.Printing.PrinterSettings = Nothing
            SW.Impresora.Mostrar(VPrinter)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Borrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Borrar.ItemClick
        Try
            Dim VId As Integer = IdActual(True)
            If VId > 0 Then
                ' Deletion of a single plan requires an explicit Yes.
                If MsgBox("¿Está seguro de que desea borrar el MRP " & VId.ToString & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If _Sesion.MRP.Borrar(VId) Then
                        SW.Util.DarMensaje("¡Borrado:" & VId & "!")
                        RellenaMRP()
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Switching tabs reloads the data shown on the new tab.
    ''' </summary>
    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        RellenaMRP()
    End Sub

    ''' <summary>
    ''' A selection change reloads the movements for the line grid's current row.
    ''' </summary>
    Private Sub GridView2_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView2.SelectionChanged
        Try

            RellenaMRP_Mov()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_FormulasTipos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_FormulasTipos.ItemClick
        Try

            _Sesion.MRP._Formulas._Tipos.WinPantallaMaestro(Nothing, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Formulas_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Formulas.ItemClick
        Try

            _Sesion.MRP._Formulas.WinPantallaMaestro(Nothing, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Stock_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Stock.ItemClick
        Try

            Dim VSql As String = "SELECT S.CodArticulo,A.Nombre,S.Cantidad,S.Ud"
            VSql &= ",A.Tipo_Articulo Tipo, A.Clase, A.Familia, A.TipoAux, X.Descripcion TipoAuxiliar"

            VSql &= " FROM MRP_Stock S"
            VSql &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=S.CodArticulo"
            VSql &= " LEFT JOIN TB_ART_TIPOS_AUX X ON X.TIPOAUX=A.TIPOAUX"

            ' Opens the query in a separate listing window with its own "MrpStock" layout rather
            ' than in one of this form's grids.
            DorraLor.XtraGridManager.MostrarGrid_Listado("MRP-STOCK", VSql, "", _Sesion.Db, "MrpStock", "Defecto", "", False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Produccion_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Produccion.ItemClick
        Try

            Dim VSql As String = "SELECT P.Fecha,P.TipoFormula,P.Formula,P.Version,P.Cantidad,P.Ud"
            VSql &= ",L.CodArticulo,A.Nombre"
            VSql &= ",A.Tipo_Articulo Tipo,A.Clase,A.Familia"
            VSql &= ",A.TipoAux, X.Descripcion TipoAuxiliar"
            VSql &= " FROM MRP_Produccion P"
            ' Joins only the formula's OUT lines, giving one row per output article. The LEFT JOIN
            ' keeps productions that have no matching output line.
            VSql &= " LEFT JOIN MRP_FormulasLin L ON L.TipoFormula=P.TipoFormula AND L.Formula=P.Formula AND L.Version=P.Version AND L.TipoLinea='OUT'"
            VSql &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo"
            VSql &= " LEFT JOIN TB_ART_TIPOS_AUX X ON X.TIPOAUX=A.TIPOAUX"
            ' GETDATE()-10 subtracts ten days, so productions dated from ten days before now
            ' onward are listed.
            VSql &= " WHERE Fecha>=GETDATE()-10"

            DorraLor.XtraGridManager.MostrarGrid_Listado("MRP-PRODUCCION", VSql, "", _Sesion.Db, "MrpProduccion", "Defecto", "", False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_TiposAuxiliares_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_TiposAuxiliares.ItemClick
        _Sesion.TiposAuxiliar.WinPantallaMaestro(Me.ParentForm, "")
    End Sub

    Private Sub BBI_ConversionUds_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ConversionUds.ItemClick
        Try

            Dim VSql As String = "SELECT C.CodArticulo,A.Nombre"
            VSql &= ",A.Tipo_Articulo Tipo, A.Clase, A.Familia, A.TipoAux, X.Descripcion TipoAuxiliar"
            VSql &= ",C.UdInicial,C.UdFinal,C.FactorConversion"
            VSql &= " FROM MRP_ConversionUds C"
            VSql &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=C.CodArticulo"
            VSql &= " LEFT JOIN TB_ART_TIPOS_AUX X ON X.TIPOAUX=A.TIPOAUX"
            ' Same listing pattern as the stock and production buttons, using the
            ' "MrpConversionUds" layout.
            DorraLor.XtraGridManager.MostrarGrid_Listado("MRP-Conversión de unidades", VSql, "", _Sesion.Db, "MrpConversionUds", "Defecto", "", False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Festivos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Festivos.ItemClick
        Try

            _ST.Conexion.Fechas.Festivos.WinPantallaMaestro(Me.MdiParent, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Seleccion de movimientos"

    ''' <summary>
    ''' Returns the current movement row, or Nothing when the movement grid has no current row.
    ''' </summary>
    Private Function MovimientoActual() As DataRow
        Return _StrGridM.FilaActual
    End Function

    Private Sub BMovEditar_Click(sender As Object, e As EventArgs) Handles BMovEditar.Click
        Try

            Dim VFila As DataRow = _StrGridM.FilaActual

            If VFila Is Nothing Then
                SW.Util.DarMensaje("Seleccione movimiento")
                Exit Sub
            End If


            ' Item(0) is the MRP Id of the movement and Item(1) its article. The movement itself
            ' is identified by the code DimeCodigo builds from the row.
            Dim VIdMrpMov As Integer = Extensiones.A_Integer_O(VFila.Item(0))
            Dim VCodArticulo As String = VFila.Item(1).ToString

            Dim VCodigoMov As String = _Sesion.MRP._MrpLin._MrpMov.DimeCodigo(VFila)

            _Sesion.MRP._MrpLin._MrpMov.WinPantallaEditar(VCodigoMov, "")      'ID AHORA COMPUESTO
            ' After the edit, balances for this plan and article are recomputed with the same
            ' start date and flags used after deletes, and the grid is then reloaded to show them.
            _Sesion.MRP._MrpLin._MrpMov.CalculaSaldos(VIdMrpMov, "01/01/1900", VCodArticulo, -1, False, True)

            RellenaMRP_Mov()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BLinCalcularSaldos_Click(sender As Object, e As EventArgs) Handles BLinCalcularSaldos.Click
        Try

            Dim VFila As DataRow = _StrGridL.FilaActual

            If VFila Is Nothing Then
                SW.Util.DarMensaje("Seleccione línea")
                Exit Sub
            End If

            Dim VIdMrp As Integer = Extensiones.A_Integer_O(VFila.Item(0))
            Dim VCodArticulo As String = VFila.Item(1).ToString

            ' Yes path: removes the article's Sugerencia rows and recomputes balances with
            ' VCambiosSug, which starts False. Only when it comes back True are suggestions
            ' grouped and balances recomputed a second time. No path: balances only.
            If MsgBox("¿Desea rehacer también las sugerencias?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The article code is quoted with PonComillas, and the deletion is limited to this
                ' plan, this article and the Sugerencia type.
                _Sesion.Db.EjecutarSql("DELETE FROM MRP_Mov WHERE Id=" & VIdMrp & " AND CodArticulo=" & _Sesion.Db.SQL.PonComillas(VCodArticulo) & " AND TipoMov='Sugerencia'", False)

                Dim VCambiosSug As Boolean = False
                _Sesion.MRP._MrpLin._MrpMov.CalculaSaldos(VIdMrp, "01/01/1900", VCodArticulo, -1, VCambiosSug, False)
                If VCambiosSug Then
                    _Sesion.MRP._MrpLin._MrpMov.AgruparSugerencias(VIdMrp, VCodArticulo)
                    _Sesion.MRP._MrpLin._MrpMov.CalculaSaldos(VIdMrp, "01/01/1900", VCodArticulo, -1, False, True)
                End If
            Else
                _Sesion.MRP._MrpLin._MrpMov.CalculaSaldos(VIdMrp, "01/01/1900", VCodArticulo, -1, False, True)
            End If

            SW.Util.DarMensaje("Calculo finalizado")

            RellenaMRP_Mov()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BMovBorrar_Click(sender As Object, e As EventArgs) Handles BMovBorrar.Click
        Try

            Dim VFila As DataRow = _StrGridM.FilaActual
            If VFila Is Nothing Then
                SW.Util.DarMensaje("Seleccione movimiento")
                Exit Sub
            End If

            Dim VIdMrpMov As Integer = Extensiones.A_Integer_O(VFila.Item(0))
            Dim VCodArticulo As String = VFila.Item(1).ToString
            Dim VCodigoMov As String = _Sesion.MRP._MrpLin._MrpMov.DimeCodigo(VFila)

            ' Balances are recomputed and the grid reloaded only when BorrarWin reports that the
            ' movement was deleted.
            If _Sesion.MRP._MrpLin._MrpMov.BorrarWin(VCodigoMov, True) Then
                _Sesion.MRP._MrpLin._MrpMov.CalculaSaldos(VIdMrpMov, "01/01/1900", VCodArticulo, -1, False, True)
                RellenaMRP_Mov()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRecomponer_Click(sender As Object, e As EventArgs) Handles BRecomponer.Click
        Try

            Dim VFila As DataRow = _StrGridL.FilaActual
            If VFila Is Nothing Then
                SW.Util.DarMensaje("Seleccione línea")
                Exit Sub
            End If

            Dim VIdMrp As Integer = Extensiones.A_Integer_O(VFila.Item(0))
            Dim VCodArticulo As String = VFila.Item(1).ToString

            ' Rebuilds one article of one plan: all its movements are deleted, regenerated by
            ' GeneraMovimientos, and the collected messages are shown in a dialog before the grid
            ' reloads.
            If MsgBox("¿Está seguro? se borrarán los movimientos existentes del artículo y se crearán de nuevo", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Dim VWhere As String = "Id=" & VIdMrp.ToString & " AND CodArticulo=" & _Sesion.Db.SQL.PonComillas(VCodArticulo)
                _Sesion.MRP._MrpLin._MrpMov.Borrar_C(VWhere)

                Dim VListaMensajes As New SW.FListaMensajes
                _Sesion.MRP._MrpLin._MrpMov.GeneraMovimientos(VIdMrp, VCodArticulo, "01/01/1900", "01/01/1900", True, VListaMensajes)
                VListaMensajes.NuevaLinea("MRP recalculado para el artículo " & VCodArticulo)
                VListaMensajes.ShowDialog()

                RellenaMRP_Mov()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BBI_SeleccionBorrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_SeleccionBorrar.ItemClick
        Try

            ' Works on the header grid's selected rows; a Nothing or empty selection stops here.
            Dim VSeleccion As DataTable = _StrGridC.Seleccion
            If VSeleccion Is Nothing OrElse VSeleccion.Rows.Count = 0 Then
                SW.Util.DarMensaje("No hay selección")
                Exit Sub
            End If

            If MsgBox("¿Está seguro de que desea borrar los MRP seleccionados?  NO HAY VUELTA ATRAS!!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim VBorrados As Integer, VNoBorrados As Integer
                ' Each plan is deleted separately, and a failure does not stop the loop. For
                ' example, 5 selected with 1 failure gives "4 MRPs borrados. 1 fallos."
                For Each FilaMrp As DataRow In VSeleccion.Rows
                    ' Column 0 of each selected row is the header Id.
                    Dim VId As Integer = _Sesion.Db.A_Integer(FilaMrp(0).ToString)
                    If _Sesion.MRP.Borrar(VId) Then
                        VBorrados += 1
                    Else
                        VNoBorrados += 1
                    End If
                Next
                MsgBox(VBorrados & " MRPs borrados. " & VNoBorrados & " fallos.")
                RellenaMRP()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

#End Region

End Class
End Namespace
