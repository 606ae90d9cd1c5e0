' Runs the import end to end against a test database. Rows shaped like a pasted spreadsheet are
' built with Cabecera and Fila and handed to Importar or __Importacion.Procesar; the invoice,
' line, payment and supplier tables are then read back with Filas. A CSV of tickets is read,
' grouped and imported through the import window, and the company picker is clicked through its
' own controls. The last tests pin the helpers the import rests on: VAT type mapping by date,
' quoted multi-line cells, CSV grouping by ticket number, and date validation. All tests share one
' xUnit collection, so they never run in parallel with each other.
Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' The jobs of 018 PelvoTra through its own code as FImportarDocsExcel joins it: documents pasted
''' from Excel, OK Ticket CSV, a line that A3 refuses, the choice of a company; then the rules of
''' the import that they rest on.
''' </summary>
<Collection("A3")>
Public Class ImportacionTests
    Inherits A3Base

    ''' <summary>
    ''' The header names the field each tab-separated column feeds. TercerosDesdeColumnasPro uses a
    ''' different header, so fields are found by name, and each Fila in the tests that use this
    ''' header must list its values in this order.
    ''' </summary>
    Private Const Cabecera As String = "TIPO" & vbTab & "CIF" & vbTab & "FECHA" & vbTab & "REFERENCIA" & vbTab & "IMPORTE" & vbTab & "FECHA_PAGO" & vbTab &
                                       "CAB_CODPRO" & vbTab & "LIN_CODART" & vbTab & "LINF_UNIDADES" & vbTab & "LINF_PRCMONEDA" & vbTab & "LINF_DESC1"

    ''' <summary>
    ''' Joins the cells with tabs, the way a copied spreadsheet row arrives; an empty string gives
    ''' an empty cell and "NULL" is passed through as plain text.
    ''' </summary>
    Private Shared Function Fila(ParamArray v() As String) As String
        Return String.Join(vbTab, v)
    End Function

    ''' <summary>
    ''' Three rows make two documents. The first two share tax id, date and reference, so they
    ''' become one invoice with lines of 10 × 12 = 120 and 2 × 30 less 5 % = 57, a base of 177.
    ''' Adding 4 % to 177 gives the 184,08 the callback reports. The third row has another tax id
    ''' and reference and carries only a total.
    ''' </summary>
    <Fact>
    Public Sub PegarDosDocumentos()
        Dim log As New List(Of String)
        Dim datos = String.Join(vbCrLf, {Cabecera,
                                         Fila("FC", "A11111111", "15/03/2024", "FH-118", "", "", "100", "HARINA", "10", "12", "0"),
                                         Fila("FC", "A11111111", "15/03/2024", "FH-118", "", "", "100", "ACEITE", "2", "30", "5"),
                                         Fila("FC", "B22222222", "16/03/2024", "OL-77", "121", "20/03/2024", "NULL", "NULL", "NULL", "NULL", "NULL")})
        Dim fallos As Integer, sinProcesar As String = ""
        ' Procesar returns the number of rows taken and counts rejected rows in fallos. The
        ' callback runs once per finished document, so n is 3 while the log gets two entries,
        ' numbered 1 and 2.
        Dim n = New __Importacion(Nxe, "", datos).Procesar(fallos, sinProcesar, Nothing, Nothing,
            Function(ok, tipo, codigo, nombre, fecha, referencia, serie, numero, importe, asiento, fechaPago, asientoPago, obs, idA3)
                log.Add(String.Join("|", ok, tipo, codigo, referencia, numero, importe, idA3))
                Return True
            End Function)

        Assert.Equal(3, n)
        Assert.Equal(0, fallos)
        ' Each entry is ok, type, supplier code, reference, document number, total and the id the
        ' import gave the document.
        Assert.Equal({"True|FC|100|FH-118|1|184,08|1", "True|FC|101|OL-77|2|121|2"}, log)
        ' The second supplier is found by its tax id; 121 with VAT is one unit at 100, its old
        ' ORD18 type becomes ORD21, and the invoice is paid on FECHA_PAGO.
        Dim lineas = Filas("SELECT IDFACC, CODART, UNIDADES, PRECIO, TIPIVA, BASE FROM LINEFACT ORDER BY IDLIN")
        Assert.Equal({"1 HARINA 10 12 SRE4 120", "1 ACEITE 2 30 SRE4 57", "2 ACEITE 1 100 ORD21 100"},
                     lineas.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        Assert.Equal("T 20/03/2024 0:00:00", String.Join(" ", Filas("SELECT PAGADO, FECHAPAGO FROM CARTERA WHERE PROCEDEID=2").Rows(0).ItemArray))
        ' Invoice 1 left FECHA_PAGO empty, so its portfolio entry stays unpaid.
        Assert.Equal("F", Filas("SELECT PAGADO FROM CARTERA WHERE PROCEDEID=1").Rows(0)(0))
    End Sub

    ' A row with no date goes into the document that is open.
    <Fact>
    Public Sub UnaFilaSinFechaSigueEnElDocumentoAbierto()
        Dim fallos As Integer, sinProcesar As String = ""
        Dim n = Importar({Cabecera, Fila("FC", "A11111111", "15/03/2024", "FH-118", "", "", "100", "HARINA", "10", "12", "0"),
                          Fila("FC", "A11111111", "", "FH-118", "", "", "100", "ACEITE", "2", "30", "5")}, fallos, sinProcesar)
        Assert.Equal(2, n)
        Assert.Equal(0, fallos)
        ' Both lines carry IDFACC 1: the dateless row created no second header.
        Assert.Equal({"1 HARINA", "1 ACEITE"}, Filas("SELECT IDFACC, CODART FROM LINEFACT ORDER BY IDLIN").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Sub

    ''' <summary>
    ''' An unknown article rejects only its own row. The HARINA line of the same invoice is still
    ''' saved, the message reaches the captured error list, and the bad row comes back in
    ''' sinProcesar.
    ''' </summary>
    <Fact>
    Public Sub ArticuloInexistente()
        Dim errores = CerrarErrores()
        Dim fallos As Integer, sinProcesar As String = ""
        Dim malo = Fila("FC", "A11111111", "18/03/2024", "FH-130", "", "", "100", "NOEXISTE", "1", "7", "0")
        Dim n = Importar({Cabecera, Fila("FC", "A11111111", "18/03/2024", "FH-130", "", "", "100", "HARINA", "5", "12", "0"), malo}, fallos, sinProcesar)

        Assert.Equal({"El artículo NOEXISTE no existe"}, errores)
        Assert.Equal(1, n)
        Assert.Equal(1, fallos)
        ' Each rejected row is appended to sinProcesar after a line break, so one rejection gives
        ' vbCrLf & malo.
        Assert.Equal(vbCrLf & malo, sinProcesar)
        ' Only the HARINA line counts: 5 × 12 = 60, plus 4 % = 62,4.
        Assert.Equal("62,4", Filas("SELECT TOTDOC FROM CABEFACC").Rows(0)(0).ToString)
    End Sub

    <Fact>
    Public Sub ImportarCsvOkTicket()
        ' The file is named after the test database and is deleted right after reading, before any
        ' assertion can fail.
        Dim archivo = Path.Combine(Path.GetTempPath, Bd & ".csv")
        File.WriteAllText(archivo, """Numero"",""Fecha"",""Razón social"",""CIF"",""Referencia"",""Categoria"",""Importe linea"",""IVA"",""Observacion""" & vbCrLf &
                                   """T-1"",""05/04/2024"",""BAR EL PUERTO"",""B33333333"",""R-1"",""Restaurante"",""22,00"",""10"",""1234 visa""" & vbCrLf &
                                   """T-1"",""05/04/2024"",""BAR EL PUERTO"",""B33333333"",""R-1"",""Restaurante"",""8,00"",""21"",""1234 visa""" & vbCrLf)
        ' Loading and parsing are separate steps. Rows are grouped by Numero, so T-1 becomes one
        ' ticket carrying two VAT amounts.
        Dim tickets = __OkTicket.__LeerContenidoCSV(__OkTicket.__LeerArchivoCSV(archivo))
        File.Delete(archivo)
        ' The window is built but not shown; __ImportarTickets writes its progress into the
        ' window's LvLog list.
        Dim ventana As New FImportarDocsExcel(11, "localhost", "A3ERP", "", "", False, "EMPRESA PRUEBAS", False, "PARAM1", False, False, False)

        Assert.True(__OkTicket.__ImportarTickets(Nxe, tickets, ventana))
        ' A purchase invoice of the generic creditor with the ticket's tax id and name, one line
        ' per VAT rate with the creditor's article, paid by card (the observation's four digits).
        Assert.Equal("0 B33333333 BAR EL PUERTO 1234 1234 30 3,88 33,88",
                     String.Join(" ", Filas("SELECT CODPRO, NIFPRO, NOMPRO, DOCPAG, CODBAN, BASE, TOTIVA, TOTDOC FROM CABEFACC").Rows(0).ItemArray))
        ' The amounts stay apart by rate: 22 at 10 maps to RED10 and 8 at 21 to ORD21. Their VAT,
        ' 2,2 + 1,68 = 3,88, over a base of 30 gives the 33,88 total above.
        Assert.Equal({"GASTOS RED10 22", "GASTOS ORD21 8"}, Filas("SELECT CODART, TIPIVA, BASE FROM LINEFACT ORDER BY IDLIN").Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
        Assert.Equal("T", Filas("SELECT PAGADO FROM CARTERA").Rows(0)(0))
        Dim lv = CType(ventana.Controls.Find("LvLog", True)(0), ListView)
        ' The ninth column of the first log row repeats the document total.
        Assert.Equal("33,88", lv.Items(0).SubItems(8).Text)
        ventana.Dispose()
    End Sub

    <Fact>
    Public Sub ElegirEmpresa()
        ' The picker lists the companies through the connection's system database, each with a
        ' second column shown beside its name.
        Dim f As New FEmpresaSeleccionar(Nxe.StrNax, Nxe.DbSistema)
        f.Show()
        Dim lv = CType(f.Controls.Find("LV", True)(0), ListView)
        Assert.Equal({"EMPRESA PRUEBAS 11.5", "OTRA EMPRESA 11.4"}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))
        lv.Items(0).Selected = False
        lv.Items(1).Selected = True
        ' Moving the selection to the second item and clicking BAceptar must close with OK and set
        ' both the form's Empresa and the connection's current company.
        CType(f.Controls.Find("BAceptar", True)(0), Button).PerformClick()

        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal("OTRA EMPRESA", f.Empresa)
        Assert.Equal("OTRA EMPRESA", Nxe.StrNax.EmpresaActual)
        Assert.True(Nxe.ConectarEmpresa(f.Empresa))
        ' Connecting to the chosen company switches the database to Bd followed by "B".
        Assert.Equal(Bd & "B", Nxe.StrDb.Conexion.Database)
    End Sub

    <Fact>
    Public Sub DocumentosSeSeparanPorReferenciaFechaYTercero()
        Dim fallos As Integer, sinProcesar As String = ""
        ' The tax id is empty, so the supplier comes only from CAB_CODPRO.
        Dim linea = Function(ref As String, fecha As String, pro As String) Fila("FC", "", fecha, ref, "", "", pro, "HARINA", "1", "10", "0")
        ' A, "", A share one invoice; then B, another date, and another supplier each start one.
        Importar({Cabecera, linea("A", "01/02/2024", "100"), linea("", "01/02/2024", "100"), linea("A", "01/02/2024", "100"),
                  linea("B", "01/02/2024", "100"), linea("B", "02/02/2024", "100"), linea("B", "02/02/2024", "101")}, fallos, sinProcesar)

        ' The first invoice keeps reference A even though one of its lines had none, and invoice
        ' ids rise in the order the documents were opened.
        Assert.Equal({"A 3", "B 1", "B 1", "B 1"}, Filas("SELECT C.REFERENCIA, COUNT(*) FROM CABEFACC C JOIN LINEFACT L ON L.IDFACC=C.IDFACC GROUP BY C.IDFACC, C.REFERENCIA ORDER BY C.IDFACC").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
    End Sub

    <Fact>
    Public Sub FilasRechazadasSeDevuelven()
        ' The list control is passed in so that messages land in its Items, one per rejected row,
        ' in row order.
        Dim errores As New DevExpress.XtraEditors.ListBoxControl
        Dim fallos As Integer, sinProcesar As String = ""
        ' 31/02/2024 is not a real date, Z99 matches no supplier while CAB_CODPRO is empty, and XX
        ' is no known document type.
        Dim sinFecha = Fila("FC", "A11111111", "31/02/2024", "X", "", "", "100", "HARINA", "1", "1", "0")
        Dim sinTercero = Fila("FC", "Z99", "01/03/2024", "Y", "", "", "", "HARINA", "1", "1", "0")
        Dim sinTipo = Fila("XX", "A11111111", "01/03/2024", "Z", "", "", "100", "HARINA", "1", "1", "0")

        ' With every row rejected, the import returns 0, counts 3 failures and writes no invoice
        ' header.
        Assert.Equal(0, Importar({Cabecera, sinFecha, sinTercero, sinTipo}, fallos, sinProcesar, errores))
        Assert.Equal(3, fallos)
        Assert.Equal(vbCrLf & sinFecha & vbCrLf & sinTercero & vbCrLf & sinTipo, sinProcesar)
        Dim textos = errores.Items.Cast(Of Object).Select(Function(x) x.ToString).ToList
        Assert.Contains("Fecha incorrecta:  : " & sinFecha, textos(0))
        Assert.Contains("Tercero incorrecto:  -- Z99 : " & sinTercero, textos(1))
        Assert.EndsWith("Tipo de cocumento no definido", textos(2))
        Assert.Equal(0, Filas("SELECT * FROM CABEFACC").Rows.Count)
    End Sub

    <Fact>
    Public Sub TercerosDesdeColumnasPro()
        Dim fallos As Integer, sinProcesar As String = ""
        ' This header has no CAB_ or LIN_ columns. PRO_ columns carry the supplier's code, name
        ' and VAT type, and IMPORTE is the document total.
        Dim cab = "TIPO" & vbTab & "CIF" & vbTab & "FECHA" & vbTab & "REFERENCIA" & vbTab & "IMPORTE" & vbTab & "PRO_CODPRO" & vbTab & "PRO_NOMPRO" & vbTab & "PRO_TIPIVA"
        ' A new supplier is created from the PRO_ columns, an existing one updated; the invoice
        ' takes the supplier's VAT type.
        Importar({cab, Fila("FC", "", "01/03/2024", "N1", "110", "300", "NUEVO SL", "RED10"), Fila("AC", "", "02/03/2024", "N2", "104", "100", "HARINERA SA", "SRE4")}, fallos, sinProcesar)

        Assert.Equal(0, fallos)
        Assert.Equal({"100 HARINERA SA", "300 NUEVO SL"}, Filas("SELECT CODPRO, NOMPRO FROM PROVEED WHERE CODPRO IN ('100','300') ORDER BY CODPRO").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        ' FC lands in CABEFACC: 110 with RED10 gives a base of 100.
        Assert.Equal("300 100 110", String.Join(" ", Filas("SELECT CODPRO, BASE, TOTDOC FROM CABEFACC").Rows(0).ItemArray))
        ' AC lands in CABEALBC: 104 with SRE4 gives a base of 100, and supplier 100 now has the
        ' name HARINERA SA.
        Assert.Equal("100 100 104", String.Join(" ", Filas("SELECT CODPRO, BASE, TOTDOC FROM CABEALBC").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub TipoDeIvaSegunLaFecha()
        ' ORD18 is kept for dates up to 31 August 2012 and becomes ORD21 from 1 September 2012. A
        ' type that is already current stays as it is, and a rate of 10 is named RED10.
        Assert.Equal("ORD18", CnxNax.DB_CalculaCorrespondenciaTipIva(Nxe.StrDb, "ORD18", #8/31/2012#))
        Assert.Equal("ORD21", CnxNax.DB_CalculaCorrespondenciaTipIva(Nxe.StrDb, "ORD18", #9/1/2012#))
        Assert.Equal("ORD21", CnxNax.DB_CalculaCorrespondenciaTipIva(Nxe.StrDb, "ORD21", #1/1/2030#))
        Assert.Equal("RED10", Nxe.StrNax.DB_IvaDimeTipo(Nxe.StrDb, 10))
    End Sub

    <Fact>
    Public Sub CeldasMultilineaEnUnaFila()
        Dim t = vbTab
        ' Inside a quoted cell the quotes are dropped and CR, LF and tab become @<13>, @<10> and
        ' @<9>, so the cell stays in one row and one column. Tabs outside the quotes still split
        ' cells.
        Assert.Equal("a" & t & "x@<13>@<10>y@<9>z" & t & "b", __Importacion.__CorrigeSaltosDeLineaEnDatos("a" & t & """x" & vbCrLf & "y" & t & "z""" & t & "b"))
        ' A lone LF inside quotes is marked too, while the CRLF after the closing quote stays a
        ' real row break.
        Assert.Equal("a" & t & "x@<10>y" & vbCrLf & "c", __Importacion.__CorrigeSaltosDeLineaEnDatos("a" & t & """x" & vbLf & "y""" & vbCrLf & "c"))
    End Sub

    <Fact>
    Public Sub CsvPorNumeroYTipoDeIva()
        ' Semicolon-separated input. Ticket 1 spans three rows but is one ticket, and ticket 2 is
        ' another, hence a count of 2.
        Dim t = __OkTicket.__LeerContenidoCSV("Numero;Fecha;CIF;Importe linea;IVA;Observacion" & vbCrLf &
                                              "1;01/04/2024;B1;10;0;""a; b""" & vbCrLf & "1;01/04/2024;B1;4,5;4;" & vbCrLf &
                                              "1;01/04/2024;B1;2;10;" & vbCrLf & "2;02/04/2024;B2;7;21;")
        Assert.Equal(2, t.Count)
        ' Amounts add up per VAT rate: 0 goes to iva_EXE (10), 4 to iva_SRD (4,5) and 10 to
        ' iva_RED (2). There is no 21 row, so iva_ORD is 0.
        Assert.Equal({10, 4.5, 2, 0}, {t(0).iva_EXE, t(0).iva_SRD, t(0).iva_RED, t(0).iva_ORD})
        ' Ticket 1 keeps "a; b", semicolon included, although its later rows leave Observacion
        ' empty.
        Assert.Equal("a; b", t(0).observacion)
        ' Dates are read day first, so 02/04/2024 is 2 April.
        Assert.Equal(#4/2/2024#, t(1).fecha)
        Assert.Equal(7.0, t(1).iva_ORD)
    End Sub

    <Fact>
    Public Sub FechasDeLaImportacion()
        ' Eight digits without separators are read as day, month and year; an impossible date
        ' gives an empty string rather than an error.
        Assert.Equal("15/03/2024", Nxe.ValidarFecha("15032024"))
        Assert.Equal("", Nxe.ValidarFecha("31/02/2024"))
        ' Built with its last flag True, this instance keeps day and month but puts in the current
        ' year, so 15/06/2020 comes back as 15/06 of this year.
        Dim forzada As New __NE(11, "", "", "", "", False, "", False, "", False, False, True)
        Assert.Equal("15/06/" & Now.Year, forzada.ValidarFecha("15/06/2020"))
    End Sub

End Class
