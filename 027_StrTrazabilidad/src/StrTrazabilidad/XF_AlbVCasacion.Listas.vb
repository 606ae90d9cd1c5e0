' Loads the grids of a form that pairs EDI receipt-advice delivery notes with delivery notes from
' either SGI plant databases or STR orders, selected by the TiposCasacion passed to the
' constructor. The load handler fixes the mode in _casarSGI, adjusts labels and visibility, and
' creates the grid managers. RellenaLista then refills the grids of the current tab page by
' building SQL text from the filter controls. Most fill methods share one pattern: build a SELECT
' string, then hand it to an XtraGridManager. The db function picks the connection that the SGI
' query builder uses, so _casarSGI and _planta must be set before queries run.
Imports System.Windows.Forms

Imports SL
Imports CalriRia
Imports NorsaNia
Imports DorraLor
Imports DorraLor.ClXtraEditors.ButtonEdit
Imports DorraLor.ClXtraEditors.ComboBoxEdit
Imports StrLib
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class XF_AlbVCasacion
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Set in the Finally block whenever the load handler did not reach its end, so other code can
    ''' see that the form is only partly initialised.
    ''' </summary>
    Dim _errorCargando As Boolean = False
    '<dev_Extensiones.fin1>

#Region "Inicializar"
    '<dev_Extensiones.inicio1>

    Sub New(tipoCasacion_ As TiposCasacion)
        InitializeComponent()
        ' The mode is only stored here; its effects are applied in the Load handler, after the
        ' designer controls exist.
        _tipoCasacion = tipoCasacion_
    End Sub

    Private Sub XF_AlbVCasacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '***************************
        Try
            ' Any other TiposCasacion value leaves _casarSGI at its prior value and all controls
            ' as designed.
            Select Case _tipoCasacion
                Case TiposCasacion.SGI
                    _casarSGI = True
                    '
                    ChVerConformados.Visible = False
                    BEditarAlbaran.Visible = False
                Case TiposCasacion.STR
                    _casarSGI = False
                    '
                    LAlbSGI.Text = "Albaranes STR"
                    LAlbSGITemp.Text = "ALBARANES STR (Casados temporalmente)"
                    LTipoCliente.Visible = True
                    TTipoCliente.Visible = True
                    BReAbrir.Visible = False
                Case Else
            End Select

            LInfo.Text = ""
            CargarFuncionesFecha(TFechaCasacionDesde)
            CargarFuncionesFecha(TFechaCasacionHasta)
            CargarFuncionesFecha(TFechaCierreDesde)
            CargarFuncionesFecha(TFechaCierreHasta)
            ' In SGI mode the plant and order-type combos are filled first, because SqlCabSgi
            ' reads CoTipo.Text and the SGI connection depends on the selected plant.
            If _casarSGI Then
                ComboRellenar(CoSgi, {"BUÑOL", "CHESTE", "TARANCON"}, False, "BUÑOL")
                ComboRellenar(CoTipo, {"VECM"}, True, "VECM")
                GrPlanta.Visible = True
            Else
                GrPlanta.Visible = False
                BBI_ImportarDeSGI.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
            ' Restores the saved form position before the grids are bound.
            SW.Form.Posicion.Recuperar(Me)

            ' Grid managers are created only here, so RellenaAlbVCabEdi called before a successful
            ' load finds _gridCabEdi Nothing and returns False.
            _gridCabEdi = New XtraGridManager(GridAlbVCabEdi, _Sesion.Db, "CasacionCabEdi")
            _gridLinEdi = New XtraGridManager(GridAlbVLinEdi, _Sesion.Db, "CasacionLinEdi")
            _gridCasacion = New XtraGridManager(GridCasaciones, _Sesion.Db, "Casacion")

            ' The client and client-type filters start from stored configuration values, so the
            ' first refresh is already filtered.
            TTipoCliente.Text = _ST.Core.ParametroConfiguracion("AlbVCasacionTipoCli")
            TCliente.Text = _ST.Core.ParametroConfiguracion("AlbVCasacionCliente")

            SplitContainerControlEdiCasados.Panel2.Visible = False
            SplitContainerControlSgiCasados.Panel2.Visible = False
            ' Set last inside Try, so any exception above leaves it False and
            ' RellenaAlbVCabCasadoTemp becomes a no-op.
            _formCargado = True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            _formCargado = False
        Finally
            If Not _formCargado Then _errorCargando = True
        End Try
    End Sub
    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_RehacerLista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_RehacerLista.ItemClick
        RellenaLista()
    End Sub
    ''' <summary>
    ''' Refreshes only the selected tab page: 0 holds the pending headers, 1 the temporarily paired
    ''' ones, 2 the pairings. It returns True even when an inner fill failed, because their results
    ''' are ignored; after an exception it returns the Boolean default, False.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            Select Case XtraTabC.SelectedTabPageIndex
                Case 0
                    RellenaAlbVCabPteCasar()
                    RellenaAlbVCabEdi()
                Case 1
                    RellenaAlbVCabCasadoTemp()
                Case 2
                    RellenaCasaciones()
            End Select
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Function RellenaCasaciones() As Boolean
        Try
            _gridCasacion.VaciarLista()
            '-----------------------------
            Dim selectCasacion As String = "C.*"

            ' Lists pairings, optionally filtered by id and by the pairing-date range.
            Dim sql As String = "Select " & selectCasacion
            sql = sql & " FROM EDI_Casacion C"
            ' "0<1" is an always-true seed that the optional conditions are appended to; WHERE is
            ' added only if the seed text changed.
            Dim condicionCasacion = "0<1"
            ' A_Integer converts the typed id before it is concatenated into the SQL text.
            If TIdCasacion.Text <> "" Then condicionCasacion &= " AND IdCasacion=" & TIdCasacion.Text.A_Integer.ToString
            condicionCasacion &= _Sesion.Db.SQL.CondicionFechas("C.Fecha", TFechaCasacionDesde.Text, TFechaCasacionHasta.Text,, False)
            If condicionCasacion <> "0<1" Then sql &= " WHERE " & condicionCasacion

            Return _gridCasacion.RellenaLista(sql)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Lists paired SGI or STR headers (IdCasacion not null and not 0) matching a condition
    ''' supplied by the caller. The grid manager is created on the first call, and its layout key
    ''' ("CabSgiCasados" or "CabSTRCasados") comes from the mode at that moment.
    ''' </summary>
    Private Function RellenaAlbVCabCasados(condicion As String) As Boolean
        Try
            '----------------
            'Cabeceras albaranes Sgi Casados
            Dim tabla As String
            Dim sel As String = ""
            Dim dim_ As String
            Dim sql As String
            If _casarSGI Then
                tabla = "Sgi"
                sel = "C.*"
                dim_ = "EDI_CasacionSgi C"
            Else
                tabla = "STR"
                sel = "C.Cod_Pedido,C.IdCasacion,C.SIGES_CDSERIE Serie,C.SIGES_CDNUMERO Numero,C.EDI_ORDER Referencia,C.Fecha_Cierre,C.Fecha_Entrega,C.COD_CENTRO Centro,C.Nombre_Centro NombreCentro"
                dim_ = "TB_PEDIDOS C"
            End If
            ' The grid is reused on later calls, so its layout key cannot change once created.
            If _gridCabSgiCasados Is Nothing Then _gridCabSgiCasados = New XtraGridManager(GridControlCabSgiCasados, _Sesion.Db, "Cab" & tabla & "Casados")
            sql = "SELECT " & sel
            sql &= " FROM " & dim_
            ' The caller's condition is appended after AND, so it must not be empty or the SQL
            ' ends in a dangling AND.
            sql &= " WHERE COALESCE(C.IdCasacion,0)<>0 AND " & condicion
            Return _gridCabSgiCasados.RellenaLista(sql)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Private Function RellenaAlbVCabEdiCasados(condicion As String) As Boolean
        Try
            '----------------
            'Cabeceras albaranes edi Casados
            If _gridCabEdiCasados Is Nothing Then _gridCabEdiCasados = New XtraGridManager(GridControlCabEdiCasados, _Sesion.Db, "CabEdiCasados")
            '''''''''''''''''''''''''''''''''
            Dim selectCabEdi_1 As String = "C.*"

            Dim sql As String = "Select " & selectCabEdi_1
            sql &= " FROM EDI_RecAdvCab C"
            ' The same non-empty condition rule applies as in RellenaAlbVCabCasados.
            sql &= " WHERE COALESCE(C.IdCasacion,0)<>0 AND " & condicion
            Return _gridCabEdiCasados.RellenaLista(sql)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Private Function RellenaAlbVCabEdi() As Boolean
        Try
            '-------------
            'Cabeceras albaranes Edi pendientes e casar
            If _gridCabEdi IsNot Nothing Then
                ' The line grid is emptied first, so no lines are left showing for a header that
                ' may no longer be listed.
                If _gridLinEdi IsNot Nothing Then _gridLinEdi.VaciarLista()
                '
                Dim select1 As String = "C.*"
                Dim sql As String = "Select " & select1
                ' For each header, the five text columns of every observation row are joined into
                ' one value. FOR XML PATH('') wraps each row in <AXX>…</AXX>; the replaces turn
                ' that into text, e.g. rows "A" and "B" give "A / B / ".
                sql &= ",(SELECT "
                sql &= "Replace("
                sql &= " Replace(("
                sql &= "SELECT TEXTO1 + COALESCE(TEXTO2,'')+ COALESCE(TEXTO3,'')+ COALESCE(TEXTO4,'')+ COALESCE(TEXTO5,'') AS AXX"
                sql &= " From EDI_RecAdvObs Where IdCabecera = C.IdCabecera"
                sql &= " For Xml PATH('')) ,'</AXX>',' / ')"
                sql &= ",'<AXX>','')"
                sql &= ") AS Observaciones"
                sql &= " FROM EDI_RecAdvCab C"
                ' Only unpaired headers (IdCasacion null or 0), limited to the receipt-date range.
                sql &= " WHERE COALESCE(C.IdCasacion,0)=0"
                sql &= _Sesion.Db.SQL.CondicionFechas("C.FechaRec", TFechaCierreDesde.Text, TFechaCierreHasta.Text,, False)
                Return _gridCabEdi.RellenaLista(sql)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Lists unpaired EDI lines with theoretical units and boxes. The caller's condition is
    ''' optional and is ANDed only when non-empty.
    ''' </summary>
    Private Function RellenaAlbVLinEdi(condicion As String) As Boolean
        Try
            Dim select1 As String = "C.NumAlbaran,C.NumPedido,C.FechaRec,L.*"
            select1 &= ",A.Peso_Medio,A.Uds_Caja"
            select1 &= ",CASE A.TIPO_PRECIO WHEN 1 THEN '/Ud' ELSE '/kg' END Tipo"
            ' For unit pricing (TIPO_PRECIO 1), 12000 accepted gives 12 units. Otherwise with
            ' PESO_MEDIO 0.5, 6000 gives 6000/0.5/1000 = 12. NULLIF turns a zero divisor into
            ' NULL, so the row shows NULL instead of raising a division error.
            select1 &= ",CASE A.TIPO_PRECIO WHEN 1 THEN L.CANTACEPTADA/1000 ELSE L.CANTACEPTADA/NULLIF(A.PESO_MEDIO,0)/1000 END UdsTeoricas"
            ' Boxes divide the units further by UDS_CAJA, e.g. 12 units with UDS_CAJA 6 give 2.
            select1 &= ",CASE A.TIPO_PRECIO WHEN 1 THEN L.CANTACEPTADA/NULLIF(A.UDS_CAJA,0)/1000 ELSE L.CANTACEPTADA/NULLIF(A.PESO_MEDIO,0)/NULLIF(A.UDS_CAJA,0)/1000 END CajasTeoricas"
            Dim sql As String = "Select " & select1
            sql &= " FROM EDI_RecAdvCab C JOIN EDI_RecAdvLin L On L.IdCabecera=C.Idcabecera"
            sql &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.RefCliente"
            sql &= " WHERE COALESCE(C.IdCasacion,0)=0"
            If condicion <> "" Then sql &= " And " & condicion
            Return _gridLinEdi.RellenaLista(sql)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Private Function RellenaAlbVCabCasadoTemp() As Boolean
        Try
            ' Returns True without querying until the load handler has finished.
            If Not _formCargado Then Return True
            '-----------------------------------------------------------------------------
            'Cabeceras Casados temporalmente
            Dim sql As String
            Dim fijo As String
            If _casarSGI Then
                fijo = "SGI"
                ' The same value -7 is passed to both builders, but SqlCabSgi compares it with
                ' CO_SENT_HOST while SqlCabStr compares it with IdCasacion.
                sql = SqlCabSgi(-7)
            Else
                fijo = "STR"
                sql = SqlCabStr(-7)
            End If
            ' This grid uses db() rather than _Sesion.Db, so in SGI mode it is bound to the plant
            ' connection.
            If _gridCabCasadosTemp Is Nothing Then _gridCabCasadosTemp = New XtraGridManager(GridAlbVSgiTemp, db, "CasacionCab" & fijo & "Temp")
            Return _gridCabCasadosTemp.RellenaLista(sql)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds the STR header query for orders that are closed and not annulled and have the given
    ''' IdCasacion. It counts the Expedicion elements linked to each order as boxes and containers.
    ''' </summary>
    Private Function SqlCabStr(idCasacion As Integer) As String
        Dim select1 As String = "C.COD_PEDIDO N_Pedido,C.SIGES_CDSERIE+'-'+ CAST(C.SIGES_CDNUMERO AS VARCHAR) N_Albaran"
        select1 &= ",C.Fecha_Pedido,C.FECHA_CIERRE Fecha_Albaran"
        select1 &= ",C.COD_TERCERO Cod_Cliente,C.COD_CENTRO Centro,C.Nombre_Centro"
        select1 &= ",C.EDI_ORDER N_Ped_Quarovia,SIGES_CDDELEGA Sede"
        select1 &= ",(SELECT SUM(NUM_BULTOS) FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA=C.COD_PEDIDO AND Destino='Expedicion') N_Cajas"
        select1 &= ",(SELECT COUNT(ID) FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA=C.COD_PEDIDO AND Destino='Expedicion') N_Contenedores"
        Dim sql As String = "Select " & select1
        sql &= " FROM TB_PEDIDOS C"
        sql &= " WHERE C.FECHA_CIERRE IS NOT NULL AND C.FECHA_ANULACION IS NULL AND C.IdCasacion=" & idCasacion.ToString
        ' Unless conformed orders are requested, rows with CH_CONFORMADO set to a non-zero value
        ' are excluded; NULL and 0 both pass.
        If ChVerConformados.Checked Then
        Else
            sql &= " AND NULLIF(C.CH_CONFORMADO,0) IS NULL"
        End If
        sql &= _Sesion.Db.SQL.CondicionFechas("C.Fecha_Cierre", TFechaCierreDesde.Text, TFechaCierreHasta.Text,, False)
        sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TCliente.Text,, False)
        sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipoCliente.Text,, False)
        Return sql
    End Function
    ''' <summary>
    ''' Builds the SGI header query joining confirmations, orders, addresses and lines, filtered by
    ''' send status, order type, client and date. Line boxes and containers are summed per delivery
    ''' note.
    ''' </summary>
    Private Function SqlCabSgi(estado As Integer) As String
        Dim select_1 As String
        Dim condicionTipo As String
        Dim select_2 As String
        Dim select_3 As String
        Dim sql As String
        '----------------
        'Cabeceras sin casar
        select_1 = " FROM CNF_ORDERS ALB"
        select_1 &= " JOIN ORDERS PED On PED.OR_ID=ALB.CO_ID And PED.OR_TYPE=ALB.CO_TYPE"
        condicionTipo = " And PED.ML_ORDER_TYPE=" & db.SQL.PonComillas(CoTipo.Text)
        ' The client filter is applied only for a numeric client code, so non-numeric text is
        ' ignored here.
        If IsNumeric(TCliente.Text) Then
            condicionTipo &= db.SQL.DimeFiltroSucesivo("PED", "OR_CL_ID", TCliente.Text,, True)
        End If
        condicionTipo &= db.SQL.CondicionFechas("ALB.CO_ORG_DATE", TFechaCierreDesde.Text, TFechaCierreHasta.Text,, False)
        '
        select_2 = "ALB.CO_ID N_Pedido,ALB.CO_PACKLIST_ID N_Albaran"
        select_2 &= ",PED.OR_ORG_DATE Fecha_Pedido,ALB.CO_ORG_DATE Fecha_Albaran"
        select_2 &= ",PED.OR_CL_ID Cod_Cliente,PED.OR_AD_ID Centro,AD.AD_Center Nombre_Centro"
        ' The plant is embedded as a constant Sede column, so it need not appear in GROUP BY.
        select_2 &= ",PED.OR_CL_ORDER N_Ped_Quarovia,'" & _planta.ToString & "' Sede"
        select_2 &= ",SUM(L.CL_NUM_BOXES) N_Cajas,SUM(L.CL_NUM_CONT) N_Contenedores"
        sql = "Select " & select_2
        sql &= select_1
        sql &= " LEFT JOIN CNF_STATUS S ON S.CE_ID=ALB.CO_SENT_HOST"
        sql &= " LEFT JOIN ADDRESSES AD ON AD.AD_CLIENT=PED.OR_CL_ID AND AD.AD_ID=PED.OR_AD_ID"
        sql &= " JOIN CNF_LINES L ON L.CL_OR_ID=ALB.CO_ID AND L.CL_OR_TYPE=ALB.CO_TYPE AND L.CL_OR_STEP=ALB.CO_STEP"
        sql &= " WHERE ALB.CO_SENT_HOST=" & estado.ToString
        sql &= condicionTipo
        ' Every non-aggregated column of the select list is grouped; adding a column to select_2
        ' requires adding it here too.
        select_3 = " GROUP BY ALB.CO_ID,ALB.CO_PACKLIST_ID"
        select_3 &= ",PED.OR_ORG_DATE,ALB.CO_ORG_DATE"
        select_3 &= ",PED.OR_CL_ID,PED.OR_AD_ID,AD.AD_Center"
        select_3 &= ",PED.OR_CL_ORDER "
        sql &= select_3
        Return sql
    End Function

#End Region
    ''' <summary>
    ''' Returns the selected plant's SGI database in SGI mode and the session database otherwise, so
    ''' SQL helpers used through it follow that connection.
    ''' </summary>
    Private Function db() As SW.__DB
        If _casarSGI Then
            Return _ST.Core.SGI.DB_Planta(_planta)
        Else
            Return _Sesion.Db
        End If
    End Function
End Class
End Namespace
