' Runs the report, batch-assignment, printing and editing menus of the sales order and
' delivery-note list form. Report methods build SQL over the delivery-note header table (alias C),
' join the third-party table (alias T) when needed, add the shared condition from DimeFiltro("C",
' "L"), and show the result in an SW.FGrDatos grid with per-column formats and totals. Assignment
' actions take the selected rows from Seleccion, which renames the first column to COD_PEDIDO.
' They then pass the picked value to CambiarSeleccion, keyed on that column. The filter combos
' drive OcultarControles, which shows or hides filter rows, and the list is then refilled through
' RellenaLV.
Imports StrTrazabilidad.StrT.Datos.Grid

Imports StrTrazabilidad.ModGlobal._ST.Core.Empresa.Docs
Imports SL.RutinasSL
Imports SW.Util
Imports SW.FGrDatos
Imports SW.Form.Control
Imports SW.Form.Control.LV

Imports StrTrazabilidad.StrT.Datos

Imports SL
Imports DevExpress.XtraBars

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits Form

#Region "Informes"

    ''' <summary>
    ''' Groups delivery-note headers by the SQL expression in Campo and returns, per group, the
    ''' number of orders, net amount, kilos, average sale and average weight. Campo is pasted
    ''' unchanged into SELECT, GROUP BY and ORDER BY, so it must be an expression that is valid in
    ''' all three. AliasCampo, if given, follows it as a column alias. Returns True after showing
    ''' the grid, and the default False on a blank Campo or after an error is shown.
    ''' </summary>
    Private Function ListaPorClientesKgAgrupadoTercero(ByRef Campo As String, Optional ByVal AliasCampo As String = "") As Boolean

        Try

            ' A blank or whitespace-only grouping field gives nothing to group by, so no query is
            ' run.
            If Campo.Trim = "" Then Return False

            Dim SQL As String
            ' sDiv is appended to the BASE column name, so the amount column summed depends on it.
            ' The averages divide the group sums by the order count: for example, 3 orders
            ' totalling 900 give a VENTA_MEDIA of 300.
            SQL = "SELECT " & Campo & " " & AliasCampo & ",COUNT(C.COD_PEDIDO) AS N_PEDIDOS,SUM(C.BASE" & sDiv & ") AS IMP_NETO,"
            SQL &= "SUM(C.TOTAL_KGS) AS KG,SUM(C.BASE" & sDiv & ")/COUNT(C.COD_PEDIDO) AS VENTA_MEDIA,SUM(C.TOTAL_KGS)/COUNT(C.COD_PEDIDO) AS PESO_MEDIO "
            SQL &= "FROM " & Empresa.Docs.TablaAlbVCab & " C"

            ' InStr returns 0 when "T." is absent. The join is therefore added when the grouping
            ' expression refers to alias T, or when the third-party filter box has text, which is
            ' the same condition the other lists use before applying DimeFiltro.
            If InStr(Campo.ToUpper, "T.") > 0 Or CoFiltroTerceros.Text <> "" Then

                SQL &= " JOIN " & Empresa.TablaTerceros & " T "
                SQL &= " ON C.COD_TERCERO=T.COD_TERCERO "

            End If

            ' DimeFiltro receives the header alias C and the line alias L. An empty result means
            ' no active filter, and no WHERE clause is added.
            Dim Where As String = DimeFiltro("C", "L")
            If Where <> "" Then

                SQL &= " WHERE " & Where

            End If

            ' Grouping and ordering use the same expression, so each group appears once, sorted by
            ' its value.
            SQL &= " GROUP BY " & Campo
            SQL &= " ORDER BY " & Campo

            Dim L As New SW.FGrDatos
            ' Result columns are counted from 0, which is the grouped field. Columns 1 to 3
            ' (orders, amount, kilos) get totals. The averages in 4 and 5 are only formatted,
            ' because summing averages gives no meaningful total.
            L.PropColumnas = {New PropiedadesColumnas With {.Columna = 1, .Formato = "#,###,##0", .Sumar = True},
                          New PropiedadesColumnas With {.Columna = 2, .Formato = FormatoM, .Sumar = True},
                          New PropiedadesColumnas With {.Columna = 3, .Formato = _ST.Core.FormatoPeso, .Sumar = True},
                          New PropiedadesColumnas With {.Columna = 4, .Formato = FormatoM},
                          New PropiedadesColumnas With {.Columna = 5, .Formato = _ST.Core.FormatoPeso}}

            ' The grid title repeats the raw grouping expression.
            L.MostrarLista(_Sesion.Db, SQL, "Ventas agrupadas por " & Campo, True, False, True, True, True, Nothing)

            Return True

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Function

#End Region

#Region " LISTAS POR CLIENTES "

    ''' <summary>
    ''' Each handler only forwards a fixed list type to ListaPorClientes, which decides what that
    ''' type means.
    ''' </summary>
    Private Sub ImporteIvaOrdenadoImporteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImporteIvaOrdenadoImporteMenuItem.Click
        ListaPorClientes(2)
    End Sub

    Private Sub ImporteIvaOrdenadoPorNPedidosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImporteIvaOrdenadoPorNPedidosMenuItem.Click
        ListaPorClientes(3)
    End Sub

    Private Sub ImporteIvaOrdenadoPorVentaMediaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImporteIvaOrdenadoPorVentaMediaMenuItem.Click
        ListaPorClientes(4)
    End Sub

#End Region

    ''' <summary>
    ''' These handlers forward list types 0 to 4 to the kilogram variant, ListaPorClientesKg.
    ''' </summary>
    Private Sub CliKgCodigoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CliKgCodigoMenuItem.Click
        ListaPorClientesKg(0)
    End Sub

    Private Sub CliKgNombreMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CliKgNombreMenuItem.Click
        ListaPorClientesKg(1)
    End Sub

    Private Sub CliKgImporteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CliKgImporteMenuItem.Click
        ListaPorClientesKg(2)
    End Sub

    Private Sub CliKgNPedidosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CliKgNPedidosMenuItem.Click
        ListaPorClientesKg(3)
    End Sub

    Private Sub CliKgVentaMediaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CliKgVentaMediaMenuItem.Click
        ListaPorClientesKg(4)
    End Sub

#Region "Facturacion"

    ''' <summary>
    ''' Sets the form caption, the mode label and the visibility of the delivery-note-only filters
    ''' from CoPreparados: 0 is orders, 1 is delivery notes, 2 is both. In orders mode, every
    ''' delivery-note filter is hidden. In the other modes, each filter row is then narrowed by its
    ''' own combo. If nothing is selected (-1), VerControles stays False, so the controls behave as
    ''' in orders mode and the caption is left unchanged. Returns True, or False after an error is
    ''' shown.
    ''' </summary>
    Private Function OcultarControles() As Boolean

        Try

            Dim VerControles As Boolean = False
            Select Case CoPreparados.SelectedIndex

                Case 0 'Pedidos

                    VerControles = False
                    Text = "Lista de pedidos de venta"
                    LPreparacion.Text = "PEDIDOS"

                Case 1 'Albaranes

                    VerControles = True
                    Text = "Lista de albaranes de venta"
                    LPreparacion.Text = "ALBARANES"

                Case 2 'Todos

                    VerControles = True
                    Text = "Lista de pedidos y albaranes de venta"
                    LPreparacion.Text = "PEDIDOS Y ALBARANES"

            End Select

            ' Only one of the two grouping menu items is visible at a time, matching the document
            ' type on display.
            AgruparPedidosMenuItem.Visible = Not VerControles
            AgruparAlbaranesMenuItem.Visible = VerControles

            ' Exporting the selection is enabled only in orders mode.
            ExportarSeleccionSgiMenuItem.Enabled = Not VerControles

            LConformado.Enabled = VerControles
            LConformado.Visible = VerControles
            CoConformados.Visible = VerControles
            CoConformados.Enabled = VerControles

            LFacturados.Enabled = VerControles
            CoFacturados.Enabled = VerControles
            LFacturados.Visible = VerControles
            CoFacturados.Visible = VerControles
            GrFacturas.Enabled = VerControles
            GrFacturas.Visible = VerControles

            LExportados.Enabled = VerControles
            CoExportados.Enabled = VerControles
            LExportados.Visible = VerControles
            CoExportados.Visible = VerControles

            ' The date-range groups are first set to the mode default. The combo checks below then
            ' override them, so this block must come first or those overrides would be lost.
            GrFCierre.Visible = VerControles
            GrFCierre.Enabled = VerControles

            GrFConformacion.Visible = VerControles
            GrFConformacion.Enabled = VerControles

            GrFExportacion.Visible = VerControles
            GrFExportacion.Enabled = VerControles

            GrFFacturacion.Visible = VerControles
            GrFFacturacion.Enabled = VerControles

            ' The sub-filters apply only when delivery notes are shown.
            If VerControles = True Then

                'Fila Conformación
                Select Case CoConformados.SelectedIndex

                    Case 0

                        GrFConformacion.Enabled = False
                        GrFConformacion.Visible = False

                    Case 1, 2

                        GrFConformacion.Enabled = True
                        GrFConformacion.Visible = True

                End Select

                'Fila facturación

                Select Case CoFacturados.SelectedIndex

                    ' With 0 "Indiferente" or 3 "Albaranes sin factura" there is no invoice to
                    ' match, so the invoice series, number and code fields are hidden.
                    ' GrFFacturacion stays enabled but is not visible.
                    Case 0, 3 ' Indiferente - Albaranes sin factura

                        LSerieFra.Visible = False
                        TSerieFra.Visible = False
                        LNumDefinitivoFra.Visible = False
                        TNumDefinitivoFra.Visible = False
                        LCodFra.Visible = False
                        TFactura.Visible = False

                        GrFFacturacion.Visible = False

                    Case 1, 2 'Facturados - Facturados con nota de crédito

                        LSerieFra.Visible = True
                        TSerieFra.Visible = True
                        LNumDefinitivoFra.Visible = True
                        TNumDefinitivoFra.Visible = True
                        LCodFra.Visible = True
                        TFactura.Visible = True

                        GrFFacturacion.Visible = True

                End Select

                'Exportación
                Select Case CoExportados.SelectedIndex

                    Case 0, 2

                        GrFExportacion.Enabled = False
                        GrFExportacion.Visible = False

                    Case 1

                        GrFExportacion.Enabled = True
                        GrFExportacion.Visible = True

                End Select

            End If

            Return True

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Function

    ''' <summary>
    ''' Visibility is updated before the refill, so the list is reloaded with the invoice fields in
    ''' their new state.
    ''' </summary>
    Private Sub CoFacturados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoFacturados.SelectedIndexChanged

        OcultarControles()
        RellenaLV()

    End Sub

    Private Sub BTipFac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipFac.Click
        ' Opens the invoicing-type picker, which writes its result into TTipFac.
        StrT.Datos.TiposFacturacion.Seleccionar(TTipFac, True)
    End Sub

    ''' <summary>
    ''' Lists one agent's sales per customer: orders, kilos, net amount, average sale and average
    ''' price per kilo. An empty agent code selects documents whose AGENTE is NULL, not those with
    ''' an empty string. Returns True, or False after an error is shown.
    ''' </summary>
    Private Function ListaVentasPorClientesParaAgente(ByVal Agente As String) As Boolean

        Try

            Dim FiltroAgente As String

            If Agente = "" Then

                FiltroAgente = " C.AGENTE IS NULL"

            Else

                ' PonComillas turns the code into a quoted SQL literal.
                FiltroAgente = " C.AGENTE=" & _Sesion.Db.SQL.PonComillas(Agente)

            End If

            Dim SQL As String
            SQL = "SELECT DISTINCT C.COD_TERCERO AS CLIENTE,C.NOMBRE_TERCERO,COUNT(C.COD_PEDIDO) AS N_PEDIDOS,SUM(C.TOTAL_KGS) AS KG,SUM(C.BASE" & sDiv & ") AS IMP_NETO"
            ' NULLIF turns a zero divisor into NULL, so a customer with 0 kg gets a NULL PR_MEDIO
            ' instead of a division error. With a divisor present, 500 over 250 kg gives a
            ' PR_MEDIO of 2.
            SQL &= ",SUM(C.BASE" & sDiv & ")/NULLIF(COUNT(C.COD_PEDIDO),0) AS VENTA_MEDIA,SUM(C.BASE" & sDiv & ")/NULLIF(SUM(C.TOTAL_KGS),0) AS PR_MEDIO"
            SQL &= " FROM " & Empresa.Docs.TablaAlbVCab & " AS C"

            If CoFiltroTerceros.Text <> "" Then

                ' The join is added only when the third-party filter is in use, because that
                ' filter can refer to alias T.
                SQL &= " JOIN " & Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"

            End If

            ' The agent condition is always present, so the WHERE clause always exists and any
            ' extra filter is joined with AND.
            SQL &= " WHERE " & FiltroAgente

            Dim Where As String
            Where = DimeFiltro("C", "L")
            If Where <> "" Then

                SQL &= " AND " & Where

            End If

            SQL &= " GROUP BY C.COD_TERCERO,C.NOMBRE_TERCERO "
            SQL &= " ORDER BY C.COD_TERCERO"

            Dim L As New SW.FGrDatos

            ' Column 0 is CLIENTE and 1 is NOMBRE_TERCERO. Totals apply to orders, kilos and
            ' amount (2 to 4). The two averages (5 and 6) are only formatted.
            L.PropColumnas = {New PropiedadesColumnas With {.Columna = 2, .Formato = "#,###,##0", .Sumar = True},
               New PropiedadesColumnas With {.Columna = 3, .Formato = _ST.Core.FormatoPeso, .Sumar = True},
               New PropiedadesColumnas With {.Columna = 4, .Formato = FormatoM, .Sumar = True},
               New PropiedadesColumnas With {.Columna = 5, .Formato = FormatoM},
               New PropiedadesColumnas With {.Columna = 6, .Formato = FormatoM}}

            ' The agent's first and last names are looked up by COD_PERSONAL and appended with a
            ' line break. When the lookup returns Nothing, the text keeps only the code.
            Dim Ttil As String
            Ttil = "Liquidación provisional AGENTE '" & Agente & "' "

            'Preparamos el título con los datos del agente
            Dim sWhereP As String
            sWhereP = "COD_PERSONAL=" & _Sesion.Db.SQL.PonComillas(Agente)
            Dim Nombre As Object() = _Sesion.Db.DimeValorCampos("SELECT NOMBRE,APELLIDOS FROM PERSONAL WHERE " & sWhereP)
            If Not Nombre Is Nothing Then
                Ttil &= Nombre(0).ToString & " " & Nombre(1).ToString & vbCrLf

            End If

            ' The grid title names the agent by code only.
            L.MostrarLista(_Sesion.Db, SQL, "VENTAS DEL AGENTE '" & Agente & "' POR CLIENTES", True, False, True, True, True, Nothing)

            Return True

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Function

    ''' <summary>
    ''' An empty result from the route picker means nothing was chosen, so no rows are changed.
    ''' Otherwise COD_RUTA is written to the selected documents, matched on COD_PEDIDO, with LInfo
    ''' passed for feedback.
    ''' </summary>
    Private Sub AsignarRUTAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsignarRUTAToolStripMenuItem.Click

        Try

            Dim Ruta As String
            Ruta = Empresa.Rutas.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")

            If Ruta <> "" Then

                CambiarSeleccion(Seleccion, Empresa.Docs.TablaAlbVCab, "COD_RUTA", "Ruta", True, Ruta, , "COD_PEDIDO", LInfo)

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the main grid's selected rows with the first column renamed to COD_PEDIDO, so
    ''' CambiarSeleccion can match documents by that name. Returns Nothing when the grid gives
    ''' Nothing, when the first column is not a recognised order-code header (after a warning), or
    ''' after an error.
    ''' </summary>
    Private Function Seleccion() As DataTable

        Try

            Seleccion = _StrGrid.Seleccion

            If Not Seleccion Is Nothing Then 'Cambiamos el nombre de la columna

                Select Case Seleccion.Columns(0).ColumnName.ToUpper
                    ' The comparison uses the upper-cased header, so "Código" becomes "CÓDIGO" and
                    ' matches, as does "cod pedido".
                    Case "COD_PEDIDO", "CODPEDIDO", "CÓDIGO", "CODIGO", "PEDIDO", "COD", "COD.PEDIDO", "COD PEDIDO"

                        Seleccion.Columns(0).ColumnName = "COD_PEDIDO"

                    Case Else

                        MsgBox("La primera columna debería ser el código de pedido")
                        Seleccion = Nothing

                End Select

            End If

        Catch ex As Exception

            MostrarError(ex)

            Seleccion = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Same pattern as the route assignment, writing the chosen code into AGENTE.
    ''' </summary>
    Private Sub AsignarAGENTEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsignarAGENTEToolStripMenuItem.Click

        Try

            Dim Agente As String = Empresa.Personal.WinPantallaSeleccionarAgente(Nothing, False)

            If Agente <> "" Then

                CambiarSeleccion(Seleccion, Empresa.Docs.TablaAlbVCab, "AGENTE", "Agente", True, Agente, "", "COD_PEDIDO", LInfo)

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Assigns a case file, looked up by its number, to the selected documents. InputBox returns an
    ''' empty string on cancel, which IsNumeric rejects, so nothing happens and no message is shown.
    ''' </summary>
    Private Sub AsignarEXPEDIENTEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsignarEXPEDIENTEToolStripMenuItem.Click

        Try

            Dim Expediente As String

            Expediente = InputBox("Número de expediente:")

            If IsNumeric(Expediente) Then

                Dim Num As Integer

                ' CInt rounds half to even, so "2.5" becomes 2 and "3.5" becomes 4. A number too
                ' large for Integer raises an error that is reported by the Catch.
                Num = CInt(Expediente)

                Dim Cod As String

                ' DimeExpediente maps the number to a code, and an empty result is treated as a
                ' missing case file.
                Cod = DimeExpediente(Num)

                If Cod <> "" Then

                    ' Unlike the other assignments, this one reports the value returned by
                    ' CambiarSeleccion, followed by "ASIGNADOS".
                    MsgBox(CambiarSeleccion(Seleccion, Empresa.Docs.TablaAlbVCab, "EXPEDIENTE", "Expediente", True, Cod, "", "COD_PEDIDO", LInfo) & " ASIGNADOS")

                Else

                    MsgBox("NO EXISTE EL EXPEDIENTE")

                End If


            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, writing the chosen code into REPARTIDOR.
    ''' </summary>
    Private Sub AsignarREPARTIDORToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsignarREPARTIDORToolStripMenuItem.Click

        Try

            Dim Repartidor As String = Empresa.Personal.WinPantallaSeleccionarRepartidor(Nothing, False)

            If Repartidor <> "" Then

                CambiarSeleccion(Seleccion, Empresa.Docs.TablaAlbVCab, "REPARTIDOR", "Repartidor", True, Repartidor, "", "COD_PEDIDO", LInfo)

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, writing the picked vehicle code into VEHICULO.
    ''' </summary>
    Private Sub SelAsignarVehiculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelAsignarVehiculo.Click

        Try

            Dim V As String
            V = Empresa.Vehiculos.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")

            If V <> "" Then

                CambiarSeleccion(Seleccion, Empresa.Docs.TablaAlbVCab, "VEHICULO", "Vehículo", True, V, "", "COD_PEDIDO", LInfo)

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

#Region " EDITAR DOCUMENTO ACTUAL "

    ''' <summary>
    ''' Serves both the menu item and the toolbar button.
    ''' </summary>
    Private Sub EditarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarMenuItem.Click, TS_Editar.Click
        EditarActual()
    End Sub

    ''' <summary>
    ''' Opens the editor for the document under the cursor on the active tab, inside the MDI parent.
    ''' DarMensajeError controls whether a missing selection produces a warning.
    ''' </summary>
    Private Function EditarActual(Optional ByVal DarMensajeError As Boolean = True) As Boolean

        Try

            Dim CodPedido As String
            CodPedido = DimeCodPedidoActual(DarMensajeError)

            If CodPedido <> "" Then

                Empresa.Docs.AlbV.WinPantallaEditarAlbV(CodPedido, MdiParent)

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Function

    Private Sub ActualAnularMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualAnularMenuItem.Click

        Try

            Dim CodPedido As String = DimeCodPedidoActual(True)

            If CodPedido <> "" Then

                ' The list is refilled only when the cancellation reports success.
                If StrT.Doc.AlbV.Anular(CodPedido, "", True, "") Then RellenaLV()

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    Private Sub ActualBorrarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualBorrarMenuItem.Click

        Try

            Dim CodPedido As String = DimeCodPedidoActual(True)

            If CodPedido <> "" Then

                ' The list is refilled only when the deletion reports success.
                If Empresa.Docs.AlbV.BorrarWin(CodPedido, True) Then RellenaLV()

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Reads the order code of the current row from the grid on the active tab: 0 is the header
    ''' grid and 1 is the line grid. Any other tab, and any error, gives "". The warning is shown
    ''' only when the code is empty and DarMensajeError is True.
    ''' </summary>
    Private Function DimeCodPedidoActual(ByVal DarMensajeError As Boolean) As String
        Try

            Dim CodPedido As String

            Select Case XtraTabControl1.SelectedTabPageIndex

                Case 0 'General

                    CodPedido = StrT.Datos.Grid.Actual(_StrGrid, Nothing)

                Case 1 'Lineas

                    CodPedido = StrT.Datos.Grid.Actual(_StrGridLin, Nothing)

                Case Else

                    CodPedido = ""

            End Select

            ' In this single-line nested If, both conditions must hold before the message appears.
            If CodPedido = "" Then If DarMensajeError Then MsgBox("Seleccione antes el documento")

            DimeCodPedidoActual = CodPedido

        Catch ex As Exception

            MostrarError(ex)

            DimeCodPedidoActual = ""

        End Try
    End Function

#End Region


#End Region

#Region " LISTAS POR CLIENTES "

    Private Sub CliAgrupadasPorTiposDeClientesimporteivaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CliAgrupadasPorTiposDeClientesimporteivaMenuItem.Click
        ListaPorTiposClientes(0)
    End Sub

    ''' <summary>
    ''' Runs one customer list per distinct customer type found among the filtered documents. It
    ''' writes each type into TTipo in turn before calling the list. TipoLista 0 selects
    ''' ListaPorClientes(0), and any other value selects ListaPorClientesKg(0). For example, 3
    ''' distinct types open 3 lists.
    ''' </summary>
    Private Function ListaPorTiposClientes(ByRef TipoLista As Integer) As Boolean

        Try
            Dim TipoTerceroAnt As String = TTipo.Text

            Dim SQL As String
            SQL = "SELECT DISTINCT C.TIPO_TERCERO "
            SQL &= "FROM " & Empresa.Docs.TablaAlbVCab & " C"

            If CoFiltroTerceros.Text <> "" Then

                SQL &= " JOIN " & Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"

            End If

            Dim Where As String
            Where = DimeFiltro("C", "L")
            If Where <> "" Then

                SQL &= " WHERE " & Where

            End If

            Dim Datos As DataTable

            Datos = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)

            ' With no rows, only the message is shown and TTipo is left untouched.
            If Datos Is Nothing OrElse Datos.Rows.Count = 0 Then

                MsgBox("NO HAY REGISTROS")

            Else

                For Each row As DataRow In Datos.Rows

                    TTipo.Text = row.Item(0).ToString
                    If TipoLista = 0 Then

                        ListaPorClientes(0)

                    Else

                        ListaPorClientesKg(0)

                    End If

                Next

            End If

            ' The user's own type filter is put back after the loop.
            TTipo.Text = TipoTerceroAnt

            Return True

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Function


#End Region

#Region "Imprimir"

    Private Sub ImprimirConfirmacionPedidoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirConfirmacionPedidoMenuItem.Click

        Try

            ' Uses the header grid's current row whatever tab is active.
            Dim CodPed As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            StrT.Doc.AlbV.ImprimirConfirmacionPedido(CodPed)

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    Private Sub ConfiguracionDeImpresoraMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionDeImpresoraMenuItem.Click
        ' Passing Nothing opens the printer dialog without a previous configuration.
        Dim ConfiguracionPredeterminada As System.Drawing.Printing.PrinterSettings = Nothing 'Permite reutilizar la configuracion establecida anteriormente, si se desea

        SW.Impresora.Mostrar(ConfiguracionPredeterminada)
    End Sub

    Private Sub ImprimirPEDIDOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirPEDIDOToolStripMenuItem.Click

        Try

            Dim CodPed As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)

            ' An empty code means no current row, so nothing is printed and no message is shown.
            If CodPed <> "" Then

                If Empresa.Docs.AlbV.ImprimirPedido(CodPed, "", False, False, Nothing) Then

                    DarMensaje("OK")

                Else

                    MsgBox("Error imprimiendo pedido")

                End If

            End If

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Collects the selected order codes into a comma-separated list, skipping empty entries:
    ''' {"P1", "", "P2"} gives "P1,P2". The pallet-forecast screen then opens for that list.
    ''' </summary>
    Private Sub SelGenerarPrevisionPaletsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelGenerarPrevisionPaletsMenuItem.Click

        Try

            Dim CodPed As String = ""
            Dim Items As String() = StrT.Datos.Grid.Seleccion(_StrGrid)

            For Each Cod As String In Items

                If Cod <> "" Then

                    ' A comma is added only before the second and later codes, so the list has no
                    ' leading or trailing separator.
                    If CodPed <> "" Then CodPed = CodPed & ","

                    CodPed = CodPed & Cod

                End If

            Next

            If CodPed = "" Then

                MsgBox("NO HAY NINGUN PEDIDO SELECCIONADO")
                Exit Sub

            End If

            StrT.Doc.AlbV.Palets.MostrarPantallaGenerarPalets(CodPed, False)

        Catch ex As Exception

            MostrarError(ex)

        End Try


    End Sub

    Private Sub ActualExportarArchivoMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualExportarArchivoMenu.Click

        Try

            ' Exports the current row of the header grid.
            Dim CodigoPedido As String = StrT.Datos.Grid.Actual(_StrGrid, Nothing)

            StrT.Doc.AlbV.ExportarAArchivo(CodigoPedido, "")

        Catch ex As Exception

            MostrarError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Both menu entries open a new order screen inside the MDI parent.
    ''' </summary>
    Private Sub NuevoPedidoMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoPedidoMenuItem1.Click, NuevoPedidoMenuItem.Click
        StrT.Doc.Pedidos.PantallaNuevo(False, MdiParent, "", "")
    End Sub

    ''' <summary>
    ''' Both menu entries open a new delivery-note screen inside the MDI parent.
    ''' </summary>
    Private Sub NuevoAlbaranMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoAlbaranMenuItem1.Click, NuevoAlbaranMenuItem.Click
        StrT.Doc.AlbV.PantallaNuevo(MdiParent, "", "", "")
    End Sub
    ''' <summary>
    ''' The caller sets _VerAlbaranes and _CodFactura before showing the list: the mode chooses
    ''' CoPreparados (0 orders, 1 delivery notes, 2 both; see OcultarControles) and the list is filled.
    ''' </summary>
    Private Sub FAlbVLista_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Restores the saved window position under the key ALBV_LISTA, which FormClosing saves
            ' under the same key.
            SW.Form.Posicion.Recuperar(Me, "ALBV_LISTA")
            ' CoPreparados may already hold items, so it is filled only when empty. The other
            ' combos are filled unconditionally.
            If CoPreparados.Items.Count = 0 Then CoPreparados.Items.AddRange({"Pedidos", "Albaranes", "Todos"})
            CoConformados.Items.AddRange({"Sin conformar", "Conformados", "Todos"})
            CoConformados.SelectedIndex = 2
            CoFacturados.Items.AddRange({"Indiferente", "Facturados", "Facturados con nota de crédito", "Albaranes sin factura"})
            ' Changing this index from -1 raises CoFacturados_SelectedIndexChanged, which already
            ' runs OcultarControles and RellenaLV during Load.
            CoFacturados.SelectedIndex = 0
            CoExportados.Items.AddRange({"Sin exportar", "Exportados", "Todos"})
            CoExportados.SelectedIndex = 2
            ' The mode is set after the sub-filter defaults, so OcultarControles below sees the
            ' final state of every combo.
            CoPreparados.SelectedIndex = If(_VerAlbaranes, 1, 0)
            ' A preset invoice code becomes the initial value of the invoice filter.
            If _CodFactura <> "" Then TFactura.Text = _CodFactura
            OcultarControles()
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub FAlbVLista_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SW.Form.Posicion.Guardar(Me, "ALBV_LISTA")
    End Sub
End Class
End Namespace
