' Shows an analysis window for one third party. The constructor loads its master record into the
' header fields, and the sales and purchase tabs each show monthly totals from an SQL query.
' Rellenar runs once from the constructor and hides either tab when the matching type code is
' empty. The tabs are filled on demand: changing the selected tab, a months combo or a per-article
' checkbox calls RellenaVentas or RellenaCompras, which query only when their own tab is the
' selected one. Each tab keeps its own XtraGridManager, created on first use, and the two buttons
' pass the third-party code to the core's new-order function.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports StrConfig
Imports DorraLor
Imports StrExtensiones.Extensiones
Imports DrameZa
Imports StrLib
Imports SW.Util
Imports SW.Sistema
Imports CalriRia.__Core.__Utilidades

Public Class FrmAnalisisTercero

    ''' <summary>
    ''' Third-party key used for the master-record lookup, both SQL filters and the new-order calls;
    ''' set once in the constructor.
    ''' </summary>
    Private _codTercero As String
    ''' <summary>
    ''' Supplies the company data, the database connection handed to the grid managers and the
    ''' new-order function.
    ''' </summary>
    Private _core As __Core

    Sub New(ByVal core_ As __Core, ByVal codTercero_ As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _core = core_
        _codTercero = codTercero_
        ' Rellenar reads both fields, so it must run after they are assigned; its Boolean result
        ' is ignored, so a missing record just leaves the fields empty.
        Rellenar()

    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmAnalisisTercero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Function Rellenar() As Boolean
        Try
            ' Returning here happens before any control is touched, so the combos stay unfilled
            ' and both tabs stay visible.
            Dim oDR_ As DataRow = _core.Empresa.Terceros.DataRow(_codTercero)
            If oDR_ Is Nothing Then Return False

            ' Month spans offered for both analyses; "12" is passed as the default, matching the
            ' fallback used when the combo text is not a positive number.
            Dim strMeses() As String = {"1", "3", "6", "12", "24", "36"}
            ClXtraEditors.ComboBoxEdit.ComboRellenar(CoVentasMeses, strMeses, True, "12", True, False, False)
            ClXtraEditors.ComboBoxEdit.ComboRellenar(CoComprasMeses, strMeses, True, "12", True, False, False)
            TCodTercero.Text = oDR_("COD_TERCERO").ToString
            TNombreTercero.Text = oDR_("NOMBRE").ToString
            TAlias.Text = oDR_("OTRO_NOMBRE").ToString
            TCif.Text = oDR_("NIF").ToString
            Dim strTipoCliente As String = oDR_("cod_tipo_defecto").ToString
            TTipoCli.Text = strTipoCliente
            ' The sales tab is hidden when the default customer type is empty; cod_tipo_p does the
            ' same for purchases below.
            If strTipoCliente = "" Then
                XtraTabPageVentas.PageVisible = False
            End If
            Dim strTipoProveedor As String = oDR_("cod_tipo_p").ToString
            TTipoPro.Text = strTipoProveedor
            If strTipoProveedor = "" Then
                XtraTabPageCompras.PageVisible = False
            End If

            TContacto.Text = oDR_("cONTACTO").ToString
            TTelefono.Text = oDR_("TELEFONO1").ToString
            TEmail.Text = oDR_("EMAIL").ToString

            TSigla.Text = oDR_("Sigla").ToString
            TDireccion.Text = oDR_("DIRECCION").ToString
            TNumero.Text = oDR_("NUMERO").ToString
            TEscalera.Text = oDR_("ESCALERA").ToString
            TPiso.Text = oDR_("PISO").ToString
            TLetra.Text = oDR_("LETRA").ToString
            TCdPostal.Text = oDR_("CDPOSTAL").ToString
            TPoblacion.Text = oDR_("POBLACION").ToString
            TCodPais.Text = oDR_("COD_PAIS").ToString
            TPais.Text = oDR_("PAIS").ToString
            Twww.Text = oDR_("WWW").ToString

            PanelCentro.Visible = False

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub Twww_EditValueChanged(sender As Object, e As EventArgs) Handles Twww.EditValueChanged

    End Sub

    ''' <summary>
    ''' Double-clicking hands the web address to __W_www_Explorar; empty text is ignored.
    ''' </summary>
    Private Sub Twww_DoubleClick(sender As Object, e As EventArgs) Handles Twww.DoubleClick
        Try
            If Twww.Text <> "" Then __W_www_Explorar(Twww.Text)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TEmail_EditValueChanged(sender As Object, e As EventArgs) Handles TEmail.EditValueChanged

    End Sub

    Private Sub TEmail_HandleCreated(sender As Object, e As EventArgs) Handles TEmail.HandleCreated

    End Sub

    ''' <summary>
    ''' Passes the address to EjecutarArchivo with the "open" verb and a normal window style; empty
    ''' text is ignored.
    ''' </summary>
    Private Sub TEmail_DoubleClick(sender As Object, e As EventArgs) Handles TEmail.DoubleClick
        Try
            If TEmail.Text <> "" Then EjecutarArchivo(TEmail.Text, "", "", ProcessWindowStyle.Normal, "open", 0)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Tab selection is the main trigger for loading data, and each visit re-runs the query rather
    ''' than reusing earlier results.
    ''' </summary>
    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        Try
            If e.Page Is XtraTabPageVentas Then
                RellenaVentas()
            ElseIf e.Page Is XtraTabPageCompras Then
                RellenaCompras()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each manager is created on the first fill of its tab and then reused for every refresh of
    ''' the same grid.
    ''' </summary>
    Private _strGridVentas As XtraGridManager
    Private _strGridCompras As XtraGridManager

    Private Function RellenaCompras() As Boolean
        Try
            ' Combo and checkbox events for a page that is not showing return False without
            ' querying; the data loads once the page is selected.
            If XtraTabC.SelectedTabPage Is XtraTabPageCompras Then
                Dim iMeses As Integer = CoComprasMeses.Text.A_Integer
                ' Text that is not a positive number is reported and replaced by 12 months instead
                ' of aborting the fill.
                If iMeses <= 0 Then
                    DarMensaje("¿meses?")
                    iMeses = 12
                End If
                Dim fhDesde As Date = DateAdd(DateInterval.Month, -iMeses, Now)

                Dim nombrefichero As String = "AnalisisCompras"
                Dim namelayout As String = "Evdebex"

                If _strGridCompras Is Nothing Then
                    _strGridCompras = New XtraGridManager(GridCompras, _core.dbE, nombrefichero, namelayout, "")
                End If

                Dim cCampo_ = "C.FECHA_ENTREGA"
                ' Builds a year-month label without zero padding, such as "2024-3" or "2024-11";
                ' it is also a grouping key.
                Dim cMes_ = $"CAST(YEAR({cCampo_}) AS VARCHAR) +'-'+CAST(MONTH({cCampo_}) AS VARCHAR)"
                Dim aStrSQL As String = $"SELECT YEAR({cCampo_}) Año,{cMes_} Mes"
                ' Per-article mode adds article columns and appends "_art" to the name passed to
                ' RellenaLista, so the two modes are requested under different names.
                If ChComprasMostrarArticulos.Checked Then
                    nombrefichero &= "_art"
                    aStrSQL &= ",L.COD_ARTICULO Codigo,A.NOMBRE Nombre,A.Familia"
                    aStrSQL &= ",COUNT(L.COD_PEDIDO) NumLineas"
                    ' Cantidad sums units when TIPO_PRECIO is 1 and kilograms otherwise; Ud labels
                    ' it with the article's billing unit, defaulting to 'Uds', or with 'kg'.
                    aStrSQL &=
                        ",CASE L.TIPO_PRECIO WHEN 1 THEN SUM(l.UD_REAL) ELSE SUM(L.KG_REAL) END Cantidad"
                    aStrSQL &=
                        ",CASE L.TIPO_PRECIO WHEN 1 THEN COALESCE(A.Ud_FACT,'Uds') ELSE 'kg' END Ud"
                    aStrSQL &= ",SUM(L.BASE_EUR) Importe"
                Else
                    ' Summary mode counts headers and sums the header's kilos and base amount, so
                    ' no line or article join is needed.
                    aStrSQL &= ",COUNT(C.COD_PEDIDO) NumAlbaranes,SUM(C.KGS) kg,SUM(C.BASE_EUR) Importe"
                End If
                aStrSQL &= " FROM TB_ALBC_CAB C"
                If ChComprasMostrarArticulos.Checked Then
                    aStrSQL &= " JOIN TB_ALBC_LIN L ON L.COD_PEDIDO=C.COD_PEDIDO"
                    aStrSQL &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                End If
                ' The start date is cut to the first of its month by formatting year and month and
                ' appending "01": with 6 months chosen in mid-March, fhDesde lands in
                ' mid-September and the filter becomes '<year>0901', so the whole of September
                ' counts.
                aStrSQL &= $" WHERE {cCampo_}>='{Format(fhDesde, "yyyyMM")}01'"
                aStrSQL &= $" AND C.COD_TERCERO={_codTercero.SQL_EntreComillas("'")}"
                ' Only closed records that have not been cancelled are counted.
                aStrSQL &= " AND C.FECHA_CIERRE IS NOT NULL"
                aStrSQL &= " AND C.FECHA_ANULACION IS NULL"
                aStrSQL &= $" GROUP BY YEAR({cCampo_}),{cMes_}"
                If ChComprasMostrarArticulos.Checked Then
                    ' TIPO_PRECIO and UD_FACT are grouped because the CASE expressions read them
                    ' outside an aggregate; an article with lines of both price types yields one
                    ' row per type in a month.
                    aStrSQL &= ",L.COD_ARTICULO ,A.NOMBRE,A.Familia,L.TIPO_PRECIO,A.UD_FACT"
                End If

                ' Sorting by length before the label gives numeric month order inside each year:
                ' "2024-9" (6 characters) precedes "2024-10" (7), while a plain text sort would
                ' put "2024-10" first.
                aStrSQL &= $" ORDER BY YEAR({cCampo_}),LEN({cMes_}),{cMes_}"

                ' The grid manager's result becomes the function's result, so a failed load is
                ' reported as False to the caller.
                Return _strGridCompras.RellenaLista(
                    nombrefichero,
                    namelayout,
                    aStrSQL,
                    "")

            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors RellenaCompras but reads orders from TB_PEDIDOS with TB_ELEM_PEDIDO lines; a change
    ''' to the query shape should be made in both functions.
    ''' </summary>
    Private Function RellenaVentas() As Boolean
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageVentas Then
                Dim iMeses As Integer = CoVentasMeses.Text.A_Integer
                If iMeses <= 0 Then
                    DarMensaje("¿meses?")
                    iMeses = 12
                End If
                Dim fhDesde As Date = DateAdd(DateInterval.Month, -iMeses, Now)

                Dim nombrefichero As String = "AnalisisVentas"
                Dim namelayout As String = "Evdebex"

                If _strGridVentas Is Nothing Then
                    _strGridVentas = New XtraGridManager(GridVentas, _core.dbE, nombrefichero, namelayout, "")
                End If

                Dim cCampo_ = "C.FECHA_ENTREGA"
                Dim cMes_ = $"CAST(YEAR({cCampo_}) AS VARCHAR) +'-'+CAST(MONTH({cCampo_}) AS VARCHAR)"
                Dim aStrSQL As String = $"SELECT YEAR({cCampo_}) Año,{cMes_} Mes"
                If ChVentasMostrarArticulos.Checked Then
                    nombrefichero &= "_art"
                    aStrSQL &= ",L.COD_ARTICULO Codigo,A.NOMBRE Nombre,A.Familia"
                    aStrSQL &= ",COUNT(L.COD_PEDIDO) NumLineas"
                    aStrSQL &=
                        ",CASE L.TIPO_PRECIO WHEN 1 THEN SUM(l.UD_REAL) ELSE SUM(L.KG_REAL) END Cantidad"
                    aStrSQL &=
                        ",CASE L.TIPO_PRECIO WHEN 1 THEN COALESCE(A.Ud_FACT,'Uds') ELSE 'kg' END Ud"
                    aStrSQL &= ",SUM(L.BASE_EUR) Importe"
                Else
                    ' The sales header's kilos come from TOTAL_KGS, whereas the purchase header
                    ' uses KGS.
                    aStrSQL &= ",COUNT(C.COD_PEDIDO) NumAlbaranes,SUM(C.TOTAL_KGS) kg,SUM(C.BASE_EUR) Importe"
                End If
                aStrSQL &= " FROM TB_PEDIDOS C"
                If ChVentasMostrarArticulos.Checked Then
                    aStrSQL &= " JOIN TB_ELEM_PEDIDO L ON L.COD_PEDIDO=C.COD_PEDIDO"
                    aStrSQL &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                End If
                aStrSQL &= $" WHERE {cCampo_}>='{Format(fhDesde, "yyyyMM")}01'"
                aStrSQL &= $" AND C.COD_TERCERO={_codTercero.SQL_EntreComillas("'")}"
                aStrSQL &= " AND C.FECHA_CIERRE IS NOT NULL"
                aStrSQL &= " AND C.FECHA_ANULACION IS NULL"
                aStrSQL &= $" GROUP BY YEAR({cCampo_}),{cMes_}"
                If ChVentasMostrarArticulos.Checked Then
                    aStrSQL &= ",L.COD_ARTICULO ,A.NOMBRE,A.Familia,L.TIPO_PRECIO,A.UD_FACT"
                End If

                aStrSQL &= $" ORDER BY YEAR({cCampo_}),LEN({cMes_}),{cMes_}"

                Return _strGridVentas.RellenaLista(
                    nombrefichero,
                    namelayout,
                    aStrSQL,
                    "")

            Else
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Re-runs the sales query so the grid switches between the summary and per-article columns.
    ''' </summary>
    Private Sub ChVentasMostrarArticulos_CheckedChanged(sender As Object, e As EventArgs) Handles _
        ChVentasMostrarArticulos.CheckedChanged
        RellenaVentas()
    End Sub

    Private Sub CoVentasMeses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoVentasMeses.SelectedIndexChanged
        RellenaVentas()
    End Sub


    ''' <summary>
    ''' Only the first argument differs from the purchase button, False here and True there; both
    ''' pass this third party's code.
    ''' </summary>
    Private Sub BNuevoPedidoVenta_Click(sender As Object, e As EventArgs) Handles BNuevoPedidoVenta.Click
        Try
            _core.FuncionWinNuevoPedido.Invoke(False, Nothing, _codTercero, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BNuevoPedidoCompra_Click(sender As Object, e As EventArgs) Handles BNuevoPedidoCompra.Click
        Try
            _core.FuncionWinNuevoPedido.Invoke(True, Nothing, _codTercero, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the purchase query with or without per-article columns; nothing is queried unless
    ''' the purchase tab is showing.
    ''' </summary>
    Private Sub ChComprasMostrarArticulos_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprasMostrarArticulos.CheckedChanged
        RellenaCompras()
    End Sub

    Private Sub CoComprasMeses_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        CoComprasMeses.SelectedIndexChanged
        RellenaCompras()
    End Sub
End Class
