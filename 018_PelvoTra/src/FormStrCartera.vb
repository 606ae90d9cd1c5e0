''' <summary>
''' The company's portfolio (A3's CARTERA): its entries to collect and to pay with the third party's
''' name, all of them or only the pending ones, and a condition of the caller. Opens an entry or its
''' invoice in A3 and groups the selected entries of a third party in one.
''' </summary>
Public Class FormStrCartera
    Inherits Form

    ''' <summary>
    ''' The link that opens an entry or its invoice in A3 and groups entries; _db runs the query and
    ''' converts the cell values.
    ''' </summary>
    Private ReadOnly _nax As CnxNax
    Private ReadOnly _db As SW.__DB
    ''' <summary>
    ''' A SQL fragment added verbatim to the WHERE clause; an empty string adds no filter.
    ''' </summary>
    Private ReadOnly _condicion As String
    Public ReadOnly Gr As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Public ReadOnly BPendientes As New ToolStripButton("Sólo pendientes") With {.CheckOnClick = True}
    Private ReadOnly LInfo As New ToolStripLabel
    ''' <summary>The entries still pending ("Sólo pendientes"): not paid, and not grouped into another.</summary>
    Public Const Pendientes As String = "C.PAGADO='F' AND C.PADREAGRU IS NULL"

    Public Sub New(nax As CnxNax, db As SW.__DB, condicion As String, soloPendientes As Boolean)
        _nax = nax
        _db = db
        _condicion = condicion
        Text = "Cartera"
        Size = New Size(900, 500)
        ' Set before the CheckedChanged handler is attached, so the constructor runs no query; the
        ' first fill comes from Load.
        BPendientes.Checked = soloPendientes
        Dim barra As New ToolStrip
        barra.Items.AddRange({BPendientes, New ToolStripButton("Actualizar", Nothing, Sub() Rellenar()), New ToolStripSeparator,
                              New ToolStripButton("Ver efecto", Nothing, Sub() VerEfecto()), New ToolStripButton("Ver factura", Nothing, Sub() VerFactura()),
                              New ToolStripButton("Agrupar", Nothing, Sub() Agrupar()), New ToolStripButton("Cerrar", Nothing, Sub() Close()), New ToolStripSeparator, LInfo})
        Controls.Add(Gr)
        Controls.Add(barra)
        AddHandler BPendientes.CheckedChanged, Sub() Rellenar()
        AddHandler Gr.CellDoubleClick, Sub() VerEfecto()
        AddHandler Load, Sub() Rellenar()
    End Sub

    Public Sub Rellenar()
        ' Each join matches only on its own COBPAG value ('P' for PROVEED, 'C' for CLIENTES), so
        ' COALESCE takes the name from whichever matched.
        Dim sql As String = "SELECT C.IDCARTERA, C.PROCEDE, C.PROCEDEID, C.COBPAG, C.CODTERCERO, COALESCE(P.NOMPRO, L.NOMCLI) AS NOMBRE, C.FECHA, C.IMPORTE, " &
                            "C.DOCPAG, C.CODBAN, C.RECIBIR, C.PAGADO, C.FECHAPAGO, C.PADREAGRU FROM CARTERA C " &
                            "LEFT JOIN PROVEED P ON C.COBPAG='P' AND P.CODPRO=C.CODTERCERO LEFT JOIN CLIENTES L ON C.COBPAG='C' AND L.CODCLI=C.CODTERCERO WHERE 1=1"
        ' The parentheses keep an OR inside the caller's condition from escaping the ANDs around
        ' it.
        If _condicion <> "" Then sql &= " AND (" & _condicion & ")"
        If BPendientes.Checked Then sql &= " AND " & Pendientes
        Dim dt As DataTable = _db.DataTable(sql & " ORDER BY C.FECHA, C.IDCARTERA")
        Gr.DataSource = dt
        ' Sums IMPORTE over the shown rows: amounts 100 and -40 give "2 efectos, 60.00" in the
        ' current number format.
        LInfo.Text = If(dt Is Nothing, "", dt.Rows.Count & " efectos, " & Format(dt.AsEnumerable.Sum(Function(r) _db.A_Double(r("IMPORTE"))), "#,##0.00"))
    End Sub

    Private Function Elegidos() As List(Of DataRow)
        ' Sorted by grid position, so the entries come in displayed order rather than in the order
        ' they were clicked.
        Return Gr.SelectedRows.Cast(Of DataGridViewRow).OrderBy(Function(r) r.Index).Select(Function(r) CType(r.DataBoundItem, DataRowView).Row).ToList
    End Function

    Private Sub VerEfecto()
        ' Acts on the focused row, which may not be one of the selected rows.
        If Gr.CurrentRow Is Nothing Then Return
        _nax.CarteraNexusEditar(_db.A_Decimal(Gr.CurrentRow.Cells("IDCARTERA").Value))
    End Sub

    Private Sub VerFactura()
        If Gr.CurrentRow Is Nothing Then Return
        Dim procede As String = Gr.CurrentRow.Cells("PROCEDE").Value.ToString
        ' Other origins open nothing; the flag passed is True only for FC.
        If procede = "FC" OrElse procede = "FV" Then _nax.FraNexusEditar(_db.A_Long(Gr.CurrentRow.Cells("PROCEDEID").Value), procede = "FC")
    End Sub

    Private Sub Agrupar()
        Try
            Dim ids() As Long = Elegidos().Select(Function(r) _db.A_Long(r("IDCARTERA"))).ToArray
            ' Groups on today's date; the grid is refreshed only after A3 accepts the grouping,
            ' and any failure is shown by the Catch.
            Dim id As Long = _nax.CarteraAgrupar(ids, Today)
            Rellenar()
            Util.DarMensaje("Agrupados " & ids.Length & " efectos en el efecto " & id)
        Catch ex As Exception
            Util.MostrarError(ex, "Agrupar efectos")
        End Try
    End Sub
End Class
