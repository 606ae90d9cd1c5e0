''' <summary>
''' StrSincro's window: lists the templates (ZS_SINCRO_CAB) of the definitions database, edits the
''' header, sections (ZS_SINCRO_SECC) and objects (ZS_SINCRO_OBJ) of the one selected, and runs it
''' with ClSincro. The definitions database is ModGlobal.StrDb: the one of StrSincro.Cfg beside the
''' program (ClSincro.LeerConfiguracion), else the connection chosen in FDbSeleccionarCnx.
''' </summary>
Public Class FMain

    Private _dsCab, _dsSecc, _dsObj As DataSet

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If StrDb Is Nothing Then ClSincro.LeerConfiguracion(StrDb)
            If StrDb Is Nothing OrElse Not StrDb.Conectar Then StrDb = SW.__DB.__WPantalla_SeleccionarCnx()
            If StrDb Is Nothing Then BeginInvoke(New MethodInvoker(AddressOf Close)) Else Cargar()   ' closed once shown: Close within Load fails in Mono's MDI manager
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Reads the three template tables whole; the grids show the rows of the selected template.</summary>
    Private Sub Cargar(Optional codigo As String = Nothing)
        If codigo Is Nothing Then codigo = PlantillaActual()
        If StrDb.DataTable("SELECT CODIGO FROM ZS_SINCRO_CAB WHERE 0=1", Nothing, "Table", False) Is Nothing OrElse
           Not StrDb.DataGr_RellenaLista(GCabecera, _dsCab, "SELECT * FROM ZS_SINCRO_CAB ORDER BY CODIGO") Then
            ListaLog.Items.Add("No se pueden leer las plantillas: compruebe la estructura")
            Exit Sub
        End If
        StrDb.DataGr_RellenaLista(GSecciones, _dsSecc, "SELECT * FROM ZS_SINCRO_SECC ORDER BY CODIGO,ORDEN,SECCION")
        StrDb.DataGr_RellenaLista(GObjetos, _dsObj, "SELECT * FROM ZS_SINCRO_OBJ ORDER BY CODIGO,SECCION,ORDEN,OBJETO")
        GPlantillas.DataSource = New DataView(_dsCab.Tables(0))
        Seleccionar(codigo)
    End Sub

    Private Function PlantillaActual() As String
        If GPlantillas.CurrentRow Is Nothing Then Return ""
        Return GPlantillas.CurrentRow.Cells(ColCodigo.Index).Value.ToString
    End Function

    Private Sub Seleccionar(codigo As String)
        For Each r As DataGridViewRow In GPlantillas.Rows
            If r.Cells(ColCodigo.Index).Value.ToString = codigo Then GPlantillas.CurrentCell = r.Cells(ColCodigo.Index) : Exit For
        Next
        Filtrar()
    End Sub

    Private Sub GPlantillas_SelectionChanged(sender As Object, e As EventArgs) Handles GPlantillas.SelectionChanged
        Filtrar()
    End Sub

    ''' <summary>The grids show the rows of the selected template; new rows take its code.</summary>
    Private Sub Filtrar()
        If _dsSecc Is Nothing OrElse _dsObj Is Nothing Then Exit Sub
        Dim codigo As String = PlantillaActual()
        For Each ds As DataSet In {_dsCab, _dsSecc, _dsObj}
            ds.Tables(0).DefaultView.RowFilter = "CODIGO='" & codigo.Replace("'", "''") & "'"
            ds.Tables(0).Columns("CODIGO").DefaultValue = codigo
        Next
    End Sub

    Private Function Grabar() As Boolean
        If _dsCab Is Nothing Then Return False
        Return StrDb.DataGr_GrabaCambios(GCabecera, _dsCab) And StrDb.DataGr_GrabaCambios(GSecciones, _dsSecc) And StrDb.DataGr_GrabaCambios(GObjetos, _dsObj)
    End Function

    Private Sub BNueva_Click(sender As Object, e As EventArgs) Handles BNueva.Click
        If _dsCab Is Nothing Then Exit Sub
        Dim codigo As String = InputBox("Código de la nueva plantilla:", Text).Trim
        If codigo = "" Then Exit Sub
        Dim t As DataTable = _dsCab.Tables(0)
        If t.Select("CODIGO='" & codigo.Replace("'", "''") & "'").Length > 0 Then MsgBox("Ya existe la plantilla " & codigo) : Exit Sub
        Dim r As DataRow = t.NewRow
        r("CODIGO") = codigo
        r("NOMBRE") = codigo
        t.Rows.Add(r)
        Seleccionar(codigo)
    End Sub

    ''' <summary>A new section (next number) or a new object (next number, in the section selected) of the template.</summary>
    Private Sub BAnadirFila_Click(sender As Object, e As EventArgs) Handles BAnadirFila.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse TabDatos.SelectedTab Is TPCabecera Then Exit Sub
        Dim objetos As Boolean = TabDatos.SelectedTab Is TPObjetos
        Dim t As DataTable = If(objetos, _dsObj, _dsSecc).Tables(0)
        Dim clave As String = If(objetos, "OBJETO", "SECCION")
        Dim r As DataRow = t.NewRow
        If objetos Then
            r("SECCION") = If(GSecciones.CurrentRow Is Nothing, 1, GSecciones.CurrentRow.Cells("SECCION").Value)
            r("TIPO") = "C"
        Else
            r("TIPO") = "N"
        End If
        r(clave) = StrDb.A_Integer(t.Compute("MAX(" & clave & ")", t.DefaultView.RowFilter)) + 1
        r("ORDEN") = r(clave)
        t.Rows.Add(r)
    End Sub

    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        If Grabar() Then ListaLog.Items.Add("Cambios grabados")
    End Sub

    ''' <summary>Saves the edits and runs the selected template with the condition written.</summary>
    Private Sub BEjecutar_Click(sender As Object, e As EventArgs) Handles BEjecutar.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        Try
            Dim origen As SW.__DB = Nothing
            Dim mensaje As String = "?"
            Dim ok As Boolean = New ClSincro().EjecutarPlantilla(StrDb, origen, codigo, TCondicion.Text, "", mensaje)
            ListaLog.Items.Add("Plantilla " & codigo & If(ok, ": ejecutada", ": con fallos") & If(mensaje = "?", "", " - " & mensaje))
        Catch ex As Exception
            ListaLog.Items.Add(ex.Message)
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRecalcularOrden_Click(sender As Object, e As EventArgs) Handles BRecalcularOrden.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        For Each r As DataRowView In _dsSecc.Tables(0).DefaultView
            Dim n As Integer
            ObjetosRecalcularOrden(codigo, StrDb.A_Integer(r("SECCION")), n)
            ListaLog.Items.Add("Sección " & r("SECCION").ToString & ": " & n & " objetos")
        Next
        Cargar(codigo)
    End Sub

    ''' <summary>Copies the selected template to the connection chosen, under the code given.</summary>
    Private Sub BExportar_Click(sender As Object, e As EventArgs) Handles BExportar.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        Dim destino As SW.__DB = SW.__DB.__WPantalla_SeleccionarCnx()
        If destino Is Nothing OrElse Not ClSincro.ComprobarEstructura(destino, ListaLog) Then Exit Sub
        ExportarPlantilla(StrDb, destino, codigo, InputBox("Código en destino:", Text, codigo).Trim)
    End Sub

    Private Sub BEstructura_Click(sender As Object, e As EventArgs) Handles BEstructura.Click
        If ClSincro.ComprobarEstructura(StrDb, ListaLog) Then ListaLog.Items.Add("Estructura comprobada")
        Cargar()
    End Sub

End Class
