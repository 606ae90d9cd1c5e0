' Drives the internal-invoice generation end to end: the constructor writes one company into a
' shared system database and fills that company's own fresh database with articles, customers, an
' internal supplier and sales from March, April and June 2024. Each test opens FMain through
' Abrir, which keeps the form in _f for Ctl, Generar and Dispose. Generar picks the company, types
' a date, fires the date box's Leave so the period is filled, clicks generate and returns the log
' lines. Results are then read back from the company database with Filas.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The jobs of 021 FrasInternas through FMain as the program opens it, connected by its default
''' settings to A3's system database (A3ERP on the SQL Server stand-in), which lists one company
''' whose database is fresh for each test, with its masters and sales invoices; then the rules
''' and error paths of the generation.
''' </summary>
<Collection("A3")>
Public Class FMainTests
    Implements IDisposable

    ''' <summary>
    ''' Unique per test, from 12 hex characters of a GUID, so no two tests share company data;
    ''' Dispose deletes the database file of this name.
    ''' </summary>
    Private ReadOnly Bd As String = "A3F" & Guid.NewGuid.ToString("N").Substring(0, 12)
    Private ReadOnly _empresa As SW.__DB
    Private _f As FrasInternas.FMain

    Public Sub New()
        ' Spanish culture makes typed dates dd/MM/yyyy and values read back with a decimal comma,
        ' as in "137,6" and "15/03/2024 0:00:00".
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        ' Set here and again in Dispose; only CerrarErrores turns it off so error windows appear.
        SW.Util.lanzarExcepcion = True
        Dim sistema = Abrir("A3ERP")
        sistema.EjecutarSql(Script("A3ERP.Sistema.sql"), False)
        ' Every test in the collection shares this database and xUnit runs them one at a time;
        ' emptying EMPRESAS leaves only the company inserted next, so combo index 0 is that
        ' company.
        sistema.EjecutarSql("DELETE FROM EMPRESAS")
        sistema.EjecutarSql("INSERT INTO EMPRESAS (CODEMP, DESCRIPCION, DATABASENAME, VERSION) VALUES ('1', 'EMPRESA NORTE', '" & Bd & "', '11')")
        ' Only the company connection stays open; FMain makes its own connection on load.
        sistema.Conexion.Close()
        _empresa = Abrir(Bd)
        _empresa.EjecutarSql(Script("A3ERP.Empresa.sql"))
        ' Sales of March (two invoices, LOMO in two cost centres), April and June 2024.
        _empresa.EjecutarSql("INSERT INTO ARTICULO (CODART, DESCART, PRCCOMPRA, TIPIVA, CENTROCOSTEC) VALUES ('LOMO', 'Lomo', 6.5, 'RED10', 'OBRADOR');" &
                             "INSERT INTO ARTICULO (CODART, DESCART, PRCCOMPRA, TIPIVA) VALUES ('CHORIZO', 'Chorizo', 4.2, 'RED10');" &
                             "INSERT INTO ARTICULO (CODART, DESCART, PRCCOMPRA, TIPIVA) VALUES ('QUESO', 'Queso', 8, 'SRE4');" &
                             "INSERT INTO ARTICULO (CODART, DESCART, PRCCOMPRA, TIPIVA) VALUES ('MUESTRA', 'Muestra', 0, 'ORD21');" &
                             "INSERT INTO CLIENTES (CODCLI, NOMCLI) VALUES ('10', 'CARNICERIA');" &
                             "INSERT INTO CLIENTES (CODCLI, NOMCLI) VALUES ('900', 'TIENDA (INTERNO)');" &
                             "INSERT INTO PROVEED (CODPRO, NOMPRO) VALUES ('900', 'OBRADOR (INTERNO)');" &
                             "INSERT INTO CABEFACV (IDFACV, SERIE, NUMDOC, FECHA, CODCLI) VALUES (1, '1', 1, '20240304', '10');" &
                             "INSERT INTO CABEFACV (IDFACV, SERIE, NUMDOC, FECHA, CODCLI) VALUES (2, '1', 2, '20240320', '10');" &
                             "INSERT INTO CABEFACV (IDFACV, SERIE, NUMDOC, FECHA, CODCLI) VALUES (3, '1', 3, '20240402', '10');" &
                             "INSERT INTO CABEFACV (IDFACV, SERIE, NUMDOC, FECHA, CODCLI) VALUES (4, '1', 4, '20240610', '10');" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE, CENTROCOSTE) VALUES (1, 1, 'LOMO', 10, 9, 90, 'TIENDA');" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE) VALUES (2, 1, 'CHORIZO', 5, 7, 35);" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE, CENTROCOSTE) VALUES (3, 2, 'LOMO', 4, 9.5, 38, 'TIENDA');" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE, CENTROCOSTE) VALUES (4, 2, 'LOMO', 2, 9, 18, 'FERIA');" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE) VALUES (5, 2, 'CHORIZO', 3, 7, 21);" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE) VALUES (6, 3, 'QUESO', 2, 12, 24);" &
                             "INSERT INTO LINEFACT (IDLIN, IDFACV, CODART, UNIDADES, PRECIO, BASE) VALUES (7, 4, 'MUESTRA', 3, 0, 0)")
    End Sub

    Private Shared Function Script(nombre As String) As String
        Return File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nombre))
    End Function

    Private Shared Function Abrir(nombre As String) As SW.__DB
        Dim d As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=" & nombre, nombre)
        ' A failed connection fails the test here rather than later in a query.
        Assert.True(d.Conectar())
        Return d
    End Function

    Private Function Ctl(Of T As Control)(nombre As String) As T
        ' Searches nested containers and takes the first match; a missing name throws
        ' IndexOutOfRangeException on the empty array.
        Return CType(_f.Controls.Find(nombre, True)(0), T)
    End Function

    ''' <summary>Opens FMain (it connects on load) with the internal customer and supplier.</summary>
    Private Sub Abrir(Optional cliente As String = "900", Optional proveedor As String = "900")
        ' Defaults 900 match the internal customer and supplier seeded in the constructor; a test
        ' needing another calls Abrir itself before Generar.
        _f = New FrasInternas.FMain
        _f.Show()
        Ctl(Of TextBox)("TClienteInterno").Text = cliente
        Ctl(Of TextBox)("TProveedorInterno").Text = proveedor
    End Sub

    ''' <summary>Chooses the company, types the invoice date and leaves the box (the period follows), generates; the log.</summary>
    Private Function Generar(fecha As String, Optional filtro As String = "") As String()
        ' Opens with the defaults only if the test has not opened FMain already.
        If _f Is Nothing Then Abrir()
        Ctl(Of ComboBox)("CoEmpresa").SelectedIndex = 0
        Ctl(Of TextBox)("TSqlFiltro").Text = filtro
        Ctl(Of TextBox)("TReferencia").Text = "INT-1"
        Dim t = Ctl(Of TextBox)("TFechaFactura")
        t.Text = fecha
        ' Leave only fires when focus really moves, so OnLeave is invoked through reflection; this
        ' fills TPeriodoDesde and TPeriodoHasta from the date.
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {EventArgs.Empty})
        Ctl(Of Button)("BGenerarFras").PerformClick()
        Dim log = Ctl(Of ListBox)("ListaLog").Items.Cast(Of String).ToArray
        Return log.Skip(1).Take(log.Length - 2).ToArray
    End Function

    Private Function Filas(sql As String) As String()
        ' Values are joined with single spaces and a NULL becomes an empty string, so a line
        ' without a cost centre ends in a space.
        Return _empresa.DataTable(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToArray
    End Function

    ''' <summary>
    ''' LineasV holds the sales lines invoiced to customer 900; LineasC every purchase line, found
    ''' by its IDFACC.
    ''' </summary>
    Private Const LineasV As String = "SELECT L.CODART, L.UNIDADES, L.PRECIO, L.BASE, L.CENTROCOSTE FROM LINEFACT L JOIN CABEFACV C ON C.IDFACV=L.IDFACV WHERE C.CODCLI='900' ORDER BY L.IDLIN"
    Private Const LineasC As String = "SELECT CODART, UNIDADES, PRECIO, BASE, CENTROCOSTE FROM LINEFACT WHERE IDFACC IS NOT NULL ORDER BY IDLIN"

    ''' <summary>
    ''' Lets SW.Util.MostrarError show its window, as in the program, and closes each one,
    ''' keeping its message.
    ''' </summary>
    Private Function CerrarErrores() As List(Of String)
        SW.Util.lanzarExcepcion = False
        Dim mensajes As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, so it keeps running inside an error
        ' window's modal loop; setting DialogResult closes that window.
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "FUtilError" AndAlso x.Visible).ToList
                                   mensajes.Add(f.Controls.Find("LMensaje", True)(0).Text)
                                   f.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
        ' Returned empty and filled by later ticks, so the caller reads it after generating.
        Return mensajes
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores the flag in case the test switched it off through CerrarErrores.
        SW.Util.lanzarExcepcion = True
        If _f IsNot Nothing Then _f.Dispose()
        _empresa.Conexion.Close()
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", Bd & ".db"))
    End Sub

    <Fact>
    Public Sub GenerarParDeFacturasDelPeriodo()
        ' March holds invoices 1 and 2: LOMO at TIENDA 10 + 4 = 14, LOMO at FERIA 2, CHORIZO 5 + 3
        ' = 8, so three lines per invoice.
        Assert.Equal({"Factura de venta grabada correctamente con 3 líneas", "Factura de compra grabada correctamente con 3 líneas"}, Generar("15/03/2024"))

        ' March's units by article and cost centre at the purchase price; the sales invoice
        ' carries the article's purchase centre, the purchase invoice the centre of the sales.
        Assert.Equal({"900 15/03/2024 0:00:00 INT-1 2 137,6 151,36"}, Filas("SELECT CODCLI, FECHA, REFERENCIA, TIPOCONT, BASE, TOTDOC FROM CABEFACV WHERE CODCLI='900'"))
        ' Bases at purchase price are 14 × 6,5 = 91, 2 × 6,5 = 13 and 8 × 4,2 = 33,6, together
        ' 137,6; the total 151,36 is 137,6 × 1,1, both articles having tax type RED10.
        Assert.Equal({"900 15/03/2024 0:00:00 INT-1 2 137,6 151,36"}, Filas("SELECT CODPRO, FECHA, REFERENCIA, TIPOCONT, BASE, TOTDOC FROM CABEFACC"))
        Dim lineas = Filas(LineasV)
        ' CHORIZO comes first by IDLIN and has no cost centre; the LOMO lines are sorted because
        ' their order is not fixed.
        Assert.Equal("CHORIZO 8 4,2 33,6 ", lineas(0))
        Assert.Equal({"LOMO 14 6,5 91 OBRADOR", "LOMO 2 6,5 13 OBRADOR"}, lineas.Skip(1).OrderBy(Function(x) x))
        lineas = Filas(LineasC)
        Assert.Equal({"LOMO 14 6,5 91 TIENDA", "LOMO 2 6,5 13 FERIA"}, lineas.Skip(1).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub PeriodoSinVentas()
        ' No sales fall in May, so nothing is generated.
        Assert.Equal({"*** NO HAY DATOS EN EL FILTRO ACTUAL ***"}, Generar("15/05/2024"))
        Assert.Empty(Filas("SELECT * FROM CABEFACC"))
    End Sub

    <Fact>
    Public Sub ElPeriodoEsElMesDeLaFactura()
        Generar("15/02/2024")
        ' 2024 is a leap year, so February ends on the 29th.
        Assert.Equal("01/02/2024", Ctl(Of TextBox)("TPeriodoDesde").Text)
        Assert.Equal("29/02/2024", Ctl(Of TextBox)("TPeriodoHasta").Text)
    End Sub

    <Fact>
    Public Sub ElFiltroSqlLimitaLasVentas()
        ' The filter uses the sales line alias L and narrows March's sales to the 8 units of
        ' CHORIZO.
        Generar("01/03/2024", "L.CODART='CHORIZO'")
        Assert.Equal({"CHORIZO 8 4,2 33,6 "}, Filas(LineasC))
    End Sub

    <Fact>
    Public Sub UnTotalCeroSeDaComoError()
        ' The invoices are written, but a total of 0 is logged as a failure.
        Assert.Equal({"*** ERROR finalizando fra de venta", "*** ERROR finalizando fra de compra"}, Generar("30/06/2024"))
        ' June's only sale is MUESTRA at purchase price 0, so base and total are 0, yet the
        ' purchase line is written.
        Assert.Equal({"MUESTRA 3 0 0 "}, Filas(LineasC))
    End Sub

    <Fact>
    Public Sub ClienteInternoInexistente()
        ' Started before FMain opens so the timer is already ticking when the error window
        ' appears.
        Dim errores = CerrarErrores()
        Abrir(cliente:="999")
        ' Customer 999 is not seeded, so the sales header cannot be saved.
        Assert.Equal({"Error grabando cabecera de factura de venta 15/03/2024 Cliente:999"}, Generar("15/03/2024"))
        Assert.Equal({"El cliente 999 no existe"}, errores)
        ' After the failed header nothing is written: no purchase invoice and no sales line.
        Assert.Empty(Filas("SELECT * FROM CABEFACC"))
        Assert.Empty(Filas(LineasV))
    End Sub

    <Fact>
    Public Sub SinEmpresasNoSePuedeGenerar()
        ' Empties the company list before FMain connects on load.
        Dim sistema = Abrir("A3ERP")
        sistema.EjecutarSql("DELETE FROM EMPRESAS")
        sistema.Conexion.Close()
        Abrir()
        Assert.Empty(Ctl(Of ComboBox)("CoEmpresa").Items)
        Assert.False(Ctl(Of Button)("BGenerarFras").Enabled)
        Assert.True(Ctl(Of Button)("BConectar").Enabled)
    End Sub

End Class
