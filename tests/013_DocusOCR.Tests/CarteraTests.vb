''' <summary>
''' A3's masters and the company's portfolio from DocusOCR: the lists of A3, the refresh of the cache,
''' the portfolio window and the entry of the last invoice, and the grouping of the entries to deliver.
''' </summary>
Public Class CarteraTests
    Inherits Base

    <Fact>
    Public Sub MaestrosDeA3YMemoriaCache()
        Opcion("ProveedoresMenuItem").PerformClick()
        ' The list window's title carries the table name.
        Dim lista = Ventana("A3ERP - PROVEED").Controls.OfType(Of DataGridView).First
        Assert.Equal({"0", "100", "101"}, lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CODPRO").Value.ToString))
        Opcion("CuentasMenuItem").PerformClick()
        Assert.NotNull(Ventana("A3ERP - CUENTAS"))
        ' A supplier created in A3 meanwhile is found once the cache is refreshed.
        Ejecutar("INSERT INTO PROVEED (CODPRO, NOMPRO, TIPIVA) VALUES ('102', 'MOLINOS', 'SRE4')")
        ' The window checks suppliers against its cache, which does not hold the row just
        ' inserted, so the field turns salmon.
        Escribir("TProveedor", "102")
        Assert.Equal(Color.LightSalmon, C(Of TextBox)("TProveedor").BackColor)
        C(Of Button)("BActualizarCache").PerformClick()
        ' Clearing first matters: setting the same text again raises no TextChanged, so the
        ' supplier would not be looked up again.
        Escribir("TProveedor", "")
        Escribir("TProveedor", "102")
        Assert.Equal("MOLINOS", C(Of Label)("LProveedorNombre").Text)
    End Sub

    <Fact>
    Public Sub CarteraYUltimaFactura()
        Documento("101", "15/03/2024", "OL-1", "110")
        Opcion("CarteraMenuItem").PerformClick()
        Dim cartera = CType(Ventana("FormStrCartera"), FormStrCartera)
        ' Each grid row becomes its five named cells joined by spaces.
        Assert.Equal({"FC P 101 OLIVARES 110"}, cartera.Gr.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", {"PROCEDE", "COBPAG", "CODTERCERO", "NOMBRE", "IMPORTE"}.Select(Function(c) r.Cells(c).Value))))
        Opcion("BVerCartera").PerformClick()
        Assert.NotNull(Ventana("A3ERP - Efecto 1"))
        ' Opens the document behind the selected entry, the purchase invoice 1/1.
        Opcion("BAbrirDoc").PerformClick()
        Assert.NotNull(Ventana("A3ERP - Factura de compra 1/1"))
    End Sub

    <Fact>
    Public Sub AgruparEfectosPendientesDeEntregar()
        ' HARINERA pays by direct debit: each invoice leaves an entry to deliver.
        Documento("100", "15/03/2024", "FH-1", "104")
        ' Both invoices are for the same supplier, so their entries can be grouped into one.
        Documento("100", "16/03/2024", "FH-2", "52")
        EnVentana("FormStrCartera", Sub() Opcion("AgruparEfectosPtesEntregarMenuItem").PerformClick(),
                  Sub(v)
                      Dim c = CType(v, FormStrCartera)
                      Assert.Equal(2, c.Gr.Rows.Count)
                      ' Both rows are selected; after Agrupar the grid holds only the new grouped
                      ' entry.
                      c.Gr.SelectAll()
                      Opcion("Agrupar", c).PerformClick()
                      Assert.Equal(1, c.Gr.Rows.Count)
                  End Sub)
        ' The confirmation is captured by the Base timer when it closes it.
        Assert.Equal({"Agrupados 2 efectos en el efecto 3"}, Mensajes)
        ' Entries 1 and 2 (104 and 52) get PADREAGRU 3; the new AG entry 3 holds 104 + 52 = 156
        ' and has no parent, so its last column is empty.
        Assert.Equal({"1 FC 100 104 3", "2 FC 100 52 3", "3 AG 100 156 "}, Filas("SELECT IDCARTERA, PROCEDE, CODTERCERO, IMPORTE, PADREAGRU FROM CARTERA ORDER BY IDCARTERA"))
    End Sub

    <Fact>
    Public Sub AsientoDeLiquidacionDelIva()
        Documento("100", "15/03/2024", "FH-1", "104")
        ' A sale invoice with base 300 and VAT 30, beside the purchase of 104 whose VAT is 4.
        Ejecutar("INSERT INTO CABEFACV (IDFACV, SERIE, NUMDOC, FECHA, CODCLI, BASE, TOTIVA, TOTDOC) VALUES (1, '1', 1, '20240320', '1', 300, 30, 330)")
        ' The period asked, from and to, in the date window.
        Dim fechas As New Queue(Of String)({"01/01/2024", "31/03/2024"})
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim v = Ventana("FrmPreguntarFecha")
                               ' Tag marks a window already answered, so a tick arriving before it
                               ' closes does not give it the second date.
                               If v Is Nothing OrElse fechas.Count = 0 OrElse v.Tag IsNot Nothing Then Return
                               v.Tag = "visto"
                               v.Controls.Find("TFecha", True)(0).Text = fechas.Dequeue
                               Pulsar(v.Controls.Find("BAceptar", True)(0))
                           End Sub
        t.Start()
        ' The timer answers each date window while this click runs; it is stopped afterward so it
        ' cannot act on later windows.
        Opcion("AsientoDeLiquidacionMenuItem").PerformClick()
        t.Stop()

        ' The first line takes the sale's VAT of 30, the second the purchase's VAT of 4 (104 -
        ' 100), and the third balances them: 30 - 4 = 26.
        Assert.Equal({"1 31/03/2024 477 30 0", "2 31/03/2024 472 0 4", "3 31/03/2024 4750 0 26"}, Filas("SELECT LINEA, FECHA, CUENTA, DEBE, HABER FROM ASIENTOS ORDER BY LINEA"))
        Assert.NotNull(Ventana("A3ERP - Asiento 1"))
    End Sub

End Class
