' Builds export templates row by row in the three template tables and runs them through
' ClGeneradorArchivos, comparing the written files with exact expected text. The constructor gives
' each test a database named with a GUID, the template tables cut from Empresa.sql, three
' ARTICULOS rows and a GUID temp folder. Dispose closes the connection and deletes both. Cab,
' Secc, SeccLineas and Obj fill default columns through Fila, so a test names only what differs.
' The window tests find FMain's controls by name and answer its input boxes from a timer.
Imports System.Globalization
Imports System.IO
Imports StrGeneradorArchivos

''' <summary>
''' Templates run by ClGeneradorArchivos on a database of the SQL Server stand-in that holds the
''' ZE_EXPORT_* tables of the shipped schema (027 Empresa.sql) and table ARTICULOS; the files go to
''' a folder of their own.
''' </summary>
Public Class GeneradorArchivosTests
    Implements IDisposable

    Private ReadOnly _nombre As String = "GenArch_" & Guid.NewGuid.ToString("N")
    Private ReadOnly _db As SW.__DB
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath, "GenArch_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        ' Invariant culture keeps number and date text the same on any machine; the separators in
        ' the expected files come from each template's SEP_DECIMAL.
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Directory.CreateDirectory(_dir)
        _db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=SRV;database=" & _nombre, _nombre)
        Assert.True(_db.Conectar)
        Dim script = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Empresa.sql"))
        For Each tabla In {"ZE_EXPORT_CAB", "ZE_EXPORT_SECC", "ZE_EXPORT_OBJ"}
            ' Each statement is cut from its CREATE TABLE header to the first ');' after it, the
            ' +2 keeping those two characters. A table missing from the script makes IndexOf
            ' return -1 and the constructor fails.
            Dim i = script.IndexOf("CREATE TABLE " & tabla & " (")
            _db.EjecutarSql(script.Substring(i, script.IndexOf(");", i) + 2 - i))
        Next
        _db.EjecutarSql("CREATE TABLE ARTICULOS (CODIGO varchar(10), NOMBRE varchar(40), PRECIO decimal(12,2), ALTA datetime, FAMILIA varchar(5))")
        ' The rows give the cases the tests need: a name longer than ten characters with a
        ' negative price, and a row in another family with no ALTA date.
        Articulo("A1", "Manzana", 1.5, New Date(2024, 3, 1), "FR")
        Articulo("A22", "Pera conferencia", -12.25, New Date(2024, 12, 31), "FR")
        Articulo("B333", "Lechuga", 1234.5, Nothing, "VE")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _db.Conexion.Close()
        ' Deletes the database file under data next to the test binaries, then the output folder
        ' with all it holds.
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", _nombre & ".db"))
        Directory.Delete(_dir, True)
    End Sub

    Private Sub Articulo(codigo As String, nombre As String, precio As Double, alta As Date?, familia As String)
        ' A missing date is stored as DBNull so the column is NULL.
        _db.NuevoRegistro("ARTICULOS", {"CODIGO", "NOMBRE", "PRECIO", "ALTA", "FAMILIA"}, {codigo, nombre, precio, If(alta.HasValue, CObj(alta.Value), DBNull.Value), familia})
    End Sub

    ''' <summary>A row of a template table: default columns, then name/value pairs that add to or replace them.</summary>
    Private Sub Fila(tabla As String, campos As String(), valores As Object(), pares As Object())
        ' pares is read as name, value, name, value. A name already among the defaults overwrites
        ' its value, and a new name is appended as a column. Later pairs win, so SeccLineas(...,
        ' "ORDENACION", "FAMILIA,CODIGO") replaces the CODIGO order set before it. An odd count
        ' makes pares(i + 1) go out of range.
        Dim c As New List(Of String)(campos), v As New List(Of Object)(valores)
        For i = 0 To pares.Length - 1 Step 2
            Dim k = c.IndexOf(CStr(pares(i)))
            If k < 0 Then c.Add(CStr(pares(i))) : v.Add(pares(i + 1)) Else v(k) = pares(i + 1)
        Next
        ' A zero return from NuevoRegistro fails the test during setup, before any template runs.
        Assert.NotEqual(0, _db.NuevoRegistro(tabla, c.ToArray, v.ToArray))
    End Sub
    Private Sub Cab(codigo As String, archivo As String, ParamArray pares As Object())
        ' A name containing a slash is kept as given; any other is placed in the test folder.
        ' REEMPLAZAR defaults to 1.
        Fila("ZE_EXPORT_CAB", {"CODIGO", "NOMBRE", "ARCHIVO", "REEMPLAZAR"}, {codigo, codigo, If(archivo.Contains("/"), archivo, Path.Combine(_dir, archivo)), "1"}, pares)
    End Sub
    Private Sub Secc(codigo As String, seccion As Integer, ParamArray pares As Object())
        ' Defaults: ORDEN equals the section number, the name is S plus the number, TIPO is N and
        ' SALTO_LINEA is 1.
        Fila("ZE_EXPORT_SECC", {"CODIGO", "SECCION", "ORDEN", "NOMBRE", "TIPO", "SALTO_LINEA"}, {codigo, seccion, seccion, "S" & seccion, "N", "1"}, pares)
    End Sub
    ''' <summary>A section of ARTICULOS rows, one line each, ordered by CODIGO.</summary>
    Private Sub SeccLineas(codigo As String, seccion As Integer, ParamArray pares As Object())
        ' The caller's pairs come after these defaults, so they can override any of them.
        Secc(codigo, seccion, New Object() {"CAMPOS1", "*", "TABLAS", "ARTICULOS", "ORDENACION", "CODIGO", "TIPO_DATOS", "L"}.Concat(pares).ToArray)
    End Sub
    Private Sub Obj(codigo As String, seccion As Integer, objeto As Integer, tipo As String, valor As String, ParamArray pares As Object())
        Fila("ZE_EXPORT_OBJ", {"CODIGO", "SECCION", "OBJETO", "ORDEN", "TIPO", "VALOR"}, {codigo, seccion, objeto, objeto, tipo, valor}, pares)
    End Sub

    Private Function Ejecutar(codigo As String, Optional condicion As String = "") As Boolean
        Return New ClGeneradorArchivos().EjecutarPlantilla(_db, codigo, condicion)
    End Function
    Private Function Leer(archivo As String) As String
        ' Line ends are turned into LF so the expected texts can use vbLf whatever the generator
        ' writes.
        Return File.ReadAllText(Path.Combine(_dir, archivo)).Replace(vbCrLf, vbLf)
    End Function

    <Fact>
    Public Sub PlantillaDeAnchoFijo()
        ' The widths come from the objects below. CODIGO is 6 left and NOMBRE 10 left, so Pera
        ' conferencia becomes Pera confe. PRECIO is 9 right with zeros before the sign: 1.5 gives
        ' 000001.50 and -12.25 gives 000-12.25. The missing ALTA prints eight spaces. ARTICULOS, 9
        ' characters centred in 12 with '*', gets two on the left and one on the right.
        Cab("FIJO", "fijo.txt", "SEP_DECIMAL", ".")
        Secc("FIJO", 1)
        Obj("FIJO", 1, 1, "T", "ARTICULOS", "LONGITUD", "12", "ALINEACION", "C", "CARACTER_RELLENO", "*")
        SeccLineas("FIJO", 2)
        Obj("FIJO", 2, 1, "C", "CODIGO", "LONGITUD", "6", "ALINEACION", "I")
        Obj("FIJO", 2, 2, "C", "NOMBRE", "LONGITUD", "10", "ALINEACION", "I")
        Obj("FIJO", 2, 3, "C", "PRECIO", "FORMATO", "0.00", "ES_NUMERO", "1", "LONGITUD", "9", "ALINEACION", "D", "CARACTER_RELLENO", "0")
        Obj("FIJO", 2, 4, "C", "ALTA", "FORMATO", "yyyyMMdd", "ES_FECHA", True, "LONGITUD", "8", "ALINEACION", "D")
        ' The condition holds for every row, so all three are written.
        Assert.True(Ejecutar("FIJO", "FAMILIA<>'XX'"))
        Assert.Equal("**ARTICULOS*" & vbLf &
                     "A1    Manzana   000001.5020240301" & vbLf &
                     "A22   Pera confe000-12.2520241231" & vbLf &
                     "B333  Lechuga   001234.50        " & vbLf, Leer("fijo.txt"))
        ' Checks that no file named with a trailing T remains beside the output.
        Assert.False(File.Exists(Path.Combine(_dir, "fijo.txtT")))
    End Sub

    <Fact>
    Public Sub PlantillaDelimitada()
        ' {{Now::yyyy}} in the name becomes the current year. UNICODE starts the file with the
        ' UTF-16 little-endian byte order mark FF FE checked at the end.
        Cab("DELIM", "delim_{{Now::yyyy}}.csv", "SEP_DECIMAL", ",", "CODIFICACION", "UNICODE")
        Secc("DELIM", 1, "SEPARADOR_CAMPOS", ";")
        Dim titulos = {"Código", "Nombre", "Precio", "Alta"}
        For i = 0 To 3
            Obj("DELIM", 1, i + 1, "T", titulos(i))
        Next
        ' SEP_FINAL adds a separator after the last printed object. POSITIVO prints only when the
        ' row's price is above zero, so the A22 line at -12.25 ends after its date. The row
        ' without a date gets an empty field between two separators. With ',' as the decimal
        ' separator, #,##0.00 gives 1234,50 with no grouping.
        SeccLineas("DELIM", 2, "SEPARADOR_CAMPOS", ";", "SEP_FINAL", "1")
        Obj("DELIM", 2, 1, "C", "CODIGO")
        Obj("DELIM", 2, 2, "C", "NOMBRE")
        Obj("DELIM", 2, 3, "C", "PRECIO", "FORMATO", "#,##0.00", "ES_NUMERO", "1")
        Obj("DELIM", 2, 4, "C", "ALTA", "FORMATO", "dd/MM/yyyy", "ES_FECHA", True)
        Obj("DELIM", 2, 5, "T", "POSITIVO", "CONDICION", "##PRECIO##>0")
        Assert.True(Ejecutar("DELIM"))
        Dim archivo = "delim_" & Now.Year & ".csv"
        Assert.Equal("Código;Nombre;Precio;Alta" & vbLf &
                     "A1;Manzana;1,50;01/03/2024;POSITIVO;" & vbLf &
                     "A22;Pera conferencia;-12,25;31/12/2024;" & vbLf &
                     "B333;Lechuga;1234,50;;POSITIVO;" & vbLf, Leer(archivo))
        Assert.Equal({&HFF, &HFE}, File.ReadAllBytes(Path.Combine(_dir, archivo)).Take(2).Select(Function(b) CInt(b)))
    End Sub

    ' Appending to a file named from a row field keeps what the file already had.
    <Fact>
    Public Sub AnexarAUnArchivoConNombreDeCampo()
        ' @C{FAMILIA} names the file from the row, giving fam_VE.txt. With ANEXAR each of the two
        ' runs adds B333 after what the file holds.
        Cab("ANEX", "fam_@C{FAMILIA}.txt", "ANEXAR", "1")
        SeccLineas("ANEX", 1)
        Obj("ANEX", 1, 1, "C", "CODIGO")
        Assert.True(Ejecutar("ANEX", "FAMILIA='VE'"))
        Assert.True(Ejecutar("ANEX", "FAMILIA='VE'"))
        Assert.Equal("B333" & vbLf & "B333" & vbLf, Leer("fam_VE.txt"))
    End Sub

    <Fact>
    Public Sub PlantillaSinFilas()
        Cab("VACIO", "vacio.txt")
        SeccLineas("VACIO", 1, "SEPARADOR_CAMPOS", ";")
        Obj("VACIO", 1, 1, "C", "CODIGO")
        Obj("VACIO", 1, 2, "T", "X")
        ' No row has FAMILIA 'XX', so the file is written empty.
        Assert.True(Ejecutar("VACIO", "FAMILIA='XX'"))
        Assert.Equal("", Leer("vacio.txt"))
        ' MIN_LINEAS pads with rowless lines: fields print empty (the first adds no separator), text prints
        _db.EjecutarSql("UPDATE ZE_EXPORT_SECC SET MIN_LINEAS='2'")
        Assert.True(Ejecutar("VACIO", "FAMILIA='XX'"))
        Assert.Equal(";X" & vbLf & ";X" & vbLf, Leer("vacio.txt"))
        ' BORRAR_VACIO removes a file that came out empty
        _db.EjecutarSql("UPDATE ZE_EXPORT_SECC SET MIN_LINEAS=NULL")
        _db.EjecutarSql("UPDATE ZE_EXPORT_CAB SET BORRAR_VACIO='1'")
        Assert.True(Ejecutar("VACIO", "FAMILIA='XX'"))
        Assert.False(File.Exists(Path.Combine(_dir, "vacio.txt")))
    End Sub

    <Fact>
    Public Sub VentanaGrabaLaCabeceraYEjecutaLaPlantilla()
        ' <<CONDI>> in MENSAJE_OK is replaced by the run's condition, which then shows in the log
        ' line.
        Cab("LIS", "lis.txt", "MENSAJE_OK", "Hecho <<CONDI>>")
        SeccLineas("LIS", 1)
        Obj("LIS", 1, 1, "C", "CODIGO")
        Using f As New FMain(_db)
            f.Show()
            ' The header grid is bound to a DataTable. Editing ARCHIVO in its DefaultView before
            ' running makes the run write lis2.txt, and the last assert shows the edit was saved
            ' to ZE_EXPORT_CAB.
            Dim cabecera = CType(CType(f.Controls.Find("GCabecera", True)(0), DataGridView).DataSource, DataTable).DefaultView
            Assert.Equal(1, cabecera.Count)
            cabecera(0)("ARCHIVO") = Path.Combine(_dir, "lis2.txt")
            f.Controls.Find("TCondicion", True)(0).Text = "FAMILIA='FR'"
            CType(f.Controls.Find("BEjecutar", True)(0), Button).PerformClick()
            Assert.Equal("Plantilla LIS: generado " & Path.Combine(_dir, "lis2.txt") & " - Hecho FAMILIA='FR'", CType(f.Controls.Find("ListaLog", True)(0), ListBox).Items(0))
        End Using
        Assert.Equal("A1" & vbLf & "A22" & vbLf, Leer("lis2.txt"))
        Assert.Equal(Path.Combine(_dir, "lis2.txt"), _db.DimeValorCampo("SELECT ARCHIVO FROM ZE_EXPORT_CAB WHERE CODIGO='LIS'"))
    End Sub

    ''' <summary>Answers the input boxes that the window opens, in order, from a timer.</summary>
    Private Function Responder(f As Form, ParamArray textos As String()) As Timer
        ' Each dialog gets the next text in queue order. The target is any visible open form other
        ' than the window itself, and once the queue is empty further forms are closed. The timer
        ' still ticks while an input box runs modally, because the modal loop keeps pumping
        ' messages. The caller disposes the timer to stop it.
        Dim cola As New Queue(Of String)(textos)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x IsNot f AndAlso x.Visible)
                               If d Is Nothing Then Return
                               If cola.Count = 0 Then d.Close() : Return   ' an unexpected message
                               d.Controls.OfType(Of TextBox).First.Text = cola.Dequeue
                               d.AcceptButton.PerformClick()
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub VentanaCreaPlantillaYSeccion()
        Using f As New FMain(_db)
            f.Show()
            ' The three answers go in order to the new template's code and name, then to the new
            ' section's name. The Using block disposes the timer once both clicks return.
            Using Responder(f, "N2", "Nueva", "Lineas")
                CType(f.Controls.Find("BNueva", True)(0), Button).PerformClick()
                CType(f.Controls.Find("BNuevaSeccion", True)(0), Button).PerformClick()
            End Using
            Assert.Equal(1, CType(CType(f.Controls.Find("GSecciones", True)(0), DataGridView).DataSource, DataTable).DefaultView.Count)
        End Using
        Assert.Equal("Nueva", _db.DimeValorCampo("SELECT NOMBRE FROM ZE_EXPORT_CAB WHERE CODIGO='N2'"))
        Assert.Equal("1 Lineas N", String.Join(" ", _db.DimeValorCampos("SELECT SECCION, NOMBRE, TIPO FROM ZE_EXPORT_SECC WHERE CODIGO='N2'")))
    End Sub

    <Fact>
    Public Sub MantenimientoDeSeccionesObjetosYPlantillas()
        Cab("M", "m.txt")
        Secc("M", 1)
        Secc("M", 2)
        ' Object 1 gets ORDEN 7 and object 5 ORDEN 2, so their order runs against their numbers.
        Obj("M", 2, 1, "T", "a", "ORDEN", 7)
        Obj("M", 2, 5, "T", "b", "ORDEN", 2)
        ' a line break object takes the highest number plus 1 and opens no window
        Assert.True(ClGeneradorArchivos.ObjetoNuevo(_db, "M", 2, "S", 9))
        ' With objects 1 and 5 present, the new object is number 6.
        Assert.Equal("S", _db.DimeValorCampo("SELECT TIPO FROM ZE_EXPORT_OBJ WHERE CODIGO='M' AND SECCION=2 AND OBJETO=6"))
        Using f As New FMain(_db)
            f.Show()
            ' After recalculating, ORDEN read by object number is 2,1,3. Object 5 (ORDEN 2) comes
            ' first, object 1 (ORDEN 7) second and the new object 6 last. The second log line
            ' counts the three objects of section 2.
            CType(f.Controls.Find("BRecalcularOrden", True)(0), Button).PerformClick()
            Assert.Equal("Sección 2: 3 objetos", CType(f.Controls.Find("ListaLog", True)(0), ListBox).Items(1))
        End Using
        Assert.Equal("2,1,3", String.Join(",", _db.DataTable("SELECT ORDEN FROM ZE_EXPORT_OBJ WHERE SECCION=2 ORDER BY OBJETO").AsEnumerable.Select(Function(r) r(0).ToString)))
        ' Deleting a section removes its objects, and a second delete returns False. DocBorrar
        ' then removes the template's remaining section.
        Assert.True(ClGeneradorArchivos.SeccionBorrar(_db, "M", 2))
        Assert.Equal("0", _db.DimeValorCampo("SELECT COUNT(*) FROM ZE_EXPORT_OBJ"))
        Assert.False(ClGeneradorArchivos.SeccionBorrar(_db, "M", 2))
        Assert.True(ClGeneradorArchivos.DocBorrar(_db, "M"))
        Assert.Equal("0", _db.DimeValorCampo("SELECT COUNT(*) FROM ZE_EXPORT_SECC"))
    End Sub

    <Fact>
    Public Sub FormatosDeNumerosYFechas()
        Cab("N", "n.txt", "SEP_DECIMAL", ".")
        Secc("N", 1, "SEPARADOR_CAMPOS", "|", "CAMPOS1", "*", "TABLAS", "ARTICULOS", "ORDENACION", "PRECIO")
        ' Traced for -12.25: FMT_NEGATIVO's second part gives (12.250). Object 2's zero is omitted
        ' and object 3's prints 0.00. Object 4's query gets the row's code for ##CODIGO## and
        ' returns -12.25 without the positive format. Object 5 is not a date and prints empty, and
        ' {NOW} prints the year.
        Obj("N", 1, 1, "C", "PRECIO", "ES_NUMERO", "1", "FORMATO", "0.0", "FMT_NEGATIVO", "0.000;(0.000)")
        Obj("N", 1, 2, "V", "SELECT 0", "ES_NUMERO", "1", "FORMATO", "0.00", "OMITIR_CERO", True)
        Obj("N", 1, 3, "V", "SELECT 0", "ES_NUMERO", "1", "FORMATO", "0.00")
        Obj("N", 1, 4, "V", "SELECT PRECIO FROM ARTICULOS WHERE CODIGO='##CODIGO##'", "ES_NUMERO", "1", "FMT_POSITIVO", "+0")
        Obj("N", 1, 5, "T", "no es fecha", "ES_FECHA", True, "FORMATO", "yyyy")
        Obj("N", 1, 6, "T", "{NOW}", "FORMATO", "yyyy")
        ' no TIPO_DATOS "L": only the first row (lowest price)
        Assert.True(Ejecutar("N"))
        Assert.Equal("(12.250)||0.00|-12.25||" & Now.Year & vbLf, Leer("n.txt"))
        ' Ordered by CODIGO the row is A1. 1.5 with 0.0 stays 1.5, and the +0 positive format
        ' rounds it to +2.
        _db.EjecutarSql("UPDATE ZE_EXPORT_SECC SET ORDENACION='CODIGO'")
        Assert.True(Ejecutar("N"))
        Assert.Equal("1.5||0.00|+2||" & Now.Year & vbLf, Leer("n.txt"))
    End Sub

    <Fact>
    Public Sub SeccionesSubseccionesYConsultas()
        Cab("S", "s.txt")
        ' one line per family change, at most two, each followed by its articles (subsection 3)
        SeccLineas("S", 1, "ORDENACION", "FAMILIA,CODIGO", "CAMPO_UNICO", "FAMILIA", "SEPARADOR_CAMPOS", "TAB", "SEP_INICIAL", "1", "SUBSECCION", "3", "COND_SUBSECCION", "FAMILIA='##FAMILIA##'")
        ' Objects are separated by tabs, and SEP_INICIAL puts one before the first object too.
        Obj("S", 1, 1, "C", "FAMILIA")
        ' @C{...} and @C<...> insert row fields, the !0.00 suffix formats the price, and @<33>
        ' adds the '!' seen in the expected line.
        Obj("S", 1, 2, "T", "@C{NOMBRE}/@C<CODIGO>/@C{PRECIO!0.00}@<33>")
        ' COND_SUBSECCION, with ##FAMILIA## taken from the current section row, replaces @@C@@ in
        ' this query. Each family line is therefore followed by its own articles.
        Secc("S", 3, "TIPO", "H", "ISQL", "SELECT CODIGO FROM ARTICULOS WHERE @@C@@ ORDER BY CODIGO", "TIPO_DATOS", "L")
        Obj("S", 3, 1, "C", "CODIGO")
        Assert.True(Ejecutar("S"))
        Assert.Equal(vbTab & "FR" & vbTab & "Manzana/A1/1.50!" & vbLf & "A1" & vbLf & "A22" & vbLf &
                     vbTab & "VE" & vbTab & "Lechuga/B333/1234.50!" & vbLf & "B333" & vbLf, Leer("s.txt"))
        ' MAX_LINEAS; COND_ACT_SUBSECC puts the run's condition before the subsection's
        _db.EjecutarSql("UPDATE ZE_EXPORT_SECC SET MAX_LINEAS='1', COND_ACT_SUBSECC='1' WHERE SECCION=1")
        ' MAX_LINEAS 1 keeps only the first family. The run's condition also reaches the
        ' subsection, so A1 is gone from both the family line, which shows A22's name and price,
        ' and its article list.
        Assert.True(Ejecutar("S", "CODIGO<>'A1'"))
        Assert.Equal(vbTab & "FR" & vbTab & "Pera conferencia/A22/-12.25!" & vbLf & "A22" & vbLf, Leer("s.txt"))
    End Sub

    <Fact>
    Public Sub ArchivoExistenteAnexarYNombreDeLaPrimeraFila()
        Cab("F", "f.txt", "REEMPLAZAR", "0")
        SeccLineas("F", 1)
        Obj("F", 1, 1, "C", "CODIGO")
        File.WriteAllText(Path.Combine(_dir, "f.txt"), "previo" & vbLf)
        ' With REEMPLAZAR 0 an existing file stops the run with this exception and its content is
        ' left as it was.
        Dim ex = Assert.Throws(Of Exception)(Sub() Ejecutar("F", "CODIGO='A1'"))
        Assert.Equal("YA EXISTE EL ARCHIVO:" & vbCrLf & Path.Combine(_dir, "f.txt") & vbCrLf & vbCrLf & "PROCESO CANCELADO", ex.Message)
        Assert.Equal("previo" & vbLf, Leer("f.txt"))
        ' appending (forced or ANEXAR) writes after what is there
        Assert.True(New ClGeneradorArchivos().EjecutarPlantilla(_db, "F", "CODIGO='A1'", True))
        _db.EjecutarSql("UPDATE ZE_EXPORT_CAB SET ANEXAR='1'")
        Assert.True(Ejecutar("F", "CODIGO='A22'"))
        Assert.Equal("previo" & vbLf & "A1" & vbLf & "A22" & vbLf, Leer("f.txt"))
        ' a forced name with @C{campo} takes the first row's value, and the caller gets it back
        _db.EjecutarSql("UPDATE ZE_EXPORT_CAB SET ANEXAR=NULL, REEMPLAZAR='1'")
        Dim generado As String = ""
        ' @C{CODIGO} in the forced name comes from the first FR row, A1. The last ByRef argument
        ' receives the resolved path.
        Assert.True(New ClGeneradorArchivos().EjecutarPlantilla(_db, "F", "FAMILIA='FR'", False, Path.Combine(_dir, "art_@C{CODIGO}.txt"), "", "", generado))
        Assert.Equal(Path.Combine(_dir, "art_A1.txt"), generado)
        Assert.Equal("A1" & vbLf & "A22" & vbLf, Leer("art_A1.txt"))
    End Sub

    <Fact>
    Public Sub SentenciasYMensajeTrasGenerar()
        ' MENSAJE_OK gets the caller's text in place of VarMensaje and the condition in place of
        ' <<CONDI>>.
        Cab("Q", "q.txt", "MENSAJE_OK", "Hecho VarMensaje: <<CONDI>>", "EJECUTAR_SQL1_OK", "UPDATE ARTICULOS SET FAMILIA='EX'", "EJECUTAR_SQL2_OK", "@ <<WCONDI>>",
            "EJECUTAR_SQL3_OK", "UPDATE ARTICULOS SET NOMBRE='x' WHERE CODIGO='B333'")
        SeccLineas("Q", 1)
        Obj("Q", 1, 1, "C", "CODIGO")
        Dim mensaje = "?"
        ' The sixth argument supplies the VarMensaje text and the seventh receives the built
        ' message. Afterwards only A1, the row matching the condition, keeps family EX, and B333
        ' has been renamed.
        Assert.True(New ClGeneradorArchivos().EjecutarPlantilla(_db, "Q", "CODIGO='A1'", False, "", "ya", mensaje))
        Assert.Equal("Hecho ya: CODIGO='A1'", mensaje)
        Assert.Equal("A1:EX,A22:FR,B333:VE", String.Join(",", _db.DataTable("SELECT CODIGO,FAMILIA FROM ARTICULOS ORDER BY CODIGO").AsEnumerable.Select(Function(r) r(0).ToString & ":" & r(1).ToString)))
        Assert.Equal("x", _db.DimeValorCampo("SELECT NOMBRE FROM ARTICULOS WHERE CODIGO='B333'"))
    End Sub

    <Fact>
    Public Sub Errores()
        ' An unknown code throws with the code quoted in the message.
        Dim ex = Assert.Throws(Of Exception)(Sub() Ejecutar("NOEXISTE"))
        Assert.Equal("No existe la plantilla 'NOEXISTE'", ex.Message)
        ' CONEX_TIPO with a connection string that names no database makes the run fail to
        ' connect, and the message carries that string.
        Cab("E", "e.txt", "CONEX_TIPO", "1", "CONEX_CADENA", "server=SRV")
        SeccLineas("E", 1)
        ex = Assert.Throws(Of Exception)(Sub() Ejecutar("E"))
        Assert.Equal("ERROR CONECTANDO: server=SRV", ex.Message)
        ' a missing configuration file gives no connection; one with a connection string connects
        Dim db As SW.__DB = Nothing
        Assert.False(ClGeneradorArchivos.LeerConfiguracion(db, Path.Combine(_dir, "no.cfg")))
        ' A comment line precedes the key=value lines. The connection built from them reaches this
        ' test's database, as reading back template E shows.
        File.WriteAllText(Path.Combine(_dir, "ga.cfg"), "' comentario" & vbCrLf & "TipoConexion=SQL" & vbCrLf & "CadenaConexion=server=SRV;database=" & _nombre & vbCrLf)
        Assert.True(ClGeneradorArchivos.LeerConfiguracion(db, Path.Combine(_dir, "ga.cfg")))
        Assert.Equal("E", db.DimeValorCampo("SELECT CODIGO FROM ZE_EXPORT_CAB"))
        db.Conexion.Close()
    End Sub

End Class
