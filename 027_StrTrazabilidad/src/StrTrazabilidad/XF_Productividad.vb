' Windows form that builds SQL over a productivity table (Pr_Productividad) and a sessions table
' (S_Sesiones) from the user's filter fields and grouping check boxes, and hands the query to a
' grid manager for display. The selected tab (0 production, 1 sessions) decides which table,
' filter builder, grid and report are used. DimeFiltro supplies the fields both tabs share.
' DimeFiltroProductividad and DimeFiltroSesiones add tab-specific fields, and RellenaLista and
' Imprimir both call them. Grid managers are created in Load, so RellenaLista depends on Load
' having run first.
Namespace StrTrazabilidad
Public Class XF_Productividad
    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Cerrar()
    End Sub

    '*************************
    ' FUNCIÓN PARA CERRAR
    '*************************

    Private Function Cerrar() As Boolean
        ' Returns True once Close has been called; any exception is shown to the user through
        ' SW.Util.MostrarError.
        Try
            Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Reruns the query for the current tab with the current filter and grouping values.
    ''' </summary>
    Private Sub BBI_RehacerLista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_RehacerLista.ItemClick
        RellenaLista()
    End Sub

    '*****************************
    ' PROCEDIMIENTO PARA FILTRAR
    '*****************************

    Private Function DimeFiltro(Tabla As String) As String
        ' Builds the WHERE fragment for user, profile, machine and post, using the given table
        ' alias so both Pr and S tables can share it.
        Try
            Dim Filtro As String = ""

            ' An empty text box adds no condition for that column; each filled box appends one
            ' fragment from DimeFiltroSucesivo.
            If TUsuario.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo(Tabla, "Usuario", TUsuario.Text, False, False, ";")
            End If

            If TPerfil.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo(Tabla, "Perfil", TPerfil.Text, False, False, ";")
            End If

            If TMaquina.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo(Tabla, "Equipo", TMaquina.Text, False, False, ";")
            End If

            If TPuesto.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo(Tabla, "Puesto", TPuesto.Text, False, False, ";")
            End If

            ' The caller prepends " WHERE ", so a leading " AND " is cut off. For example, " AND
            ' Pr.Usuario..." becomes "Pr.Usuario...".
            If Filtro <> "" Then
                If Filtro.Substring(0, 5).ToUpper = " AND " Then
                    Filtro = Filtro.Substring(5)
                End If
            End If

            Return Filtro
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Starts from the shared filter on alias "Pr" and appends the production-only conditions. It
    ''' trims the leading " AND " again because the shared part may be empty.
    ''' </summary>
    Private Function DimeFiltroProductividad() As String
        Try
            Dim Filtro As String = DimeFiltro("Pr")

            If CoProceso.Text <> "" Then
                Dim Valor As String = ""
                ' Index 0 is the blank entry added at load. Indexes 1–6 follow the order of the
                ' labels added in XF_Productividad_Load, and each maps to a ProcesosBasicos enum
                ' name, which is what the Proceso column is compared against.
                Select Case CoProceso.SelectedIndex
                    Case 1 : Valor = CalriRia.__Core.__Empresa.__Produccion.ProcesosBasicos.Matanza.ToString
                    Case 2 : Valor = CalriRia.__Core.__Empresa.__Produccion.ProcesosBasicos.Pesaje.ToString
                    Case 3 : Valor = CalriRia.__Core.__Empresa.__Produccion.ProcesosBasicos.EscaneoEntrada.ToString
                    Case 4 : Valor = CalriRia.__Core.__Empresa.__Produccion.ProcesosBasicos.PesajePiezas.ToString
                    Case 5 : Valor = CalriRia.__Core.__Empresa.__Produccion.ProcesosBasicos.PesajeProducto.ToString
                    Case 6 : Valor = CalriRia.__Core.__Empresa.__Produccion.ProcesosBasicos.ExpedicionLector.ToString
                End Select

                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo("Pr", "Proceso", Valor, False, False, ";")
            End If

            If TArticulo.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo("Pr", "CodArticulo", TArticulo.Text, False, False, ";")
            End If

            If TFamilia.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo("Pr", "Familia", TFamilia.Text, False, False, ";")
            End If

            If TIdElemento.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo("Pr", "IdElemento", TIdElemento.Text, False, False, ";")
            End If

            ' The date range is appended unconditionally, unlike the text fields. Whatever
            ' CondicionFechas returns goes through the same leading-AND trim below.
            Filtro += _ST.Core.dbComunes.SQL.CondicionFechas("Pr.Fecha", TPrFechaDesde.Text, TPrFechaHasta.Text, True, False)

            If Filtro <> "" Then
                If Filtro.Substring(0, 5).ToUpper = " AND " Then
                    Filtro = Filtro.Substring(5)
                End If
            End If

            Return Filtro
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Filter for the sessions tab on alias "S": shared fields, company, and two separate date
    ''' ranges, one for the session start (Desde) and one for the session end (Hasta).
    ''' </summary>
    Private Function DimeFiltroSesiones() As String
        Try
            Dim Filtro As String = DimeFiltro("S")

            If TEmpresa.Text <> "" Then
                Filtro += _ST.Core.dbComunes.SQL.DimeFiltroSucesivo("S", "Empresa", TEmpresa.Text, False, False, ";")
            End If

            Filtro += _ST.Core.dbComunes.SQL.CondicionFechas("S.Desde", TSesionFechaDesdeDesde.Text, TSesionFechaDesdeHasta.Text, True, False)
            Filtro += _ST.Core.dbComunes.SQL.CondicionFechas("S.Hasta", TSesionFechaHastaDesde.Text, TSesionFechaHastaHasta.Text, True, False)

            If Filtro <> "" Then
                If Filtro.Substring(0, 5).ToUpper = " AND " Then
                    Filtro = Filtro.Substring(5)
                End If
            End If

            Return Filtro
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the query for the visible tab and passes it to that tab's grid manager together with
    ''' a layout name (Agrupamiento) derived from the checked grouping boxes. Returns True on
    ''' success.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            Select Case XtraTabControl1.SelectedTabPageIndex
                Case 0 'Producción
                    Dim Agrupamiento As String = ""
                    Dim Campos As String = ""
                    Dim SQL As String = ""
                    Dim OrderBy As String = ""

                    ' OrderBy collects the GROUP BY expressions, and Campos collects the same
                    ' expressions for the SELECT list, with the date aliased as Fecha. Each
                    ' checked box appends to both, in the fixed order date, user, machine,
                    ' article, family.
                    If ChProdAgruparFecha.Checked Then
                        OrderBy = "cast(Pr.Fecha as Date)"
                        Agrupamiento = "Fecha"

                        Campos = OrderBy & " Fecha"
                        Agrupamiento = "Fecha"
                    End If

                    ' Worked example with date and user checked: OrderBy = "cast(Pr.Fecha as
                    ' Date),Pr.Usuario", Campos = "cast(Pr.Fecha as Date) Fecha,Pr.Usuario", and
                    ' Agrupamiento = "Fecha-Usuario". With only user checked, Agrupamiento keeps
                    ' the dash: "-Usuario".
                    If ChProdAgruparUsuario.Checked Then
                        If OrderBy <> "" Then OrderBy += ","
                        OrderBy += "Pr.Usuario"

                        Agrupamiento += "-Usuario"
                        If Campos <> "" Then Campos += ","
                        Campos += "Pr.Usuario"
                    End If

                    If ChProdAgruparMaquina.Checked Then
                        If OrderBy <> "" Then OrderBy += ","
                        OrderBy += "Pr.Equipo"
                        Agrupamiento += "-Equipo"

                        If Campos <> "" Then Campos += ","
                        Campos += "Pr.Equipo"
                    End If

                    If ChProdAgruparArticulo.Checked Then
                        If OrderBy <> "" Then OrderBy += ","
                        OrderBy += "Pr.CodArticulo"
                        Agrupamiento += "-CodArticulo"

                        If Campos <> "" Then Campos += ","
                        Campos += "Pr.CodArticulo"
                    End If

                    If ChProdAgruparFamilia.Checked Then
                        If OrderBy <> "" Then OrderBy += ","
                        OrderBy += "Pr.Familia"
                        Agrupamiento += "-Familia"

                        If Campos <> "" Then Campos += ","
                        Campos += "Pr.Familia"
                    End If

                    ' With no grouping selected, raw rows are listed under the "Defecto" layout
                    ' and no GROUP BY is added.
                    If OrderBy = "" Then
                        Agrupamiento = "Defecto"
                        ' Adds year and year-month columns. The month is padded by adding 100 and
                        ' keeping the right two characters, so month 3 becomes "103" and then
                        ' "03".
                        SQL = "SELECT *,YEAR(Pr.Fecha) [Año],CAST(YEAR(Pr.Fecha) AS VARCHAR)+'-'+RIGHT(CAST(MONTH(PR.FECHA)+100 AS VARCHAR),2) [Año-Mes]"
                    Else
                        ' In grouped mode only the grouped columns plus the unit and weight totals
                        ' are selected, which is what GROUP BY requires.
                        SQL = "SELECT " & Campos & ",SUM(Pr.Ud) Ud,SUM(Pr.Peso) Peso"
                    End If
                    SQL += "  FROM Pr_Productividad Pr"

                    Dim Filtro As String = DimeFiltroProductividad()
                    If Filtro <> "" Then SQL += " WHERE " & Filtro
                    ' OrderBy is used here as the GROUP BY list, so adding a grouping box needs
                    ' its expression in both Campos and OrderBy.
                    If OrderBy <> "" Then SQL += " GROUP BY " & OrderBy

                    _StrGridProduccion.RellenaLista(_StrGridProduccion.TipoLista, Agrupamiento, SQL, "")

                ' Same construction for sessions, with only date (taken from the start time
                ' S.Desde), user and machine as grouping options.
                Case 1 'Sesiones
                    Dim Agrupamiento As String = ""
                    Dim Campos As String = ""
                    Dim SQL As String = ""
                    Dim OrderBy As String = ""

                    If ChSesionAgruparFecha.Checked Then
                        OrderBy = "cast(S.Desde as Date)"
                        Agrupamiento = "Fecha"

                        Campos = OrderBy & " Fecha"
                        Agrupamiento = "Fecha"
                    End If

                    If ChSesionAgruparUsuario.Checked Then
                        If OrderBy <> "" Then OrderBy += ","
                        OrderBy += "S.Usuario"

                        Agrupamiento += "-Usuario"
                        If Campos <> "" Then Campos += ","
                        Campos += "S.Usuario"
                    End If

                    If ChSesionAgruparMaquina.Checked Then
                        If OrderBy <> "" Then OrderBy += ","
                        OrderBy += "S.Equipo"
                        Agrupamiento += "-Equipo"

                        If Campos <> "" Then Campos += ","
                        Campos += "S.Equipo"
                    End If

                    If OrderBy = "" Then
                        Agrupamiento = "Defecto"
                        SQL = "SELECT *"
                    Else
                        ' Durations are summed in seconds and also divided into minutes and hours.
                        ' For example, 7200 seconds gives 120 minutes and 2 hours.
                        SQL = "SELECT " & Campos & ",SUM(S.Duracion_s) Segundos,SUM(S.Duracion_s)/60 Minutos,SUM(S.Duracion_s)/3600 Horas"
                    End If
                    SQL += " FROM S_Sesiones S"

                    Dim Filtro As String = DimeFiltroSesiones()
                    If Filtro <> "" Then SQL += " WHERE " & Filtro
                    If OrderBy <> "" Then SQL += " GROUP BY " & OrderBy

                    _StrGridSesiones.RellenaLista(_StrGridSesiones.TipoLista, Agrupamiento, SQL, "")
            End Select

            ' Tab indexes other than 0 and 1 fall through without a query and still return True.
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    '***********************
    ' GESTIÓN DE LA LISTA
    '***********************
    Dim _StrGridSesiones As DorraLor.XtraGridManager
    ''' <summary>
    ''' Grid managers are created in Load and used by RellenaLista. The two strings below are the
    ''' list types passed to their constructors.
    ''' </summary>
    Dim _StrGridProduccion As DorraLor.XtraGridManager
    Dim _TipoListaSesiones As String = "PrSesiones"
    Dim _TipoListaProduccion As String = "PrProduccion"

    ''' <summary>
    ''' Sets up editors and date helpers, fills the process combo, and creates both grid managers
    ''' with the "Defecto" layout.
    ''' </summary>
    Private Sub XF_Productividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DorraLor.ClXtraEditors.CargarFunciones(Me)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TPrFechaDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TPrFechaHasta)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TSesionFechaDesdeDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TSesionFechaDesdeHasta)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TSesionFechaHastaDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TSesionFechaHastaHasta)

            ' The order of these items must match the Select Case indexes in
            ' DimeFiltroProductividad. The first, empty item means no process filter.
            CoProceso.Properties.Items.Add("")
            CoProceso.Properties.Items.Add("Pesaje sacrificio")
            CoProceso.Properties.Items.Add("Pesaje recepción")
            CoProceso.Properties.Items.Add("Escaneo entrada a transformación")

            CoProceso.Properties.Items.Add("Pesaje de piezas")
            CoProceso.Properties.Items.Add("Pesaje de producto")
            CoProceso.Properties.Items.Add("Expedición mediante lector")

            ' The sessions grid queries _ST.Core.dbComunes, while the production grid below
            ' queries _Sesion.Db, so each tab reads from its own connection.
            _StrGridSesiones = New DorraLor.XtraGridManager(GridSesiones, _ST.Core.dbComunes, _TipoListaSesiones, "Defecto", "")
            _StrGridProduccion = New DorraLor.XtraGridManager(GridProduccion, _Sesion.Db, _TipoListaProduccion, "Defecto", "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Any change to a session grouping box immediately rebuilds the list.
    ''' </summary>
    Private Sub ChSesionAgruparMaquina_CheckedChanged(sender As Object, e As EventArgs) Handles ChSesionAgruparMaquina.CheckedChanged, ChSesionAgruparUsuario.CheckedChanged, ChSesionAgruparFecha.CheckedChanged
        RellenaLista()
    End Sub

    '*****************************
    ' PROCEDIMIENTO PARA IMPRIMIR
    '*****************************
    Private Sub BBI_Imprimir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Imprimir.ItemClick
        Imprimir(False)
    End Sub

    Private Sub BBI_VistaPrevia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_VistaPrevia.ItemClick
        Imprimir(True)
    End Sub

    ''' <summary>
    ''' Picks the report field and the filter for the active tab and lets StrInformes choose and
    ''' print a report. VistaPrevia is not passed on here.
    ''' </summary>
    Private Function Imprimir(Optional VistaPrevia As Boolean = False) As Boolean
        Try
            Dim Campo As String = ""
            Dim Filtro As String = ""

            ' Outside tabs 0 and 1, Campo and Filtro stay empty strings when passed to the report
            ' call.
            Select Case XtraTabControl1.SelectedTabPageIndex
                Case 0 'Producción
                    Campo = "Product"
                    Filtro = DimeFiltroProductividad()

                Case 1 'Sesiones
                    Campo = "Sesion"
                    Filtro = DimeFiltroSesiones()
            End Select

            Return _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme(Campo, Filtro, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    '*******************************
    ' NAVEGAR POR LOS COMBOS
    '*******************************

    Private Sub TArticulo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TArticulo.ButtonClick
        ' Opens the article picker, which fills TArticulo. The selected code is what
        ' DimeFiltroProductividad compares with CodArticulo.
        StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub TFamilia_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TFamilia.ButtonClick
        ' Opens the family picker that fills TFamilia, used by the Familia condition of the
        ' production filter.
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ''' <summary>
    ''' Any change to a production grouping box rebuilds the list.
    ''' </summary>
    Private Sub ChProdAgruparFecha_CheckedChanged(sender As Object, e As EventArgs) Handles ChProdAgruparFecha.CheckedChanged, ChProdAgruparMaquina.CheckedChanged, ChProdAgruparUsuario.CheckedChanged, ChProdAgruparFamilia.CheckedChanged, ChProdAgruparArticulo.CheckedChanged
        RellenaLista()
    End Sub

    ''' <summary>
    ''' After the designer builds the controls, registers window-position persistence and extends
    ''' the system menu.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
        SW.Form.AmpliarSystemMenu(Me)
    End Sub

End Class
End Namespace
