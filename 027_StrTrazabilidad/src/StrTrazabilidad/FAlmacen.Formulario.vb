' Drives a stock listing form with a materia prima (MP) list and a producto terminado (PT) list.
' Load fills the situation, list-type and date-type combos and sets the default location and table
' name from configuration and saved settings. Changing the list type saves the choice, shows or
' collapses the split panels and reloads through RellenaLV. DimeFiltroMP and DimeFiltroPT turn the
' filter boxes, checkboxes and combos into SQL condition text for each list. CodigoLista encodes
' the grouping checkboxes, and closing the form empties both grids.
Imports SW.Form.Control.Text
Imports SW.Util
Imports SW.SQL
Imports System.Windows.Forms
Imports SL.ComunClases
Imports SL.__DB
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FAlmacen
    Inherits System.Windows.Forms.Form

    Public WithEvents ChTipoCaja As System.Windows.Forms.CheckBox
    Public WithEvents ChTipoRegistro As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the _FormularioCargado flag limits
    ''' this work to the first activation. A pending default location is cleared before RellenaLV,
    ''' so Load, which checks the same field, will not apply it again.
    ''' </summary>
    Private Sub FAlmacen_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        Try
            If _FormularioCargado = False Then
                _FormularioCargado = True
                If z_UbicacionPorDefecto <> "" Then
                    z_UbicacionPorDefecto = ""
                    RellenaLV()
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FAlmacen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Either grid may never have been created, hence the Nothing checks before emptying them.
        Try
            If _Grid_MP IsNot Nothing Then _Grid_MP.VaciarLista()
            If _Grid_PT IsNot Nothing Then _Grid_PT.VaciarLista()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the trimmed table name from TST_Tabla, falling back to ELEM_RECEPCION when it is
    ''' blank or on any error, so callers never receive an empty name; for example "  " trims to ""
    ''' and gives ELEM_RECEPCION.
    ''' </summary>
    Private Function DimeTabla() As String

        Try

            Dim T As String = TST_Tabla.Text.Trim
            If T = "" Then T = "ELEM_RECEPCION"

            Return T
        Catch ex As Exception
            MostrarError(ex, "")
            Return "ELEM_RECEPCION"
        End Try
    End Function

    Private Sub FAlmacen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try

            ' The group box is shown only when that module is enabled.
            GroupBox3.Visible = _ST.Modulos.EstaActivado("Almacen_Anterior")

            TST_Tabla.Text = _ST.Core.ParametroConfiguracion("TablaPesadas")


            _Eventos = New SW.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
            _Eventos.KeyDown_TabConEnter(Me)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TArticulos)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TUbica)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TMarca)

            CoSituacion.Items.Add("Provisional")
            CoSituacion.Items.Add("Definitivos")
            CoSituacion.Items.Add("Todos")
            ' Index 1 is "Definitivos", which DimeFiltroMP turns into the non-provisional
            ' condition.
            CoSituacion.SelectedIndex = 1

            ' A location supplied beforehand takes precedence over the configured default
            ' location.
            If z_UbicacionPorDefecto <> "" Then
                TUbica.Text = z_UbicacionPorDefecto
            Else
                TUbica.Text = _ST.Core.ParametroConfiguracion("AlmacenDefectoLista")
            End If


            If _ST.Core.ParametroConfiguracion("AlmOcultarPrecCoste").A_Integer <> 0 Then
            End If

            If _ST.Core.ParametroConfiguracion("AlmOcultarPrecVenta").A_Integer <> 0 Then
            End If

            AsignarPreciosMenuItem.Enabled = _ST.Core.ParametroConfiguracion("AlmAsignarPrecios").A_Integer <> 0

            ChTablasAntiguas.Checked = My.Settings.Almacen_TablasAntiguas

            ' The four items must exist before the saved index is restored; a change of
            ' SelectedIndex raises TSC_Tipo_SelectedIndexChanged, which lays out the panels and
            ' fills the list while still in Load.
            TSC_Tipo.Items.Add("Materia Prima")
            TSC_Tipo.Items.Add("Producto Terminado")
            TSC_Tipo.Items.Add("MP+PT separado")
            TSC_Tipo.Items.Add("MP+PT agrupado")
            'Puesto  3-02-2022
            TSC_Tipo.SelectedIndex = My.Settings.Almacen_TipoLista
            TSL_Info.Text = ""

            CoFecha.Items.Add("Producción")
            CoFecha.Items.Add("Caducidad")
            ' "Preferente" is added only when this parameter is non-zero, so index 2 exists only
            ' in that case.
            If _ST.Core.ParametroConfiguracion("UsarDiaConsumoPref").A_Integer <> 0 Then CoFecha.Items.Add("Preferente")
            CoFecha.SelectedIndex = 0

            Try
                _Sesion.CargaMaestros.GenerarMenus("frmAlmacen", MainMenuStrip)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The title and the ChTablasAntiguas visibility are reset before the Select so that only case
    ''' 3 overrides them; that case uses Panel1 alone with a different title.
    ''' </summary>
    Private Sub TSC_Tipo_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TSC_Tipo.SelectedIndexChanged

        Try
            'Puesto  3-02-2022
            My.Settings.Almacen_TipoLista = TSC_Tipo.SelectedIndex
            FrMP.Text = "ALMACEN DE MATERIA PRIMA"
            ChTablasAntiguas.Visible = True

            Select Case TSC_Tipo.SelectedIndex
                Case 0
                    ' Materia Prima
                    SplitC.Panel1Collapsed = False
                    SplitC.Panel2Collapsed = True
                Case 1
                    ' Producto Terminado
                    SplitC.Panel1Collapsed = True
                    SplitC.Panel2Collapsed = False
                Case 2
                    ' Ambos
                    SplitC.Panel1Collapsed = False
                    SplitC.Panel2Collapsed = False
                Case 3
                    FrMP.Text = "LISTADO DE ALMACEN"
                    SplitC.Panel1Collapsed = False
                    SplitC.Panel2Collapsed = True
                    ChTablasAntiguas.Visible = False
            End Select

            RellenaLV()

        Catch ex As Exception
        End Try

    End Sub
    Private Sub CerrarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CerrarToolStripMenuItem.Click, TSB_Cerrar.Click

        Try
            ' When the form is an MDI child, the parent's first child is activated before this
            ' form closes.
            If Me.MdiParent Is Nothing = False Then
                If Me.MdiParent.MdiChildren.Length > 0 Then Me.MdiParent.MdiChildren(0).Activate()
            End If

            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BArticulos_Click(sender As System.Object, e As System.EventArgs) Handles BArticulos.Click
        StrT.Datos.Articulos.Seleccionar(TArticulos, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub TSM_UltimaSql_Click(sender As Object, e As System.EventArgs) Handles TSM_UltimaSql.Click

        Try
            ' Only the STR and SYSTEM users can view the last SQL of both lists; anyone else gets
            ' a message and the method exits.
            Select Case _ST.Usuario
                Case "STR", "SYSTEM"
                Case Else
                    MsgBox("Esta opción sólo es válida para el usuario STR")
                    Exit Sub
            End Select

            StrInputBox("Materia prima:", _UltimaSqlMP, False, False, "", False, True, False, False)
            StrInputBox("Producto terminado:", _UltimaSqlPT, False, False, "", False, True, False, False)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BUbica_Click(sender As Object, e As System.EventArgs) Handles BUbica.Click
        _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionar(TUbica, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub BMarca_Click(sender As Object, e As System.EventArgs) Handles BMarca.Click
        _ST.Core.Empresa.Marcas.WinPantallaSeleccionar(TMarca, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TFechaRec_0_DoubleClick(sender As Object, e As System.EventArgs) Handles TFechaRec_0.DoubleClick, TFechaRec_1.DoubleClick, TFechaProd_0.DoubleClick, TFechaProd_1.DoubleClick, TFechaMov_0.DoubleClick, TFechaMov_1.DoubleClick, TFechaCad_0.DoubleClick, TFechaCad_1.DoubleClick, TFechaCalculo.DoubleClick

        Try
            ' All the date boxes share this handler, and the assignment expects the sender to be a
            ' TextBox.
            Dim TFecha As TextBox = sender

            MostrarCalendario(TFecha, "")

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TFechaRec_0_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TFechaRec_0.KeyDown, TFechaRec_1.KeyDown, TFechaProd_0.KeyDown, TFechaProd_1.KeyDown, TFechaMov_0.KeyDown, TFechaMov_1.KeyDown, TFechaCad_0.KeyDown, TFechaCad_1.KeyDown

        Try
            Dim TFecha As Control = sender

            UsarFlechasParaFecha(TFecha, e.KeyCode, "")

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds the MP condition in two modes. With a valid calculation date it selects stock as of
    ''' that date: elements received, or produced, on or before it that are either still in Almacen
    ''' or have a destination date on or after it. Location and movement date then use the M values
    ''' where present and the E values otherwise. Without that date it filters on the Almacen or
    ''' Deposito destination. The first fragment opens the string, and every later filter is
    ''' appended to it.
    ''' </summary>
    Private Function DimeFiltroMP(IncluirArticulos As Boolean) As String

        Try

            Dim strFiltro As String

            If IsDate(TFechaCalculo.Text) Then
                Dim F As Date = TFechaCalculo.Text
                Dim Fecha As String = _Sesion.Db.SQL.A_Fecha(F, True)
                ' 1.8.14.4
                strFiltro = "COALESCE(E.FECHAREC,E.FECHA_PROD)" & "<=" & Fecha & " AND (E.Destino='Almacen' OR E.FechaDestino>=" & Fecha & ") "
                strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "COALESCE(M.Ubica,E.COD_UBICACION)", TUbica.Text, False, False, ";")
                strFiltro &= _Sesion.Db.SQL.CondicionFechas("COALESCE(M.Fecha,E.Fecha_Ubica)", TFechaMov_0.Text, TFechaMov_1.Text, True, False)
            Else
                If ChDeposito.Checked Then
                    strFiltro = "E.Destino='Deposito'"
                Else
                    strFiltro = "E.Destino='Almacen'"
                End If


                strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("E", "COD_UBICACION", TUbica.Text, False, False, ";")
                strFiltro &= _Sesion.Db.SQL.CondicionFechas("E.FECHA_UBICA", TFechaMov_0.Text, TFechaMov_1.Text, True, False) ' 1.8.8.8
            End If

            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("E", "COD_ARTICULO", TArticulos.Text, False, False, ";")

            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("E", "MARCA", TMarca.Text, False, False, ";")


            strFiltro &= _Sesion.Db.SQL.CondicionFechas("E.FechaRec", TFechaRec_0.Text, TFechaRec_1.Text, True, False)
            strFiltro &= _Sesion.Db.SQL.CondicionFechas("E.FECHA_CAD", TFechaCad_0.Text, TFechaCad_1.Text, True, False)


            ' Setting either production-date bound filters on FechaOrigen and also limits the
            ' results to elements whose origin is Transformacion.
            If TFechaProd_0.Text <> "" Or TFechaProd_1.Text <> "" Then
                strFiltro &= _Sesion.Db.SQL.CondicionFechas("E.FechaOrigen", TFechaProd_0.Text, TFechaProd_1.Text, True, False)
                strFiltro &= " AND E.Origen='Transformacion'"  ' 1.9.0.0
            End If


            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("E", "LoteOrigen", TLoteOrigen.Text, False, False, ";")
            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("E", "LoteDestino", TLoteDestino.Text, False, False, ";")


            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo("E", "LOTE2", TLote2.Text, False, False, ";")

            Select Case CoSituacion.SelectedIndex
                Case 0
                    strFiltro &= " AND E.Provisional=1"
                Case 1
                    strFiltro &= " AND ISNULL(E.Provisional,0)=0"
            End Select

            Return strFiltro
        Catch ex As Exception
            MostrarError(ex, "")
            ' On error the message is shown and an empty condition is returned.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the PT condition, prefixing every column with TablaElementos plus a dot. With "E" the
    ''' text starts " E.COD_VENTA IS NULL", and with "" the columns are left unprefixed.
    ''' </summary>
    Private Function DimeFiltroPT(IncluirArticulos As Boolean, Optional TablaElementos As String = "E") As String

        Try

            Dim Prefijo As String = TablaElementos
            If Prefijo <> "" Then Prefijo &= "."
            Dim strFiltro As String = " " & Prefijo & "COD_VENTA IS NULL"

            ' Adds the join condition that ties table A's article to the element's article.
            If IncluirArticulos = True Then
                strFiltro &= " AND A.COD_ARTICULO=" & Prefijo & "COD_ARTICULO"
            End If


            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo(TablaElementos, "COD_ARTICULO", TArticulos.Text, False, False, ";")

            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo(TablaElementos, "COD_UBICACION", TUbica.Text, True, False, ";")


            strFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo(TablaElementos, "MARCA", TMarca.Text, False, False, ";")

            ' PT production dates filter the FECHA column directly, unlike MP, which uses
            ' FechaOrigen.
            strFiltro &= _Sesion.Db.SQL.CondicionFechas(Prefijo & "FECHA", TFechaProd_0.Text, TFechaProd_1.Text, True, False)
            strFiltro &= _Sesion.Db.SQL.CondicionFechas(Prefijo & "FECHA_UBICA", TFechaMov_0.Text, TFechaMov_1.Text, True, False)
            strFiltro &= _Sesion.Db.SQL.CondicionFechas(Prefijo & "FECHA_CAD", TFechaCad_0.Text, TFechaCad_1.Text, True, False)
            ' NULLIF(x,0) IS NULL holds when x is null or 0, so provisional PT elements are always
            ' excluded, whatever CoSituacion says.
            strFiltro &= " AND NULLIF(" & Prefijo & "Provisional,0) IS NULL"

            Return strFiltro
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Joins a fixed-order code for each checked grouping option and then drops the trailing dash.
    ''' For example, ChUbica and ChMarcas checked give "U-M-", which becomes "U-M", and no checked
    ''' option gives "".
    ''' </summary>
    Private Function CodigoLista() As String

        Dim Opciones As String = ""
        If ChUbica.Checked Then Opciones &= "U-"
        If ChTipoRegistro.Checked Then Opciones = Opciones & "TR-"
        If ChMarcas.Checked Then Opciones &= "M-"
        If ChTipoCaja.Checked Then Opciones &= "TC-"
        If ChPalet.Checked Then Opciones &= "PL-"
        If ChFechaProduccion.Checked Then Opciones &= "FP-"
        If ChTercero.Checked Then Opciones &= "T-"
        If Opciones <> "" Then Opciones = Opciones.Substring(0, Opciones.Length - 1)
        Return Opciones
    End Function

End Class
End Namespace
