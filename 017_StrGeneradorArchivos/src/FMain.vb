''' <summary>
''' StrGeneradorArchivos' window: lists the export templates (ZE_EXPORT_CAB) of a database, edits
''' the header, sections (ZE_EXPORT_SECC) and objects (ZE_EXPORT_OBJ) of the one selected, adds and
''' deletes them through ModSubs/ClGeneradorArchivos and runs the template with a condition. The
''' database is the one handed in (028 __GeneradorArchivos.Mostrar), else the one of
''' StrGeneradorArchivos.Cfg beside the program, else the connection chosen.
''' </summary>
Public Class FMain

    ''' <summary>
    ''' Stays Nothing until FMain_Load when no connection is handed in. Every handler below uses it
    ''' without a check, so Load closes the window rather than run Cargar with no connection.
    ''' </summary>
    Private _db As SW.__DB
    ''' <summary>
    ''' Each DataSet holds a whole table, with no per-template WHERE. Filtrar narrows what the grids
    ''' show through the DefaultView row filters.
    ''' </summary>
    Private _dsCab, _dsSecc, _dsObj As DataSet

    Public Sub New(Optional db As SW.__DB = Nothing)
        InitializeComponent()
        _db = db
    End Sub

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If _db Is Nothing Then ClGeneradorArchivos.LeerConfiguracion(_db, "")
            ' A connection that is missing or not connected is replaced by the one the user picks
            ' in the selection screen.
            If Not EstoyConectado(_db) Then _db = SW.__DB.__WPantalla_SeleccionarCnx()
            If _db Is Nothing Then Close() Else Cargar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Reads the three template tables whole; the grids show the rows of the selected template.</summary>
    Private Sub Cargar(Optional codigo As String = Nothing)
        ' Nothing means keep the template now selected across the reload. An explicit code, even
        ' "", is looked up instead, as BBorrar does after deleting a template.
        If codigo Is Nothing Then codigo = PlantillaActual()
        ' Only the header read is checked. On failure, the sections and objects are not reread and
        ' the grids keep their previous rows.
        If Not _db.DataGr_RellenaLista(GCabecera, _dsCab, "SELECT * FROM ZE_EXPORT_CAB ORDER BY CODIGO") Then
            ListaLog.Items.Add("No se pueden leer las plantillas (ZE_EXPORT_CAB)")
            Exit Sub
        End If
        _db.DataGr_RellenaLista(GSecciones, _dsSecc, "SELECT * FROM ZE_EXPORT_SECC ORDER BY CODIGO,ORDEN,SECCION")
        _db.DataGr_RellenaLista(GObjetos, _dsObj, "SELECT * FROM ZE_EXPORT_OBJ ORDER BY CODIGO,SECCION,ORDEN,OBJETO")
        ' A new DataView rather than DefaultView, so the CODIGO filter that Filtrar puts on
        ' DefaultView never narrows the list of templates itself.
        GPlantillas.DataSource = New DataView(_dsCab.Tables(0))
        Seleccionar(codigo)
    End Sub

    Private Function PlantillaActual() As String
        ' "" stands for no selection, and every button handler exits on it.
        If GPlantillas.CurrentRow Is Nothing Then Return ""
        Return GPlantillas.CurrentRow.Cells(ColCodigo.Index).Value.ToString
    End Function

    Private Function SeccionActual() As Integer
        ' 0 stands for no section. BNuevoObjeto refuses it.
        If GSecciones.CurrentRow Is Nothing Then Return 0
        Return _db.A_Integer(GSecciones.CurrentRow.Cells("SECCION").Value)
    End Function

    Private Sub Seleccionar(codigo As String)
        For Each r As DataGridViewRow In GPlantillas.Rows
            ' When no row matches, the current cell stays where it was, but Filtrar still runs.
            If r.Cells(ColCodigo.Index).Value.ToString = codigo Then GPlantillas.CurrentCell = r.Cells(ColCodigo.Index) : Exit For
        Next
        Filtrar()
    End Sub

    Private Sub GPlantillas_SelectionChanged(sender As Object, e As EventArgs) Handles GPlantillas.SelectionChanged
        Filtrar()
    End Sub

    ''' <summary>The header and sections of the selected template; the objects of the selected section.</summary>
    Private Sub Filtrar()
        ' SelectionChanged can fire while Cargar is rebinding, before the datasets exist.
        If _dsSecc Is Nothing OrElse _dsObj Is Nothing Then Exit Sub
        ' Apostrophes are doubled so the code stays one literal. For example, O'B becomes
        ' CODIGO='O''B'.
        Dim filtro As String = "CODIGO='" & PlantillaActual().Replace("'", "''") & "'"
        _dsCab.Tables(0).DefaultView.RowFilter = filtro
        _dsSecc.Tables(0).DefaultView.RowFilter = filtro
        ' Objects are filtered by both template and section. With no section selected, the filter
        ' is SECCION=0.
        _dsObj.Tables(0).DefaultView.RowFilter = filtro & " AND SECCION=" & SeccionActual()
    End Sub

    Private Sub GSecciones_SelectionChanged(sender As Object, e As EventArgs) Handles GSecciones.SelectionChanged
        Filtrar()
    End Sub

    Private Function Grabar() As Boolean
        If _dsCab Is Nothing Then Return False
        ' And rather than AndAlso, so all three grids are written even after one fails. The result
        ' is True only when all three succeed.
        Return _db.DataGr_GrabaCambios(GCabecera, _dsCab) And _db.DataGr_GrabaCambios(GSecciones, _dsSecc) And _db.DataGr_GrabaCambios(GObjetos, _dsObj)
    End Function

    Private Sub BNueva_Click(sender As Object, e As EventArgs) Handles BNueva.Click
        ' Edits are saved first because Cargar rereads every table and would drop unsaved grid
        ' changes.
        If Not Grabar() Then Exit Sub
        Dim codigo As String = DocNuevo(_db)
        If codigo <> "" Then Cargar(codigo)
    End Sub

    Private Sub BNuevaSeccion_Click(sender As Object, e As EventArgs) Handles BNuevaSeccion.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        If ClGeneradorArchivos.SeccionNueva(_db, codigo) Then Cargar(codigo)
    End Sub

    ''' <summary>A new object of the type given (T, C, V, S, A, X, L), last in the selected section.</summary>
    Private Sub BNuevoObjeto_Click(sender As Object, e As EventArgs) Handles BNuevoObjeto.Click
        Dim codigo As String = PlantillaActual()
        Dim seccion As Integer = SeccionActual()
        If codigo = "" OrElse seccion = 0 OrElse Not Grabar() Then Exit Sub
        Dim tipo As String = InputBox("Tipo (T texto, C campo, V consulta, S salto de línea, A archivo, X XML, L Excel):", Text, "C").Trim.ToUpper
        If tipo = "" Then Exit Sub
        ' The position is one past the objects the filtered view shows for this section. For
        ' example, 3 objects give order 4.
        If ClGeneradorArchivos.ObjetoNuevo(_db, codigo, seccion, tipo, _dsObj.Tables(0).DefaultView.Count + 1) Then Cargar(codigo)
    End Sub

    Private Sub BPropiedades_Click(sender As Object, e As EventArgs) Handles BPropiedades.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse GObjetos.CurrentRow Is Nothing OrElse Not Grabar() Then Exit Sub
        Using f As New FObjeto(_db, codigo, SeccionActual())
            ' The reload happens only when the dialog reports the row was written.
            If f.MostrarPropiedades(_db.A_Integer(GObjetos.CurrentRow.Cells("OBJETO").Value)) Then Cargar(codigo)
        End Using
    End Sub

    ''' <summary>Deletes the selected section with its objects, or on the header tab the whole template.</summary>
    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" Then Exit Sub
        ' The tab in view decides the scope: on the header tab, the whole template; elsewhere, the
        ' selected section.
        If TabDatos.SelectedTab Is TPCabecera Then
            If MsgBox("¿Borrar la plantilla " & codigo & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes AndAlso ClGeneradorArchivos.DocBorrar(_db, codigo) Then Cargar("")
        ElseIf SeccionActual() > 0 AndAlso MsgBox("¿Borrar la sección " & SeccionActual() & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If ClGeneradorArchivos.SeccionBorrar(_db, codigo, SeccionActual()) Then Cargar(codigo)
        End If
    End Sub

    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        If Grabar() Then ListaLog.Items.Add("Cambios grabados")
    End Sub

    ''' <summary>Saves the edits and runs the selected template with the condition written.</summary>
    Private Sub BEjecutar_Click(sender As Object, e As EventArgs) Handles BEjecutar.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        Try
            ' "?" marks that no message came back. If it is still "?" afterwards, nothing is
            ' appended to the log line.
            Dim mensaje As String = "?", archivo As String = ""
            Dim ok As Boolean = New ClGeneradorArchivos().EjecutarPlantilla(_db, codigo, TCondicion.Text, False, "", "", mensaje, archivo)
            ListaLog.Items.Add("Plantilla " & codigo & If(ok, ": generado " & archivo, ": con fallos") & If(mensaje = "?", "", " - " & mensaje))
        Catch ex As Exception
            ListaLog.Items.Add(ex.Message)
        End Try
    End Sub

    Private Sub BRecalcularOrden_Click(sender As Object, e As EventArgs) Handles BRecalcularOrden.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        ' DefaultView carries Filtrar's CODIGO filter, so only the sections of this template are
        ' renumbered.
        For Each r As DataRowView In _dsSecc.Tables(0).DefaultView
            Dim n As Integer
            ObjetosRecalcularOrden(_db, codigo, _db.A_Integer(r("SECCION")), n)
            ListaLog.Items.Add("Sección " & r("SECCION").ToString & ": " & n & " objetos")
        Next
        ' The reload brings back the new object order written to the database.
        Cargar(codigo)
    End Sub

    ''' <summary>Copies the selected template to the connection chosen, under the code given.</summary>
    Private Sub BExportar_Click(sender As Object, e As EventArgs) Handles BExportar.Click
        Dim codigo As String = PlantillaActual()
        If codigo = "" OrElse Not Grabar() Then Exit Sub
        Dim destino As SW.__DB = SW.__DB.__WPantalla_SeleccionarCnx()
        ' The code offered defaults to the source code. The user may change it, and it is trimmed
        ' before the copy.
        If destino IsNot Nothing Then ExportarPlantilla(_db, destino, codigo, InputBox("Código en destino:", Text, codigo).Trim)
    End Sub

End Class
