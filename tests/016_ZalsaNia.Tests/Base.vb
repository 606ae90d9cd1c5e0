Imports System.IO
Imports NorsaNia

' The tests open windows and share the layout folder, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh company database on the SQL Server stand-in for each test: users ana (profile OFI) and
''' luis, invoices of two customers in T_VENTAS, the dashboards table made by its structure check,
''' and the connection 028 hands to __Dashboard, signed in as ana. Dashboard files go to a folder
''' of their own.
''' </summary>
Public Class Base
    Implements IDisposable

    Public ReadOnly Nombre As String = "Z" & Guid.NewGuid.ToString("N")
    Public ReadOnly Db As SW.__DB
    Public ReadOnly Cnx As __Conexion
    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "ZalsaNia.Tests", Guid.NewGuid.ToString("N"))

    ''' <summary>Where XF_Dashboard keeps each user's layouts (emptied of them for each test).</summary>
    Public Shared ReadOnly CarpetaLayout As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData

    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        For Each f In Directory.GetFiles(CarpetaLayout, "DashB_*.xml")
            File.Delete(f)
        Next
        Db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=" & Nombre, "EMP1")
        Assert.True(Db.Conectar())
        Sql("CREATE TABLE S_Usuarios (Usuario VARCHAR(20) PRIMARY KEY, Descripcion VARCHAR(50), Perfil VARCHAR(20), Password VARCHAR(50))")
        Sql("INSERT INTO S_Usuarios (Usuario, Descripcion, Perfil) VALUES ('ana', 'Ana', 'OFI')")
        Sql("INSERT INTO S_Usuarios (Usuario, Descripcion, Perfil) VALUES ('luis', 'Luis', 'ALM')")
        Sql("CREATE TABLE T_VENTAS (FACTURA VARCHAR(10) PRIMARY KEY, CLIENTE VARCHAR(20), TOTAL DECIMAL(18,2))")
        Venta("F-1", "Carnicas Martin", 1200.5D)
        Venta("F-2", "Embutidos Pena", 250D)
        Venta("F-3", "Carnicas Martin", 99.5D)
        Assert.True(__Dashboard.__ComprobarEstructura(Db))
        Cnx = New __Conexion(Db, Identificacion("ana"), Db)
    End Sub

    Public Function Identificacion(usuario As String) As __Identificacion
        Dim d As __Identificacion.EvdebexIdentificacion__OLD = Nothing
        d.TablaUsuarios = "S_Usuarios" : d.CampoUsuario = "Usuario" : d.CampoNombreUsuario = "Descripcion" : d.CampoPerfilUsuario = "Perfil" : d.CampoPassword = "Password"
        d.Usuario = usuario
        Return New __Identificacion(Db, d)
    End Function

    Public Sub Sql(s As String)
        Db.EjecutarSql(s, False)
    End Sub

    Public Sub Venta(factura As String, cliente As String, total As Decimal)
        Db.NuevoRegistro("T_VENTAS", {"FACTURA", "CLIENTE", "TOTAL"}, {factura, cliente, total})
    End Sub

    ''' <summary>A row of ZD_Dashboards; returns its route.</summary>
    Public Function Definir(codigo As String, Optional permisos As String = "", Optional ruta As String = Nothing, Optional msRefrescar As Integer = 0) As String
        ruta = If(ruta, Archivo(codigo))
        Db.NuevoRegistro(__Dashboard.Tabla, {"Codigo", "Nombre", "Ruta", "Permisos", "MsRefrescar"}, {codigo, "Tablero " & codigo, ruta, permisos, msRefrescar})
        Return ruta
    End Function

    ''' <summary>
    ''' Writes a dashboard file: a grid of the sales by customer and a card of the invoices, both
    ''' from a SQL data source on this database (sql replaces the first query).
    ''' </summary>
    Public Function Archivo(codigo As String, Optional sql As String = "SELECT CLIENTE, SUM(TOTAL) AS TOTAL FROM T_VENTAS GROUP BY CLIENTE ORDER BY CLIENTE") As String
        Dim ruta = Path.Combine(Carpeta, codigo & ".xml")
        Dim x = <Dashboard>
                    <Title Text=<%= "Ventas " & codigo %>/>
                    <DataSources>
                        <SqlDataSource ComponentName="ds">
                            <Connection Name="Empresa" ConnectionString=<%= "server=.;database=" & Nombre %>/>
                            <Query Name="PorCliente"><Sql><%= sql %></Sql></Query>
                            <Query Name="Facturas"><Sql>SELECT FACTURA, TOTAL FROM T_VENTAS ORDER BY FACTURA</Sql></Query>
                        </SqlDataSource>
                    </DataSources>
                    <Items>
                        <Grid ComponentName="g1" Name="Por cliente" DataSource="ds" DataMember="PorCliente"/>
                        <Card ComponentName="c1" Name="Facturas" DataSource="ds" DataMember="Facturas"/>
                    </Items>
                </Dashboard>
        x.Save(ruta)
        Return ruta
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        Try
            Db.Conexion.Close()
        Catch
        End Try
    End Sub

End Class

''' <summary>What a user does and sees on the windows.</summary>
Public Module Ventanas

    Public Sub Pausa(Optional ms As Integer = 200)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Public Iterator Function Todos(c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n In Todos(h) : Yield n : Next
        Next
    End Function

    Public Function Ctl(Of T As Control)(c As Control, Optional nombre As String = Nothing) As T
        Return Todos(c).OfType(Of T).First(Function(x) nombre Is Nothing OrElse x.Name = nombre)
    End Function

    Public Function Abierto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function

    ''' <summary>The bar items (tool strips and their menus) of a window, by their caption.</summary>
    Public Function Boton(f As Form, texto As String) As ToolStripItem
        Dim todas = Todos(f).OfType(Of ToolStrip).SelectMany(Function(s) Items(s.Items))
        Return todas.First(Function(i) i.Text = texto)
    End Function

    Private Iterator Function Items(c As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        For Each i As ToolStripItem In c
            Yield i
            If TypeOf i Is ToolStripDropDownItem Then
                For Each h In Items(CType(i, ToolStripDropDownItem).DropDownItems) : Yield h : Next
            End If
        Next
    End Function

    ''' <summary>The rows that the dashboard viewer shows for each item, by its name, as text "v1|v2" a row.</summary>
    Public Function Datos(f As Form) As Dictionary(Of String, String())
        Dim dv = Ctl(Of DevExpress.DashboardWin.DashboardViewer)(f)
        Return Todos(dv).OfType(Of GroupBox).ToDictionary(Function(g) g.Text, Function(g) Ctl(Of DataGridView)(g).Rows.Cast(Of DataGridViewRow).Select(
            Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value, Globalization.CultureInfo.InvariantCulture)))).ToArray)
    End Function

    ''' <summary>
    ''' While it lives, closes every modal window it sees (message boxes and error windows alike)
    ''' and keeps their texts in Vistos.
    ''' </summary>
    Public Class Dialogos
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 100}
        Private ReadOnly _vistos As New HashSet(Of Form)
        Public ReadOnly Vistos As New List(Of String)

        Public Sub New()
            AddHandler _t.Tick, AddressOf Atender
            _t.Start()
        End Sub

        Private Sub Atender(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal OrElse Not _vistos.Add(f) Then Continue For
                Vistos.Add(f.Text & ": " & Texto(f))
                f.DialogResult = DialogResult.OK
                f.Close()
            Next
        End Sub

        Private Shared Function Texto(f As Form) As String
            If f.GetType.Name = "MessageBoxForm" Then
                Dim campos = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Return String.Join(" ", campos.Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(f))))
            End If
            Return String.Join(" ", Todos(f).Select(Function(c) c.Text))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _t.Dispose()
        End Sub
    End Class

End Module
