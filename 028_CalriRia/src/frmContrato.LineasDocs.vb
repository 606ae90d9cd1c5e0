' Drives the line editor, linked-documents grid, summary counters and renewal navigation of the
' contract form. Focusing a row in the lines grid leads RellenaLinea to re-read that line from the
' contract service and copy it into the edit controls, while VaciarLinea blanks them. The
' third-party type, third party and centre selectors cascade, each one reloading and enabling the
' next. The documents and summary tabs build SQL from the purchase/sale radio and the document
' type's first letter, and the renewals and documents grids get their managers the first time they
' are used. The renewal buttons only change LIdRenovacion's text, and its TextChanged handler then
' clears the editor and reloads the lines.
Imports DorraLor
Imports SW
Imports StrExtensiones

Imports DX = DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports StrLib
Imports DrameZa
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports System.Security
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars.Docking
Imports NorsaNia
Imports StrSincro
Imports StrPrint
Imports StrGeneradorArchivos
Imports DevExpress.UserSkins
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars.Ribbon.Gallery
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports StrTraza.Impresiones
Imports StrTraza.Agenda
Imports StrTraza.Estrategias


Partial Public Class frmContrato
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Lineas de Contrato"

    Private Function RellenaLinea() As Boolean
        Try
            Dim rContratoLinea As DataRow = _strGridLineas.FilaActual()

            If rContratoLinea Is Nothing Then
                Return VaciarLinea()
            Else

                Dim linea As Integer = _core.dbE.A_Integer(rContratoLinea("Linea"))
                Dim clave As String = IdContrato & "," & linea
                rContratoLinea = _core.Empresa.Contratos.LineasContrato.DataRow(clave)
                If rContratoLinea Is Nothing Then
                    MsgBox("No encontrada la línea: " & clave)
                    VaciarLinea()
                    Return False
                End If

                Dim codMoneda As String = CoMoneda.Text

                TLinea.Text = rContratoLinea("Linea").ToString
                TOrden.Text = rContratoLinea("Orden").ToString
                ' The article is assigned before the price type, so the line's stored TipoPrecio
                ' wins over any default the article's change handler may set.
                ClXtraEditors.ComboBoxEdit.Situar(CoPeriodo, rContratoLinea("Periodo").ToString)

                SL_Articulo.ValorCodigo = rContratoLinea("CodArticulo").ToString

                ' A TipoPrecio of 0 selects "kg" and every other value selects "ud", the same rule
                ' SL_Articulo_EditValueChanged applies to the article's TIPO_PRECIO.
                Dim tpAux As Integer = _core.dbE.A_Integer(rContratoLinea("TipoPrecio"))
                If tpAux = 0 Then
                    ClXtraEditors.ComboBoxEdit.Situar(CoTipoPrecio, "kg")
                Else
                    ClXtraEditors.ComboBoxEdit.Situar(CoTipoPrecio, "ud")
                End If

                TDescripcion.Text = rContratoLinea("Descripcion").ToString

                Dim cantidadDoc As Decimal = _core.dbE.A_Decimal(rContratoLinea("CantidadDoc"))
                Dim minimoDoc As Decimal = _core.dbE.A_Decimal(rContratoLinea("MinimoDoc"))
                Dim maximoDoc As Decimal = _core.dbE.A_Decimal(rContratoLinea("MaximoDoc"))
                Dim minimoPeriodo As Decimal = _core.dbE.A_Decimal(rContratoLinea("MinimoPeriodo"))
                Dim maximoPeriodo As Decimal = _core.dbE.A_Decimal(rContratoLinea("MaximoPeriodo"))
                Dim minimoTotal As Decimal = _core.dbE.A_Decimal(rContratoLinea("MinimoTotal"))
                Dim maximoTotal As Decimal = _core.dbE.A_Decimal(rContratoLinea("MaximoTotal"))
                Dim cantidadEstimada As Decimal = _core.dbE.A_Decimal(rContratoLinea("CantidadEstimada"))

                ' A zero quantity or limit is shown as an empty box, so on screen a stored 0 looks
                ' the same as an unset value; the same rule covers the seven fields below.
                If minimoDoc = 0 Then
                    TMinimoDoc.Text = "" ' dejamos en blanco
                Else
                    TMinimoDoc.Text = Format(minimoDoc, "")
                End If

                If maximoDoc = 0 Then
                    TMaximoDoc.Text = "" ' dejamos en blanco
                Else
                    TMaximoDoc.Text = Format(maximoDoc, "")
                End If

                If cantidadDoc = 0 Then
                    TCantidadDoc.Text = "" ' dejamos en blanco
                Else
                    TCantidadDoc.Text = Format(cantidadDoc, "")
                End If

                If minimoPeriodo = 0 Then
                    TMinimoPeriodo.Text = "" ' dejamos en blanco
                Else
                    TMinimoPeriodo.Text = Format(minimoPeriodo, "")
                End If

                If maximoPeriodo = 0 Then
                    TMaximoPeriodo.Text = "" ' dejamos en blanco
                Else
                    TMaximoPeriodo.Text = Format(maximoPeriodo, "")
                End If

                If minimoTotal = 0 Then
                    TMinimoTotal.Text = "" ' dejamos en blanco
                Else
                    TMinimoTotal.Text = Format(minimoTotal, "")
                End If

                If maximoTotal = 0 Then
                    TMaximoTotal.Text = "" ' dejamos en blanco
                Else
                    TMaximoTotal.Text = Format(maximoTotal, "")
                End If

                If cantidadEstimada = 0 Then
                    TCantidadEstimada.Text = "" ' dejamos en blanco
                Else
                    TCantidadEstimada.Text = Format(cantidadEstimada, "")
                End If

                ' "T" selects option 0 and "F" selects option 2. Any other value, including an
                ' empty one, falls to option 1.
                Dim op As String = rContratoLinea("OriPrecio").ToString
                Select Case op
                    Case "T"
                        RaPrecio.SelectedIndex = 0
                    Case "F"
                        RaPrecio.SelectedIndex = 2
                    Case Else
                        RaPrecio.SelectedIndex = 1
                End Select

                ' Unlike the quantities, the price and the three discounts are formatted even when
                ' zero, so they show "0" rather than blank.
                TPrecio.Text = Format(rContratoLinea("PrecioMon"), "")
                TDto1.Text = Format(rContratoLinea("pDto1"), "")
                TDto2.Text = Format(rContratoLinea("pDto2"), "")
                TDto3.Text = Format(rContratoLinea("pDto3"), "")
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Puts every line control back to its empty state and sets both combos to their first entry,
    ''' which is the kg price type and the first price origin option. The article is cleared through
    ''' Text, whereas RellenaLinea sets it through ValorCodigo. Returns False only if a control
    ''' assignment throws.
    ''' </summary>
    Private Function VaciarLinea() As Boolean
        Try
            TLinea.Text = ""
            TOrden.Text = ""
            ClXtraEditors.ComboBoxEdit.Situar(CoPeriodo, "")
            SL_Articulo.Text = ""

            TDescripcion.Text = ""
            TMinimoDoc.Text = ""
            TMaximoDoc.Text = ""
            TMinimoPeriodo.Text = ""
            TMaximoPeriodo.Text = ""
            TMinimoTotal.Text = ""
            TMaximoTotal.Text = ""

            TCantidadEstimada.Text = ""
            TCantidadDoc.Text = ""
            CoTipoPrecio.SelectedIndex = 0
            RaPrecio.SelectedIndex = 0
            CoUdPrecio.Text = ""
            TPrecio.Text = ""
            TDto1.Text = ""
            TDto2.Text = ""
            TDto3.Text = ""


            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the third-party list filtered by the chosen type. The centre selector stays enabled
    ''' only if a third party is still selected after the reload. An empty type clears and disables
    ''' both dependent selectors.
    ''' </summary>
    Private Sub SL_TipoTercero_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SL_TipoTercero.EditValueChanged
        Try
            Dim codTipoTercero As String = SL_TipoTercero.ValorCodigo
            If codTipoTercero <> "" Then
                Dim sql As String
                sql = "SELECT COD_TERCERO,NOMBRE FROM V_TERCEROS_TIPO WHERE COD_TIPO_TERCERO=" & codTipoTercero.SQL_EntreComillas("'")
                ' Uses the same argument set as the centre selector load, with Cod_Tercero as code
                ' column and Nombre as display column.
                SL_Tercero.CargarFuncionesSeleccion("", "Cod_Tercero", "Nombre", _core.dbE, sql, "", False, "##MantenerValor##", -1, True)
                SL_Tercero.Enabled = True
                If SL_Tercero.ValorCodigo <> "" Then
                    SL_Centro.Enabled = True
                Else
                    SL_Centro.Enabled = False
                End If
            Else
                SL_Tercero.Vaciar(True)
                SL_Tercero.Enabled = False
                SL_Centro.Enabled = False
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub


    ''' <summary>
    ''' Centres require both a type and a third party, and annulled centres (FechaAnulacion not
    ''' null) are excluded. If either value is missing, the centre is cleared and locked.
    ''' </summary>
    Private Sub SL_Tercero_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SL_Tercero.EditValueChanged

        Try
            Dim codTipoTercero As String = SL_TipoTercero.ValorCodigo
            Dim codTercero As String = SL_Tercero.ValorCodigo
            If codTipoTercero <> "" AndAlso codTercero <> "" Then
                Dim sql As String
                sql = "SELECT COD_CENTRO,NOMBRE FROM TB_CENTROS WHERE COD_TIPO=" & codTipoTercero.SQL_EntreComillas("'")
                sql += " AND COD_TERCERO=" & codTercero.SQL_EntreComillas("'")
                sql += " AND FechaAnulacion IS NULL"
                SL_Centro.CargarFuncionesSeleccion("", "Cod_Centro", "Nombre", _core.dbE, sql, "", False, "##MantenerValor##", -1, True)
                SL_Centro.Enabled = True
            Else
                SL_Centro.Vaciar(True)
                SL_Centro.Enabled = False
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the period combo, the price-type combo and LUdPrecio, so the quantity labels
    ''' follow whichever changes. The per-period min/max boxes appear only when a period is chosen.
    ''' The unit is "kg" for kg pricing; otherwise it is the unit combo text, or "unidades" when
    ''' that is blank. Example: type "ud", unit "caja", period "mes" gives "caja/doc", "caja/mes"
    ''' and "caja total".
    ''' </summary>
    Private Sub CoTipoPrecio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoPeriodo.SelectedIndexChanged, CoTipoPrecio.SelectedIndexChanged, LUdPrecio.TextChanged
        Try
            Dim periodo As String = CoPeriodo.Text
            If periodo = "" Then
                LCantidadPeriodo.Visible = False
                TMinimoPeriodo.Visible = False
                TMaximoPeriodo.Visible = False
            Else
                LCantidadPeriodo.Visible = True
                TMinimoPeriodo.Visible = True
                TMaximoPeriodo.Visible = True
            End If

            Dim ud As String = ""
            If CoTipoPrecio.Text = "kg" Then
                LUdPrecio.Visible = False
                CoUdPrecio.Visible = False
                ud = "kg"
            Else
                LUdPrecio.Visible = True
                CoUdPrecio.Visible = True
                ud = CoUdPrecio.Text
                If ud.Trim = "" Then ud = "unidades"
            End If
            LCantidadDoc.Text = ud & "/doc"
            LCantidadPeriodo.Text = ud & "/" & periodo
            LCantidadTotal.Text = ud & " total"

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Needs a saved contract and a loaded line, since TLinea is filled by RellenaLinea. After the
    ''' order change the grid is reloaded, which loses the focus, so the same line is looked up
    ''' again by number.
    ''' </summary>
    Private Sub BSubirLinea_Click(sender As Object, e As EventArgs) Handles BSubirLinea.Click
        Try
            Dim linea As Integer = TLinea.Text.A_Integer
            If IdContrato > 0 AndAlso linea > 0 Then
                Dim clave As String
                ' Same "contract,line" key format that RellenaLinea uses for lookups.
                clave = _idContrato.ToString & "," & linea.ToString

                _core.Empresa.Contratos.LineasContrato.ReducirOrden(clave)
                RellenaLineas()
                SeleccionarLinea(linea)
            Else
                Util.DarMensaje("Seleccione línea")
            End If


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Scans the grid's visible rows and compares the first column with the line number, so it
    ''' relies on column 0 holding Linea. Returns True on the first match. It returns False when the
    ''' line is filtered out or missing, and also on any error, which is not reported.
    ''' </summary>
    Private Function SeleccionarLinea(ByVal linea As Integer) As Boolean
        Try


            ' Clearing first leaves the matched row as the only selected one.
            _strGridLineas.GridV.ClearSelection()
            For i As Integer = 0 To _strGridLineas.GridV.RowCount - 1 Step 1
                Dim valor As Integer = _core.dbE.A_Integer(_strGridLineas.GridV.GetDataRow(i)(0))
                If valor = linea Then
                    _strGridLineas.GridV.SelectRow(i)
                    _strGridLineas.GridV.FocusedRowHandle = i
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirror of BSubirLinea_Click that calls AumentarOrden instead of ReducirOrden.
    ''' </summary>
    Private Sub BBajarLinea_Click(sender As Object, e As EventArgs) Handles BBajarLinea.Click
        Try
            Dim linea As Integer = TLinea.Text.A_Integer
            If IdContrato > 0 AndAlso linea > 0 Then
                Dim clave As String
                clave = _idContrato.ToString & "," & linea.ToString

                _core.Empresa.Contratos.LineasContrato.AumentarOrden(clave)
                RellenaLineas()
                SeleccionarLinea(linea)
            Else
                Util.DarMensaje("Seleccione línea")
            End If


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Docs"

    ''' <summary>
    ''' Last document type shown in the documents tab.
    ''' </summary>
    Private _tipoPAF As String = ""

    ''' <summary>
    ''' An empty argument reuses the last type, so callers can refresh the current list, while a
    ''' non-empty one replaces it. Only the first letter matters: P gives open orders (no close
    ''' date), A gives closed ones, from the same header table, and F gives invoices. Purchase/sale
    ''' option 0 reads the supplier tables and labels columns Proveedor, while any other option
    ''' reads the customer tables and labels them Cliente. Example: "Albaranes" with option 1
    ''' queries TB_PEDIDOS with FECHA_CIERRE IS NOT NULL.
    ''' </summary>
    Private Function RellenaDocs(tipo_PAF As String) As Boolean

        Dim Area As String
        Dim cab As String

        Try

            If tipo_PAF = "" Then
                tipo_PAF = _tipoPAF
            Else
                _tipoPAF = tipo_PAF
            End If

            If tipo_PAF = "" Then
                Util.DarMensaje("Indique tipo")
                Return False
            End If

            Area = "ContratosDocs"
            LDocumentos.Text = tipo_PAF
            ' The grid manager is created once, with the suffix of the first type requested. Later
            ' calls reuse it and pass the area and the type suffix to RellenaLista instead.
            If _strGridDocs Is Nothing Then
                _strGridDocs = New XtraGridManager(GridDocs, _core.dbE, Area, "_" & tipo_PAF, "")
            End If

            ' An unsaved contract (id not above 0) shows an empty list. The empty-type test cannot
            ' succeed here, because the earlier check already returned.
            If tipo_PAF = "" OrElse IdContrato <= 0 Then
                _strGridDocs.VaciarLista()
                Return False
            End If


            ' The type is known to be non-empty at this point, so Substring(0, 1) cannot fail.
            Select Case tipo_PAF.Substring(0, 1).ToUpper
                Case "P"
                    If RaCompraVenta.SelectedIndex = 0 Then
                        cab = "SELECT COD_PEDIDO Codigo,C.COD_TERCERO Proveedor,T.NOMBRE Nombre,C.TIPO_TERCERO TipoProveedor, C.COD_CENTRO Centro, CT.NOMBRE NombreCentro"
                        cab &= ",C.FECHA_PEDIDO FechaPedido,C.FECHA_ENTREGA FechaEntrega"
                        cab &= ",C.Serie,C.Numero"
                        cab &= " FROM TB_ALBC_CAB C"
                    Else
                        cab = "SELECT COD_PEDIDO Codigo,C.COD_TERCERO Cliente,T.NOMBRE Nombre,C.TIPO_TERCERO TipoCliente, C.COD_CENTRO Centro, CT.NOMBRE NombreCentro"
                        cab &= ",C.FECHA_PEDIDO FechaPedido,C.FECHA_ENTREGA FechaEntrega"
                        cab &= ",C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Numero"
                        cab &= " FROM TB_PEDIDOS C"
                    End If

                Case "A"
                    If RaCompraVenta.SelectedIndex = 0 Then
                        cab = "SELECT COD_PEDIDO Codigo,C.COD_TERCERO Proveedor,T.NOMBRE Nombre,C.TIPO_TERCERO TipoProveedor, C.COD_CENTRO Centro, CT.NOMBRE NombreCentro"
                        cab &= ",C.FECHA_PEDIDO FechaPedido,C.FECHA_ENTREGA FechaEntrega,C.FECHA_CIERRE FechaCierre"
                        cab &= ",C.Serie,C.Numero"
                        cab &= ",C.kgs kg,C.Base_Eur,C.Total_Eur"
                        cab &= " FROM TB_ALBC_CAB C"
                    Else
                        cab = "SELECT COD_PEDIDO Codigo,C.COD_TERCERO Cliente,T.NOMBRE Nombre,C.TIPO_TERCERO TipoCliente, C.COD_CENTRO Centro, CT.NOMBRE NombreCentro"
                        cab &= ",C.FECHA_PEDIDO FechaPedido,C.FECHA_ENTREGA FechaEntrega,C.FECHA_CIERRE FechaCierre"
                        cab &= ",C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Numero"
                        cab &= ",C.Total_kgs kg,C.Base_Eur,C.Total_Eur"
                        cab &= " FROM TB_PEDIDOS C"
                    End If

                Case "F"
                    If RaCompraVenta.SelectedIndex = 0 Then
                        cab = "SELECT COD_FACTURA Codigo,C.COD_TERCERO Proveedor,T.NOMBRE Nombre,C.TIPO_TERCERO TipoProveedor, C.COD_CENTRO Centro ,CT.NOMBRE NombreCentro"
                        cab &= ",C.Fecha,C.Serie,C.Numero,C.NumeroD"
                        cab &= ",C.Base_Eur,C.Total_Eur"
                        cab &= " FROM TB_CABFACTC C"
                    Else
                        cab = "SELECT COD_FACTURA Codigo,C.COD_TERCERO Cliente,T.NOMBRE Nombre,C.TIPO_TERCERO TipoCliente, C.COD_CENTRO Centro ,CT.NOMBRE NombreCentro"
                        cab &= ",C.Fecha,C.Serie,C.Numero,C.NumeroD"
                        cab &= ",C.Base_Eur,C.Total_Eur"
                        cab &= " FROM TB_CABFACT C"
                    End If
                Case Else
                    MsgBox("Tipo de doc. incorrecto:" & tipo_PAF)
                    _strGridDocs.VaciarLista()
                    Return False
            End Select
            ' The inner join on TB_TERCEROS drops documents whose third party is missing. The left
            ' join on TB_CENTROS keeps documents without a centre, leaving NombreCentro null.
            cab &= " JOIN TB_TERCEROS T ON T.COD_TERCERO=C.COD_TERCERO"
            cab &= " LEFT JOIN TB_CENTROS CT ON CT.COD_TIPO=C.TIPO_TERCERO AND CT.COD_TERCERO=C.COD_TERCERO AND CT.COD_CENTRO=C.COD_CENTRO"
            cab &= " WHERE C.IdContrato=" & IdContrato.ToString
            ' Invoice tables name their annulment column FECHAANULACION, without the underscore
            ' used by the order and delivery-note headers.
            Select Case tipo_PAF.Substring(0, 1).ToUpper
                Case "P"
                    cab &= " AND C.FECHA_CIERRE IS NULL AND C.FECHA_ANULACION IS NULL"

                Case "A"
                    cab &= " AND C.FECHA_CIERRE IS NOT NULL AND C.FECHA_ANULACION IS NULL"
                Case "F"
                    cab &= " AND C.FECHAANULACION IS NULL"
            End Select
            ' The "_" & type suffix matches the one used when the manager was created, so each
            ' document type can keep its own column layout under the same area.
            Return _strGridDocs.RellenaLista(Area, "_" & tipo_PAF, cab, "")


        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
#End Region
    ''' <summary>
    ''' "ContratosRenova" is both the grid's settings area and the table queried, so renaming one
    ''' changes the other. The manager is created on first use and reused afterwards.
    ''' </summary>
    Private Function RellenaRenovaciones() As Boolean

        Dim Area As String
        Dim sql As String
        Try

            Area = "ContratosRenova"
            If _strGridRenova Is Nothing Then
                _strGridRenova = New XtraGridManager(GridRenovaciones, _core.dbE, Area, "Evdebex", "")
            End If

            sql = "SELECT * FROM " & Area & " WHERE IdContrato=" & IdContrato.ToString

            Return _strGridRenova.RellenaLista(sql)


        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub SL_Articulo_Load(sender As Object, e As EventArgs) Handles SL_Articulo.Load

    End Sub

    ''' <summary>
    ''' Sets the price type from the article's TIPO_PRECIO using the same 0 = kg rule. Any error is
    ''' swallowed, and the current price type is kept when the article is empty.
    ''' </summary>
    Private Sub SL_Articulo_EditValueChanged(sender As Object, e As EventArgs) Handles SL_Articulo.EditValueChanged
        Try
            Dim codArticulo As String = SL_Articulo.Text
            If codArticulo <> "" Then

                Dim tpAux As Integer = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "TIPO_PRECIO", False).A_Integer
                If tpAux = 0 Then
                    ClXtraEditors.ComboBoxEdit.Situar(CoTipoPrecio, "kg")
                Else
                    ClXtraEditors.ComboBoxEdit.Situar(CoTipoPrecio, "ud")
                End If
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Only the leading "P" of the name is used to pick the query; the full text is shown in
    ''' LDocumentos.
    ''' </summary>
    Private Sub LPedidos_Click(sender As Object, e As EventArgs) Handles LPedidos.Click
        RellenaDocs("Pedidos")
    End Sub

    Private Sub LAlbaranes_Click(sender As Object, e As EventArgs) Handles LAlbaranes.Click
        RellenaDocs("Albaranes")
    End Sub

    Private Sub LFacturas_Click(sender As Object, e As EventArgs) Handles LFacturas.Click
        RellenaDocs("Facturas")
    End Sub

    ''' <summary>
    ''' The summary and renewal tabs are filled only when they are shown, so their data is reloaded
    ''' each time. Errors are ignored here, although both fill methods report their own.
    ''' </summary>
    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageSeguimiento Then
                RellenaNumDocs()
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageRenovaciones Then
                RellenaRenovaciones()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears all six boxes first, so an unsaved contract or a failed query never leaves figures
    ''' from another contract. Then it runs three COUNT/SUM(BASE_EUR) queries: open orders, closed
    ''' orders and invoices. Amounts use two decimals with thousands grouping, so 1234.5 shows as
    ''' 1,234.50 under the current culture's separators.
    ''' </summary>
    Private Function RellenaNumDocs() As Boolean
        Dim tablaPad As String
        Dim tablaHijo As String
        Dim sql As String

        Try


            TNPedidos.Text = ""
            TImpPedidos.Text = ""
            TNAlbaranes.Text = ""
            TImpAlbaranes.Text = ""
            TNFacturas.Text = ""
            TImpFacturas.Text = ""

            If _idContrato > 0 Then

                ' Option 0 uses the purchase tables and any other option uses the sales tables,
                ' matching the choice made in RellenaDocs.
                If RaCompraVenta.SelectedIndex = 0 Then
                    tablaPad = "TB_ALBC_CAB"
                    tablaHijo = "TB_CABFACTC"

                Else
                    tablaPad = "TB_PEDIDOS"
                    tablaHijo = "TB_CABFACT"
                End If
                Dim r As DataRow

                ' Both header tables are counted on COD_PEDIDO, and the same base statement serves
                ' the open and closed counts, which differ only in the FECHA_CIERRE condition.
                sql = "SELECT COUNT(COD_PEDIDO),SUM(BASE_EUR)"
                sql &= " FROM " & tablaPad

                Dim whe As String = " WHERE IdContrato=" & _idContrato.ToString & " AND FECHA_ANULACION IS NULL"
                Dim sqlP As String = sql & whe & " AND FECHA_CIERRE IS NULL"
                r = _core.dbE.DimeDataRow(sqlP)
                If r IsNot Nothing Then
                    TNPedidos.Text = _core.dbE.A_Integer(r(0)).ToString
                    TImpPedidos.Text = Format(_core.dbE.A_Decimal(r(1)), "#,###,###,##0.00")
                End If

                Dim sqlA As String = sql & whe & " AND FECHA_CIERRE IS NOT NULL"
                r = _core.dbE.DimeDataRow(sqlA)
                If r IsNot Nothing Then
                    TNAlbaranes.Text = _core.dbE.A_Integer(r(0)).ToString
                    TImpAlbaranes.Text = Format(_core.dbE.A_Decimal(r(1)), "#,###,###,##0.00")
                End If

                ' The invoice tables spell the annulment column FechaAnulacion, so the shared
                ' filter is rewritten rather than rebuilt. No close-date condition applies to
                ' invoices.
                whe = whe.Replace("FECHA_ANULACION", "FechaAnulacion")
                Dim sqlF As String = "SELECT COUNT(COD_FACTURA),SUM(BASE_EUR) FROM " & tablaHijo & whe
                r = _core.dbE.DimeDataRow(sqlF)
                If r IsNot Nothing Then
                    TNFacturas.Text = _core.dbE.A_Integer(r(0)).ToString
                    TImpFacturas.Text = Format(_core.dbE.A_Decimal(r(1)), "#,###,###,##0.00")
                End If
            End If

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs whenever a renewal button changes the id. A value of 0 means no renewal is selected and
    ''' clears the name. The lines are reloaded for the new renewal.
    ''' </summary>
    Private Sub LIdRenovacion_TextChanged(sender As Object, e As EventArgs) Handles LIdRenovacion.TextChanged
        Try
            ' Primero limpiamos para que no aparezcan datos viejos un breve tiempo
            VaciarLinea()

            Dim idRenovacion As Integer = LIdRenovacion.Text.A_Integer
            If idRenovacion = 0 Then
                LNombreRenovacion.Text = ""
            Else
                LNombreRenovacion.Text = _core.Empresa.Contratos.RenovacionesContrato.DimeNombre(idRenovacion)
            End If
            RellenaLineas()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Being at 0 already means there is nothing earlier. Writing the new id into LIdRenovacion
    ''' triggers its TextChanged handler, which reloads the lines.
    ''' </summary>
    Private Sub BRenovacionMenos_Click(sender As Object, e As EventArgs) Handles BRenovacionMenos.Click
        Try
            Dim idActual As Integer = LIdRenovacion.Text.A_Integer
            If idActual = 0 Then
                Util.DarMensaje("Primera")
            Else
                Dim anterior As Integer
                anterior = _core.Empresa.Contratos.RenovacionesContrato.DimeRenovacionAnterior(Me.IdContrato, idActual)
                ' When the service returns the current id, no earlier renewal exists, so
                ' navigation falls back to 0.
                If anterior = idActual Then anterior = 0 '  para que no de vuelta
                LIdRenovacion.Text = anterior.ToString
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The service returning the current id means there is no later renewal, so the id is left
    ''' unchanged. Starting from 0, it moves to the first renewal, if there is one.
    ''' </summary>
    Private Sub BRenovacionMas_Click(sender As Object, e As EventArgs) Handles BRenovacionMas.Click
        Try
            Dim idActual As Integer = LIdRenovacion.Text.A_Integer
            Dim siguiente As Integer = _core.Empresa.Contratos.RenovacionesContrato.DimeRenovacionSiguiente(Me.IdContrato, idActual)
            If siguiente = idActual Then
                Util.DarMensaje("Última")
            Else
                LIdRenovacion.Text = siguiente.ToString
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
