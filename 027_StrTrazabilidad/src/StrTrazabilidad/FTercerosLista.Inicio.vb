' Sets up and tears down a list form showing rows from the terceros, centros and contactos tables.
' Load fills the filter combos, runs an optional import template, links the three report listings
' to CorrigeSqlListado, creates the three grid managers, then fills the list through RellenaLV.
' CorrigeSqlListado is called back by each listing to fill in table names and the current filter,
' _UltimoFiltro. Closing empties the grids and then normalizes incomplete rows in the terceros
' table. The first activation puts focus in the filter box, and F5 refills the list.
Imports DevExpress.XtraEditors

Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Partial Friend Class FTercerosLista
    Inherits System.Windows.Forms.Form

    Private Sub FTercerosLista_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Try

            ' _FormCargado makes the focus move happen only on the first activation, not every
            ' time the form is reactivated.
            If Not _FormCargado Then
                _FormCargado = True
                TFiltro.Focus()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FTercerosLista_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' When _FinalizarAlCerrar is set, End stops the whole process once this form closes.
            If _FinalizarAlCerrar Then
                End  'Termina la aplicación
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub FTercerosLista_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The grid managers are created in Load, so closing a form whose Load failed before
            ' that point raises here and is reported by MostrarError.
            _StrGridTerceros.VaciarLista()
            _StrGridCentros.VaciarLista()
            _StrGridContactos.VaciarLista()

            ' The UPDATEs run on every close, whether or not anything was edited: rows with no
            ' FECHA_ALTA get the date from DimeFecha, SITUACION values other than I, P or A
            ' (including null) become A, and a null RAZON_SOCIAL is copied from NOMBRE.
            _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET FECHA_ALTA=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha) & " WHERE FECHA_ALTA IS NULL")
            _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET SITUACION='A' WHERE SITUACION IS NULL OR (SITUACION<>'I' AND SITUACION<>'P' AND SITUACION<>'A')")
            _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET RAZON_SOCIAL=NOMBRE WHERE RAZON_SOCIAL IS NULL")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FTercerosLista_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            Select Case e.KeyCode
                ' 116 is the numeric value of Keys.F5.
                Case 116       'F5: Refrescar 
                    RellenaLV()
            End Select
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FTercerosLista_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try


            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TAgente_0)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TRuta)


            LInfoFiltro.Text = ""

            ' A non-empty AgenteFijo fixes the agent filter, so its text box and button are locked
            ' and the button is hidden.
            TAgente_0.Text = StrT.Datos.AgenteFijo
            If TAgente_0.Text <> "" Then
                TAgente_0.Enabled = False
                BAgente_0.Enabled = False
                BAgente_0.Visible = False
            End If

            CoSituacion.Items.Add("")
            CoSituacion.Items.Add("Activos")
            CoSituacion.Items.Add("Inactivos")
            CoSituacion.Items.Add("Potenciales")
            ' Index 1 is "Activos", so the list first shows only active rows; index 0, the blank
            ' entry, applies no situation filter.
            CoSituacion.SelectedIndex = 1

            CoTipoCorto.Items.Add("Todos")
            CoTipoCorto.Items.Add("Proveedores")
            CoTipoCorto.Items.Add("Clientes")
            CoTipoCorto.SelectedIndex = 0

            CoBloqueo.Items.Add("No bloqueados")
            CoBloqueo.Items.Add("Bloqueados")
            CoBloqueo.Items.Add("Todos")
            CoBloqueo.SelectedIndex = 0

            Select Case _TipoBasico
                Case "P"
                    CoTipoCorto.SelectedIndex = 1
                Case "C"
                    CoTipoCorto.SelectedIndex = 2
            End Select

            StrT.Utilidades.Filtros.RellenaCombo(CoFiltroTerceros, StrT.Utilidades.Filtros.Tablas.Terceros)
            ImportarTerceros()

            ' Each Listado links a combo and a menu item to one listing type and receives
            ' CorrigeSqlListado to adjust its SQL before it runs.
            Dim Listado_1 As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoListaTerceros, CalriRia.__Core.__Herramientas.__Listados.Tipos.Terceros, InformesTercerosMenuItem, AddressOf CorrigeSqlListado)
            Dim Listado_2 As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoListaCentros, CalriRia.__Core.__Herramientas.__Listados.Tipos.Centros, InformesCentrosMenuItem, AddressOf CorrigeSqlListado)
            Dim Listado_3 As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoListaContactos, CalriRia.__Core.__Herramientas.__Listados.Tipos.Contactos, InformesContactosMenuItem, AddressOf CorrigeSqlListado)

            'Grid listado
            _StrGridTerceros = New DorraLor.XtraGridManager(GridListaTerceros, _Sesion.Db, "StrT_TercerosLista")
            _StrGridCentros = New DorraLor.XtraGridManager(GridListaCentros, _Sesion.Db, "StrT_CentrosLista")
            _StrGridContactos = New DorraLor.XtraGridManager(GridListaContactos, _Sesion.Db, "StrT_ContactosLista")

            ' The grids must exist before RellenaLV fills them and before FormClosing empties
            ' them.
            StrT.Utilidades.Grid.PrepararParaLista(_StrGridTerceros, True, True, True)
            StrT.Utilidades.Grid.PrepararParaLista(_StrGridCentros, True, True, True)
            StrT.Utilidades.Grid.PrepararParaLista(_StrGridContactos, True, True, True)


            ' The parameter is converted with A_Integer and used as a condition, so any non-zero
            ' value shows the promotions menu.
            If A_Integer(_ST.Core.ParametroConfiguracion("AlbVHayPromociones")) Then
                PromocionesMenu.Visible = True
            Else
                PromocionesMenu.Visible = False
            End If

            If Not _ST.Core.Sistema.EsAdministrador Then
                ' Non-administrators lose the Contactos tab, which is removed by its Tabs index.
                TabC.TabPages.RemoveAt(Tabs.Contactos)
            End If

            ' The filter boxes above change before the grids exist, so the list is filled here,
            ' whether FMain's menu or INICIAR:TERCEROS opens it.
            RellenaLV()

        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Correcciones SSQL para el listado
    ''' </summary>
    ''' <remarks></remarks>
    Function CorrigeSqlListado(ByRef SSQL As String, Formatos_DS As String) As Boolean
        Try

            ' SSQL is ByRef, so the caller receives the rewritten text. "{CT}" is not affected by
            ' the "{C}" or "{T}" replacements because it contains neither exact token.
            SSQL = SSQL.Replace("{T}", _ST.Core.Empresa.TablaTerceros)
            SSQL = SSQL.Replace("{C}", _ST.Core.Empresa.TablaCentros)
            SSQL = SSQL.Replace("{V}", "V_TERCEROS_TIPO")
            SSQL = SSQL.Replace("{CT}", TablaContactos)

            'Filtro previo
            SSQL = SSQL.Replace("{Filtro}", _UltimoFiltro)

            ' With _UltimoFiltro "X=1", "{WFiltro}" becomes " WHERE X=1" and "{AFiltro}" becomes "
            ' AND X=1"; an empty filter removes both placeholders.
            If _UltimoFiltro = "" Then
                SSQL = SSQL.Replace("{WFiltro}", "")
                SSQL = SSQL.Replace("{AFiltro}", "")
            Else
                SSQL = SSQL.Replace("{WFiltro}", " WHERE " & _UltimoFiltro)
                SSQL = SSQL.Replace("{AFiltro}", " AND " & _UltimoFiltro)
            End If

            ' Formatos_DS is applied only to the grid of the tab selected right now.
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    _StrGridTerceros.PonFormato(Formatos_DS)
                Case Tabs.Centros
                    _StrGridCentros.PonFormato(Formatos_DS)
                Case Tabs.Contactos
                    _StrGridContactos.PonFormato(Formatos_DS)
            End Select


            ' True means the SQL is ready; after an exception the error is shown and the function
            ' returns False by default.
            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    Private Function ImportarTerceros() As Boolean
        Try
            ' An empty CodImportTerceros skips the import, so nothing is synchronized.
            Dim ColeccionPlantillas As String = _ST.Core.ParametroConfiguracion("CodImportTerceros")

            If ColeccionPlantillas <> "" Then
                Dim Sincro As New StrSincro.ClSincro

                ' The same connection is passed as both the first and the second database
                ' argument.
                Sincro.EjecutarPlantilla(_Sesion.Db, _Sesion.Db, ColeccionPlantillas)
            End If


        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


End Class
End Namespace
