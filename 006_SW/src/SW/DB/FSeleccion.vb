' FSeleccion shows a table in a read-only grid bound through a DataView. Each change to the filter
' box rebuilds the view's RowFilter over every column. Aceptar collects the chosen rows into
' Filas. Setting the filter text at the end of the constructor fires TextChanged, so an initial
' filter is applied before the window shows.
Namespace SW

    ''' <summary>
    ''' Selection window of __DB: the rows of a table in a grid with a filter box (rows holding
    ''' the text in any column). Double click, Enter or Aceptar accepts; Filas are the chosen rows.
    ''' </summary>
    Friend Class FSeleccion
        Inherits System.Windows.Forms.Form

        Private ReadOnly _vista As DataView
        Private WithEvents TFiltro As New TextBox With {.Dock = DockStyle.Top}
        Private WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                                           .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False,
                                                           .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}
        Private WithEvents BAceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK}
        Private ReadOnly BCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}

        Public ReadOnly Property Filas As New List(Of DataRow)

        Public Sub New(datos As DataTable, titulo As String, filtro As String, multiSeleccion As Boolean)
            Text = If(titulo = "", "Seleccione", titulo)
            Size = New Size(640, 480)
            StartPosition = FormStartPosition.CenterParent
            ' Filtering works on this view, so the rows of the table itself are never removed.
            _vista = New DataView(datos)
            Grid.MultiSelect = multiSeleccion
            Grid.DataSource = _vista
            Dim botones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
            botones.Controls.AddRange({BCancelar, BAceptar})
            ' Grid is added first so its Fill takes only the space that the top box and bottom
            ' panel leave.
            Controls.Add(Grid)
            Controls.Add(TFiltro)
            Controls.Add(botones)
            AcceptButton = BAceptar
            CancelButton = BCancelar
            TFiltro.Text = If(filtro, "")
        End Sub

        Private Sub TFiltro_TextChanged(sender As Object, e As EventArgs) Handles TFiltro.TextChanged
            ' Quotes are doubled, and [, % and * are put in brackets so they match literally.
            ' Example: "50%" becomes "50[%]".
            Dim t As String = TFiltro.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
            If t = "" Then _vista.RowFilter = "" : Return
            ' Example: "ab" over columns A and B gives "CONVERT([A], 'System.String') LIKE '%ab%'
            ' OR CONVERT([B], 'System.String') LIKE '%ab%'".
            _vista.RowFilter = String.Join(" OR ", _vista.Table.Columns.Cast(Of DataColumn).Select(Function(c) "CONVERT([" & c.ColumnName & "], 'System.String') LIKE '%" & t & "%'"))
        End Sub

        Private Sub Aceptar() Handles BAceptar.Click
            Filas.Clear()
            For Each r As DataGridViewRow In Grid.SelectedRows
                ' Inserting at the front reverses the order in which SelectedRows lists the rows.
                Filas.Insert(0, CType(r.DataBoundItem, DataRowView).Row)
            Next
            If Filas.Count = 0 AndAlso Grid.CurrentRow IsNot Nothing Then Filas.Add(CType(Grid.CurrentRow.DataBoundItem, DataRowView).Row)
            ' None keeps the window open, because the button's OK result would otherwise close it
            ' with no rows.
            If Filas.Count = 0 Then DialogResult = DialogResult.None
        End Sub

        Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
            ' Double clicks on the header row (index -1) are ignored.
            If e.RowIndex < 0 Then Return
            Aceptar()
            ' A double click does not come through the button, so OK is set here to close the
            ' window.
            If Filas.Count > 0 Then DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
