' The master framework: a small master of customers defined with Crear_DD, maintained through
' __Maestro and its list screen FMaestro.
Public Class MaestroTests

    <Fact>
    Public Sub MantenerUnMaestro_NuevoEditarAnularClonarBorrar()
        Using b As New Base
            Dim m = b.Clientes
            ' Nuevo returns the new record's identity value as an Object, which the test converts
            ' to an integer.
            Dim id As Integer = CInt(m.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"}))
            Assert.Equal("Uno", m.DimeNombre("C001"))
            ' The audit columns are filled from the signed-in user, who is set in Base.
            Assert.Equal("ana", m.ValorCampo_s(id, "UsuarioCrea"))
            Assert.True(m.Actualizar(id, {"Nombre"}, {"Uno bis"}))
            Assert.Equal("Uno bis", m.DimeNombre(id))
            ' ValorCampo_s and DimeNombre take either a code or an id, and both forms are used
            ' here.
            Assert.Equal("ana", m.ValorCampo_s("C001", "UsuarioModifica"))
            ' The clone is a new row with its own identity value, carrying over the fields of C001
            ' under the new code.
            Dim idClon As Integer = CInt(m.Clonar("C001", "C002"))
            Assert.Equal("Uno bis", m.DimeNombre("C002"))
            Assert.NotEqual(id, idClon)
            Assert.True(m.Anular("C002"))
            ' Of the two records, C002 is annulled, so the "{OmitirAnulados}" filter leaves one.
            Assert.Equal(1, m.DataTable("*", "{OmitirAnulados}").Rows.Count)
            Assert.True(m.Activar("C002"))
            Assert.True(m.Borrar(idClon))
            Assert.False(m.Existe("C002", False))
            ' Borrar writes one row to G_Maestros, the table given to __Conexion in Base, with the
            ' master as Elemento and Borrar as Accion.
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM G_Maestros WHERE Elemento='Clientes' AND Accion='Borrar'"))
        End Using
    End Sub

    <Fact>
    Public Sub LaPantallaDelMaestroListaYFiltra()
        Using b As New Base
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Ferretería"})
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C002", "Panadería"})
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C003", "Pescadería"})
            b.Clientes.Anular("C003")
            Dim f As FMaestro = b.Clientes.WinForm_Maestro(Nothing, "")
            ' FormularioRecienCreado is true for the screen just built, and it is false once the
            ' master hands back the same screen at the assertion below.
            Assert.True(f.FormularioRecienCreado)
            Assert.True(f.CargarFormulario())
            ' Three records were created and one was annulled, and the list leaves out the
            ' annulled one, so it shows two.
            Assert.Equal(2, f.StrGrid.DimeDT.Rows.Count)
            ' The search filter takes effect at RellenaLista(True), and only 'Panadería' matches
            ' 'Pan%', so C002 is selected.
            f.FiltroBusqueda = "Nombre LIKE 'Pan%'"
            f.RellenaLista(True)
            Assert.Equal("C002", f.DimeCodigoSeleccionado())
            Assert.Same(f, b.Clientes.WinForm_Maestro(Nothing, ""))
            Assert.False(f.FormularioRecienCreado)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub UnMaestroSinPermisoNoCreaNiBorra()
        Using b As New Base
            ' As the assertions show, True in the last argument takes the action away and False
            ' gives it back. Borrar is taken from the signed-in user, Crear is taken from every
            ' profile ("*"), and Crear is then given back to this user alone.
            b.Cnx.Identificacion.AsignarPermiso("Clientes", "Borrar", 0, "M_Clientes", __PermisosEntidades.TiposEntidades.Usuarios, 0, "ana", True)
            b.Cnx.Identificacion.AsignarPermiso("Clientes", "Crear", 0, "M_Clientes", __PermisosEntidades.TiposEntidades.Perfiles, -1, "*", True)
            b.Cnx.Identificacion.AsignarPermiso("Clientes", "Crear", 0, "M_Clientes", __PermisosEntidades.TiposEntidades.Usuarios, 0, "ana", False)
            Dim m = b.NuevoMaestroClientes()
            Assert.False(m.TienePermiso(__Maestro.Acciones.Borrar))
            ' The user's own row wins over the row for every profile.
            Assert.True(m.TienePermiso(__Maestro.Acciones.Crear))
            Dim id As Integer = CInt(m.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"}))
            ' Without permission, Borrar returns False instead of throwing, and the record stays.
            Assert.False(m.Borrar(id))
            Assert.True(m.Existe(id, False))
            ' Another user of the same profile gets the row for all profiles.
            Dim luis = b.Identificacion("luis").PermisosMaestro("Clientes")
            Assert.False(luis.crear)
            Assert.True(luis.borrar)
        End Using
    End Sub

    <Fact>
    Public Sub CondicionYCodigos()
        Using b As New Base
            Dim m = b.Clientes
            ' A string code is quoted with its apostrophe doubled (C'1 becomes 'C''1'), while an
            ' integer gives an unquoted condition on the id field.
            Assert.Equal("Codigo='C''1'", m.Condicion("C'1"))
            Assert.Equal("IdCliente=7", m.Condicion(7))
            ' With an empty table the new code is "000001"; after A009 it is A010, so the numeric
            ' tail goes up by one and keeps its prefix and width.
            Assert.Equal("000001", m.NuevoCodigo())
            m.Nuevo({"Codigo", "Nombre"}, {"A009", "x"})
            Assert.Equal("A010", m.NuevoCodigo())
            ' An empty condition throws instead of updating every row.
            Assert.Throws(Of Exception)(Sub() m.ActualizarRegistro_C("", {"Nombre"}, {"y"}))
            m.Nuevo({"Codigo", "Nombre"}, {"A010", "y"})
            ' More records than the maximum: nothing is written.
            Assert.Throws(Of Exception)(Sub() m.ActualizarRegistro_C("0=0", {"Nombre"}, {"z"}, Nothing, "", False, False, True, 1))
            Assert.Equal("y", m.DimeNombre("A010"))
        End Using
    End Sub

    <Fact>
    Public Sub LaCondicionDeFilaLimitaLasListasPeroNoElNuevoCodigo()
        Using b As New Base
            Dim m = b.Clientes
            m.Nuevo({"Codigo", "Nombre"}, {"A001", "Uno"})
            m.Nuevo({"Codigo", "Nombre"}, {"A002", "Dos"})
            ' The row condition cuts both lists to A001, but NuevoCodigo still sees A002 and
            ' proposes A003.
            m.RlsCondicion = "Codigo='A001'"
            Assert.Equal(1, m.DataTable_CodigoNombre("").Rows.Count)
            Assert.Equal(1, m.DataTable("Codigo,Nombre", "", "", False, True).Rows.Count)
            Assert.Equal("A003", m.NuevoCodigo())
        End Using
    End Sub

    <Fact>
    Public Sub LaCondicionDeUnCodigoDeDosCamposTomaElValorDeCadaCampo()
        Using b As New Base
            b.Sql("CREATE TABLE T_Lineas (Pedido VARCHAR(10), Linea VARCHAR(10), Orden INT)")
            ' The code is made of two fields, "Pedido,Linea", and no id field is given.
            Dim m As New __Maestro(b.Cnx, "Lineas", __Maestro.Crear_DD("T_Lineas", "L", "", "Pedido,Linea", "", "", "", "", "", "", "", "", False, 0))
            Dim campos = {"Pedido", "Linea", "Orden"}
            Dim valores As Object() = {"P1", "b", 2}
            ' DimeCondicion takes the values of the code fields from the two arrays and joins them
            ' with AND. It also removes those fields from campos, which leaves only Orden, as the
            ' next assertion checks.
            Assert.Equal("Pedido='P1' AND Linea='b'", m.DimeCondicion(campos, valores, ""))
            Assert.Equal({"Orden"}, campos)
        End Using
    End Sub

    <Fact>
    Public Sub OrdenDentroDelGrupo()
        Using b As New Base
            b.Sql("CREATE TABLE T_Lineas (Pedido VARCHAR(10), Linea VARCHAR(10), Orden INT)")
            Dim m As New __Maestro(b.Cnx, "Lineas", __Maestro.Crear_DD("T_Lineas", "L", "", "Pedido,Linea", "", "", "", "", "", "", "", "", False, 0))
            m.CampoOrden = "Orden"
            ' Lines b and c share order 2 within group P1, and a has 5.
            b.Sql("INSERT INTO T_Lineas VALUES ('P1','a',5)") : b.Sql("INSERT INTO T_Lineas VALUES ('P1','b',2)") : b.Sql("INSERT INTO T_Lineas VALUES ('P1','c',2)")
            Assert.True(m.AumentarOrden("P1,b"))
            Dim orden = b.Db.DataTable("SELECT Linea, Orden FROM T_Lineas ORDER BY Linea").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString)
            ' The result matches numbering the group 1 to 3 by Orden (b, c, a) and then moving b
            ' one place down, past c. The code is passed as its field values joined by a comma.
            Assert.Equal("a:3,b:2,c:1", String.Join(",", orden))
            ' c now has order 1 and cannot go lower, so ReducirOrden returns False.
            Assert.False(m.ReducirOrden("P1,c"))
        End Using
    End Sub

    <Fact>
    Public Sub LaPantallaDeEdicionCreaYModifica()
        Using b As New Base
            Dim m = b.Clientes
            m.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            Dim propuesto As String = ""
            ' The edit screen is modal: a timer fills it in once it is shown, as the user would.
            Dim rellenar = Sub(nombre As String)
                               Dim t As New Timer With {.Interval = 100}
                               AddHandler t.Tick, Sub()
                                                      Dim fe As FEdicion = m.WinForm_Edicion
                                                      If fe Is Nothing OrElse Not fe.Visible Then Return
                                                      t.Stop()
                                                      ' propuesto keeps the code the edit screen proposed
                                                      ' before the test changes anything.
                                                      propuesto = fe.DimeControl("Codigo").Text
                                                      fe.DimeControl("Nombre").Text = nombre
                                                      fe.StrLayout.HayCambios = True
                                                      fe.StrLayout.PulsarAceptar()
                                                  End Sub
                               t.Start()
                           End Sub
            Dim id As Integer = -1
            rellenar("Dos")
            ' id goes in as -1 and comes back holding the new record's id. The proposed code C002
            ' follows the existing C001.
            Assert.Equal(DialogResult.OK, m.WinPantallaNuevo(id))
            Assert.Equal("C002", propuesto)
            Assert.Equal("C002", m.DimeCodigo(id))
            Assert.Equal("Dos", m.DimeNombre(id))
            rellenar("Uno bis")
            Dim codigo As String = "C001"
            ' The code is passed through a variable, the same way WinPantallaNuevo receives id.
            Assert.Equal(DialogResult.OK, m.WinPantallaEditar(codigo))
            Assert.Equal("Uno bis", m.DimeNombre("C001"))
            Assert.Equal("ana", m.ValorCampo_s("C001", "UsuarioModifica"))
        End Using
    End Sub

    <Fact>
    Public Sub ExportarEImportarXmlSinRepetirCodigos()
        Using b As New Base
            Dim m = b.Clientes
            m.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            m.Nuevo({"Codigo", "Nombre"}, {"C002", "Dos"})
            Dim dt As DataTable = m.DataTable("*", "")
            ' The table is given the master's table name before it is written to the file that
            ' ImportarXml reads.
            dt.TableName = "T_Clientes"
            Dim archivo As String = IO.Path.GetTempFileName
            dt.WriteXml(archivo, XmlWriteMode.WriteSchema)
            Assert.True(m.Borrar("C002"))
            ' Only C002, which was deleted, is inserted; C001 already exists and is not repeated,
            ' and a second import adds nothing.
            Assert.Equal(1, m.ImportarXml(archivo))
            Assert.Equal("Dos", m.DimeNombre("C002"))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM T_Clientes WHERE Codigo='C001'"))
            Assert.Equal(0, m.ImportarXml(archivo))
            IO.File.Delete(archivo)
        End Using
    End Sub

    <Fact>
    Public Sub LosGruposFiltranLaLista()
        Using b As New Base
            Dim m = b.Clientes
            m.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            m.Nuevo({"Codigo", "Nombre"}, {"C002", "Dos"})
            m.Grupos.TiposGrupos.Nuevo({"TipoGrupo", "Nombre", "Maestro"}, {"ZONA", "Zona", "Clientes"})
            m.Grupos.Nuevo({"TipoGrupo", "Grupo", "Nombre", "Orden"}, {"ZONA", "NORTE", "Norte", 1})
            ' AsignarGrupo returns how many records it newly put into the group.
            Assert.Equal(1, m.Grupos.AsignarGrupo("ZONA", "NORTE", {"C002"}))
            ' A record is in a group once.
            Assert.Equal(0, m.Grupos.AsignarGrupo("ZONA", "NORTE", {"C002"}))
            ' DtGrupos reports, for each group of the type, how many records it holds.
            Assert.Equal("1", m.Grupos.DtGrupos("ZONA").Rows(0)("Registros").ToString)
            Dim f As FMaestro = m.WinForm_Maestro(Nothing, "")
            Assert.True(f.CargarFormulario())
            ' Filtering by group type and group leaves only the member, C002.
            Assert.True(m.WinRellenaLista(f.StrGrid, tipoGrupo:="ZONA", grupo:="NORTE"))
            Assert.Equal(1, f.StrGrid.DimeDT.Rows.Count)
            Assert.Equal("C002", f.StrGrid.DimeDT.Rows(0)("Codigo"))
            f.Dispose()
        End Using
    End Sub

End Class
