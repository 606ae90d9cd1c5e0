Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

''' <summary>
''' A fresh company database on the SQL Server stand-in holding the ZX_ tables of the shipped schema
''' (027 Sql/Empresa.sql), the extractor connected to it as 028 connects it, and small PDFs written
''' for each test. The invoice template FACT is the one the program was run with.
''' </summary>
Public Class Base
    Implements IDisposable

    Public ReadOnly Nombre As String = "TE_" & Guid.NewGuid.ToString("N")
    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath, Nombre)
    Public ReadOnly Te As __TextExtractor

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        Directory.CreateDirectory(Carpeta)
        Te = New __TextExtractor(SL.__DB.TiposConexion.SqlServer, "server=.;database=" & Nombre, "Pruebas")
        Dim raiz = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim esquema = File.ReadAllText(Path.Combine(raiz, "027_StrTrazabilidad", "src", "Sql", "Empresa.sql"))
        For Each m As Match In Regex.Matches(esquema, "^CREATE TABLE ZX_\w+ \(.*?^\);", RegexOptions.Singleline Or RegexOptions.Multiline)
            Te.Db.EjecutarSql(m.Value, False)
        Next
    End Sub

    ''' <summary>An A4 PDF in Helvetica 11; each text is "x;y;text", x and y in cm from the bottom left.</summary>
    Public Function Pdf(nombre As String, ParamArray paginas As String()()) As String
        Dim b As New PdfDocumentBuilder()
        Dim f = b.AddStandard14Font(Standard14Font.Helvetica)
        For Each textos In paginas
            Dim p = b.AddPage(PageSize.A4)
            For Each t In textos
                Dim v = t.Split({";"c}, 3)
                p.AddText(v(2), 11, New UglyToad.PdfPig.Core.PdfPoint(Val(v(0)) / 2.54 * 72, Val(v(1)) / 2.54 * 72), f)
            Next
        Next
        Dim ruta = Path.Combine(Carpeta, nombre)
        File.WriteAllBytes(ruta, b.Build())
        Return ruta
    End Function

    Public Function Factura(nombre As String, numero As String) As String
        Return Pdf(nombre, {"2;28;FACTURA", "2;26;Numero: " & numero, "12;26;Fecha: 15/03/2024", "2;20;Cliente: Carnes del Norte", "12;5;Total: 1234,50"})
    End Function

    Public Sub Plantilla(plantilla As String, accion As String, Optional accionKo As String = "", Optional transaccion As Boolean = False, Optional cadaPagina As Boolean = False, Optional desde As Integer = 0)
        Te.Plantillas.Nuevo({"Plantilla", "Accion", "AccionKo", "Transaccion", "CadaPaginaIndependiente", "PaginaDesde", "PaginaHasta"}, {plantilla, accion, accionKo, transaccion, cadaPagina, desde, 0})
    End Sub

    Public Sub Regla(plantilla As String, regla As String, condicion As String)
        Te.Reglas.Nuevo({"Plantilla", "Regla", "Condicion", "Orden"}, {plantilla, regla, condicion, 1})
    End Sub

    ''' <summary>A field read from the page area x1;y1;x2;y2 (cm) or, with area "", from the page text (pagina) itself.</summary>
    Public Sub Campo(plantilla As String, campo As String, pagina As String, area As String, Optional regex As String = "", Optional tipo As String = "TEXTO",
                     Optional multilinea As Boolean = False, Optional alternativo As String = "", Optional cache As Boolean = False)
        Dim a = (area & ";;;").Split(";"c)
        Te.Campos.Nuevo({"Plantilla", "Campo", "Pagina", "X1_cm", "Y1_cm", "X2_cm", "Y2_cm", "RegEx", "Tipo", "Multilinea", "CampoAlternativo", "Cache"},
                        {plantilla, campo, pagina, Val(a(0)), Val(a(1)), Val(a(2)), Val(a(3)), regex, tipo, multilinea, alternativo, cache})
    End Sub

    ''' <summary>FACT: title FACTURA in the top area; number, customer and total from the text; date from its area.</summary>
    Public Sub PlantillaFacturas(Optional accion As String = "<NREG_SQL>UPDATE ZX_Documentos SET Observacion='N={{NUMERO}};C={{CLIENTE}};T={{TOTAL}};F={{FECHA::yyyy-MM-dd}}' WHERE Ruta={{RUTA::TSQL}}</NREG_SQL>=1",
                                 Optional accionKo As String = "", Optional transaccion As Boolean = False)
        Plantilla("FACT", accion, accionKo, transaccion)
        Regla("FACT", "R1", "'{{TIPO}}'='FACTURA'")
        Campo("FACT", "TIPO", "1", "1;27.5;10;29")
        Campo("FACT", "NUMERO", "", "", "Numero:\s*(\S+)", multilinea:=True)
        Campo("FACT", "CLIENTE", "", "", "Cliente:\s*(.+)", multilinea:=True)
        Campo("FACT", "TOTAL", "", "", "Total:\s*([\d.,]+)", "DECIMAL", True)
        Campo("FACT", "FECHA", "1", "11;25.5;20;27", "(\d{2}/\d{2}/\d{4})", "FECHA")
        Campo("FACT", "RUTA", "{Path}", "")
    End Sub

    Public Function Documento(idDoc As Integer) As DataRow
        Return Te.Db.DataTable("SELECT * FROM ZX_Documentos WHERE IdDoc=" & idDoc).Rows(0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Te.Db.Conexion.Close()
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", Nombre & ".db"))
            Directory.Delete(Carpeta, True)
        Catch
        End Try
    End Sub
End Class
