' Checks the framework's other services against a new Base database: the connection properties
' window, granting and revoking permissions, a two-step workflow, mail through a local SMTP
' server, menus built from paths, directory sign-in through a local LDAP server, master events,
' and listings. The mail and directory servers listen on port 0 and are stopped in Finally, so a
' failed assertion still shuts them down. Temporary files hold the directory's users and the sent
' mail.
Imports System.IO

' The other jobs of the framework: connection properties, permissions window, workflows, mail
' settings, menus, Active Directory sign-in, events and listings.
Public Class MarcoTests

    <Fact>
    Public Sub PropiedadesDeLaConexionYEstructura()
        Using b As New Base
            ' The structure checks run by Base create these tables, but they start out empty.
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM UT_Eventos"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM WF_RunStep"))
            Using f As New FConexionPropiedades(b.Cnx)
                f.Show()
                ' Find searches child controls too (True), and "Pruebas" is the name given to the
                ' database object in Base.
                Assert.Equal("Pruebas", CType(f.Controls.Find("LNombre", True)(0), Control).Text)
                Assert.Contains("ana", CType(f.Controls.Find("LUsuario", True)(0), Control).Text)
                Assert.DoesNotContain("NO CONECTADO", f.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub VentanaDePermisosConcedeYRevoca()
        Using b As New Base
            Dim ident = b.Cnx.Identificacion
            Using f As New FrmPermisos(ident, "Clientes", "Borrar", 0, "M_Clientes")
                f.Show()
                ' The query lists the permission rows for Borrar on M_Clientes; there are none
                ' before the grant and one after it.
                Dim sqlUsuarios As String = ident.DimeSqlListaPermisos("", "Borrar", 0, "M_Clientes", True, True)
                Assert.Equal(0, b.Db.DataTable(sqlUsuarios).Rows.Count)
                ident.AsignarPermiso("Clientes", "Borrar", 0, "M_Clientes", __PermisosEntidades.TiposEntidades.Usuarios, 0, "luis", True)
                Dim dt = b.Db.DataTable(sqlUsuarios)
                Assert.Equal(1, dt.Rows.Count)
                ' The row restricts only the other user, so the signed-in user keeps the
                ' permission.
                Assert.False(b.Identificacion("luis").TienePermiso("Borrar", 0, "M_Clientes"))
                Assert.True(ident.TienePermiso("Borrar", 0, "M_Clientes"))
                ' The IdPermiso taken from the listed row is revoked, which gives the permission
                ' back to the other user.
                Assert.True(ident.PermisosEntidades.RevocarPermiso(CInt(dt.Rows(0)("IdPermiso"))))
                Assert.True(b.Identificacion("luis").TienePermiso("Borrar", 0, "M_Clientes"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub UnWorkflowSeIniciaEjecutaYTermina()
        Using b As New Base
            Dim wf = b.Cnx.WF
            Dim id As Integer = CInt(b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"}))
            Dim idWf As Integer = CInt(wf.WF_Evdebex.Nuevo({"WF", "Nombre", "Maestro", "Desencadenador", "MaxEjec"}, {"ALTA", "Alta", "M_Clientes", "Menu", 1}))
            Dim s1 As Integer = CInt(wf.WF_EvdebexStep.Nuevo({"IdWF", "Nombre", "Tipo"}, {idWf, "Revisar", "Tarea"}))
            Dim s2 As Integer = CInt(wf.WF_EvdebexStep.Nuevo({"IdWF", "Nombre", "Tipo"}, {idWf, "Aprobar", "Tarea"}))
            ' The join makes Aprobar follow Revisar, so finishing the first task leaves the second
            ' one pending.
            wf.WF_EvdebexJoin.Nuevo({"IdStepIni", "IdStepFin"}, {s1, s2})
            ' {IdCliente} is replaced with the record's id when the action runs.
            wf.WF_EvdebexAccion.Nuevo({"IdStep", "Nombre", "Accion"}, {s2, "Marcar", "UPDATE T_Clientes SET Observaciones='aprobado' WHERE IdCliente={IdCliente}"})
            ' Entries and exits are calculated before the workflow is offered for the record or
            ' started.
            Assert.True(wf.CalcularEntradasYSalidas(idWf))
            Assert.Equal(1, wf.DT_WfPendientesIniciar(b.Clientes, id, "").Rows.Count)
            Dim idRunStep As Integer
            ' IniciarWF returns the first run step's id through idRunStep.
            Assert.True(wf.WF_Run.IniciarWF(idWf, id, "", idRunStep, True))
            Assert.True(wf.WF_RunSep.EjecutarTarea(idRunStep, b.Clientes))
            Dim pendiente = wf.DT_WfTareasPendientes(b.Clientes, id, "", False)
            Assert.Equal(1, pendiente.Rows.Count)
            ' Running the second step carries out its action, which sets Observaciones on the
            ' record.
            Assert.True(wf.WF_RunSep.EjecutarTarea(CInt(pendiente.Rows(0)("IdRunStep")), b.Clientes))
            Assert.Equal("aprobado", b.Clientes.ValorCampo_s(id, "Observaciones"))
            Assert.Equal(1, wf.DT_WfFinalizados(b.Clientes, id, "").Rows.Count)
            ' MaxEjec 1: a finished run leaves nothing to start, and a run step cannot run twice.
            Assert.Equal(0, wf.DT_WfPendientesIniciar(b.Clientes, id, "").Rows.Count)
            Assert.Throws(Of Exception)(Function() wf.WF_RunSep.EjecutarTarea(idRunStep, b.Clientes))
        End Using
    End Sub

    <Fact>
    Public Sub CorreoConElSmtpDelUsuario()
        Dim carpeta As String = Path.Combine(Path.GetTempPath, "NorsaNia.Tests." & Guid.NewGuid.ToString("N"))
        ' Port 0 lets the system pick a free port, which smtp.Port then reports.
        Dim smtp As New SmtpStandIn.SmtpServer(carpeta, 0)
        smtp.Start()
        Try
            Using b As New Base
                Dim mm As New __MailManager(b.Cnx)
                Dim registros = b.Db.DataTable("SELECT 'C001' AS Codigo, 'Uno' AS Nombre")
                ' Without an SMTP server for the user nothing is sent.
                Assert.ThrowsAny(Of Exception)(Function() mm.EnviarRegistros("Clientes", "x@correo.example", "Clientes", registros))
                ' The SMTP row points at the local server and is linked to the signed-in user
                ' through MailUsuarios.
                Dim idSmtp As Integer = CInt(mm.Smtp.Nuevo({"SMTP_Email", "SMTP_Servidor", "SMTP_Puerto", "SMTP_Anonimo"}, {"ana@correo.example", "127.0.0.1", smtp.Port, True}))
                mm.MailUsuarios.Nuevo({"Usuario", "IdSmtp", "Maestro", "Orden"}, {"ana", idSmtp, "", 1})
                mm.Firmas.Nuevo({"Nombre", "Usuario", "Firma", "Orden"}, {"F1", "ana", "Ana, oficina", 1})
                Assert.True(mm.EnviarRegistros("Clientes", "x@correo.example", "Clientes", registros))
                ' Single requires that exactly one message file was written to the folder.
                Dim eml As String = File.ReadAllText(Directory.GetFiles(carpeta).Single)
                Assert.Contains("ana@correo.example", eml)
                Assert.Contains("x@correo.example", eml)
            End Using
        Finally
            smtp.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub MenusGeneradosPorRutaYEliminados()
        Dim ms As New MenuStrip
        Dim fijo = ms.Items.Add("Archivo")
        ' '-' separates the levels: the existing Archivo is reused, Informes is created under it,
        ' and {1} puts a separator before Ventas, so the separator sits at index 0 and the item at
        ' index 1.
        Dim item = __Menu.__GeneraMenu(ms, "Inf", "Archivo-Informes-{1}.Ventas", "")
        Assert.Equal("Ventas", item.Text)
        Dim informes = DirectCast(DirectCast(fijo, ToolStripMenuItem).DropDownItems(0), ToolStripMenuItem)
        Assert.Equal("Informes", informes.Text)
        Assert.IsType(Of ToolStripSeparator)(informes.DropDownItems(0))
        Assert.Same(item, informes.DropDownItems(1))
        ' "archivo" finds the existing Archivo item despite the different case, and the new item
        ' hangs from it.
        Assert.Same(fijo, __Menu.__GeneraMenu(ms, "Inf", "archivo~X", "").OwnerItem)
        ' Removing the "Inf" menus also removes Informes, which was created on the way, and leaves
        ' Archivo on its own with no entries.
        Assert.True(__Menu.__EliminarMenus(ms, "Inf"))
        Assert.Single(ms.Items)
        Assert.Empty(DirectCast(fijo, ToolStripMenuItem).DropDownItems)
    End Sub

    <Fact>
    Public Sub InicioDeSesionEnElDirectorioActivo()
        Dim usuarios As String = Path.GetTempFileName
        ' Each line of the directory file is user:password:employee id.
        File.WriteAllText(usuarios, "ana:secreta:E042" & vbLf)
        Dim ldap As New ActiveDirectoryStandIn.LdapServer(usuarios, 0)
        ldap.Start()
        Try
            ' An empty user means Base starts with nobody signed in.
            Using b As New Base("")
                Dim ident = b.Identificacion("")
                ident.DominioConfig = "127.0.0.1:" & ldap.Port
                Assert.True(ident.Autenticar("ana", "secreta"))
                ' The directory line carries no name, so Nombre comes from the Descripcion column
                ' of the users table.
                Assert.Equal("E042", ident.Usuario.EmpleadoAD)
                Assert.Equal("Ana", ident.Usuario.Nombre)
                Assert.False(ident.Autenticar("ana", "mala"))
                ' A failed attempt clears the authenticated state left by the earlier success.
                Assert.False(ident.Usuario.Autenticado)
                ' Known to the directory but not to the users table: refused.
                File.AppendAllText(usuarios, "pepe:p:E1" & vbLf)
                Assert.False(ident.Autenticar("pepe", "p"))
            End Using
        Finally
            ldap.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LosEventosDelMaestroSeEjecutanConSusCampos()
        Using b As New Base
            b.Cnx.Eventos_P.Nuevo({"Tipo", "Desencadenador", "Nombre", "Accion", "Orden"},
                                  {"M_Clientes", "CrearDespues", "Mayúsculas", "UPDATE T_Clientes SET Nombre=UPPER(Nombre) WHERE Codigo={Codigo}", 1})
            b.Cnx.Eventos_P.Nuevo({"Tipo", "Desencadenador", "Nombre", "Accion", "Condicion", "Orden"},
                                  {"M_Clientes", "CrearDespues", "Marca", "UPDATE T_Clientes SET Orden=9 WHERE Codigo={Codigo}", "{Codigo}='X'", 2})
            ' The two events fire in order after the record is created.
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "uno o'dos"})
            ' The first event upper-cases the name, so {Codigo} must be substituted as a quoted
            ' value, because the action writes it without quotes.
            Assert.Equal("UNO O'DOS", b.Clientes.DimeNombre("C001"))
            ' The second event's condition is false for C001, so its update does not run and Orden
            ' stays NULL, which reads back as "".
            Assert.Equal("", b.Clientes.ValorCampo_s("C001", "Orden"))
        End Using
    End Sub

    <Fact>
    Public Sub UnListadoDaLaListaDelMaestro()
        Using b As New Base
            ' Base does not create the listings table, so this test creates it itself.
            b.Sql("CREATE TABLE D_Listados (Codigo VARCHAR(10) PRIMARY KEY, Nombre VARCHAR(50), Tipo VARCHAR(10), Usuario VARCHAR(20), Perfil VARCHAR(20), ISql TEXT, Orden INT, " &
                  "UsuarioCrea VARCHAR(20), FechaCrea DATETIME, UsuarioModifica VARCHAR(20), FechaModifica DATETIME, UsuarioAnulacion VARCHAR(20), FechaAnulacion DATETIME, Observaciones TEXT)")
            ' {Usuario} in the listing's SQL is replaced with the signed-in user, so L1 finds
            ' C001, which that user created.
            b.Cnx.Listados.Nuevo({"Codigo", "Nombre", "Tipo", "ISql", "Usuario"}, {"L1", "Míos", "M_Clientes", "SELECT Codigo FROM T_Clientes WHERE UsuarioCrea='{Usuario}'", ""})
            b.Cnx.Listados.Nuevo({"Codigo", "Nombre", "Tipo", "ISql", "Usuario"}, {"L2", "De Luis", "M_Clientes", "SELECT 1", "luis"})
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            Dim f As FMaestro = b.Clientes.WinForm_Maestro()
            f.CargarFormulario()
            Dim combo As DevExpress.XtraBars.BarEditItem = Nothing
            For Each i As DevExpress.XtraBars.BarItem In f.Z_BarManager.Items
                If i.Name = "CoLista" Then combo = DirectCast(i, DevExpress.XtraBars.BarEditItem)
            Next
            Dim items = DirectCast(combo.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox).Items
            Assert.Equal(3, items.Count)
            ' Choosing a listing by its "code: name" text replaces the grid with the listing's
            ' result: one row and a single column, Codigo.
            combo.EditValue = "L1: Míos"
            Assert.Equal(1, f.StrGrid.DimeDT.Rows.Count)
            Assert.Equal(1, f.StrGrid.DimeDT.Columns.Count)
            f.Dispose()
        End Using
    End Sub

End Class
