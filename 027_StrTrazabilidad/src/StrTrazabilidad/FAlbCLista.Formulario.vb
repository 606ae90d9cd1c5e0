' Builds and refreshes a searchable, two-tab grid of the header records and line records in the
' TB_ALBC tables, filtered by supplier, dates, status combos and articles. Load sets up the
' controls, defaults and both grid managers, then runs the first query; later refreshes come from
' F5, the rebuild button or its menu item. RellenaLV sends each refresh to the header or line
' builder according to the selected tab. Each builder either writes its own SELECT or takes a
' saved listing's SQL and resolves its placeholders through CorrigeSqlListado. The shared fields
' _TablaC/_TablaL/_TablaR, _UltimoFiltro and _FormCargado mean the filter must be built before
' placeholders are replaced, and nothing is queried until Load has finished.
Imports SW.Core
Imports SW.Util
Imports SW
Imports StrExtensiones

Imports CalriRia.__Core.__Herramientas.__Listados
Imports CalriRia.__Core.__Herramientas

Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

#Region "Form"
    Private Sub FAlbCLista_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' _FormActivado makes the maximize happen only on the first activation, so a window
            ' the user later resizes is not maximized again each time it regains focus.
            If _FormActivado = False Then
                _FormActivado = True
                Me.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FAlbCLista_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Both grids are emptied when the form closes, including the tab that was never shown.
            _StrGridLineas.VaciarLista()
            _StrGrid.VaciarLista()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FAlbCLista_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    ' F5 refreshes only the tab currently selected, through the same dispatcher as
                    ' the toolbar button.
                    Me.RellenaLV()
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FAlbCLista_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Literal table names give the placeholders a value from the start; they are replaced
            ' near the end of Load by the names Doc.AlbC.Tabla returns.
            _TablaC = "TB_ALBC_CAB" : _TablaL = "TB_ALBC_LIN" : _TablaR = "TB_ALBC_RES"
            '===FORMATO DE LOS CONTROLES
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_0)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_1)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_2)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_3)
            'teclas f12
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_0)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_1)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_2)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_3)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipo)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCentro)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCodArt)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTercerosInternos)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TDepOrigen)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCentroCoste)
            '
            _Eventos = New SW.Form.__Eventos
            ' _Eventos makes Enter behave as Tab and selects a box's contents on entry, for every
            ' control on the form.
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
            '
            _StrGrid = New DorraLor.XtraGridManager(GridControl1, ModGlobal._Sesion.Db, "StrT_AlbC", "", "")
            _StrGridLineas = New DorraLor.XtraGridManager(GridControlLineas, ModGlobal._Sesion.Db, "StrT_AlbC_Lin", "", "")
            '
            StrT.Utilidades.Filtros.RellenaCombo(CoFiltroArticulos, StrT.Utilidades.Filtros.Tablas.Articulos, True)
            '
            Dim NuevoListado As New Listado(ModGlobal._ST.Core.Herramientas.Listados, CoLista, Tipos.Cabecera, InformesMenuItem, AddressOf CorrigeSqlListado, NorsaNia.__Listados.TiposMenus.Normal, False)
            Dim NuevoListadoLin As New Listado(ModGlobal._ST.Core.Herramientas.Listados, CoListaLin, Tipos.Linea, InformesLinMenuItem, AddressOf CorrigeSqlListado, NorsaNia.__Listados.TiposMenus.Normal, False)
            '
            CoAprobacion.Items.Add("Pendientes")
            CoAprobacion.Items.Add("Aprobados")
            CoAprobacion.Items.Add("Todos")
            CoAprobacion.SelectedIndex = 2
            '
            CoAnulacion.Items.Add("Normales")
            CoAnulacion.Items.Add("Anulados")
            CoAnulacion.SelectedIndex = 0
            '
            CoRecibido.Items.Add("Pedidos")
            CoRecibido.Items.Add("Albaranes")
            CoRecibido.Items.Add("Todos")
            ' With _Iniciar_P_A "A" the window opens on "Albaranes" and both TFecha_2 and TFecha_3
            ' are set to the current date as a short date; any other value opens on "Pedidos" with
            ' no date set.
            Select Case _Iniciar_P_A
                Case "A"
                    CoRecibido.SelectedIndex = 1
                    TFecha_2.Text = Format(ModGlobal._ST.Core.DimeFecha(False), "d")
                    TFecha_3.Text = Format(ModGlobal._ST.Core.DimeFecha(False), "d")
                Case Else
                    CoRecibido.SelectedIndex = 0
            End Select
            '
            CoConformado.Items.Add("Sin conformar")
            CoConformado.Items.Add("Conformados")
            CoConformado.Items.Add("Todos")
            CoConformado.SelectedIndex = 0
            '
            CoFacturacion.Items.Add("Pendiente")
            CoFacturacion.Items.Add("Facturados")
            CoFacturacion.Items.Add("Todos")
            CoFacturacion.SelectedIndex = 0
            '
            CoExportado.Items.Add("Sin exportar")
            CoExportado.Items.Add("Exportados")
            CoExportado.Items.Add("Todos")
            CoExportado.SelectedIndex = 2
            '
            Dim usarExpedientes As Integer = ModGlobal._ST.Core.ParametroConfiguracion("UsarExpedientes").A_Integer
            If usarExpedientes <> 0 Then
                MeSelAsociarExpediente.Visible = True
            Else
                MeSelAsociarExpediente.Enabled = False
                LExpedientes.Visible = False
                TExpedientes.Visible = False
            End If
            '
            If ModGlobal._ST.Core.Sistema.Empresa.Codigo.ToUpper = "BAK" Then
                TEmpresa.Text = ""
                TEmpresa.Enabled = True
            Else
                TEmpresa.Text = ModGlobal._ST.Core.Sistema.Empresa.Codigo
                TDelega.Text = ModGlobal._ST.Core.Sistema.Empresa.Delegacion
            End If
            Dim fijarDelega As Integer = ModGlobal._ST.Core.ParametroConfiguracion("AlbVFijarDelegacion").A_Integer
            ' A non-zero AlbVFijarDelegacion forces the current delegation and locks both boxes,
            ' overriding the editable case above.
            If fijarDelega <> 0 Then
                TDelega.Text = ModGlobal._ST.Core.Sistema.Empresa.Delegacion
                TDelega.Enabled = False
                TEmpresa.Enabled = False
            End If
            '
            TEjercicio.Text = Format(ModGlobal._ST.Core.DimeFecha(False), "yyyy")
            TSerie.Text = ModGlobal._ST.Core.ParametroConfiguracion("AlbCListadoSerie")
            '
            StrT.Informes.ListasEnPantalla.CargaMenuListados("AC", InformesMenuItem)
            _TablaC = Doc.AlbC.Tabla("C") : _TablaL = Doc.AlbC.Tabla("L") : _TablaR = Doc.AlbC.Tabla("R")
            ' _FormCargado is set just before the first RellenaLV, so any refresh requested while
            ' Load is still filling combos and boxes returns without querying.
            _FormCargado = True
            '
            RellenaLV()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub CerrarMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click, TSB_Cerrar.Click
        Me.Close()
    End Sub
    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles RehacerListaMenuItem.Click, TSB_RehacerLista.Click
        RellenaLV()
    End Sub
    ''' <summary>
    ''' Tab index 0 fills headers and 1 fills lines; any other index leaves the Select with no
    ''' Return, so the function yields the Boolean default False, as it does after an exception.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            If _FormCargado = True Then
                Select Case XtraTabControl1.SelectedTabPageIndex
                    Case 0 'Cabecera
                        Return Rellena_CAB()
                    Case 1 'Lineas
                        Return Rellena_LIN()
                End Select
            Else
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function Rellena_CAB() As Boolean
        Dim SSQL As String
        Try
            ' No grid manager means Load failed before creating it, so there is nothing to fill.
            If _StrGrid Is Nothing Then Return False
            If _FormCargado = False Then Return True
            '
            Dim lArticulos As Boolean
            ' Any article filter, by code box or by the article filter combo, forces a join to the
            ' line table; only the combo also joins ARTICULOS for descriptions.
            If Me.TCodArt.Text <> "" Then lArticulos = True
            Dim DimeLDescripciones As Boolean
            If Me.CoFiltroArticulos.Text <> "" Then
                lArticulos = True
                DimeLDescripciones = True
            End If
            Dim SFormatos As String
            Dim SUnidad As String
            Dim SFormatoImp As String
            ' The currency option picks the column suffix and header unit, e.g. euros read
            ' C.Base_EUR and show it as "Base (€)".
            If ODivisa_0.Checked = True Then
                SFormatos = "_PTS"
                SUnidad = "(pts)"
                SFormatoImp = ModGlobal.Gl_FormatoPts
            Else
                SFormatos = "_EUR"
                SUnidad = "(€)"
                SFormatoImp = ModGlobal.Gl_FormatoEur
            End If
            '
            Cursor.Current = Cursors.WaitCursor
            '
            LInfo.Text = "Filtrando.."
            Dim CodigoLista As String = SW.Form.Control.Combo.CodigoSeleccionado(CoLista, "")
            Dim Where As String = ""
            ' _UltimoFiltro must be set here, before CorrigeSqlListado runs for a saved listing,
            ' because that method substitutes it for {Filtro} and {WFiltro}.
            _UltimoFiltro = DimeFiltro("C", "L", False, lArticulos, DimeLDescripciones, "T")
            ' An empty selection or "(Defecto)" uses the built-in query; any other code loads that
            ' saved listing's SQL.
            If CodigoLista = "" Or CodigoLista = "(Defecto)" Then
                _StrGrid.CodigoLista = "~Evdebex_000"

                ' The default query gets its WHERE from a separate DimeFiltro call with the third
                ' argument True, while _UltimoFiltro above uses False.
                Dim FiltroDefecto As String = DimeFiltro("C", "L", True, lArticulos, DimeLDescripciones, "T")
                SSQL = "SELECT C.COD_PEDIDO AS CodPedido"
                SSQL &= ",C.REF_TERCERO AS Referencia,C.FECHA_PEDIDO AS FechaPedido,C.FECHA_ENTREGA AS FechaEntrega"
                ' The name shown prefers G_RAZON_SOCIAL and falls back to T.NOMBRE when it is
                ' NULL.
                SSQL &= ",C.COD_TERCERO AS CodProveedor,COALESCE(G_RAZON_SOCIAL,T.NOMBRE) AS Nombre,C.COD_CENTRO AS Centro,C.TIPO_TERCERO AS Tipo"
                SSQL &= ",C.FECHA_CIERRE AS FechaCierre,C.Uds,C.KGS kg"
                SSQL &= ",C.PreciosOK"
                SSQL &= ",C.Base" & SFormatos & " [Base " & SUnidad & "]"
                SSQL &= ",C.Iva" & SFormatos & " [Iva " & SUnidad & "]"
                SSQL &= ",C.Irpf" & SFormatos & " [Irpf " & SUnidad & "]"
                SSQL &= ",C.Total" & SFormatos & " [Total " & SUnidad & "]"
                ' PedidoOrigen falls back to the record's own code when COD_PEDIDO_ORI is NULL.
                SSQL &= ",C.RegIva,coalesce(C.COD_PEDIDO_ORI,C.COD_PEDIDO) PedidoOrigen"
                SSQL &= ",C.Departamento"
                SSQL &= ",C.FIRMAS_VALIDAS FirmasVálidas,C.FIRMAS_PTES_APR PteAprobaciónPor,C.FIRMAS_PTES_FRA FirmasPtesParaFra"
                SSQL &= ",C.Estado,C.COD_FRA AS Factura,C.CH_EXPORTADO AS Exportado,C.TRANSPORTE AS Transporte"
                SSQL &= ",C.Expediente,EXP.Nombre NombreExpediente"
                SSQL &= ",C.DEL_ENTR AS DelEntrega"
                SSQL &= ",C.Fecha_Conform FechaConformacion,C.Conformado_Por"
                SSQL &= ",C.Fecha_Ult_Mod FechaModificacion,C.Modificado_Por"
                SSQL &= ",C.Fecha_ANULACION FechaAnulacion,C.Anulado_por"
                SSQL &= ",C.Delegacion,C.Ejercicio,C.Serie,C.Numero,C.Tipo TipoDoc"
                SSQL &= " FROM " & _TablaC & " C"
                ' An inner JOIN on the third-party table, so header rows whose COD_TERCERO has no
                ' match there are not listed.
                SSQL &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                SSQL &= " LEFT JOIN Expedientes EXP ON EXP.Expediente=C.Expediente"
                If lArticulos = True Then
                    SSQL &= " LEFT JOIN " & _TablaL & " L ON L.COD_PEDIDO=C.COD_PEDIDO"
                    If DimeLDescripciones = True Then SSQL &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                End If
                If FiltroDefecto <> "" Then SSQL &= " WHERE " & FiltroDefecto
                SSQL &= " ORDER BY C.COD_PEDIDO"

            Else
                _StrGrid.CodigoLista = CodigoLista
                SSQL = ModGlobal._ST.Core.Herramientas.Listados.DimeInstruccionSql(CodigoLista, Where, False)
                CorrigeSqlListado(SSQL, Where)
                ' comprobamos que se puede cumplir el filtro
                If lArticulos = True And InStr(SSQL, _TablaL) = 0 Then
                    MsgBox("Este listado no está preparado para filtro por líneas. Quite el filtro por artículos.")
                    Return False
                End If
            End If
            ' guardamos la última sql para poder ser llamada desde "ventas filtradas"
            StrT.Informes.ListasEnPantalla.UltimoFiltroListado = _UltimoFiltro
            _UltimaSql = SSQL
            '
            LSeleccionCampo.Text = ""
            LSeleccionSumaCampo.Text = ""
            LNumeroRegistrosSeleccionados.Text = ""
            LInfo.Text = "Rellenando.."
            If CodigoLista <> "" And CodigoLista <> "(Defecto)" Then _StrGrid.CodigoLista = CodigoLista
            ' A failed fill shows the grid manager's stored exception, if any; the method still
            ' returns True and shows the row count.
            If _StrGrid.RellenaLista(SSQL) = False Then
                If _StrGrid.ErrorEx IsNot Nothing Then
                    MsgBox(_StrGrid.ErrorEx.ToString)
                End If
            End If
            LNRegistros.Text = Format(_StrGrid.GridV.RowCount.ToString, "")
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' The Finally block restores the cursor and clears the status label on every exit,
            ' including the early Return False above.
            Cursor.Current = Cursors.Default
            LInfo.Text = ""
        End Try
    End Function
    Private Function Rellena_LIN() As Boolean
        Dim SSQL As String
        Try
            If _StrGridLineas Is Nothing Then Return False
            If _FormCargado = False Then Return True
            '
            Dim lArticulos As Boolean
            ' Here the line table is always joined, so the flag only decides whether ARTICULOS is
            ' joined for descriptions.
            If Me.CoFiltroArticulos.Text <> "" Then lArticulos = True
            Dim SFormatos As String
            Dim SUnidad As String
            Dim SFormatoImp As String
            If ODivisa_0.Checked = True Then
                SFormatos = "_PTS"
                SUnidad = "(pts)"
                SFormatoImp = ModGlobal.Gl_FormatoPts
            Else
                SFormatos = "_EUR"
                SUnidad = "(€)"
                SFormatoImp = ModGlobal.Gl_FormatoEur
            End If
            '
            Cursor.Current = Cursors.WaitCursor
            '
            LInfo.Text = "Filtrando.."
            Dim CodigoLista As String = SW.Form.Control.Combo.CodigoSeleccionado(CoListaLin, "")
            Dim Where As String = ""
            ' The fourth argument is always True on this tab because line columns are always
            ' present.
            _UltimoFiltro = DimeFiltro("C", "L", False, True, lArticulos, "T")
            If CodigoLista = "" Or CodigoLista = "(Defecto)" Then
                _StrGridLineas.CodigoLista = "~DL_000"

                Dim FiltroDefecto As String = DimeFiltro("C", "L", True, True, lArticulos, "T")
                SSQL = "SELECT C.COD_PEDIDO AS CodPedido"
                SSQL &= ",C.REF_TERCERO AS Referencia,C.FECHA_PEDIDO AS FechaPedido,C.FECHA_ENTREGA AS FechaEntrega"
                SSQL &= ",C.COD_TERCERO AS CodProveedor,T.NOMBRE AS Nombre,C.COD_CENTRO AS Centro,C.TIPO_TERCERO AS Tipo"
                SSQL &= ",C.FECHA_CIERRE AS FechaCierre"
                'Líneas
                SSQL &= ",L.COD_ARTICULO Código,L.Concepto,L.Descripcion"
                SSQL &= ",L.Ud_Real Unidades,L.KG_REAL kg"
                ' TIPO_PRECIO chooses which quantity counts: with Ud_Real 10 and KG_REAL 25,
                ' TIPO_PRECIO 1 gives 10 units and 0 gives 25 kg.
                SSQL &= ",L.Ud_Real*L.TIPO_PRECIO+L.KG_REAL*(1-L.TIPO_PRECIO) Cantidad"
                SSQL &= ",L.Precio" & SFormatos & " [Precio " & SUnidad & "]"
                SSQL &= ",L.Base" & SFormatos & " [Base " & SUnidad & "]"
                SSQL &= ",L.Iva" & SFormatos & " [Iva " & SUnidad & "]"
                SSQL &= ",L.Irpf" & SFormatos & " [Irpf " & SUnidad & "]"
                SSQL &= ",L.Total" & SFormatos & " [Total " & SUnidad & "]"
                SSQL &= ",L.Envase"
                SSQL &= ",C.RegIva,L.CodIva"
                SSQL &= ",C.Departamento"
                SSQL &= ",C.FIRMAS_VALIDAS FirmasVálidas,C.FIRMAS_PTES_APR PteAprobaciónPor,C.FIRMAS_PTES_FRA FirmasPtesParaFra"
                SSQL &= ",C.Estado,C.COD_FRA AS Factura,C.CH_EXPORTADO AS Exportado,C.TRANSPORTE AS Transporte"
                SSQL &= ",C.Expediente,EXP.Nombre NombreExpediente"
                SSQL &= ",C.DEL_ENTR AS DelEntrega"
                SSQL &= ",C.Fecha_Conform FechaConformacion,C.Conformado_Por"
                SSQL &= ",C.Fecha_Ult_Mod FechaModificacion,C.Modificado_Por"
                SSQL &= ",C.Fecha_ANULACION FechaAnulacion,C.Anulado_por"
                SSQL &= ",C.Delegacion,C.Ejercicio,C.Serie,C.Numero"
                SSQL &= " FROM " & _TablaC & " C"
                SSQL &= " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                SSQL &= " LEFT JOIN Expedientes EXP ON EXP.Expediente=C.Expediente"
                ' A LEFT JOIN to lines, so each header appears once per line, and once with NULL
                ' line columns if it has none.
                SSQL &= " LEFT JOIN " & _TablaL & " L ON L.COD_PEDIDO=C.COD_PEDIDO"
                If lArticulos = True Then SSQL &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                If FiltroDefecto <> "" Then SSQL &= " WHERE " & FiltroDefecto
                SSQL &= " ORDER BY C.COD_PEDIDO"

            Else
                _StrGridLineas.CodigoLista = CodigoLista
                SSQL = ModGlobal._ST.Core.Herramientas.Listados.DimeInstruccionSql(CodigoLista, Where, False)
                CorrigeSqlListado(SSQL, Where)
                ' On the lines tab every saved listing must reference the line table, whatever the
                ' article filter, or nothing is run.
                If InStr(SSQL, _TablaL) = 0 Then
                    MsgBox("Este listado no está preparado para filtro por líneas. Quite el filtro por artículos.")
                    Return False
                End If
            End If
            ' guardamos la última sql para poder ser llamada desde "ventas filtradas"
            StrT.Informes.ListasEnPantalla.UltimoFiltroListado = _UltimoFiltro
            _UltimaSql = SSQL
            '
            LSeleccionCampo.Text = ""
            LSeleccionSumaCampo.Text = ""
            LNumeroRegistrosSeleccionados.Text = ""
            '
            LInfo.Text = "Rellenando.."
            If CodigoLista <> "" And CodigoLista <> "(Defecto)" Then _StrGridLineas.CodigoLista = CodigoLista
            If _StrGridLineas.RellenaLista(SSQL) = False Then
                If _StrGridLineas.ErrorEx IsNot Nothing Then
                    MsgBox(_StrGridLineas.ErrorEx.ToString)
                End If
            End If
            LNRegistros.Text = Format(_StrGridLineas.GridV.RowCount.ToString, "")
            '
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
            LInfo.Text = ""
        End Try
    End Function
    ''' <summary>
    ''' Also passed as a delegate to both Listado objects. Every {C}, {L}, {R} and {Filtro} is
    ''' replaced with the current table names and filter text; {WFiltro} becomes " WHERE " plus the
    ''' filter, or vanishes when the filter is empty.
    ''' </summary>
    Public Function CorrigeSqlListado(ByRef SSQL As String, ByVal Formatos_DS As String) As Boolean
        Try
            SSQL = SSQL.Replace("{C}", _TablaC)
            SSQL = SSQL.Replace("{L}", _TablaL)
            SSQL = SSQL.Replace("{R}", _TablaR)
            SSQL = SSQL.Replace("{Filtro}", _UltimoFiltro)
            ' With _UltimoFiltro "X" the text "{WFiltro}" becomes " WHERE X"; with an empty filter
            ' it is removed, so a listing never gets an empty WHERE.
            If _UltimoFiltro = "" Then SSQL = SSQL.Replace("{WFiltro}", "") Else SSQL = SSQL.Replace("{WFiltro}", " WHERE " & _UltimoFiltro)
            '
            If XtraTabControl1.SelectedTabPageIndex = 1 Then _StrGridLineas.PonFormato(Formatos_DS) Else _StrGrid.PonFormato(Formatos_DS)
            '
            Return True
        Catch ex As Exception
            ' After a caught exception the function returns the Boolean default False, and SSQL
            ' keeps whatever replacements were made before the failure.
            Util.MostrarError(ex, "")
        End Try
    End Function
#End Region
End Class
End Namespace
