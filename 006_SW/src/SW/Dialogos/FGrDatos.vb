Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' A query's rows in a grid. As a picker (seleccionar) a double click, Enter or Seleccionar
''' returns the first column of the chosen rows in Seleccion (comma separated) and the second in
''' SeleccionNombre. With permitirEditar the rows can be changed, added and deleted and are
''' written back to the table with Grabar (asked on closing when there are changes).
''' </summary>
Public Class FGrDatos
    Private _db As SL.__DB
    Private _ds As DataSet
    Private _adaptador As IDbDataAdapter
    Private _seleccionar As Boolean

    ''' <summary>First column of the chosen rows, comma separated ("" when nothing was chosen).</summary>
    Public Property Seleccion As String = ""
    ''' <summary>Second column of the chosen rows, comma separated.</summary>
    Public Property SeleccionNombre As String = ""
    Public ReadOnly Property z_SeleccionNombre As String
        Get
            Return SeleccionNombre
        End Get
    End Property
    ''' <summary>Formats and totals of the columns (index, format, sum).</summary>
    Public Property PropColumnas As Form.Control.LV.PropiedadesColumnas()

    ''' <summary>
    ''' Shows the rows of sql. Modal unless an MDI parent is given for a list that is not a picker;
    ''' True when the list could be shown.
    ''' </summary>
    Public Function MostrarLista(db As SL.__DB, sql As String, Optional titulo As String = "", Optional maximizar As Boolean = False,
                                 Optional permitirEditar As Boolean = True, Optional ajustarColumnas As Boolean = True,
                                 Optional seleccionar As Boolean = True, Optional multiSeleccion As Boolean = False,
                                 Optional padre As WF.Form = Nothing) As Boolean
        Try
            _db = db
            _seleccionar = seleccionar
            Seleccion = ""
            SeleccionNombre = ""
            Me.Text = If(titulo = "", sql, titulo)
            _ds = db.DataSet(sql, _adaptador)
            If _ds Is Nothing OrElse _ds.Tables.Count = 0 Then Return False
            Grid.DataSource = _ds.Tables(0)
            Grid.ReadOnly = Not permitirEditar
            Grid.AllowUserToAddRows = permitirEditar
            Grid.AllowUserToDeleteRows = permitirEditar
            Grid.MultiSelect = multiSeleccion
            Grid.SelectionMode = If(permitirEditar, WF.DataGridViewSelectionMode.RowHeaderSelect, WF.DataGridViewSelectionMode.FullRowSelect)
            TSB_Seleccionar.Visible = seleccionar
            TSB_Grabar.Visible = permitirEditar
            AplicarPropiedades()
            If ajustarColumnas Then Grid.AutoResizeColumns(WF.DataGridViewAutoSizeColumnsMode.DisplayedCells)
            If maximizar Then Me.WindowState = WF.FormWindowState.Maximized
            If padre IsNot Nothing AndAlso padre.IsMdiContainer AndAlso Not seleccionar Then
                Me.MdiParent = padre
                Me.Show()
            Else
                Me.ShowDialog(padre)
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, sql)
            Return False
        End Try
    End Function

    Private Sub AplicarPropiedades()
        Dim dt = _ds.Tables(0)
        Dim totales As New List(Of String)
        LInfo.Text = dt.Rows.Count & " filas"
        If PropColumnas Is Nothing Then Return
        For Each p In PropColumnas
            If p.Columna < 0 OrElse p.Columna >= Grid.Columns.Count Then Continue For
            Dim c = Grid.Columns(p.Columna)
            If Not String.IsNullOrEmpty(p.Formato) Then c.DefaultCellStyle.Format = p.Formato
            If p.Ancho > 0 Then c.Width = p.Ancho
            If p.Sumar Then
                Dim s = dt.AsEnumerable.Sum(Function(r) StrExtensiones.A_Double_O(r(p.Columna)))
                totales.Add(c.HeaderText & ": " & s.ToString(If(p.Formato, "")))
            End If
        Next
        If totales.Count > 0 Then LInfo.Text &= "   " & String.Join("   ", totales)
    End Sub

    Private Sub Elegir()
        If Not _seleccionar Then Return
        Dim filas = Grid.SelectedRows.Cast(Of WF.DataGridViewRow).Where(Function(r) Not r.IsNewRow).OrderBy(Function(r) r.Index).ToList
        If filas.Count = 0 AndAlso Grid.CurrentRow IsNot Nothing AndAlso Not Grid.CurrentRow.IsNewRow Then filas.Add(Grid.CurrentRow)
        If filas.Count = 0 Then Return
        Seleccion = String.Join(",", filas.Select(Function(r) Convert.ToString(r.Cells(0).Value)))
        SeleccionNombre = If(Grid.Columns.Count > 1, String.Join(",", filas.Select(Function(r) Convert.ToString(r.Cells(1).Value))), "")
        Me.DialogResult = WF.DialogResult.OK
        If Me.MdiParent IsNot Nothing Then Me.Close()
    End Sub

    ''' <summary>Writes the changes; True when there were none or they were written.</summary>
    Public Function Grabar() As Boolean
        Grid.EndEdit()
        If _ds Is Nothing OrElse Not _ds.HasChanges Then Return True
        Return _db.DataSetAplicarCambios(_ds, _adaptador, False, 0)
    End Function

    Private Sub Grid_CellDoubleClick(sender As Object, e As WF.DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Grid.ReadOnly Then Elegir()
    End Sub

    Private Sub FGrDatos_KeyDown(sender As Object, e As WF.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = WF.Keys.Enter AndAlso _seleccionar AndAlso Grid.ReadOnly Then
            e.Handled = True
            Elegir()
        ElseIf e.KeyCode = WF.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub TSB_Seleccionar_Click(sender As Object, e As EventArgs) Handles TSB_Seleccionar.Click
        Elegir()
    End Sub

    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        If Grabar() Then LInfo.Text = "Cambios grabados"
    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        If _ds IsNot Nothing Then Sistema.CopiarTexto(SL.Datos.A_Texto(_ds.Tables(0), True))
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Call New Form.Control.__DataGr(Grid).Imprimir(Me.Text)
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub FGrDatos_FormClosing(sender As Object, e As WF.FormClosingEventArgs) Handles Me.FormClosing
        If Grid.ReadOnly OrElse _ds Is Nothing Then Return
        Grid.EndEdit()
        If Not _ds.HasChanges Then Return
        Select Case MsgBox("¿Grabar los cambios?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
            Case MsgBoxResult.Yes
                If Not Grabar() Then e.Cancel = True
            Case MsgBoxResult.Cancel
                e.Cancel = True
        End Select
    End Sub
End Class
End Namespace
