' Event handlers and helpers for the shipments form. Date and route changes call Rellenar, and an
' article summary grid is filled from delivery-note lines using SQL that is assembled from the
' check-box states. Selecting an order or delivery-note header loads that document's lines into
' the matching line grid. Each grid gets one XtraGridManager, created lazily and kept in a form
' field for reuse. Actions that work on a document take its code from CodDocActual, which reads
' the first column of the current header row, and buttons that may create a document call Rellenar
' afterwards so it shows up.
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports CalriRia.__Core.__Empresa.__Docs

Imports SW.Util
Imports SL
Imports DorraLor
Imports StrTrazabilidad.ModGlobal
Imports CalriRia.__Core.__Empresa

Namespace StrTrazabilidad
Partial Public Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub TFecha_EditValueChanged(sender As Object, e As EventArgs) Handles TFecha.EditValueChanged
        Try
            ' An unparsable date is replaced by today's date in short format before refreshing, so
            ' Rellenar runs with a valid date in TFecha.
            If Not IsDate(TFecha.Text) Then TFecha.Text = Format(Now, "d")
            Rellenar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Errors while refreshing after a route change are shown to the user.
    ''' </summary>
    Private Sub TRuta_EditValueChanged(sender As Object, e As EventArgs) Handles TRuta.EditValueChanged
        Try
            Rellenar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BRuta_Click(sender As Object, e As EventArgs) Handles BRuta.Click
        ' The selection screen writes into TRuta, and a changed value there goes through
        ' TRuta_EditValueChanged, which refreshes the lists.
        _ST.Core.Empresa.Rutas.WinPantallaSeleccionar(TRuta, "{Codigo},{Nombre}")
    End Sub

#Region " * Lista artículos "

    ''' <summary>
    ''' All three check boxes share this handler, and ChListaArtVerDetallado also has its own
    ''' handler below, so a change to it both toggles visibility and reloads the list.
    ''' </summary>
    Private Sub ChListaArtVerCliente_CheckedChanged(sender As Object, e As EventArgs) Handles ChListaArtVerCentro.CheckedChanged, ChListaArtVerCliente.CheckedChanged, ChListaArtVerDetallado.CheckedChanged
        RellenaListaArticulos()
    End Sub

    ''' <summary>
    ''' Builds a SELECT over delivery-note headers C and lines L, joined to articles A and to the
    ''' per-client and per-centre article table AC, filtered by DimeFiltroSql(False). In summary
    ''' mode the rows are grouped by article, plus client and centre columns when those boxes are
    ''' checked, with units and weight summed. In detailed mode each line is its own row. Returns
    ''' the grid manager's result, False on an invalid date, and the default False after showing an
    ''' exception.
    ''' </summary>
    Private Function RellenaListaArticulos() As Boolean
        Try
            Dim tabla As String = "ExpedicionArt"
            ' The manager is created on the first call and reused after that, so the grid keeps
            ' one manager bound to the "ExpedicionArt" table.
            If _StrGridArtic Is Nothing Then
                _StrGridArtic = New XtraGridManager(GridArticulos, _Sesion.Db, tabla)
            End If
            ' Without a valid date the grid is emptied and no query runs.
            If Not IsDate(TFecha.Text) Then
                _StrGridArtic.VaciarLista()
                Return False
            End If
            Dim sqlTablas As String = _ST.Core.Empresa.Docs.TablaAlbVCab + " C WITH(NOLOCK)"
            sqlTablas &= " JOIN " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L WITH(NOLOCK) ON C.COD_PEDIDO=L.COD_PEDIDO"
            ' sqlFiltro accumulates the GROUP BY list. In summary mode it must name every selected
            ' column that is not inside SUM, or SQL Server rejects the query.
            Dim sqlFiltro As String = ""
            Dim asigCliente As Boolean = ChListaArtVerCliente.Checked
            Dim asigCentro As Boolean = ChListaArtVerCentro.Checked
            ' xVista is the layout name handed to RellenaLista. For example, summary mode with
            ' both boxes checked gives "Evdebex_CLI_CEN", and with only the centre box checked
            ' gives "Evdebex_CEN".
            Dim xVista As String = "Evdebex"
            Dim sql As String = "Select L.COD_ARTICULO Codigo"
            If ChListaArtVerDetallado.Checked Then
                sql &= ",L.CONCEPTO Concepto,L.Descripcion"
                sql &= ",L.UDS UdPedido,L.PESO kgPedido"
                sql &= ",C.COD_PEDIDO CodPedido,C.REF_PED_CLIENTE RefCliente"
                xVista &= "_Det1"
                ' The detailed view always shows client and centre columns, whatever the two check
                ' boxes say. Its layout name stays "Evdebex_Det1" without the _CLI/_CEN suffixes.
                asigCliente = True
                asigCentro = True
            Else
                If asigCliente Then xVista &= "_CLI"
                If asigCentro Then xVista &= "_CEN"
                sql &= ",A.Nombre"
                ' The list starts here without a leading comma, and every later append starts with
                ' one, so the GROUP BY stays well formed. In detailed mode sqlFiltro is never
                ' used.
                sqlFiltro = "L.COD_ARTICULO,A.NOMBRE"
                sql &= ",SUM(L.UDS) UdPedido,SUM(L.PESO) kgPedido"
            End If
            If asigCliente Then
                sql &= ",C.TIPO_TERCERO TipoTercero,C.COD_TERCERO As Cliente,C.NOMBRE_TERCERO As NombreCliente"
                sqlFiltro &= ",C.TIPO_TERCERO,C.COD_TERCERO,C.NOMBRE_TERCERO"
            End If
            If asigCentro Then
                sql &= ",C.COD_CENTRO As Centro,C.NOMBRE_CENTRO NombreCentro"
                sql &= ",C.COD_RUTA As Ruta,ORDEN_RUTA OrdenRuta"
                sqlFiltro &= ",C.COD_CENTRO,C.NOMBRE_CENTRO,C.COD_RUTA,ORDEN_RUTA"
            End If
            ' NULLIF turns zero units-per-box into NULL. Boxes per pallet prefers the
            ' client/centre value AC.CAJAS_PALET when it is non-zero and falls back to the
            ' article's value. For example, AC 0 and A 40 gives 40, AC 50 gives 50, and both 0
            ' gives NULL.
            sql &= ",NULLIF(A.UDS_CAJA,0) [Uds/caja],NULLIF(COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET),0) [Cajas/palet]"
            If ChListaArtVerDetallado.Checked Then
                ' Dividing by these NULL-able values gives NULL instead of a divide-by-zero error
                ' when a factor is missing. For example, 960 units at 12 per box and 40 boxes per
                ' pallet gives Cajas 80.00 and Palets 2.00.
                sql &= ",CAST(L.UDS/NULLIF(A.UDS_CAJA,0) AS DECIMAL(12,2)) [Cajas]"
                sql &= ",CAST(L.UDS/NULLIF(A.UDS_CAJA,0)/NULLIF(COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET),0) AS DECIMAL(12,2)) [Palets]"
            Else
                ' These two expressions appear outside any aggregate in the summary SELECT, so
                ' they have to be grouped as well.
                sqlFiltro &= ",A.UDS_CAJA,COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET)"
                sql &= ",CAST(SUM(L.UDS)/NULLIF(A.UDS_CAJA,0) AS DECIMAL(12,2)) [Cajas]"
                sql &= ",CAST(SUM(L.UDS)/NULLIF(A.UDS_CAJA,0)/NULLIF(COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET),0) AS DECIMAL(12,2)) [Palets]"
            End If
            sql &= " FROM " & sqlTablas
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
            ' LEFT JOIN keeps lines that have no client/centre-specific row. AC.CAJAS_PALET is
            ' then NULL, and the COALESCE falls back to A.CAJAS_PALET.
            sql &= " LEFT JOIN TB_DESCRIP_ARTICULOS2 AC ON AC.COD_TERCERO=C.COD_TERCERO AND AC.COD_CENTRO=C.COD_CENTRO AND AC.COD_ARTICULO=A.COD_ARTICULO"
            sql &= " WHERE " & DimeFiltroSql(False)
            ' GROUP BY is added only in summary mode, where it works together with the SUM
            ' columns.
            If Not ChListaArtVerDetallado.Checked Then sql &= " GROUP BY " & sqlFiltro
            sql &= " ORDER BY L.COD_ARTICULO"
            Return _StrGridArtic.RellenaLista(tabla, xVista, sql)
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Function

    Private Sub ChListaArtVerDetallado_CheckedChanged(sender As Object, e As EventArgs) Handles ChListaArtVerDetallado.CheckedChanged
        Try
            ' The detailed view forces client and centre columns on, so these two boxes would have
            ' no effect and are hidden.
            ChListaArtVerCliente.Visible = Not ChListaArtVerDetallado.Checked
            ChListaArtVerCentro.Visible = Not ChListaArtVerDetallado.Checked
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " * Pedidos"

    ''' <summary>
    ''' Returns "" when the header grid's manager does not exist yet, when there is no current row,
    ''' or on any exception. Callers treat "" as "nothing selected". The field is checked first so
    ''' that StrGridCab is only called once the manager exists.
    ''' </summary>
    Private Function CodDocActual(esAlbaran As Boolean) As String
        Try
            If esAlbaran Then
                If _StrGridExpCabAlb Is Nothing Then Return ""
            Else
                If _StrGridExpCabPed Is Nothing Then Return ""
            End If
            Dim fila As DataRow = StrGridCab(esAlbaran).FilaActual
            If fila IsNot Nothing Then Return fila(0).ToString
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub GridCabPed_DoubleClick(sender As Object, e As EventArgs) Handles GridCabPed.DoubleClick
        Try
            Dim codDoc As String = CodDocActual(False)
            If codDoc = "" Then Exit Sub
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Sub

#End Region

#Region " * Líneas "

    ''' <summary>
    ''' Same lazy pattern as the article grid: one manager per line grid, each bound to its own
    ''' layout table name.
    ''' </summary>
    Private Function StrGridLin(esAlbaran As Boolean) As XtraGridManager
        If esAlbaran Then
            If _StrGridExpLinAlb Is Nothing Then _StrGridExpLinAlb = New XtraGridManager(GridLinAlb, _Sesion.Db, "ExpedicionLinAlb")
            Return _StrGridExpLinAlb
        Else
            If _StrGridExpLinPed Is Nothing Then _StrGridExpLinPed = New XtraGridManager(GridLinPed, _Sesion.Db, "ExpedicionLinPed")
            Return _StrGridExpLinPed
        End If
    End Function

    ''' <summary>
    ''' With no current header, the matching line grid is emptied if it exists, and the function
    ''' returns the default False. Otherwise it queries TB_PEDIDOS and TB_ELEM_PEDIDO for that
    ''' document code and fills the grid chosen by esAlbaran.
    ''' </summary>
    Private Function RellenaLineas(esAlbaran As Boolean) As Boolean
        Try
            Dim codDoc As String = CodDocActual(esAlbaran)
            If codDoc = "" Then
                If esAlbaran Then
                    If _StrGridExpLinAlb IsNot Nothing Then _StrGridExpLinAlb.VaciarLista()
                Else
                    If _StrGridExpLinPed IsNot Nothing Then _StrGridExpLinPed.VaciarLista()
                End If
            Else
                Dim sql As String
                sql = "SELECT L.SIGES_NMLINEA Linea,L.Orden,L.COD_ARTICULO Codigo,L.Concepto"
                sql &= ",L.Descripcion"
                ' A price type of 1 is shown as per unit, and any other value as per kg.
                sql &= ",CASE L.TIPO_PRECIO WHEN 1 THEN '/ud' ELSE '/kg' END TipoPrecio"
                sql &= ",L.Uds UdPedido,L.PESO kgPedido"
                ' Box and pallet columns are added only when LEmpresa's text starts with "ECM".
                ' The length check stops Substring from throwing on shorter text.
                If LEmpresa.Text.Length >= 3 AndAlso LEmpresa.Text.Substring(0, 3) = "ECM" Then
                    sql &= ",NULLIF(A.UDS_CAJA,0) [Uds/caja],NULLIF(COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET),0) [Cajas/palet]"
                    sql &= ",CAST(L.UDS/NULLIF(A.UDS_CAJA,0) AS DECIMAL(12,2)) CajasPedido"
                    sql &= ",CAST(L.UDS/NULLIF(A.UDS_CAJA,0)/NULLIF(COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET),0) AS DECIMAL(12,2)) PaletsPedido"
                End If
                ' Zero real units or kg are shown blank (NULL), so lines not yet served stand
                ' apart from ones that are served.
                sql &= ",NULLIF(L.Ud_Real,0) UdAlbaran,NULLIF(L.KG_REAL,0) kgAlbaran"
                If LEmpresa.Text.Length >= 3 AndAlso LEmpresa.Text.Substring(0, 3) = "ECM" Then
                    ' NULLIF on UD_REAL also leaves box and pallet counts blank when nothing has
                    ' been served yet.
                    sql &= ",CAST(nullif(L.UD_REAL,0)/NULLIF(A.UDS_CAJA,0) AS DECIMAL(12,2)) CajasAlbaran"
                    sql &= ",CAST(nullif(L.UD_REAL,0)/NULLIF(A.UDS_CAJA,0)/NULLIF(COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET),0) AS DECIMAL(12,2)) PaletsAlbaran"
                End If
                sql &= " FROM TB_PEDIDOS C WITH(NOLOCK) JOIN TB_ELEM_PEDIDO L WITH(NOLOCK) ON L.COD_PEDIDO=C.COD_PEDIDO"
                ' LEFT JOIN keeps order lines whose article row is missing. Their article-derived
                ' columns come back NULL.
                sql &= " LEFT JOIN ARTICULOS A WITH(NOLOCK) ON A.COD_ARTICULO=L.COD_ARTICULO"
                sql &= " LEFT JOIN TB_DESCRIP_ARTICULOS2 AC WITH(NOLOCK) ON AC.COD_TERCERO=C.COD_TERCERO AND AC.COD_CENTRO=C.COD_CENTRO AND AC.COD_ARTICULO=A.COD_ARTICULO"
                ' The document code goes through PonComillas before it is concatenated into the
                ' WHERE clause.
                sql &= " WHERE C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codDoc)
                sql &= " ORDER BY L.Orden,L.SIGES_NMLINEA"
                Return StrGridLin(esAlbaran).RellenaLista(sql)
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        ' A change of order selection updates the preparation notes and then reloads the
        ' order-line grid. GridView5 does the same for delivery-note lines.
        ColocaObsPreparacion()
        RellenaLineas(False)
    End Sub

    Private Sub GridView5_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView5.SelectionChanged
        RellenaLineas(True)
    End Sub

#End Region

    Private Sub BExpedicionLector_Click(sender As Object, e As EventArgs) Handles BExpedicionLector.Click
        _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector()
    End Sub

    Private Sub BExpedicionPorId_Click(sender As Object, e As EventArgs) Handles BExpedicionPorId.Click
        Try
            _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionPorId()
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Sub

    Private Sub BOpPesajeProducto_Click(sender As Object, e As EventArgs) Handles BOpPesajeProducto.Click
        Try
            ' The loop repeats until the input box is cancelled. codPedido is reset to "*" on each
            ' pass, so the box opens with that default. "" or "*" starts a weighing without an
            ' order, and any other code starts order-based weighing for the value entered.
            While True
                Dim codPedido As String = "*"
                Dim cl As String = ""
                If Not StrInputBox("Código de pedido:" & vbCrLf & "(Introduzca '*' para pesar sin pedido)", codPedido) Then Exit Sub
                If codPedido = "" Or codPedido = "*" Then
                    StrTrazabilidad.StrT.Operaciones.Produccion.Iniciar()
                Else
                    StrTrazabilidad.StrT.Datos.Produccion.ExpedicionPesaje(codPedido, , cl)
                End If
            End While
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Sub

    Private Sub BPrepararPedido_Click(sender As Object, e As EventArgs) Handles BPrepararPedido.Click
        Try
            Dim codDoc As String = CodDocActual(False)
            If codDoc = "" Then Exit Sub
            _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarPedido(codDoc, TFecha.Text)

            ' Two configuration flags decide printing. The preview flag implies printing and is
            ' also passed on as the preview mode. Printing happens only if the document is closed
            ' after the edit screen returns.
            Dim imprimirPedido As Boolean = _ST.Core.ParametroConfiguracion("AlbVExpedImprDoc").A_Boolean
            Dim imprimirPedidoVP As Boolean = _ST.Core.ParametroConfiguracion("AlbVExpedImprDocVP").A_Boolean
            If imprimirPedidoVP Then
                imprimirPedido = True
            End If
            If imprimirPedido Then
                If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(codDoc) Then
                    ImprimirAlbaran(codDoc, imprimirPedidoVP)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Sub

    Private Sub BExpedicionCanales_Click(sender As Object, e As EventArgs) Handles BExpedicionCanales.Click
        _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales()
    End Sub

    Private Sub BOpPesajePaletsCYE_Click(sender As Object, e As EventArgs) Handles BOpPesajePaletsCYE.Click
        Try
            _ST.StrProduccion.WinPantallaPesajePalets()
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Sub

    Private Sub BAlbaranDirecto_Click(sender As Object, e As EventArgs) Handles BAlbaranDirecto.Click
        Try
            ' Rellenar after the new delivery-note screen lets a newly created document show in
            ' the lists.
            StrT.Doc.AlbV.PantallaNuevo(Nothing)
            Rellenar()
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Sub

    Private Sub BNuevoPedido_Click(sender As Object, e As EventArgs) Handles BNuevoPedido.Click
        StrT.Doc.PedV.PantallaNuevo(Nothing)
        Rellenar()
    End Sub

    Private Sub BExpMedianteEtiPedido_Click(sender As Object, e As EventArgs) Handles BExpMedianteEtiPedido.Click
        StrT.Doc.AlbV.Expediciones.MedianteEtiquetasDePedido(Nothing)
    End Sub

    Private Sub BNuevoAlbEscaneando_Click(sender As Object, e As EventArgs) Handles BNuevoAlbEscaneando.Click
        Try
            ' An empty client falls back to the plain new delivery-note screen. An unknown code
            ' opens a selection list prefilled with the typed text, and cancelling that list
            ' yields "".
            Dim cliente As String = InputBox("Cliente:")
            If cliente = "" Then
                StrT.Doc.AlbV.PantallaNuevo(Nothing)
                Rellenar()
                Exit Sub
            End If
            If _ST.Core.Empresa.Terceros.DimeNombre(cliente) = "" Then
                cliente = _Sesion.Db.WPantalla_Seleccion("COD_TERCERO,NOMBRE", _ST.Core.Empresa.TablaTerceros, , , "NOMBRE", "COD_TERCERO,NOMBRE", cliente, "Seleccione cliente:")
            End If
            If cliente = "" Then
                DarMensaje("CANCELADO")
                Exit Sub
            End If

            Dim tipoCliente As String = ""
            Dim centro As String = ""
            ' For clients with centres, the centre picker is given tipoCliente, and the type check
            ' below expects it to be filled when a centre is chosen. If no centre was chosen, the
            ' type is looked up from the client instead.
            If _ST.Core.Empresa.Terceros.TieneCentros(cliente) Then
                centro = _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(Nothing, cliente, tipoCliente, , , , "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
            End If
            If centro = "" Then
                tipoCliente = StrT.Datos.Terceros.DimeTipoTercero(False, cliente, "")
            End If

            If tipoCliente = "" Then
                MsgBox("El cliente -" & cliente & "- no tiene tipo de cliente definido")
                Exit Sub
            End If
            ' The header is saved with the core date as both dates. An empty returned code means
            ' nothing was created, so the editor is not opened.
            Dim codDoc As String = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", cliente, centro, _ST.Core.Fecha, _ST.Core.Fecha, tipoCliente, "", "")
            If codDoc = "" Then Exit Sub

            _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarPedido(codDoc)
            Rellenar()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub XtraTabExpediciones_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabExpediciones.SelectedPageChanged
        Try
            ' Each tab change reloads the list for the newly shown page.
            RellenaLista()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BPedidoImprimir_Click(sender As Object, e As EventArgs) Handles BPedidoImprimir.Click
        ImprimirPedidos()
    End Sub

    Private Sub BPedidoVistaPrevia_Click(sender As Object, e As EventArgs) Handles BPedidoVistaPrevia.Click
        ImprimirPedidos(True)
    End Sub

    ''' <summary>
    ''' Prints each selected order, taking the code from the first column. Only successful prints
    ''' are counted, and the count message is shown only for real printing. Returns True even when
    ''' no order printed.
    ''' </summary>
    Private Function ImprimirPedidos(Optional vistaPrevia As Boolean = False) As Boolean
        Try
            Dim Dt0 As DataTable = StrGridCab(False).Seleccion
            If Dt0 Is Nothing OrElse Dt0.Rows.Count = 0 Then
                DarMensaje("No hay pedidos seleccionados")
                Return False
            End If

            Dim numImpresos As Integer = 0
            For Each fila As DataRow In Dt0.Rows
                Dim codPedido As String = fila(0).ToString
                Dim exito As Boolean = _ST.Core.Empresa.Docs.AlbV.ImprimirPedido(codPedido, "", False, vistaPrevia)
                If exito Then
                    numImpresos += 1
                End If
            Next
            If Not vistaPrevia Then DarMensaje(numImpresos & " pedidos impresos")

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BPackingList_Click(sender As Object, e As EventArgs) Handles BPackingList.Click
        PackingList(True)
    End Sub

    Private Sub BPackingList2_Click(sender As Object, e As EventArgs) Handles BPackingList2.Click
        PackingList(False)
    End Sub

    ''' <summary>
    ''' esAlbaran chooses which header grid supplies the code. BPackingList uses delivery notes and
    ''' BPackingList2 uses orders.
    ''' </summary>
    Private Function PackingList(esAlbaran As Boolean) As Boolean
        Try
            Dim codDoc As String = CodDocActual(esAlbaran)
            If codDoc = "" Then Exit Function

            StrT.Doc.AlbV.MostrarPackingList(Me.ParentForm, codDoc)
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Function

    Private Sub BAlbImprimir_Click(sender As Object, e As EventArgs) Handles BAlbImprimir.Click
        ImprimirAlbaranes()
    End Sub

    ''' <summary>
    ''' Returns how many documents printed successfully across the three kinds enabled by the check
    ''' boxes. Copy counts come from configuration, and zero or negative means one copy. For
    ''' example, 2 delivery-note copies plus one packing list with no format configured, and the
    ''' loading sheet unchecked, gives 3.
    ''' </summary>
    Private Function ImprimirAlbaran(codPedido As String, vistaPrevia As Boolean) As Integer
        Try
            Dim numsImpresos As Integer = 0

            If ChImprAlbaran.Checked Then
                Dim numCopias As Integer = _ST.Core.ParametroConfiguracion("ExpedNumCopiasAlbV").A_Integer
                If numCopias <= 0 Then numCopias = 1
                For i As Integer = 1 To numCopias
                    If _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaran(codPedido, vistaPrevia) Then
                        numsImpresos += 1
                    End If
                Next
            End If

            If ChImprPacking.Checked Then
                Dim formatoPacking As String = _ST.Core.ParametroConfiguracion("AlbVFmtPacking")
                If formatoPacking <> "" Then
                    Dim numCopias As Integer = _ST.Core.ParametroConfiguracion("ExpedNumCopiasPack").A_Integer
                    If numCopias <= 0 Then numCopias = 1
                    For i As Integer = 1 To numCopias
                        If _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaran(codPedido, vistaPrevia, formatoPacking) Then
                            numsImpresos += 1
                        End If
                    Next
                Else
                    ' With no packing format configured, a single packing list is printed by the
                    ' dedicated routine, and the copy setting is not used.
                    If _ST.Core.Empresa.Docs.AlbV.ImprimirPackingListPT(codPedido, vistaPrevia) Then
                        numsImpresos += 1
                    End If
                End If
            End If
            If ChImprHojaCarga.Checked Then
                Dim formatoHojaC As String = _ST.Core.ParametroConfiguracion("AlbVFmtHojaCarga")
                If formatoHojaC <> "" Then
                    Dim numCopias As Integer = _ST.Core.ParametroConfiguracion("ExpedNumCopiasHojaC").A_Integer
                    If numCopias <= 0 Then numCopias = 1
                    For i As Integer = 1 To numCopias
                        If _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaran(codPedido, vistaPrevia, formatoHojaC) Then
                            numsImpresos += 1
                        End If
                    Next
                Else
                    ' A checked loading sheet with no format only shows this message and adds
                    ' nothing to the count.
                    MsgBox("No se ha definido formato para la hoja de carga (AlbVFmtHojaCarga)")
                End If
            End If

            Return numsImpresos
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds up ImprimirAlbaran's per-document counts over all selected delivery notes, so the
    ''' message reports documents printed rather than delivery notes.
    ''' </summary>
    Private Function ImprimirAlbaranes(Optional vistaPrevia As Boolean = False) As Boolean
        Try
            Dim Dt0 As DataTable = StrGridCab(True).Seleccion
            If Dt0 Is Nothing OrElse Dt0.Rows.Count = 0 Then
                DarMensaje("No hay albaranes seleccionados")
                Return False
            End If

            Dim numImpresos As Integer = 0
            For Each fila As DataRow In Dt0.Rows
                Dim codAlbaran As String = fila(0).ToString
                numImpresos += ImprimirAlbaran(codAlbaran, vistaPrevia)
            Next
            If Not vistaPrevia Then DarMensaje(numImpresos & " doc impresos")

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub BAlbVistaPrevia_Click(sender As Object, e As EventArgs) Handles BAlbVistaPrevia.Click
        ImprimirAlbaranes(True)
    End Sub

    Private Sub BUbicacion_Click(sender As Object, e As EventArgs) Handles BUbicacion.Click
        ' The store list is refreshed after selection, whether or not TUbicacion changed.
        _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionarTactil(TUbicacion, , , "{CampoCodigo}")
        RellenaAlmacen()
    End Sub

    Private Sub ChAlmacenDetallado_CheckedChanged(sender As Object, e As EventArgs) Handles ChAlmacenDetallado.CheckedChanged
        RellenaAlmacen()
        ' The assignment buttons make sense only on the detailed store view, so they are shown
        ' just while it is checked.
        BAlmacenAsignarPedido.Visible = ChAlmacenDetallado.Checked
        BAsignacionParcial.Visible = ChAlmacenDetallado.Checked
    End Sub

End Class
End Namespace
