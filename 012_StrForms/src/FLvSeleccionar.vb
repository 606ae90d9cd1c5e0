''' <summary>
''' Picks rows of a table in a list: the columns of CamposMostrar (all when empty) for at most
''' MaxFilas rows holding the filter text (ValorInicial to start with). Aceptar or a double click
''' leaves the chosen rows, with all their columns, in z_DtSeleccion (so Columnas, SepCampos and
''' SepFilas, which shape a text answer, have nothing to shape here).
''' </summary>
Public Class FLvSeleccionar

    Public z_DtSeleccion As DataTable

    Private ReadOnly _Dt As DataTable
    Private ReadOnly _Columnas As New List(Of String)
    Private ReadOnly _MaxFilas As Integer

    Public Sub New(Datos As Object, Titulo As String, CamposMostrar As String, ValorInicial As String, MultiSeleccion As Boolean, Columnas As Integer,
                   SepCampos As String, SepFilas As String, X As Integer, Y As Integer, MaxFilas As Integer, Maximizar As Boolean)
        InitializeComponent()
        _Dt = If(TypeOf Datos Is DataView, CType(Datos, DataView).ToTable, CType(Datos, DataTable))
        _MaxFilas = MaxFilas
        Me.Text = Titulo
        Lv.MultiSelect = MultiSeleccion
        For Each Campo As String In CamposMostrar.Split(","c)
            If _Dt.Columns.Contains(Campo.Trim) Then _Columnas.Add(Campo.Trim)
        Next
        If _Columnas.Count = 0 Then _Columnas.AddRange(_Dt.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName))
        For Each Campo In _Columnas
            Lv.Columns.Add(Campo, 150)
        Next
        If X > 0 OrElse Y > 0 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(X, Y)
        End If
        If Maximizar Then Me.WindowState = FormWindowState.Maximized
        TFiltro.Text = ValorInicial
        Rellenar()
    End Sub

    Private Sub Rellenar()
        Dim Filtro As String = TFiltro.Text.Trim.ToUpper
        Lv.BeginUpdate()
        Lv.Items.Clear()
        For Each DR As DataRow In _Dt.Rows
            If _MaxFilas > 0 AndAlso Lv.Items.Count >= _MaxFilas Then Exit For
            Dim Textos() As String = _Columnas.Select(Function(C) DR(C).ToString).ToArray
            If Filtro <> "" AndAlso Not Textos.Any(Function(T) T.ToUpper.Contains(Filtro)) Then Continue For
            Lv.Items.Add(New ListViewItem(Textos) With {.Tag = DR})
        Next
        Lv.EndUpdate()
        If Lv.Items.Count > 0 Then Lv.Items(0).Selected = True
    End Sub

    Private Sub TFiltro_TextChanged(sender As Object, e As EventArgs) Handles TFiltro.TextChanged
        Rellenar()
    End Sub

    Private Function Seleccionar() As Boolean
        If Lv.SelectedItems.Count = 0 Then Return False
        z_DtSeleccion = _Dt.Clone
        For Each Item As ListViewItem In Lv.SelectedItems
            z_DtSeleccion.ImportRow(CType(Item.Tag, DataRow))
        Next
        Return True
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        If Not Seleccionar() Then Me.DialogResult = DialogResult.None
    End Sub

    Private Sub Lv_DoubleClick(sender As Object, e As EventArgs) Handles Lv.DoubleClick
        If Seleccionar() Then Me.DialogResult = DialogResult.OK
    End Sub

End Class
