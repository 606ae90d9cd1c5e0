''' <summary>
''' The imports of DocusOCR's menu: documents pasted from Excel, the invoices of the mailbox, accounting
''' and portfolio entries pasted from a spreadsheet, and the masters of the mailbox (whose menu the
''' window keeps disabled), with the rows that A3 refuses.
''' </summary>
Public Class ImportacionTests
    Inherits Base

    <Fact>
    Public Sub DocumentosDesdeExcel()
        EnVentana("FImportarDocsExcel", Sub() Opcion("ImportarDesdeExcelMenuItem").PerformClick(),
                  Sub(v)
                      ' The row leaves IMPORTE empty, and the header names which fields go to the
                      ' header and which to the lines.
                      v.Controls.Find("TDatos", True)(0).Text = Hoja("TIPO|CIF|FECHA|REFERENCIA|IMPORTE|CAB_CODPRO|LIN_CODART|LINF_UNIDADES|LINF_PRCMONEDA",
                                                                     "FC|A11111111|02/04/2024|FH-140||100|HARINA|10|12")
                      Pulsar(v.Controls.Find("BProcesar", True)(0))
                  End Sub)
        ' Captured by the Base timer when it closes the summary window.
        Assert.Equal({"1 registros procesados" & vbCrLf & "0 fallos"}, Mensajes)
        ' Base 120 is 10 units × 12.
        Assert.Equal({"100 FH-140 120"}, Filas("SELECT CODPRO, REFERENCIA, BASE FROM CABEFACC"))
    End Sub

    <Fact>
    Public Sub FacturasDelBuzon()
        ' Client 2 exists only in the mailbox table, so importing the invoice must create it.
        Ejecutar("CREATE TABLE BUZON_CLIENTES (CODCLI varchar(10), NOMCLI varchar(100), NIFCLI varchar(20), TIPIVA varchar(10));" &
                 "INSERT INTO BUZON_CLIENTES VALUES ('2', 'HOTEL PLAYA', 'A55555555', 'RED10');" &
                 "CREATE TABLE BUZON_FACTURAS (TIPO varchar(2), CIF varchar(20), FECHA varchar(10), REFERENCIA varchar(20), CAB_CODCLI varchar(10), LIN_CODART varchar(20), LINF_UNIDADES varchar(10), LINF_PRCMONEDA varchar(10));" &
                 "INSERT INTO BUZON_FACTURAS VALUES ('FV', 'A55555555', '22/03/2024', 'TK-501', '2', 'HARINA', '3', '20');" &
                 "INSERT INTO BUZON_FACTURAS VALUES ('FV', 'A55555555', '22/03/2024', 'TK-501', '2', 'NOEXISTE', '1', '5')")
        ' Opcion is given the mailbox window so the button is searched in that window's own
        ' toolbars.
        EnVentana("FBuzonFraImportar", Sub() Opcion("ImportarFacturasMenuItem").PerformClick(), Sub(v) Opcion("TSB_ImportarFraV", v).PerformClick())

        Assert.Equal({"2 HOTEL PLAYA"}, Filas("SELECT CODCLI, NOMCLI FROM CLIENTES WHERE CODCLI='2'"))
        ' Base 60 is 3 × 20 from the HARINA row alone.
        Assert.Equal({"2 TK-501 60"}, Filas("SELECT CODCLI, REFERENCIA, BASE FROM CABEFACV"))
        ' The row that A3 refused stays in the mailbox.
        Assert.Equal({"FV A55555555 22/03/2024 TK-501 2 NOEXISTE 1 5"}, Filas("SELECT * FROM BUZON_FACTURAS"))
        Assert.Equal({"El artículo NOEXISTE no existe"}, Mensajes)
    End Sub

    <Fact>
    Public Sub AsientosPegados()
        EnVentana("FImportarPegado", Sub() Opcion("ImportarAsientosMenuItem").PerformClick(),
                  Sub(v)
                      Dim p = CType(v, FImportarPegado)
                      ' Rows sharing an ASIENTO number form one entry.
                      p.TDatos.Text = Hoja("ASIENTO|FECHA|CUENTA|CONCEPTO|DEBE|HABER", "1|31/03/2024|6000001|Compras|120|0", "1|31/03/2024|5720001|Compras|0|120",
                                           "2|31/03/2024|6000001|Luz|50|0", "2|31/03/2024|5720001|Luz|0|40", "3|31/03/2024|9999|Mala|1|0", "3|31/03/2024|5720001|Mala|0|1")
                      ' Importar is called directly on the window instead of through a button.
                      p.Importar()
                      ' Entry 2 is rejected because 50 ≠ 40, and entry 3 because account 9999 is
                      ' not in CUENTAS.
                      Assert.Equal({"Asiento 2: El asiento no cuadra: debe 50,00, haber 40,00", "Asiento 3: La cuenta 9999 no existe"}, p.LErrores.Items.Cast(Of String))
                      Assert.Equal("1 importados, 2 errores", p.LInfo.Text)
                  End Sub)
        ' Only entry 1 is stored, as its two balanced lines.
        Assert.Equal({"1 1 31/03/2024 6000001 Compras 120 0", "1 2 31/03/2024 5720001 Compras 0 120"}, Filas("SELECT NUMASIENTO, LINEA, FECHA, CUENTA, CONCEPTO, DEBE, HABER FROM ASIENTOS"))
    End Sub

    <Fact>
    Public Sub CarteraPegada()
        EnVentana("FImportarPegado", Sub() Opcion("ImportarCarteraMenuItem").PerformClick(),
                  Sub(v)
                      Dim p = CType(v, FImportarPegado)
                      ' The lower-case "c" is accepted, supplier 999 does not exist, and "X" is
                      ' neither C nor P.
                      p.TDatos.Text = Hoja("COBPAG|CODTERCERO|FECHA|IMPORTE|DOCPAG", "P|100|30/04/2024|150,25|RECIBO", "c|1|15/04/2024|300|TRANSF", "P|999|15/04/2024|10|", "X|100|15/04/2024|10|")
                      p.Importar()
                      Assert.Equal({"P 999 15/04/2024 10 : El proveedor 999 no existe", "X 100 15/04/2024 10 : Cobro o pago: C o P, no X"}, p.LErrores.Items.Cast(Of String))
                  End Sub)
        ' The RECIBO row is stored with RECIBIR T and the TRANSF row with F.
        Assert.Equal({"EF P 100 30/04/2024 150,25 T", "EF C 1 15/04/2024 300 F"}, Filas("SELECT PROCEDE, COBPAG, CODTERCERO, FECHA, IMPORTE, RECIBIR FROM CARTERA ORDER BY IDCARTERA"))
    End Sub

    <Fact>
    Public Sub MaestrosDelBuzon()
        ' The menu item is disabled, so the import is called on the window's session object
        ' instead.
        Assert.False(Opcion("ImportarDesdeBuzonMenuItem").Enabled)
        Ejecutar("CREATE TABLE BUZON_PROVEEDORES (CODPRO varchar(10), NOMPRO varchar(100), NIFPRO varchar(20));" &
                 "INSERT INTO BUZON_PROVEEDORES VALUES ('101', 'OLIVARES NUEVO', 'B22222222');" &
                 "INSERT INTO BUZON_PROVEEDORES VALUES ('', 'MOLINOS', 'C33333333');" &
                 "CREATE TABLE BUZON_ARTICULOS (CODART varchar(20), DESCART varchar(100), TIPIVA varchar(10));" &
                 "INSERT INTO BUZON_ARTICULOS VALUES ('HARINA', 'Harina fina', 'SRE4');" &
                 "INSERT INTO BUZON_ARTICULOS VALUES ('SAL', 'Sal', 'SRE4')")
        ' The private field _nexusSession is read by reflection and cast to __NE.
        Dim sesion = CType(GetType(DocusOCR.FMain).GetField("_nexusSession", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), __NE)

        ' Only new suppliers: the existing one keeps its name; the new one gets the next code.
        Assert.Equal(1, sesion.ImportarBuzonTerceros(True, True))
        ' Both articles count: HARINA's description is replaced and SAL is added.
        Assert.Equal(2, sesion.ImportarBuzonArticulos(False))
        Assert.Equal({"101 OLIVARES", "102 MOLINOS"}, Filas("SELECT CODPRO, NOMPRO FROM PROVEED WHERE CODPRO IN ('101', '102') ORDER BY CODPRO"))
        Assert.Equal({"HARINA Harina fina", "SAL Sal"}, Filas("SELECT CODART, DESCART FROM ARTICULO WHERE CODART IN ('HARINA', 'SAL') ORDER BY CODART"))
        ' The mailbox suppliers table is emptied after the import.
        Assert.Empty(Filas("SELECT * FROM BUZON_PROVEEDORES"))
    End Sub

End Class
