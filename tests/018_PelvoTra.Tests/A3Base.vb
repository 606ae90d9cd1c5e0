' Base class for the import tests. Each test gets a system database listing two companies, whose
' databases have random names and are built from the company script with the same articles,
' suppliers and one client. A session object connected to the first company comes with them. Filas
' reads through that session, and Importar runs an import of pasted rows. CerrarErrores collects
' error windows when errors are shown instead of thrown. Dispose disposes and closes what the
' constructor opened and deletes both company database files.
Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>
''' A3's system database (A3ERP, on the SQL Server stand-in) listing two companies whose databases
''' are fresh for each test, with the scripts of stubs/A3ERP and a few masters; and a session
''' (__NE) connected to the first company, as 013 opens the import window.
''' </summary>
<Collection("A3")>
Public MustInherit Class A3Base
    Implements IDisposable

    ''' <summary>
    ''' Twelve hex digits of a GUID; the second company's database is this name plus B.
    ''' </summary>
    Public ReadOnly Bd As String = "A3T" & Guid.NewGuid.ToString("N").Substring(0, 12)
    Public ReadOnly Nxe As __NE
    Private ReadOnly _sistema As SW.__DB

    Public Sub New()
        ' Spanish culture for all parsing and formatting during the test.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        SW.Util.lanzarExcepcion = True
        _sistema = Abrir("A3ERP")
        _sistema.EjecutarSql(Script("A3ERP.Sistema.sql"), False)
        ' The system script runs for every test, so the company list is emptied before the two
        ' rows pointing at this test's databases go in.
        _sistema.EjecutarSql("DELETE FROM EMPRESAS")
        _sistema.EjecutarSql("INSERT INTO EMPRESAS (CODEMP, DESCRIPCION, DATABASENAME, VERSION) VALUES ('1', 'EMPRESA PRUEBAS', '" & Bd & "', '11.5');" &
                             "INSERT INTO EMPRESAS (CODEMP, DESCRIPCION, DATABASENAME, VERSION) VALUES ('2', 'OTRA EMPRESA', '" & Bd & "B', '11.4')")
        For Each b In {Bd, Bd & "B"}
            Dim e = Abrir(b)
            e.EjecutarSql(Script("A3ERP.Empresa.sql"))
            e.EjecutarSql("INSERT INTO ARTICULO (CODART, DESCART, TIPIVA) VALUES ('HARINA', 'Harina', 'SRE4');" &
                          "INSERT INTO ARTICULO (CODART, DESCART, TIPIVA) VALUES ('ACEITE', 'Aceite', 'RED10');" &
                          "INSERT INTO ARTICULO (CODART, DESCART, TIPIVA) VALUES ('GASTOS', 'Gastos', 'ORD21');" &
                          "INSERT INTO PROVEED (CODPRO, NOMPRO, TIPIVA, PARAM1) VALUES ('0', 'ACREEDORES VARIOS', 'ORD21', 'GASTOS');" &
                          "INSERT INTO PROVEED (CODPRO, NOMPRO, NIFPRO, TIPIVA) VALUES ('100', 'HARINERA', 'A11111111', 'SRE4');" &
                          "INSERT INTO PROVEED (CODPRO, NOMPRO, NIFPRO, TIPIVA, PARAM1) VALUES ('101', 'OLIVARES', 'B22222222', 'ORD18', 'ACEITE');" &
                          "INSERT INTO CLIENTES (CODCLI, NOMCLI, NIFCLI, TIPIVA) VALUES ('1', 'CAFETERIA', '12345678Z', 'ORD21')")
            e.Conexion.Close()
        Next
        ' The company is chosen by its description, which is that of the first row.
        Nxe = New __NE(11, "localhost", "A3ERP", "", "", False, "EMPRESA PRUEBAS", False, "PARAM1", False, False, False)
        Assert.True(Nxe.ConectarSistema())
        Assert.True(Nxe.ConectarEmpresa("EMPRESA PRUEBAS"))
    End Sub

    Private Shared Function Script(nombre As String) As String
        Return File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nombre))
    End Function

    Private Shared Function Abrir(nombre As String) As SW.__DB
        Dim d As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=localhost;database=" & nombre, nombre)
        Assert.True(d.Conectar())
        Return d
    End Function

    Public Function Filas(sql As String) As DataTable
        Return Nxe.StrDb.DataTable(sql)
    End Function

    ''' <summary>Runs the import of pasted rows (tab-separated, header first) as FImportarDocsExcel does.</summary>
    Public Function Importar(filas() As String, ByRef fallos As Integer, ByRef sinProcesar As String, Optional errores As DevExpress.XtraEditors.ListBoxControl = Nothing) As Integer
        ' The rows are joined with CRLF into one pasted text. The count and the two ByRef results
        ' come from Procesar, and errores is passed on when given.
        Return New __Importacion(Nxe, "", String.Join(vbCrLf, filas)).Procesar(fallos, sinProcesar, errores)
    End Function

    ''' <summary>
    ''' Lets SW.Util.MostrarError show its window, as in the program, and closes each one,
    ''' keeping its message.
    ''' </summary>
    Public Function CerrarErrores() As List(Of String)
        SW.Util.lanzarExcepcion = False
        Dim mensajes As New List(Of String)
        ' Every 50 ms each visible FUtilError window has its LMensaje text recorded and is closed
        ' by setting DialogResult. The timer is never stopped, so the returned list keeps filling
        ' while the test runs.
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(x) x.GetType.Name = "FUtilError" AndAlso x.Visible).ToList
                                   mensajes.Add(f.Controls.Find("LMensaje", True)(0).Text)
                                   f.DialogResult = Windows.Forms.DialogResult.OK
                               Next
                           End Sub
        t.Start()
        Return mensajes
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Turns back on the exception flag that CerrarErrores may have turned off.
        SW.Util.lanzarExcepcion = True
        Nxe.StrNax.Dispose()
        For Each d In {Nxe.StrDb, Nxe.DbSistema, _sistema}
            d.Conexion.Close()
        Next
        For Each b In {Bd, Bd & "B"}
            ' Only the company database files are deleted; the next constructor empties and
            ' refills the system database's company list.
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", b & ".db"))
        Next
    End Sub

End Class
