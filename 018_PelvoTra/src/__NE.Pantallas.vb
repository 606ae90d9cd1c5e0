''' <summary>
''' The windows and imports of the session that 013 DocusOCR opens: the mailbox (tables BUZON_* of
''' the company database, which another program fills), accounting entries and portfolio entries
''' pasted from a spreadsheet, the grouping of entries to deliver and the expeditions.
''' </summary>
Partial Public Class __NE

    ''' <summary>The invoices and delivery notes of the mailbox (FBuzonFraImportar).</summary>
    Public Sub WinPantallaImportarFacturas()
        Dim f As New FBuzonFraImportar With {._Mitabex = New CnxMitabex(Me), ._DbBuzon = StrDb}
        f.ShowDialog()
    End Sub

    ''' <summary>The customers (BUZON_CLIENTES) or suppliers (BUZON_PROVEEDORES) of the mailbox; soloNuevos leaves the existing ones. How many.</summary>
    Public Function ImportarBuzonTerceros(proveedores As Boolean, soloNuevos As Boolean) As Integer
        If Not proveedores Then Return New CnxMitabex(Me).BuzonImportarTerceros(StrDb, Not soloNuevos, True)
        Return ImportarBuzon("BUZON_PROVEEDORES", "Proveedores", "CODPRO", soloNuevos)
    End Function

    Public Function ImportarBuzonArticulos(soloNuevos As Boolean) As Integer
        Return ImportarBuzon("BUZON_ARTICULOS", "Articulos", "CODART", soloNuevos)
    End Function

    ''' <summary>As CnxMitabex does with the customers: what is read leaves the mailbox.</summary>
    Private Function ImportarBuzon(tabla As String, maestro As String, clave As String, soloNuevos As Boolean) As Integer
        Dim dt As DataTable = StrDb.DataTable("SELECT * FROM " & tabla)
        If dt Is Nothing Then Return 0
        Dim campos() As String = dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper).ToArray
        Dim n As Integer = dt.Rows.Cast(Of DataRow).Count(Function(r) StrNax.MaestroImportar(maestro, clave, campos, r.ItemArray.Select(Function(v) v.ToString).ToArray, Not soloNuevos))
        StrDb.EjecutarSql("DELETE FROM " & tabla)
        ActualizarCache()
        Return n
    End Function

    Public Sub WinPantallaImportarAsientos()
        Call New FImportarPegado("Importar asientos", "ASIENTO, FECHA, CUENTA, CONCEPTO, DEBE, HABER", AddressOf ImportarAsientos).ShowDialog()
    End Sub

    ''' <summary>The rows of one ASIENTO (a key of the sheet) make one entry in A3, on the date of its first row. How many entries.</summary>
    Public Function ImportarAsientos(dt As DataTable, errores As List(Of String)) As Integer
        Dim n As Integer = 0
        For Each g In dt.Rows.Cast(Of DataRow).GroupBy(Function(r) r("ASIENTO").ToString)
            Try
                Dim l = g.ToList
                Dim num As Long = StrNax.AsientoNuevo(CDate(l(0)("FECHA")), l(0)("CONCEPTO").ToString, l.Select(Function(r) r("CUENTA").ToString).ToArray,
                                                      l.Select(Function(r) r("DEBE").ToString.A_Double).ToArray, l.Select(Function(r) r("HABER").ToString.A_Double).ToArray,
                                                      l.Select(Function(r) r("CONCEPTO").ToString).ToArray)
                n += 1
            Catch ex As Exception
                errores.Add("Asiento " & g.Key & ": " & ex.Message)
            End Try
        Next
        Return n
    End Function

    Public Sub WinPantallaImportarCartera()
        Call New FImportarPegado("Importar cartera", "COBPAG (C/P), CODTERCERO, FECHA, IMPORTE, DOCPAG, CODBAN", AddressOf ImportarCartera).ShowDialog()
    End Sub

    ''' <summary>Each row, an entry to collect (C) or pay (P) in A3's portfolio. How many.</summary>
    Public Function ImportarCartera(dt As DataTable, errores As List(Of String)) As Integer
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Try
                StrNax.CarteraNuevo(r("COBPAG").ToString.ToUpper, r("CODTERCERO").ToString, CDate(r("FECHA")), r("IMPORTE").ToString.A_Double,
                                    If(dt.Columns.Contains("DOCPAG"), r("DOCPAG").ToString, ""), If(dt.Columns.Contains("CODBAN"), r("CODBAN").ToString, ""))
                n += 1
            Catch ex As Exception
                errores.Add(String.Join(" ", r.ItemArray) & ": " & ex.Message)
            End Try
        Next
        Return n
    End Function

    ''' <summary>The pending entries to deliver to the bank (RECIBIR), to group those of a third party.</summary>
    Public Sub WinPantallaAgruparEfectosPtesEntregar()
        Call New FormStrCartera(StrNax, StrDb, "C.RECIBIR='T' AND C.RECIBIDO='F'", True) With {.Text = "Agrupar efectos pendientes de entregar"}.ShowDialog()
    End Sub

    Public Sub WinPantallaExpedicion()
        Call New FExpedicion(StrDb).ShowDialog()
    End Sub

End Class
