''' <summary>
''' The expedition of sales delivery notes with a bar-code reader: each code read (SERIE/NUMBER or
''' the number of series 1) adds its delivery note to the list, once; the reader's Enter ends a code.
''' </summary>
Public Class FExpedicion
    Inherits Form

    Private ReadOnly _db As SW.__DB
    Public ReadOnly TLector As New TextBox With {.Dock = DockStyle.Top}
    Public ReadOnly LV As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    Public ReadOnly LInfo As New Label With {.Dock = DockStyle.Bottom, .Height = 22}

    Public Sub New(db As SW.__DB)
        _db = db
        Text = "Expediciones con lector"
        Size = New Size(700, 450)
        For Each c As String In {"Albarán", "Fecha", "Cliente", "Nombre", "Total"}
            LV.Columns.Add(c, 120)
        Next
        Controls.Add(LV)
        Controls.Add(TLector)
        Controls.Add(LInfo)
        Dim BCerrar As New Button With {.Text = "Cerrar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}
        Controls.Add(BCerrar)
        CancelButton = BCerrar
        AddHandler TLector.KeyDown, Sub(s, e)
                                        If e.KeyCode <> Keys.Enter Then Return
                                        e.SuppressKeyPress = True
                                        Leer(TLector.Text)
                                        TLector.Text = ""
                                    End Sub
    End Sub

    ''' <summary>Adds the delivery note of the code; False (and why, in LInfo) when it is unknown or already read.</summary>
    Public Function Leer(codigo As String) As Boolean
        Dim partes() As String = codigo.Trim.Split("/"c)
        Dim serie As String = If(partes.Length > 1, partes(0), "1")
        Dim dt As DataTable = CnxNax.Filas(_db, "SELECT SERIE, NUMDOC, FECHA, CODCLI, NOMCLI, TOTDOC FROM CABEALBV WHERE SERIE=@p0 AND NUMDOC=@p1", serie, partes.Last.A_Integer)
        If dt.Rows.Count = 0 Then LInfo.Text = "No existe el albarán " & codigo : Return False
        Dim r As DataRow = dt.Rows(0)
        Dim clave As String = r("SERIE").ToString & "/" & r("NUMDOC").ToString
        If LV.Items.ContainsKey(clave) Then LInfo.Text = "Ya leído: " & clave : Return False
        LV.Items.Add(New ListViewItem({clave, Format(r("FECHA"), "dd/MM/yyyy"), r("CODCLI").ToString, r("NOMCLI").ToString, Format(_db.A_Double(r("TOTDOC")), "0.00")}) With {.Name = clave})
        LInfo.Text = LV.Items.Count & " albaranes, " & Format(LV.Items.Cast(Of ListViewItem).Sum(Function(i) i.SubItems(4).Text.A_Double), "#,##0.00")
        Return True
    End Function
End Class
