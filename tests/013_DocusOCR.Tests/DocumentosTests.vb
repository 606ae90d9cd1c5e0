''' <summary>
''' The entry of purchase documents in DocusOCR's main window, as the user types them: an invoice, a
''' delivery note and an offer posted in A3; then the rules of the entry (when F3 processes, the
''' total that gives the price, the supplier by tax id, a remittable payment) and a line A3 refuses.
''' </summary>
Public Class DocumentosTests
    Inherits Base

    <Fact>
    Public Sub FacturaDeCompra()
        Escribir("TFechaPago", "20/03/2024")
        Documento("101", "15/03/2024", "OL-77", "110")

        Assert.Equal({"1 15/03/2024 101 OLIVARES OL-77 CONT TRANSF 100 10 110"}, Filas("SELECT NUMDOC, FECHA, CODPRO, NOMPRO, REFERENCIA, FORPAG, DOCPAG, BASE, TOTIVA, TOTDOC FROM CABEFACC"))
        Assert.Equal({"ACEITE 1 100 RED10"}, Filas("SELECT CODART, UNIDADES, PRECIO, TIPIVA FROM LINEFACT"))
        Assert.Equal({"P 110 T 20/03/2024"}, Filas("SELECT COBPAG, IMPORTE, PAGADO, FECHAPAGO FROM CARTERA"))
        ' The log keeps the document and the window is ready for the next one.
        Dim log = C(Of ListView)("LvLog").Items(0).SubItems
        Assert.Equal({"PANADERIA SUR", "1", "FC", "OL-77", "110,00"}, {log(1).Text, log(2).Text, log(4).Text, log(5).Text, log(11).Text})
        Assert.Equal("", C(Of TextBox)("TProveedor").Text)
        Assert.Equal("FC", Opcion("LTipoDoc").Text)
    End Sub

    <Fact>
    Public Sub AlbaranDeCompra()
        Opcion("ALBARANMenuItem").PerformClick()
        Assert.False(C(Of GroupBox)("GrPago").Visible)
        Documento("100", "18/03/2024", "FH-9", "52")

        Assert.Equal({"1 100 FH-9 50 2 52"}, Filas("SELECT NUMDOC, CODPRO, REFERENCIA, BASE, TOTIVA, TOTDOC FROM CABEALBC"))
        Assert.Equal({"HARINA 6000001 1 55,56 10 SRE4"}, Filas("SELECT CODART, CTACONL, UNIDADES, PRECIO, DESC1, TIPIVA FROM LINEALBA"))
        Assert.Empty(Filas("SELECT * FROM CARTERA"))
    End Sub

    <Fact>
    Public Sub OfertaDeUnProveedorGenerico()
        Opcion("OfertaMenuItem").PerformClick()
        Escribir("TProveedor", "0")
        Assert.True(C(Of Control)("PanelGenerico").Visible)
        Escribir("TGenericoCif", "B99887766")
        Escribir("TGenericoNombre", "REFORMAS LOPEZ")
        Escribir("TGenericoCodPostal", "41001")
        Escribir("TObservaciones", "Horno")
        Documento("0", "20/03/2024", "PRES-12", "1210")

        Assert.Equal({"0 B99887766 REFORMAS LOPEZ REFORMAS LOPEZ 41001 PRES-12 Horno 1210"}, Filas("SELECT CODPRO, NIFPRO, NOMPRO, RAZON, DTOPRO, REFERENCIA, OBSERVACIONES, TOTDOC FROM CABEOFEC"))
        Assert.Equal({"GASTOS 1000 ORD21"}, Filas("SELECT CODART, PRECIO, TIPIVA FROM LINEOFER"))
        Assert.False(C(Of Control)("PanelGenerico").Visible)
    End Sub

    ' "L" in the total goes to the lines: the supplier's article (its price from A3) and its
    ' quantity typed in the first line, then a second line typed in the new row below it.
    <Fact>
    Public Sub FacturaDeDosLineasTecleadas()
        Documento("101", "15/03/2024", "OL-5", "L", False)
        Dim g = C(Of StrControles.StrGrid)("StrGrLineas").StrGr
        Dim Teclear = Sub(fila As Integer, col As Integer, texto As String)
                          g.CurrentCell = g(col, fila)
                          g.BeginEdit(True)
                          g.EditingControl.Text = texto
                          g.NotifyCurrentCellDirty(True)
                          g.EndEdit()
                      End Sub
        Teclear(0, 1, "ACEITE")
        Teclear(0, 5, "2")
        Teclear(g.NewRowIndex, 1, "GASTOS")
        Teclear(1, 5, "1")
        Teclear(1, 6, "10")
        Assert.Equal("78,10", C(Of Label)("LTotal").Text)
        C(Of Button)("BProcesar").PerformClick()

        Assert.Equal({"1 101 OL-5 70 8,1 78,1"}, Filas("SELECT NUMDOC, CODPRO, REFERENCIA, BASE, TOTIVA, TOTDOC FROM CABEFACC"))
        Assert.Equal({"ACEITE 2 30 RED10", "GASTOS 1 10 ORD21"}, Filas("SELECT CODART, UNIDADES, PRECIO, TIPIVA FROM LINEFACT ORDER BY CODART"))
    End Sub

    <Fact>
    Public Sub SoloSeProcesaUnDocumentoCompleto()
        Dim procesar = C(Of Button)("BProcesar")
        Escribir("TProveedor", "999")
        Assert.Equal(Color.LightSalmon, C(Of TextBox)("TProveedor").BackColor)
        Documento("101", "31/02/2024", "OL-1", "110", False)
        Assert.Equal(Color.LightSalmon, C(Of TextBox)("TFecha").BackColor)
        Assert.False(procesar.Enabled)
        ' The date, short, is completed; the button follows the next field that changes.
        Escribir("TFecha", "1/3/24")
        Assert.Equal("01/03/2024", C(Of Label)("LFecha").Text)
        Escribir("TTotal", "121")
        Assert.True(procesar.Enabled)
        Escribir("TReferencia", "  ")
        Assert.False(procesar.Enabled)
    End Sub

    <Fact>
    Public Sub ElTotalTecleadoDaElPrecioSinIvaNiDescuentos()
        ' HARINA has 4% VAT and, in the supplier's tariff, a 10% discount: 104 is 100 net, 111,11 before the discount.
        Documento("100", "15/03/2024", "FH-1", "1O4 EUR", False)
        Dim lineas = C(Of StrControles.StrGrid)("StrGrLineas").StrGr
        Assert.Equal("111,11", lineas.Item(6, 0).Value.ToString)
        Assert.Equal("10", lineas.Item(8, 0).Value.ToString)
        Assert.True(lineas.Columns(8).Visible)
        Assert.Equal("104,00", C(Of Label)("LTotal").Text)
        ' "L" goes to the lines and leaves the total empty.
        Escribir("TTotal", "l")
        Assert.Equal("", C(Of TextBox)("TTotal").Text)
    End Sub

    <Fact>
    Public Sub ProveedorPorSuNifYPagoRemesable()
        Escribir("TFechaPago", "20/03/2024")
        Documento("A11111111", "15/03/2024", "FH-2", "104")
        ' HARINERA pays by direct debit: the date is the one of sending, and its entry waits to be delivered.
        Assert.Equal({"100 RECIBO"}, Filas("SELECT CODPRO, DOCPAG FROM CABEFACC"))
        Assert.Equal({"T F"}, Filas("SELECT RECIBIR, PAGADO FROM CARTERA"))
    End Sub

    ' A generic supplier's data comes from the last document of the type being entered.
    <Fact>
    Public Sub ElProveedorGenericoSeRellenaDeSuUltimaOferta()
        Ejecutar("INSERT INTO CABEOFEC (IDOFEC, FECHA, CODPRO, NOMPRO, NIFPRO, DTOPRO, DOCPAG) VALUES (1, '2024-02-01', '0', 'REFORMAS LOPEZ', 'B99887766', '41001', 'TRANSF')")
        Opcion("OfertaMenuItem").PerformClick()
        Escribir("TProveedor", "0")
        Escribir("TGenericoCif", "B99887766")
        Dim cif = C(Of Control)("TGenericoCif")
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cif, {EventArgs.Empty})
        Assert.Equal("REFORMAS LOPEZ", C(Of Control)("TGenericoNombre").Text)
        Assert.Equal("41001", C(Of Control)("TGenericoCodPostal").Text)
    End Sub

    <Fact>
    Public Sub UnaLineaQueA3RechazaDejaElDocumento()
        Documento("101", "15/03/2024", "OL-2", "110", False)
        C(Of StrControles.StrGrid)("StrGrLineas").StrGr.Item(2, 0).Value = "NOEXISTE"
        Escribir("TTotal", "121")
        C(Of Button)("BProcesar").PerformClick()

        Assert.Equal({"El artículo NOEXISTE no existe", "Error procesando"}, Mensajes)
        Assert.Empty(Filas("SELECT * FROM CABEFACC"))
        Assert.Equal("101", C(Of TextBox)("TProveedor").Text)
    End Sub

End Class
