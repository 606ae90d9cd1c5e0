' Drives the dashboard forms against a per-test Base: a dashboard is picked in the definition list
' and opened, loaded by button, by F5 or by timers, its layout saved per code, and failures
' reported through dialogs. Each test holds its Base in a Using block so it is disposed at the
' end. Each test waits with Pausa after showing or clicking before it asserts. Listing and
' structure rules are checked through __Dashboard with no window.
Imports System.IO
Imports NorsaNia

' The jobs: a dashboard opened from 028's Core.Utilidades.Dashboards (as 027's menu
' "ZalsaNia - Definición de tableros de control" does) with its data read from the database, and
' its routes and permissions kept in their master; then the rules they rest on.
Public Class DashboardTests

    ''' <summary>As 027's menu option 1: the definition window from Utilidades.Dashboards, a dashboard opened and loaded.</summary>
    Private Shared Function AbrirDesdeLaLista(b As Base, codigo As String) As XF_Dashboard
        Dim f As FMain = New __Dashboard(b.Cnx).WinFormDefinicion
        f.Tag = "Dashboards"
        f.Show()
        Pausa()
        ' The main view is cast to a GridView to read data rows by handle. Every row whose Codigo
        ' matches takes the focus, so with duplicates the last one wins. With no match the focus
        ' stays where it was when BAbrir is clicked.
        Dim vista = CType(Ctl(Of DevExpress.XtraGrid.GridControl)(f, "GDashboards").MainView, DevExpress.XtraGrid.Views.Grid.GridView)
        For i = 0 To vista.RowCount - 1
            If CStr(vista.GetDataRow(i)("Codigo")) = codigo Then vista.FocusedRowHandle = i
        Next
        ' BAbrir opens the focused dashboard as its own XF_Dashboard form, which Abierto then
        ' fetches after the pause.
        Ctl(Of Button)(f, "BAbrir").PerformClick()
        Pausa()
        Return Abierto(Of XF_Dashboard)()
    End Function

    <Fact>
    Public Sub UnDashboardSeAbreDesdeLaListaConSusDatosDeLaBase()
        Using b As New Base
            b.Definir("VENTAS")
            Dim d = AbrirDesdeLaLista(b, "VENTAS")
            Assert.Equal("Dashboard:VENTAS", d.Text)
            ' Data arrives only after BCargarDashboard is pressed, and the button then hides. Each
            ' Por cliente entry is client|total: the sales add up to 1300 and 250 over three
            ' invoices.
            Ctl(Of Button)(d, "BCargarDashboard").PerformClick()
            Pausa()
            Assert.Equal({"Carnicas Martin|1300", "Embutidos Pena|250"}, Datos(d)("Por cliente"))
            Assert.Equal(3, Datos(d)("Facturas").Length)
            Assert.False(Ctl(Of Button)(d, "BCargarDashboard").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LasRutasYPermisosSeMantienenEnSuMaestro()
        ' WinPantallaMaestro is given an MDI container and must open as its child. The first grid
        ' row shows the code and permission text passed to Definir.
        Using b As New Base, mdi As New Form With {.IsMdiContainer = True}
            b.Definir("VENTAS", "ana")
            mdi.Show()
            Dim m As FMaestro = New __Dashboard(b.Cnx).Archivos.WinPantallaMaestro(mdi)
            Pausa()
            Assert.Same(mdi, m.MdiParent)
            Dim fila = m.StrGrid.DimeDT.Rows(0)
            Assert.Equal({"VENTAS", "ana"}, {CStr(fila("Codigo")), CStr(fila("Permisos"))})
        End Using
    End Sub

    <Fact>
    Public Sub SoloSeListanLosDashboardsVigentesQueElUsuarioPuedeAbrir()
        Using b As New Base
            b.Definir("TODOS")
            ' The permission text here is a comma list with spaces and mixed case.
            b.Definir("ANA", "pepe , Ana ")
            b.Definir("LUIS", "luis")
            b.Definir("OFICINA", "OFI")
            b.Definir("ANULADO")
            b.Sql("UPDATE ZD_Dashboards SET FechaAnulacion = GETDATE() WHERE Codigo = 'ANULADO'")
            ' Lists codes for a given connection; the expected arrays are in code order. The
            ' annulled dashboard never appears. A connection with no identification sees only the
            ' one without permissions.
            Dim codigos = Function(c As __Conexion) New __Dashboard(c).Lista().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Codigo"))).ToArray
            Assert.Equal({"ANA", "OFICINA", "TODOS"}, codigos(b.Cnx))
            Assert.Equal({"LUIS", "TODOS"}, codigos(New __Conexion(b.Db, b.Identificacion("luis"), b.Db)))
            Assert.Equal({"TODOS"}, codigos(New __Conexion(b.Db, Nothing, b.Db)))
        End Using
    End Sub

    <Fact>
    Public Sub LaComprobacionDeEstructuraAnadeLasColumnasQueFaltanYAvisaSinBase()
        Using b As New Base
            ' The table is rebuilt with only its key and Codigo, so the check has to add the
            ' missing columns, log each one and return True. Definir and Lista then work on the
            ' repaired table. With no database it returns False and logs a line starting with
            ' three asterisks.
            b.Sql("DROP TABLE ZD_Dashboards")
            b.Sql("CREATE TABLE ZD_Dashboards (IdDashboard INT PRIMARY KEY, Codigo VARCHAR(25))")
            Dim log As New ListBox
            Assert.True(__Dashboard.__ComprobarEstructura(b.Db, log))
            Assert.Contains("Campo añadido: dbo.ZD_Dashboards.Ruta", log.Items.Cast(Of String))
            b.Definir("VENTAS")
            Assert.Equal(1, New __Dashboard(b.Cnx).Lista().Rows.Count)
            log.Items.Clear()
            Assert.False(__Dashboard.__ComprobarEstructura(Nothing, log))
            Assert.StartsWith("*** ZalsaNia:ComprobarEstructura", CStr(log.Items(0)))
        End Using
    End Sub

    <Fact>
    Public Sub ActualizarVuelveALeerLosDatosYConservaLoQueSeVe()
        Using b As New Base
            Dim d As New XF_Dashboard("VENTAS", b.Archivo("VENTAS"))
            d.Show()
            Pausa()
            Ctl(Of Button)(d, "BCargarDashboard").PerformClick()
            Pausa()
            ' A fourth invoice of 50 for the second client: after F5 there are 4 rows and that
            ' client's total goes from 250 to 300.
            b.Venta("F-4", "Embutidos Pena", 50D)
            Boton(d, "(F5) Actualizar").PerformClick()
            Pausa()
            Assert.Equal(4, Datos(d)("Facturas").Length)
            Assert.Equal("Embutidos Pena|300", Datos(d)("Por cliente")(1))
            Assert.True(Boton(d, "(F5) Actualizar").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ElLayoutSeGuardaPorCodigoYSeLeeConLosDatosDelArchivoYSinCodigoNoHayLayout()
        Using b As New Base, dlg As New Dialogos
            Dim d As New XF_Dashboard("VENTAS", b.Archivo("VENTAS"))
            d.Show()
            Pausa()
            Ctl(Of Button)(d, "BCargarDashboard").PerformClick()
            ' The layout goes to DashB_ plus the code under Base.CarpetaLayout, followed by a
            ' message that Dialogos records.
            Boton(d, "Guardar layout").PerformClick()
            Pausa(400)
            Assert.True(File.Exists(Path.Combine(Base.CarpetaLayout, "DashB_VENTAS.xml")))
            Assert.Contains(dlg.Vistos, Function(v) v.Contains("Layout guardado"))
            d.Close()
            ' The file's query changes; the saved layout is read on the next load, with the file's data.
            Dim otra As New XF_Dashboard("VENTAS", b.Archivo("VENTAS", "SELECT CLIENTE, COUNT(*) AS N FROM T_VENTAS GROUP BY CLIENTE ORDER BY CLIENTE"))
            otra.Show()
            Pausa()
            Ctl(Of Button)(otra, "BCargarDashboard").PerformClick()
            ' The new query counts rows per client, so the values become 2 and 1 while the saved
            ' layout is applied.
            Assert.Equal({"Carnicas Martin|2", "Embutidos Pena|1"}, Datos(otra)("Por cliente"))
            ' With an empty code the title has no suffix and both layout buttons stay hidden.
            Dim sinCodigo As New XF_Dashboard("", b.Archivo("OTRO"))
            sinCodigo.Show()
            Pausa()
            Ctl(Of Button)(sinCodigo, "BCargarDashboard").PerformClick()
            Assert.Equal("Dashboard", sinCodigo.Text)
            Assert.False(Boton(sinCodigo, "Layout").Visible)
            Assert.False(Boton(sinCodigo, "Guardar layout").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SeCargaSoloTrasLaInactividadYLuegoSeRefresca()
        Using b As New Base
            ' Milliseconds: the first load waits 500, then refreshes every 300. The 2500 pause
            ' covers the load, and the 800 pause covers at least two refreshes that pick up the
            ' new invoice.
            Dim d As New XF_Dashboard("VENTAS", b.Archivo("VENTAS"), msCargaInicial_:=500, msRefrescar_:=300)
            d.Show()
            Pausa()
            Assert.StartsWith("Cargando automáticamente", Ctl(Of Control)(d, "LInfoCargaAutomatica").Text)
            Pausa(2500)
            Assert.False(Ctl(Of Button)(d, "BCargarDashboard").Visible)
            b.Venta("F-4", "Embutidos Pena", 50D)
            Pausa(800)
            Assert.Equal(4, Datos(d)("Facturas").Length)
        End Using
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoEstaOUnaConsultaQueFallaSeAvisan()
        Using b As New Base, dlg As New Dialogos
            ' Loading a path that does not exist shows a not-found message with the full path, and
            ' the form disposes itself.
            Dim falta As New XF_Dashboard("NO", Path.Combine(b.Carpeta, "no.xml"))
            falta.Show()
            Pausa()
            Ctl(Of Button)(falta, "BCargarDashboard").PerformClick()
            Pausa(400)
            Assert.True(falta.IsDisposed)
            Assert.Contains(dlg.Vistos, Function(v) v.Contains("No encontrado " & Path.Combine(b.Carpeta, "no.xml")))
            ' Preview and load on a missing table make the total three messages, one naming the
            ' table. This form stays open with F5 enabled.
            Dim mala As New XF_Dashboard("MAL", b.Archivo("MAL", "SELECT * FROM T_NO_EXISTE"))
            mala.Show()
            Pausa()
            Boton(mala, "Vista previa").PerformClick()
            Ctl(Of Button)(mala, "BCargarDashboard").PerformClick()
            Pausa(400)
            Assert.Equal(3, dlg.Vistos.Count)
            Assert.Contains(dlg.Vistos, Function(v) v.Contains("T_NO_EXISTE"))
            Assert.False(mala.IsDisposed)
            Assert.True(Boton(mala, "(F5) Actualizar").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SoloImpresionCargaMuestraLaVistaPreviaYCierra()
        Using b As New Base, dlg As New Dialogos
            ' In print-only mode the form loads on its own, shows one dialog and disposes itself
            ' within the 600 ms pause.
            Dim d As New XF_Dashboard("VENTAS", b.Archivo("VENTAS"), soloImpresion_:=True)
            d.Show()
            Pausa(600)
            Assert.True(d.IsDisposed)
            Assert.Single(dlg.Vistos)
        End Using
    End Sub

End Class
