Imports System.ComponentModel
Imports System.Text
Imports WF = System.Windows.Forms

Namespace StrControles
''' <summary>
''' The data grid of StrGrid: cell values as text or numbers, copying, column layouts, the
''' screen place of the current cell, and KeyDownGrid / CellTextChanged while editing.
''' </summary>
Public Class StrDataGr
    Inherits WF.DataGridView

    ''' <summary>Keys pressed in the grid, also while a cell is being edited.</summary>
    Public Event KeyDownGrid(sender As Object, e As WF.KeyEventArgs)
    ''' <summary>The text of the cell being edited changed.</summary>
    Public Event CellTextChanged(sender As Object, e As WF.DataGridViewCellEventArgs)

    ''' <summary>Enter moves down (True) or to the next column (False).</summary>
    Public Property AlPulsarEnterDesplazarCursorHaciaAbajo As Boolean = True
    Public Property PermitirMostrarColumna As Boolean = True
    Public Property NombreLayout As String = ""

    ''' <summary>Sort mode of every column.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Ordenacion As WF.DataGridViewColumnSortMode
        Get
            Return If(Columns.Count > 0, Columns(0).SortMode, WF.DataGridViewColumnSortMode.Automatic)
        End Get
        Set(value As WF.DataGridViewColumnSortMode)
            For Each c As WF.DataGridViewColumn In Columns
                c.SortMode = value
            Next
        End Set
    End Property

    ''' <summary>Text of the cell ("" for an empty one or outside the grid); setting it writes the cell.</summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Texto(columna As Integer, fila As Integer) As String
        Get
            If fila < 0 OrElse fila >= RowCount OrElse columna < 0 OrElse columna >= ColumnCount Then Return ""
            Return Convert.ToString(Me(columna, fila).Value)
        End Get
        Set(value As String)
            Me(columna, fila).Value = value
        End Set
    End Property

    ''' <summary>The cell as a number (0 when empty or not a number).</summary>
    Public Function ValorD(columna As Integer, fila As Integer) As Double
        If fila < 0 OrElse fila >= RowCount OrElse columna < 0 OrElse columna >= ColumnCount Then Return 0
        Return StrExtensiones.A_Double_O(Me(columna, fila).Value)
    End Function

    Public Function ValorI(columna As Integer, fila As Integer) As Integer
        If fila < 0 OrElse fila >= RowCount OrElse columna < 0 OrElse columna >= ColumnCount Then Return 0
        Return StrExtensiones.A_Integer_O(Me(columna, fila).Value)
    End Function

    ''' <summary>Commits the cell being edited.</summary>
    Public Function TerminarEdicion() As Boolean
        If IsCurrentCellInEditMode Then Return EndEdit()
        Return True
    End Function

    ''' <summary>Copies the grid as tab-separated text (with titles unless sinTitulos; only chosen rows with soloSeleccion).</summary>
    Public Function CopiarListado(Optional sinTitulos As Boolean = False, Optional soloSeleccion As Boolean = False) As Boolean
        Dim cols = Columns.Cast(Of WF.DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
        Dim sb As New StringBuilder
        If Not sinTitulos Then sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) c.HeaderText)))
        For Each r As WF.DataGridViewRow In Rows
            If r.IsNewRow OrElse (soloSeleccion AndAlso Not r.Selected) Then Continue For
            sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue))))
        Next
        Return SW.Sistema.CopiarTexto(sb.ToString)
    End Function

    Private Function ArchivoLayout(nombre As String) As String
        If nombre = "" Then nombre = If(NombreLayout <> "", NombreLayout, If(FindForm() Is Nothing, "", FindForm.Name & ".") & If(Parent Is Nothing, Name, Parent.Name))
        Dim carpeta = IO.Path.Combine(SL.Sistema.Carpeta.datosUsuario(), "Layouts")
        If Not IO.Directory.Exists(carpeta) Then IO.Directory.CreateDirectory(carpeta)
        Return IO.Path.Combine(carpeta, "Grid_" & nombre & ".txt")
    End Function

    ''' <summary>Saves the order, width and visibility of the columns.</summary>
    Public Function GuardarLayout(Optional nombre As String = "") As Boolean
        Try
            IO.File.WriteAllLines(ArchivoLayout(nombre), Columns.Cast(Of WF.DataGridViewColumn).Select(Function(c) c.Name & ";" & c.DisplayIndex & ";" & c.Width & ";" & c.Visible))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Restores what GuardarLayout saved; False when nothing was saved.</summary>
    Public Function LeerLayout(Optional nombre As String = "") As Boolean
        Try
            Dim a = ArchivoLayout(nombre)
            If Not IO.File.Exists(a) Then Return False
            For Each l In IO.File.ReadAllLines(a)
                Dim p = l.Split(";"c)
                If p.Length < 4 OrElse Not Columns.Contains(p(0)) Then Continue For
                Dim c = Columns(p(0))
                c.DisplayIndex = Math.Min(CInt(p(1)), Columns.Count - 1)
                c.Width = CInt(p(2))
                If PermitirMostrarColumna Then c.Visible = CBool(p(3))
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The bottom-left corner of the current cell, in the coordinates of referencia's container
    ''' (or of the screen when referencia is Nothing); with moverControl, referencia is placed there.
    ''' </summary>
    Public Function CoordenadasFinalCeldaActiva(referencia As WF.Control, Optional moverControl As Boolean = True, Optional clave As String = "") As Point
        If CurrentCell Is Nothing Then Return Point.Empty
        Dim r = GetCellDisplayRectangle(CurrentCell.ColumnIndex, CurrentCell.RowIndex, False)
        Dim p = PointToScreen(New Point(r.Left, r.Bottom))
        If referencia IsNot Nothing AndAlso referencia.Parent IsNot Nothing Then
            p = referencia.Parent.PointToClient(p)
            If moverControl Then referencia.Location = p
        End If
        Return p
    End Function

    Public Function __DimeCoordenadasFinalCeldaActiva(referencia As WF.Control, Optional moverControl As Boolean = True, Optional clave As String = "") As Point
        Return CoordenadasFinalCeldaActiva(referencia, moverControl, clave)
    End Function

    Protected Overrides Function ProcessDialogKey(keyData As WF.Keys) As Boolean
        Dim e As New WF.KeyEventArgs(keyData)
        RaiseEvent KeyDownGrid(Me, e)
        If e.Handled Then Return True
        If (keyData And WF.Keys.KeyCode) = WF.Keys.Enter AndAlso Not AlPulsarEnterDesplazarCursorHaciaAbajo AndAlso CurrentCell IsNot Nothing Then
            EndEdit()
            Dim col = CurrentCell.ColumnIndex + 1
            While col < ColumnCount AndAlso Not Columns(col).Visible
                col += 1
            End While
            If col < ColumnCount Then CurrentCell = Me(col, CurrentCell.RowIndex)
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(e As WF.KeyEventArgs)
        RaiseEvent KeyDownGrid(Me, e)
        ' Delete asks UserDeletingRow for each chosen row, as the grid does on Windows (Mono's
        ' takes them out without asking); the rows refused stay. The untouched row added on
        ' entering the new row is no line: it goes without asking.
        If Not e.Handled AndAlso e.KeyCode = WF.Keys.Delete AndAlso AllowUserToDeleteRows AndAlso Not IsCurrentCellInEditMode Then
            Dim intacta = FilaIntacta()
            For Each r In SelectedRows.Cast(Of WF.DataGridViewRow).Where(Function(f) Not f.IsNewRow AndAlso (intacta Is Nothing OrElse TryCast(f.DataBoundItem, DataRowView)?.Row IsNot intacta)).ToList
                Dim a As New WF.DataGridViewRowCancelEventArgs(r)
                OnUserDeletingRow(a)
                If a.Cancel AndAlso r.Index >= 0 Then r.Selected = False
            Next
        End If
        If Not e.Handled Then MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnEditingControlShowing(e As WF.DataGridViewEditingControlShowingEventArgs)
        MyBase.OnEditingControlShowing(e)
        RemoveHandler e.Control.TextChanged, AddressOf Edicion_TextChanged
        AddHandler e.Control.TextChanged, AddressOf Edicion_TextChanged
    End Sub

    Private Sub Edicion_TextChanged(sender As Object, e As EventArgs)
        If CurrentCell IsNot Nothing AndAlso IsCurrentCellInEditMode Then RaiseEvent CellTextChanged(Me, New WF.DataGridViewCellEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex))
    End Sub

    Private _anadiendo As Boolean
    Private _nueva As DataRow

    ''' <summary>
    ''' On a grid bound to a table, entering its new row (click, Tab, arrow) adds an empty row of
    ''' the table there, as the grid does on Windows, and the line is typed into it; leaving it
    ''' upwards with every cell still empty takes it out again (as do EndEdit and Delete, so a new
    ''' row left untouched adds no line however it is left). Mono's own new row (the binding's
    ''' AddNew) moves the current cell while it adds, so typing went into another row and blank
    ''' rows were left behind.
    ''' </summary>
    Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
        If _anadiendo Then Return False
        Dim vista = If(DataSource Is Nothing OrElse rowIndex < 0 OrElse Not AllowUserToAddRows, Nothing, TryCast(TryCast(BindingContext(DataSource, DataMember), WF.CurrencyManager)?.List, DataView))
        If vista Is Nothing Then Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Dim vacia = FilaIntacta()
        Dim i = If(vacia Is Nothing, -1, vista.Cast(Of DataRowView).ToList.FindIndex(Function(f) f.Row Is vacia))
        If rowIndex = NewRowIndex AndAlso vista.Count < Rows.Count - 1 Then
            ' The current row is being taken out of the table: the row above it becomes current.
            Return MyBase.SetCurrentCellAddressCore(If(rowIndex > 1, columnIndex, -1), If(rowIndex > 1, rowIndex - 2, -1), setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        ElseIf i >= 0 AndAlso rowIndex = NewRowIndex Then
            rowIndex = i
        ElseIf rowIndex = NewRowIndex Then
            _anadiendo = True   ' the binding's moves while the row is added are not followed
            Try
                _nueva = vista.Table.NewRow()
                vista.Table.Rows.Add(_nueva)
            Finally
                _anadiendo = False
            End Try
        End If
        If Not MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick) Then Return False
        If i >= 0 AndAlso rowIndex < i Then
            _anadiendo = True
            Try
                vacia.Delete()
            Finally
                _anadiendo = False
            End Try
            _nueva = Nothing
        End If
        Return True
    End Function

    ''' <summary>The table row added on entering the new row while every cell of it is still empty.</summary>
    Private Function FilaIntacta() As DataRow
        Return If(_nueva IsNot Nothing AndAlso _nueva.RowState = DataRowState.Added AndAlso _nueva.ItemArray.All(Function(v) v Is DBNull.Value OrElse "".Equals(v)), _nueva, Nothing)
    End Function

    ''' <summary>
    ''' Ending the edit (as a save does first) with that row still untouched and current takes it
    ''' out again, as the grid on Windows adds no line for a new row left untouched.
    ''' </summary>
    Public Shadows Function EndEdit() As Boolean
        If Not MyBase.EndEdit() Then Return False
        Dim intacta = FilaIntacta()
        If intacta IsNot Nothing AndAlso TryCast(CurrentRow?.DataBoundItem, DataRowView)?.Row Is intacta Then
            intacta.Delete()
            _nueva = Nothing
        End If
        Return True
    End Function

    ''' <summary>
    ''' On a grid without a data source, typing in its new row makes it a row of the grid first,
    ''' with what the program wrote into it, as the grid does on Windows (a new row appears below
    ''' it): Mono keeps it the new row while it is edited, so the values written into the line from
    ''' what was typed were lost.
    ''' </summary>
    Public Overrides Function BeginEdit(selectAll As Boolean) As Boolean
        If DataSource Is Nothing AndAlso AllowUserToAddRows AndAlso CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = NewRowIndex AndAlso Not _anadiendo Then
            Dim c = CurrentCell.ColumnIndex
            Dim valores = Rows(NewRowIndex).Cells.Cast(Of WF.DataGridViewCell).Select(Function(x) x.Value).ToArray
            _anadiendo = True   ' Mono's own move back to the new row, when it leaves it, is not followed
            Try
                MyBase.SetCurrentCellAddressCore(c, Rows.Add(valores), True, False, False)
                AllowUserToAddRows = False
                AllowUserToAddRows = True
            Finally
                _anadiendo = False
            End Try
        End If
        Return MyBase.BeginEdit(selectAll)
    End Function

    Protected Overrides Sub OnColumnAdded(e As WF.DataGridViewColumnEventArgs)
        If e.Column.CellTemplate IsNot Nothing AndAlso e.Column.CellTemplate.GetType Is GetType(WF.DataGridViewTextBoxCell) Then e.Column.CellTemplate = New CeldaTexto
        MyBase.OnColumnAdded(e)
    End Sub

    ''' <summary>
    ''' A text cell whose value written while its row is the grid's new row reads back as written,
    ''' as on Windows (Mono reads every cell of the new row as empty, and then raises no change
    ''' for a value written there); a copy of the cell, outside the grid, holds it.
    ''' </summary>
    Private Class CeldaTexto
        Inherits WF.DataGridViewTextBoxCell

        Protected Overrides Function GetValue(rowIndex As Integer) As Object
            If rowIndex >= 0 AndAlso DataGridView IsNot Nothing AndAlso rowIndex = DataGridView.NewRowIndex Then Return DirectCast(Clone(), WF.DataGridViewCell).Value
            Return MyBase.GetValue(rowIndex)
        End Function
    End Class
End Class

''' <summary>
''' A data grid (StrGr, also DataGr) with an optional title panel and a footer with counts and
''' sums of columns (PieContar / PieSumar), refreshed on every change with PieActualizacionAutomatica.
''' The grid's members and events are offered on the control itself.
''' </summary>
Public Class StrGrid
    Inherits WF.UserControl

    Public ReadOnly Property StrGr As New StrDataGr With {.Dock = WF.DockStyle.Fill}
    Private ReadOnly _titulo As New WF.Label With {.Dock = WF.DockStyle.Top, .Height = 20, .Visible = False}
    Private ReadOnly _pie As New WF.Label With {.Dock = WF.DockStyle.Bottom, .Height = 20, .Visible = False, .TextAlign = ContentAlignment.MiddleRight}
    Private ReadOnly _sumas As New Dictionary(Of Integer, String)
    Private ReadOnly _cuentas As New HashSet(Of Integer)

    Public Event RowEnter(sender As Object, e As WF.DataGridViewCellEventArgs)
    Public Event CellEnter(sender As Object, e As WF.DataGridViewCellEventArgs)
    Public Event CellLeave(sender As Object, e As WF.DataGridViewCellEventArgs)
    Public Event CellEndEdit(sender As Object, e As WF.DataGridViewCellEventArgs)
    Public Event CellValueChanged(sender As Object, e As WF.DataGridViewCellEventArgs)
    Public Event CellBeginEdit(sender As Object, e As WF.DataGridViewCellCancelEventArgs)
    Public Event CellMouseDown(sender As Object, e As WF.DataGridViewCellMouseEventArgs)
    Public Event UserDeletingRow(sender As Object, e As WF.DataGridViewRowCancelEventArgs)
    Public Event CellTextChanged(sender As Object, e As WF.DataGridViewCellEventArgs)
    Public Event KeyDownGrid(sender As Object, e As WF.KeyEventArgs)

    Public Sub New()
        Controls.Add(StrGr)
        Controls.Add(_titulo)
        Controls.Add(_pie)
        AddHandler StrGr.RowEnter, Sub(s, e) RaiseEvent RowEnter(Me, e)
        AddHandler StrGr.CellEnter, Sub(s, e) RaiseEvent CellEnter(Me, e)
        AddHandler StrGr.CellLeave, Sub(s, e) RaiseEvent CellLeave(Me, e)
        AddHandler StrGr.CellEndEdit, Sub(s, e) RaiseEvent CellEndEdit(Me, e)
        AddHandler StrGr.CellValueChanged, Sub(s, e)
                                               RaiseEvent CellValueChanged(Me, e)
                                               If PieActualizacionAutomatica Then ActualizarPie()
                                           End Sub
        AddHandler StrGr.CellBeginEdit, Sub(s, e) RaiseEvent CellBeginEdit(Me, e)
        AddHandler StrGr.CellMouseDown, Sub(s, e) RaiseEvent CellMouseDown(Me, e)
        AddHandler StrGr.UserDeletingRow, Sub(s, e) RaiseEvent UserDeletingRow(Me, e)
        AddHandler StrGr.CellTextChanged, Sub(s, e) RaiseEvent CellTextChanged(Me, e)
        AddHandler StrGr.KeyDownGrid, Sub(s, e) RaiseEvent KeyDownGrid(Me, e)
        AddHandler StrGr.KeyDown, Sub(s, e) OnKeyDown(e)
        AddHandler StrGr.DoubleClick, Sub(s, e) OnDoubleClick(e)
        AddHandler StrGr.RowsAdded, Sub(s, e) If PieActualizacionAutomatica Then ActualizarPie()
        AddHandler StrGr.RowsRemoved, Sub(s, e) If PieActualizacionAutomatica Then ActualizarPie()
    End Sub

    ''' <summary>The same grid as StrGr.</summary>
    <Browsable(False)>
    Public ReadOnly Property DataGr As StrDataGr
        Get
            Return StrGr
        End Get
    End Property

    Public Property MostrarPanelSuperior As Boolean
        Get
            Return _titulo.Visible
        End Get
        Set(value As Boolean)
            _titulo.Visible = value
        End Set
    End Property

    Public Property MostrarPanelInferior As Boolean
        Get
            Return _pie.Visible
        End Get
        Set(value As Boolean)
            _pie.Visible = value
        End Set
    End Property

    Public Property PieActualizacionAutomatica As Boolean

    Public Property AlPulsarEnterDesplazarCursorHaciaAbajo As Boolean
        Get
            Return StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo
        End Get
        Set(value As Boolean)
            StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = value
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return _titulo.Text
        End Get
        Set(value As String)
            _titulo.Text = value
        End Set
    End Property

    ''' <summary>The footer counts the rows with a value in the column.</summary>
    Public Sub PieContar(columna As Integer)
        _cuentas.Add(columna)
        ActualizarPie()
    End Sub

    ''' <summary>The footer sums the column, shown in the format given.</summary>
    Public Sub PieSumar(columna As Integer, Optional formato As String = "")
        _sumas(columna) = If(formato, "")
        ActualizarPie()
    End Sub

    ''' <summary>Recomputes the footer.</summary>
    Public Sub ActualizarPie()
        Dim partes As New List(Of String)
        For Each c In _cuentas.Where(Function(x) x < StrGr.ColumnCount)
            Dim n = StrGr.Rows.Cast(Of WF.DataGridViewRow).Count(Function(r) Not r.IsNewRow AndAlso Convert.ToString(r.Cells(c).Value) <> "")
            partes.Add(StrGr.Columns(c).HeaderText & ": " & n)
        Next
        For Each kv In _sumas.Where(Function(x) x.Key < StrGr.ColumnCount)
            Dim s = StrGr.Rows.Cast(Of WF.DataGridViewRow).Where(Function(r) Not r.IsNewRow).Sum(Function(r) StrExtensiones.A_Double_O(r.Cells(kv.Key).Value))
            partes.Add(StrGr.Columns(kv.Key).HeaderText & ": " & s.ToString(kv.Value))
        Next
        _pie.Text = String.Join("    ", partes)
        If partes.Count > 0 Then _pie.Visible = True
    End Sub

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Columns As WF.DataGridViewColumnCollection
        Get
            Return StrGr.Columns
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Rows As WF.DataGridViewRowCollection
        Get
            Return StrGr.Rows
        End Get
    End Property
    Default Public ReadOnly Property Item(columna As Integer, fila As Integer) As WF.DataGridViewCell
        Get
            Return StrGr(columna, fila)
        End Get
    End Property
    Public ReadOnly Property RowCount As Integer
        Get
            Return StrGr.RowCount
        End Get
    End Property
    Public ReadOnly Property ColumnCount As Integer
        Get
            Return StrGr.ColumnCount
        End Get
    End Property
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property CurrentCell As WF.DataGridViewCell
        Get
            Return StrGr.CurrentCell
        End Get
        Set(value As WF.DataGridViewCell)
            StrGr.CurrentCell = value
        End Set
    End Property
    Public ReadOnly Property CurrentRow As WF.DataGridViewRow
        Get
            Return StrGr.CurrentRow
        End Get
    End Property
    Public ReadOnly Property SelectedRows As WF.DataGridViewSelectedRowCollection
        Get
            Return StrGr.SelectedRows
        End Get
    End Property
    Public ReadOnly Property IsCurrentCellInEditMode As Boolean
        Get
            Return StrGr.IsCurrentCellInEditMode
        End Get
    End Property
    Public ReadOnly Property EditingControl As WF.Control
        Get
            Return StrGr.EditingControl
        End Get
    End Property
    Public Property [ReadOnly] As Boolean
        Get
            Return StrGr.ReadOnly
        End Get
        Set(value As Boolean)
            StrGr.ReadOnly = value
        End Set
    End Property
    Public Property AllowUserToAddRows As Boolean
        Get
            Return StrGr.AllowUserToAddRows
        End Get
        Set(value As Boolean)
            StrGr.AllowUserToAddRows = value
        End Set
    End Property
    Public Property AllowUserToDeleteRows As Boolean
        Get
            Return StrGr.AllowUserToDeleteRows
        End Get
        Set(value As Boolean)
            StrGr.AllowUserToDeleteRows = value
        End Set
    End Property
    Public Property AllowUserToOrderColumns As Boolean
        Get
            Return StrGr.AllowUserToOrderColumns
        End Get
        Set(value As Boolean)
            StrGr.AllowUserToOrderColumns = value
        End Set
    End Property
    Public Property RowHeadersVisible As Boolean
        Get
            Return StrGr.RowHeadersVisible
        End Get
        Set(value As Boolean)
            StrGr.RowHeadersVisible = value
        End Set
    End Property
    Public Property PermitirMostrarColumna As Boolean
        Get
            Return StrGr.PermitirMostrarColumna
        End Get
        Set(value As Boolean)
            StrGr.PermitirMostrarColumna = value
        End Set
    End Property
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Ordenacion As WF.DataGridViewColumnSortMode
        Get
            Return StrGr.Ordenacion
        End Get
        Set(value As WF.DataGridViewColumnSortMode)
            StrGr.Ordenacion = value
        End Set
    End Property
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Texto(columna As Integer, fila As Integer) As String
        Get
            Return StrGr.Texto(columna, fila)
        End Get
        Set(value As String)
            StrGr.Texto(columna, fila) = value
        End Set
    End Property

    Public Function ValorD(columna As Integer, fila As Integer) As Double
        Return StrGr.ValorD(columna, fila)
    End Function
    Public Function ValorI(columna As Integer, fila As Integer) As Integer
        Return StrGr.ValorI(columna, fila)
    End Function
    Public Function EndEdit() As Boolean
        Return StrGr.EndEdit()
    End Function
    Public Function TerminarEdicion() As Boolean
        Return StrGr.TerminarEdicion()
    End Function
    Public Sub UpdateCellValue(columna As Integer, fila As Integer)
        StrGr.UpdateCellValue(columna, fila)
    End Sub
    Public Function CopiarListado(Optional sinTitulos As Boolean = False, Optional soloSeleccion As Boolean = False) As Boolean
        Return StrGr.CopiarListado(sinTitulos, soloSeleccion)
    End Function
    Public Function GuardarLayout(Optional nombre As String = "") As Boolean
        Return StrGr.GuardarLayout(nombre)
    End Function
    Public Function LeerLayout(Optional nombre As String = "") As Boolean
        Return StrGr.LeerLayout(nombre)
    End Function
    Public Function CoordenadasFinalCeldaActiva(referencia As WF.Control, Optional moverControl As Boolean = True, Optional clave As String = "") As Point
        Return StrGr.CoordenadasFinalCeldaActiva(referencia, moverControl, clave)
    End Function
End Class
End Namespace
