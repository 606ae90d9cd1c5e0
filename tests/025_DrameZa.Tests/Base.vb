Imports System.IO

''' <summary>
''' A fresh database on the SQL Server stand-in with the report tables (made by the library's own
''' structure check), three customers and the report CLI: a title section and a section of lines
''' over CLIENTES, each row on its own page.
''' </summary>
Public Class Base
    Implements IDisposable

    Public ReadOnly Db As SW.__DB

    Public Sub New()
        Db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=I" & Guid.NewGuid.ToString("N"), "Pruebas")
        Assert.True(Db.Conectar())
        SW.Util.lanzarExcepcion = True
        Assert.True(ControlImpresion.ComprobarEstructura(Db))
        Db.EjecutarSql("CREATE TABLE CLIENTES (COD VARCHAR(10), NOMBRE VARCHAR(50), IMPORTE DECIMAL(18,2))")
        For Each c In {({"C1", "Carnicas Martin", 1234.5}), ({"C2", "Embutidos Pena", 250}), ({"C3", "Jamones Ruiz", 99.95})}
            Db.NuevoRegistro("CLIENTES", {"COD", "NOMBRE", "IMPORTE"}, c)
        Next
        Fila("ZI_INFORMES", {"INFORME", "NOMBRE", "CAPITULO", "N_COPIAS", "X_INI", "Y_INI", "COEF_X", "COEF_Y", "MOTOR"}, {"CLI", "Clientes", "Ventas", 1, 0, 0, 1, 1, "DX"})
        Fila("ZI_SECCIONES", {"INFORME", "SECCION", "NOMBRE", "ORDEN_SECCION", "PAGINAS", "LINEAS"}, {"CLI", 1, "Cabecera", 1, "P", 0})
        Fila("ZI_SECCIONES", {"INFORME", "SECCION", "NOMBRE", "ORDEN_SECCION", "PAGINAS", "LINEAS", "SALTO_LINEA", "Y_INI", "CAMPOS", "TABLAS", "ORDEN", "LIN_SALTA_PAG"},
             {"CLI", 2, "Clientes", 2, "N", 1, 0.6, 3, "COD,NOMBRE,IMPORTE", "CLIENTES", "COD", 1})
        Objeto(1, 1, "T", "LISTADO DE CLIENTES", 1, 1)
        Objeto(2, 1, "C", "COD", 1, 0)
        Objeto(2, 2, "C", "NOMBRE", 3, 0)
        Objeto(2, 3, "B", "##COD##", 16, 0, 19.5, 1.2)
    End Sub

    Public Sub Fila(tabla As String, campos As String(), valores As Object())
        Assert.NotEqual(0, Db.NuevoRegistro(tabla, campos, valores))
    End Sub

    Public Sub Objeto(seccion As Integer, objeto As Integer, tipo As String, valor As String, x1 As Double, y1 As Double, Optional x2 As Double = 0, Optional y2 As Double = 0)
        Fila("ZI_OBJETOS", {"INFORME", "SECCION", "OBJETO", "ORDEN", "TIPO", "VALOR", "X1", "Y1", "X2", "Y2"}, {"CLI", seccion, objeto, objeto, tipo, valor, x1, y1, x2, y2})
    End Sub

    ''' <summary>Pages of a PDF written by the DevExpress stand-in.</summary>
    Public Shared Function Paginas(archivo As String) As Integer
        Dim texto As String = Text.Encoding.GetEncoding(1252).GetString(File.ReadAllBytes(archivo))
        Return Text.RegularExpressions.Regex.Matches(texto, "/Type /Page[^s]").Count
    End Function

    ''' <summary>
    ''' While a modal window runs, does accion on the first open window of that type name (from the
    ''' window's own message loop).
    ''' </summary>
    Public Shared Sub Cuando(nombreTipo As String, accion As Action(Of Form))
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType.Name = nombreTipo AndAlso f.Visible Then
                                       t.Stop()
                                       t.Dispose()
                                       accion(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public Shared Iterator Function Controles(c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n In Controles(h)
                Yield n
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Db.Conexion.Close()
        Catch
        End Try
    End Sub
End Class
