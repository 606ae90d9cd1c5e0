Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' A query's rows in a list. As a picker (seleccionar) a double click, Enter or Seleccionar
''' returns the first column of the chosen rows in Seleccion (comma separated) and the second in
''' SeleccionNombre. With permitirEditar rows of the query's table can be added, edited
''' (through FEdRegistro) and deleted; the first column identifies the row.
''' </summary>
Public Class FGrDatos
    Private _db As SL.__DB
    Private _sql As String = ""
    Private _seleccionar As Boolean
    Private _editable As Boolean
    Private _tabla As String = ""
    Private _ajustarColumnas As Boolean = True

    ''' <summary>First column of the chosen rows, comma separated ("" when nothing was chosen).</summary>
    Public Property Seleccion As String = ""
    ''' <summary>Second column of the chosen rows, comma separated.</summary>
    Public Property SeleccionNombre As String = ""
    Public ReadOnly Property z_SeleccionNombre As String
        Get
            Return SeleccionNombre
        End Get
    End Property
    ''' <summary>Formats, widths and totals of the columns.</summary>
    Public Property PropColumnas As Form.Control.LV.PropiedadesColumnas()

    ''' <summary>A text shown above the list (the conditions of a report, for example).</summary>
    Public Property z_InfoListado As String
        Get
            Return LInfoListado.Text
        End Get
        Set(value As String)
            LInfoListado.Text = value
            LInfoListado.Visible = Not String.IsNullOrEmpty(value)
        End Set
    End Property

    ''' <summary>Setting a table (or DataView) fills the list with it.</summary>
    Public Property DataSource As Object
        Get
            Return LV.Tag
        End Get
        Set(value As Object)
            LV.Tag = value
            Dim dt As DataTable = If(TypeOf value Is DataView, CType(value, DataView).ToTable, TryCast(value, DataTable))
            Form.Control.LV.RellenaLV(LV, dt, PropColumnas, True, 0, _ajustarColumnas)
            LInfo.Text = If(dt Is Nothing, "", dt.Rows.Count & " filas")
        End Set
    End Property

    ''' <summary>
    ''' Shows the rows of sql. Modal unless an MDI parent is given for a list that is not a picker.
    ''' True when the list could be shown.
    ''' </summary>
    Public Function MostrarLista(db As SL.__DB, sql As String, Optional titulo As String = "", Optional maximizar As Boolean = False,
                                 Optional permitirEditar As Boolean = True, Optional ajustarColumnas As Boolean = True,
                                 Optional seleccionar As Boolean = True, Optional multiSeleccion As Boolean = False,
                                 Optional padre As WF.Form = Nothing) As Boolean
        Try
            _db = db
            _sql = sql
            _seleccionar = seleccionar
            _ajustarColumnas = ajustarColumnas
            _editable = permitirEditar AndAlso FEdRegistro.Descomponer(sql, _tabla, "")
            Seleccion = ""
            SeleccionNombre = ""
            Me.Text = If(titulo = "", sql, titulo)
            LV.MultiSelect = multiSeleccion
            TSB_Seleccionar.Visible = seleccionar
            TSB_Nuevo.Visible = _editable
            TSB_Editar.Visible = _editable
            TSB_Borrar.Visible = _editable
            If Not Rellenar() Then Return False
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

    Private Function Rellenar() As Boolean
        Dim dt = _db.DataTable(_sql)
        If dt Is Nothing Then Return False
        DataSource = dt
        Return True
    End Function

    Private Function ElementosElegidos() As List(Of WF.ListViewItem)
        Dim l = LV.SelectedItems.Cast(Of WF.ListViewItem).Where(Function(i) Not Equals(i.Tag, "TOTAL")).ToList
        If l.Count = 0 AndAlso LV.FocusedItem IsNot Nothing AndAlso Not Equals(LV.FocusedItem.Tag, "TOTAL") Then l.Add(LV.FocusedItem)
        Return l
    End Function

    Private Sub Elegir()
        If Not _seleccionar Then
            If _editable Then Editar()
            Return
        End If
        Dim items = ElementosElegidos()
        If items.Count = 0 Then Return
        Seleccion = String.Join(",", items.Select(Function(i) i.Text))
        SeleccionNombre = String.Join(",", items.Select(Function(i) If(i.SubItems.Count > 1, i.SubItems(1).Text, "")))
        Me.DialogResult = WF.DialogResult.OK
        If Me.MdiParent IsNot Nothing Then Me.Close()
    End Sub

    ''' <summary>The table column that identifies a row: the list's first column.</summary>
    Private Function ColumnaClave() As String
        Return If(LV.Columns.Count > 0, LV.Columns(0).Name, "")
    End Function

    Private Function ValorClave(it As WF.ListViewItem) As Object
        Dim r = TryCast(it.Tag, DataRow)
        Return If(r Is Nothing, CObj(it.Text), r(0))
    End Function

    Private Sub Editar()
        Dim items = ElementosElegidos()
        If items.Count = 0 Then Return
        Dim f As New FEdRegistro
        If f.EditarFila(_db, _tabla, ColumnaClave, ValorClave(items(0)), Me.Text) Then Rellenar()
    End Sub

    Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
        Dim f As New FEdRegistro
        If f.NuevoRegistro(_db, "SELECT * FROM " & _tabla, Me.Text) Then Rellenar()
    End Sub

    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click
        Editar()
    End Sub

    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Dim items = ElementosElegidos()
        If items.Count = 0 Then Return
        If MsgBox("¿Borrar " & items.Count & " registro(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return
        For Each it In items
            FEdRegistro.EjecutarConParametros(_db, "DELETE FROM " & _tabla & " WHERE " & ColumnaClave() & "=@p0", ValorClave(it))
        Next
        Rellenar()
    End Sub

    Private Sub LV_DoubleClick(sender As Object, e As EventArgs) Handles LV.DoubleClick
        Elegir()
    End Sub

    Private Sub FGrDatos_KeyDown(sender As Object, e As WF.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case WF.Keys.Enter
                e.Handled = True
                Elegir()
            Case WF.Keys.F3
                Form.Control.LV.BuscarTexto(LV, True)
            Case WF.Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub LV_ColumnClick(sender As Object, e As WF.ColumnClickEventArgs) Handles LV.ColumnClick
        Form.Control.LV.Ordenar(LV, e.Column)
    End Sub

    Private Sub TSB_Seleccionar_Click(sender As Object, e As EventArgs) Handles TSB_Seleccionar.Click
        Elegir()
    End Sub

    Private Sub TSB_Buscar_Click(sender As Object, e As EventArgs) Handles TSB_Buscar.Click
        Form.Control.LV.BuscarTexto(LV, False)
    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        Form.Control.LV.Copiar(LV)
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        Form.Control.LV.Imprimir(LV, Me.Text, z_InfoListado)
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
End Class
End Namespace
