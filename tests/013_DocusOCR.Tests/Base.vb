' Builds a fresh company database and the program's settings for each test, then opens the main
' window and checks that it reached that company. The constructor empties the system database's
' company list and adds one row pointing at a newly named database. It fills that database from
' its script with a few suppliers, articles, a tariff, a client and accounts. A timer started
' before the window opens closes every error, message or message-box window as it appears and
' keeps its text in Mensajes, so tests run without a user and can assert on what was shown. The
' helpers find controls, menu items and windows by name, query the company database and drive
' modal windows through EnVentana. Dispose closes every window and deletes the company's data
' file.
Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>
''' A3's system database (A3ERP, on the SQL Server stand-in) listing one company whose database is
''' fresh for each test (the scripts of stubs/A3ERP and a few masters); DocusOCR's settings pointing at
''' it, as the configuration window leaves them, and its main window open and connected. Every
''' message or error window that opens is closed and its text kept in Mensajes.
''' </summary>
<Collection("A3")>
Public MustInherit Class Base
    Implements IDisposable

    ''' <summary>
    ''' Written into EMPRESAS and then compared with the status bar once the window is shown.
    ''' </summary>
    Public Const Empresa As String = "PANADERIA SUR"
    ''' <summary>
    ''' The "N" format has no hyphens, so this is "A3D" plus 12 hex digits of a new GUID: each test
    ''' instance gets its own database, whose file Dispose deletes by this name.
    ''' </summary>
    Public ReadOnly Bd As String = "A3D" & Guid.NewGuid.ToString("N").Substring(0, 12)
    Public ReadOnly F As DocusOCR.FMain
    ''' <summary>
    ''' Filled by CerrarMensajes in the order the windows were closed; an entry is Nothing when no
    ''' text could be read.
    ''' </summary>
    Public ReadOnly Mensajes As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread whenever messages are pumped, including inside
    ''' a modal window's loop, so it runs while a dialog blocks the test code.
    ''' </summary>
    Private ReadOnly _cerrar As New Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        ' Spanish culture makes dates parse as dd/MM/yyyy and numbers format with a comma, as the
        ' asserted texts such as "110,00" and "8,1" expect.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        ' Dispose sets this back to True.
        SW.Util.lanzarExcepcion = False
        Dim s = Abrir("A3ERP")
        s.EjecutarSql(Script("A3ERP.Sistema.sql"), False)
        ' The script may leave rows behind, so the list is emptied and holds only the company
        ' inserted next.
        s.EjecutarSql("DELETE FROM EMPRESAS")
        s.EjecutarSql("INSERT INTO EMPRESAS (CODEMP, DESCRIPCION, DATABASENAME, VERSION) VALUES ('1', '" & Empresa & "', '" & Bd & "', '11.5')")
        s.Conexion.Close()
        Dim e = Abrir(Bd)
        e.EjecutarSql(Script("A3ERP.Empresa.sql"))
        ' PARAM1 holds each supplier's default article, which the CampoArtDefecto setting below
        ' names; supplier 100 has tariff T100, which gives HARINA a 10% discount.
        e.EjecutarSql("INSERT INTO PROVEED (CODPRO, NOMPRO, TIPIVA, PARAM1) VALUES ('0', 'ACREEDORES VARIOS', 'ORD21', 'GASTOS');" &
                      "INSERT INTO PROVEED (CODPRO, NOMPRO, NIFPRO, TIPIVA, FORPAG, DOCPAG, TARIFA, PARAM1) VALUES ('100', 'HARINERA', 'A11111111', 'SRE4', '30', 'RECIBO', 'T100', 'HARINA');" &
                      "INSERT INTO PROVEED (CODPRO, NOMPRO, NIFPRO, TIPIVA, FORPAG, DOCPAG, PARAM1) VALUES ('101', 'OLIVARES', 'B22222222', 'ORD21', 'CONT', 'TRANSF', 'ACEITE');" &
                      "INSERT INTO ARTICULO (CODART, DESCART, TIPIVA, PRCCOMPRA, CODPRO, CTACOM) VALUES ('HARINA', 'Harina', 'SRE4', 14, '100', '6000001');" &
                      "INSERT INTO ARTICULO (CODART, DESCART, TIPIVA, PRCCOMPRA, CODPRO) VALUES ('ACEITE', 'Aceite', 'RED10', 30, '101');" &
                      "INSERT INTO ARTICULO (CODART, DESCART, TIPIVA) VALUES ('GASTOS', 'Gastos', 'ORD21');" &
                      "INSERT INTO TARIFAC (TARIFA, CODART, PRECIO, DESC1) VALUES ('T100', 'HARINA', 13.2, 10);" &
                      "INSERT INTO CLIENTES (CODCLI, NOMCLI, NIFCLI, TIPIVA, DOCPAG) VALUES ('1', 'CAFETERIA', '12345678Z', 'RED10', 'RECIBO');" &
                      "INSERT INTO CUENTAS (CUENTA, DESCCUE) VALUES ('6000001', 'Compras');" &
                      "INSERT INTO CUENTAS (CUENTA, DESCCUE) VALUES ('5720001', 'Banco')")
        e.Conexion.Close()

        ' Written before FMain is created so the window reads them as it loads; the empty user and
        ' False password setting keep a login prompt from opening.
        For Each a In {("Version", CObj(GetType(DocusOCR.FMain).Assembly.GetName.Version.ToString)), ("Servidor", "localhost"), ("BaseDatosSistema", "A3ERP"),
                       ("Empresa", Empresa), ("CampoArtDefecto", "PARAM1"), ("Usuario", ""), ("SolicitarPassword", False), ("MilisegundosIntro", 0)}
            Ajuste(a.Item1, a.Item2)
        Next
        ' Started before the window exists, so any message shown during loading is closed too.
        AddHandler _cerrar.Tick, AddressOf CerrarMensajes
        _cerrar.Start()
        F = New DocusOCR.FMain
        F.Show()
        Assert.Equal(Empresa, F.Controls.Find("StatusStrip1", True).Cast(Of ToolStrip).First.Items("TSL_Empresa").Text)
    End Sub

    Private Shared Sub Ajuste(nombre As String, valor As Object)
        ' The generated settings class is Friend, so it is reached by reflection; Default is its
        ' shared instance, hence GetValue(Nothing). An unknown name makes GetProperty return
        ' Nothing and this line throw.
        Dim t = GetType(DocusOCR.FMain).Assembly.GetType("DocusOCR.My.MySettings")
        t.GetProperty(nombre).SetValue(t.GetProperty("Default").GetValue(Nothing), valor)
    End Sub

    Private Sub CerrarMensajes(sender As Object, e As EventArgs)
        ' ToList copies the open forms because closing them changes Application.OpenForms; only
        ' visible windows of the three type names are taken.
        For Each v In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso {"FUtilError", "FUtilMensajes", "MessageBoxForm"}.Contains(x.GetType.Name)).ToList
            ' A message box keeps its text in the private field msgbox_text, read by reflection;
            ' the other windows show theirs in their first Label.
            Dim texto = If(v.GetType.Name = "MessageBoxForm", v.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(v)?.ToString,
                           v.Controls.OfType(Of Label).FirstOrDefault?.Text)
            Mensajes.Add(texto)
            ' Setting DialogResult ends the window's ShowDialog with OK, as if the user had
            ' accepted it.
            v.DialogResult = DialogResult.OK
        Next
    End Sub

    Private Shared Function Script(nombre As String) As String
        Return File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nombre))
    End Function

    Public Shared Function Abrir(nombre As String) As SW.__DB
        Dim d As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=" & nombre, nombre)
        ' A failed connection fails the test here, before any SQL runs.
        Assert.True(d.Conectar())
        Return d
    End Function

    ''' <summary>Rows of a query of the company's database, each as its values joined by spaces.</summary>
    Public Function Filas(sql As String) As String()
        Dim d = Abrir(Bd)
        Dim dt = d.DataTable(sql)
        d.Conexion.Close()
        ' Dates become dd/MM/yyyy with no time, and other values use ToString under es-ES; DBNull
        ' gives "", so a null last column leaves a trailing space, as in "3 AG 100 156 ".
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("dd/MM/yyyy"), v.ToString)))).ToArray
    End Function

    Public Sub Ejecutar(sql As String)
        Dim d = Abrir(Bd)
        d.EjecutarSql(sql)
        d.Conexion.Close()
    End Sub

    Public Function C(Of T As Control)(nombre As String) As T
        ' Searches every nested control and takes the first match; no match throws, and a control
        ' of another type fails the cast.
        Return CType(F.Controls.Find(nombre, True)(0), T)
    End Function

    Public Sub Escribir(nombre As String, texto As String)
        ' Setting Text raises TextChanged, so the window validates the field as it would for typed
        ' input.
        F.Controls.Find(nombre, True)(0).Text = texto
    End Sub

    ''' <summary>An item of the window's menus and tool bars, found by name.</summary>
    Public Function Opcion(nombre As String, Optional ventana As Control = Nothing) As ToolStripItem
        ' ventana defaults to F; the match is by Name or by visible Text, and First throws when
        ' nothing matches.
        Return Barras(If(ventana, F)).SelectMany(Function(b) Elementos(b.Items)).First(Function(i) i.Name = nombre OrElse i.Text = nombre)
    End Function

    Private Shared Function Elementos(l As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        ' Depth-first: each item comes before the items of its drop-down, at any depth.
        Return l.Cast(Of ToolStripItem).SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripDropDownItem, Elementos(CType(i, ToolStripDropDownItem).DropDownItems), {})))
    End Function

    Private Shared Function Barras(c As Control) As IEnumerable(Of ToolStrip)
        ' Takes the control's own ToolStrips, then recurses into every child, so nested menus and
        ' status bars are found.
        Return c.Controls.OfType(Of ToolStrip).Concat(c.Controls.Cast(Of Control).SelectMany(Function(h) Barras(h)))
    End Function

    ''' <summary>An open window of the type, or of the title, that the test's actions opened.</summary>
    Public Shared Function Ventana(nombre As String) As Form
        ' OpenForms is in opening order, so LastOrDefault picks the most recently opened match;
        ' the result is Nothing if there is none.
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(v) v.Visible AndAlso (v.GetType.Name = nombre OrElse v.Text = nombre))
    End Function

    ''' <summary>
    ''' Opens a window by abrir (a modal one too) and, once it shows, runs accion on it and closes it.
    ''' What accion asserts is checked after the window closes.
    ''' </summary>
    Public Sub EnVentana(tipo As String, abrir As Action, accion As Action(Of Form))
        Dim fallo As Exception = Nothing
        Dim hecho As Boolean = False
        ' A timer is used because abrir can block in ShowDialog; its ticks still run inside that
        ' modal loop.
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim v = Ventana(tipo)
                               ' hecho stops a second tick from acting if accion pumps messages
                               ' before the window closes.
                               If v Is Nothing OrElse hecho Then Return
                               hecho = True
                               t.Stop()
                               Try
                                   accion(v)
                               Catch ex As Exception
                                   ' Kept so it can be rethrown after abrir returns, on the test's
                                   ' own call stack.
                                   fallo = ex
                               Finally
                                   ' Closing in Finally ends the modal loop, so abrir returns even
                                   ' when accion fails.
                                   v.Close()
                               End Try
                           End Sub
        t.Start()
        abrir()
        ' For a window shown without ShowDialog, abrir returns at once and this loop pumps
        ' messages for up to 20 seconds until the tick has run.
        Dim fin = Now.AddSeconds(20)
        While Not hecho AndAlso Now < fin
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        t.Stop()
        Assert.True(hecho, tipo & " no se abrió")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    ''' <summary>Clicks the button, once the tabs that hold it are the selected ones.</summary>
    Public Shared Sub Pulsar(boton As Control)
        Dim c As Control = boton
        While c IsNot Nothing
            ' Selects every tab page on the way up to the form, because PerformClick does nothing
            ' on a button that cannot be selected, such as one on a hidden page.
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        End While
        CType(boton, Button).PerformClick()
    End Sub

    ''' <summary>Tab-separated rows, as pasted from a spreadsheet.</summary>
    Public Shared Function Hoja(ParamArray filas() As String) As String
        ' Hoja("A|B", "1|2") gives "A", tab, "B", CRLF, "1", tab, "2".
        Return String.Join(vbCrLf, filas.Select(Function(f) f.Replace("|", vbTab)))
    End Function

    ''' <summary>Supplier, date, reference and total of a document, as typed in the main window, then F3.</summary>
    Public Sub Documento(proveedor As String, fecha As String, referencia As String, total As String, Optional procesar As Boolean = True)
        Escribir("TProveedor", proveedor)
        Escribir("TFecha", fecha)
        Escribir("TReferencia", referencia)
        Escribir("TTotal", total)
        ' With procesar False the fields stay filled, so tests can check the window before
        ' processing.
        If procesar Then C(Of Button)("BProcesar").PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopped first so the timer does not touch windows while they are being closed.
        _cerrar.Stop()
        ' Closes the most recent windows first, so dialogs go before the main window; ToList
        ' copies the list because closing changes it.
        For Each v In Application.OpenForms.Cast(Of Form).Reverse.ToList
            v.Close()
        Next
        SW.Util.lanzarExcepcion = True
        ' Removes the company database's file named after Bd under the data folder.
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", Bd & ".db"))
    End Sub

End Class
