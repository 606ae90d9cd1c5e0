''' <summary>
''' Editor of a stored form (StrForm.WinPantallaEditar): its controls as a tree, and the
''' properties and events of the selected control, each row with its value and condition. New
''' controls go inside the selected one (at the top level when none is selected); Ver builds the
''' window from the rows as they stand.
''' </summary>
Public Class FMain

    ''' <summary>
    ''' Both are set by the caller before the window loads; every edit goes through
    ''' _StrForm.Controles, and _DB only converts ids.
    ''' </summary>
    Public _DB As SW.__DB
    Public _StrForm As StrForm

    ''' <summary>
    ''' The chosen text is passed as the type of a new control exactly as written here.
    ''' </summary>
    Private Shared ReadOnly TiposControl() As String = {"FORM", "BUTTON", "TEXTBOX", "LABEL", "RADIOBUTTON", "CHECKBOX", "COMBOBOX", "LISTBOX",
        "LISTVIEW", "TREEVIEW", "STRGRID", "PICTUREBOX", "GROUPBOX", "PANEL", "TABCONTROL", "TABPAGE", "TOOLSTRIP", "STATUSSTRIP", "MENUSTRIP",
        "CONTEXTMENUSTRIP", "TIMER", "ToolStripMenuItem", "ToolStripButton", "ToolStripLabel", "ToolStripTextBox", "ToolStripComboBox",
        "ToolStripSeparator"}

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TSC_Tipo.Items.AddRange(TiposControl)
            TSC_Tipo.SelectedIndex = 0
            PonerTitulo()
            ' Id 0 has no node, so the editor opens with nothing selected and empty grids.
            CargarArbol(0)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PonerTitulo()
        Dim Valores() As Object = _StrForm.DimeValorCampos("Codigo,Nombre")
        Me.Text = "Formulario " & Valores(0).ToString & " - " & Valores(1).ToString
    End Sub

    Private ReadOnly Property IdSeleccionado As Integer
        Get
            ' 0 means no selection, and 0 is also the parent id of top-level controls, so a new
            ' control made with nothing selected lands at the top.
            If TvControles.SelectedNode Is Nothing Then Return 0
            Return CInt(TvControles.SelectedNode.Tag)
        End Get
    End Property

    Private ReadOnly Property TipoSeleccionado As String
        Get
            Dim DR As DataRow = _StrForm.Controles.DrControl(IdSeleccionado)
            ' An empty type is returned when no control row comes back for the id.
            If DR Is Nothing Then Return ""
            Return DR("Tipo").ToString
        End Get
    End Property

    ''' <summary>Fills the tree from the control rows and selects IdSeleccionar when it is there.</summary>
    Private Sub CargarArbol(IdSeleccionar As Integer)
        ' Updates are suspended so the rebuilt tree is drawn once.
        TvControles.BeginUpdate()
        TvControles.Nodes.Clear()
        AnadirNodos(TvControles.Nodes, 0)
        TvControles.ExpandAll()
        TvControles.EndUpdate()
        ' Nodes are keyed by their id, and Find searches every level, so a nested control is found
        ' too.
        Dim Nodos() As TreeNode = TvControles.Nodes.Find(IdSeleccionar.ToString, True)
        If Nodos.Length > 0 Then TvControles.SelectedNode = Nodos(0)
        ' Called even when no node gets selected, so the grids are emptied instead of showing the
        ' rows of a removed control.
        CargarFilas()
    End Sub

    Private Sub AnadirNodos(Nodos As TreeNodeCollection, IdPadre As Integer)
        ' Depth first: the children of each parent, in the order of DV, each followed by its own
        ' children. The parent links must form a tree, since a control that is its own ancestor
        ' would recurse without end.
        For Each DR As DataRow In _StrForm.Controles.DV(IdPadre).ToTable.Rows
            Dim IdControl As Integer = _DB.A_Integer(DR("IdControl"))
            Dim Nodo As TreeNode = Nodos.Add(IdControl.ToString, DR("Tipo").ToString & "  " & _StrForm.Controles.NombreControl(IdControl))
            Nodo.Tag = IdControl
            AnadirNodos(Nodo.Nodes, IdControl)
        Next
    End Sub

    ''' <summary>The property and event rows of the selected control.</summary>
    Private Sub CargarFilas()
        Dim Id As Integer = IdSeleccionado
        ' With no selection both grids are unbound.
        DgPropiedades.DataSource = If(Id = 0, Nothing, _StrForm.Controles.DvPropiedades(Id).ToTable)
        DgEventos.DataSource = If(Id = 0, Nothing, _StrForm.Controles.DvEventos(Id).ToTable)
        ' Ids and order are hidden and the name columns are locked, leaving only the value and
        ' condition to be typed.
        For Each Dg As DataGridView In {DgPropiedades, DgEventos}
            For Each Col As DataGridViewColumn In Dg.Columns
                Select Case Col.Name.ToUpper
                    Case "IDCONTROL", "IDPROPIEDAD", "IDEVENTO", "ORDEN" : Col.Visible = False
                    Case "PROPIEDAD", "EVENTO" : Col.ReadOnly = True
                End Select
            Next
        Next
    End Sub

    Private Sub TvControles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TvControles.AfterSelect
        Try
            CargarFilas()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
        Try
            Dim IdPadre As Integer = IdSeleccionado
            ' The new control goes last among its siblings.
            Dim Orden As Integer = _StrForm.Controles.DV(IdPadre).Count + 1
            Dim IdNuevo As Integer = _StrForm.Controles.GrabarNuevo(IdPadre, TSC_Tipo.Text, "", Orden)
            ' The tree reloads with the new control selected, so the next new control goes inside
            ' it.
            CargarArbol(IdNuevo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Try
            If IdSeleccionado = 0 Then Exit Sub
            If MsgBox("¿Borrar el control " & TvControles.SelectedNode.Text & " y los que contiene?", vbYesNo) <> vbYes Then Exit Sub
            _StrForm.Controles.Borrar(IdSeleccionado)
            ' The removed node no longer exists, so the tree reloads with nothing selected.
            CargarArbol(0)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Subir_Click(sender As Object, e As EventArgs) Handles TSB_Subir.Click
        Try
            Dim Id As Integer = IdSeleccionado
            If Id = 0 Then Exit Sub
            _StrForm.Controles.Subir(Id)
            ' Reloading with the same id keeps the moved control selected.
            CargarArbol(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Bajar_Click(sender As Object, e As EventArgs) Handles TSB_Bajar.Click
        Try
            Dim Id As Integer = IdSeleccionado
            If Id = 0 Then Exit Sub
            _StrForm.Controles.Bajar(Id)
            CargarArbol(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Formulario_Click(sender As Object, e As EventArgs) Handles TSB_Formulario.Click
        ' The title is refreshed only when the dialog reports a change, since the code or name may
        ' have changed.
        If _StrForm.WinPantallaPropiedades() Then PonerTitulo()
    End Sub

    Private Sub TSB_Clonar_Click(sender As Object, e As EventArgs) Handles TSB_Clonar.Click
        Try
            Dim Copia As StrForm = _StrForm.Clonar()
            ' A copy, when one is made, opens in its own editor, leaving this one on the original.
            If Copia IsNot Nothing Then Copia.WinPantallaEditar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Ver_Click(sender As Object, e As EventArgs) Handles TSB_Ver.Click
        Try
            _StrForm.FormularioGenerar(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_NuevaPropiedad_Click(sender As Object, e As EventArgs) Handles TSB_NuevaPropiedad.Click
        Try
            Dim Id As Integer = IdSeleccionado
            If Id = 0 Then Exit Sub
            ' An empty name means the choice was cancelled.
            Dim Propiedad As String = StrForm.__Controles.WinPantallaSeleccionarPropiedad(TipoSeleccionado)
            If Propiedad = "" Then Exit Sub
            Dim Valor As String = ""
            ' Valor goes through DimeIdPropiedad before the input box, so the box opens with
            ' whatever that call leaves in it.
            _StrForm.Controles.DimeIdPropiedad(Id, Propiedad, Valor)
            If Not SW.Util.StrInputBox("Valor de " & Propiedad, Valor, False, False, "", True) Then Exit Sub
            _StrForm.Controles.ActualizarPropiedad(Id, Propiedad, Valor)
            ' The tree reloads as well as the rows, because node texts come from NombreControl.
            CargarArbol(Id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_NuevoEvento_Click(sender As Object, e As EventArgs) Handles TSB_NuevoEvento.Click
        Try
            Dim Id As Integer = IdSeleccionado
            If Id = 0 Then Exit Sub
            Dim Evento As String = StrForm.__Controles.WinPantallaSeleccionarPropiedad(TipoSeleccionado, True)
            If Evento = "" Then Exit Sub
            Dim Accion As String = ""
            If Not SW.Util.StrInputBox("Acción de " & Evento & ": Aceptar, Cerrar, Cancelar, Rellenar o Propiedad:<control>:<propiedad>:<valor>", Accion) Then Exit Sub
            Dim Campos() As String = {"IdControl", "Evento", "Valor", "Orden"}
            ' Orden one past the rows shown puts the new event last.
            Dim Valores() As Object = {Id, Evento, Accion, DgEventos.Rows.Count + 1}
            _StrForm.Controles.GrabarNuevoEvento(Campos, Valores)
            ' Events do not show in the tree, so only the grids are reloaded.
            CargarFilas()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function IdFila(Dg As DataGridView, Campo As String, Fila As Integer) As Integer
        If Fila < 0 OrElse Fila >= Dg.Rows.Count Then Return 0
        ' The id is read from the bound row rather than a cell, since the id columns are hidden; a
        ' row index out of range gives 0.
        Return _DB.A_Integer(CType(Dg.Rows(Fila).DataBoundItem, DataRowView)(Campo))
    End Function

    Private Sub TSB_BorrarPropiedad_Click(sender As Object, e As EventArgs) Handles TSB_BorrarPropiedad.Click
        Try
            If DgPropiedades.CurrentRow Is Nothing Then Exit Sub
            _StrForm.Controles.BorrarPropiedad(IdFila(DgPropiedades, "IdPropiedad", DgPropiedades.CurrentRow.Index))
            CargarArbol(IdSeleccionado)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_BorrarEvento_Click(sender As Object, e As EventArgs) Handles TSB_BorrarEvento.Click
        Try
            If DgEventos.CurrentRow Is Nothing Then Exit Sub
            _StrForm.Controles.BorrarEvento(IdFila(DgEventos, "IdEvento", DgEventos.CurrentRow.Index))
            CargarFilas()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>A value or condition typed in a row is stored at once.</summary>
    Private Sub DgPropiedades_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgPropiedades.CellEndEdit
        Try
            ' DataPropertyName is the field behind the column, so only the edited field is
            ' written.
            Dim Campo As String = DgPropiedades.Columns(e.ColumnIndex).DataPropertyName
            Dim Campos() As String = {Campo}
            Dim Valores() As Object = {DgPropiedades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value}
            _StrForm.Controles.ActualizarPropiedades(IdFila(DgPropiedades, "IdPropiedad", e.RowIndex), Campos, Valores)
            Dim Id As Integer = IdSeleccionado
            ' The id is taken now, and the reload, which replaces the grids' data sources, is
            ' queued so it runs after the grid has finished ending the edit and not inside its own
            ' event.
            BeginInvoke(New MethodInvoker(Sub() CargarArbol(Id)))
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DgEventos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgEventos.CellEndEdit
        Try
            Dim Campo As String = DgEventos.Columns(e.ColumnIndex).DataPropertyName
            Dim Campos() As String = {Campo}
            Dim Valores() As Object = {DgEventos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value}
            ' Event rows affect neither the tree nor the other grid, so nothing is reloaded.
            _StrForm.Controles.ActualizarEventos(IdFila(DgEventos, "IdEvento", e.RowIndex), Campos, Valores)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
