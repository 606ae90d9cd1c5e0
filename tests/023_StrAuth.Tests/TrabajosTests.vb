''' <summary>One test a job of StrAuth, each from where the program starts it.</summary>
Public Class TrabajosTests

    <Fact>
    Public Sub InicioDeSesion_RechazaLaContrasenaMalaYEntraConLaBuena()
        ' The empty user name makes Base build the database but sign no one in, so the test drives
        ' the sign-in itself.
        Using b As New Base("")
            ' The four answers are used in order, one by each modal window with a text box. The
            ' second answer is a wrong password, so one rejection message appears before the later
            ' answers sign in.
            Using c As New Cerrador("ADMIN", "mala", "ADMIN", "admin")
                ' The parameterless constructor runs the interactive sign-in, which the Cerrador
                ' answers.
                Dim a As New __Auth()
                Assert.True(a.Autenticado)
                Assert.True(a.EsAdministrador)
                Assert.Equal("StrAuth", a.Aplicacion)
                Assert.Equal("PRO", a.Entorno)
                Assert.Equal("ADMIN", a.Perfil)
                Assert.Contains(c.Vistos, Function(v) v.Contains("Usuario o contraseña incorrectos"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub VentanaPrincipal_BotonesDeAplicacionYMenuDeLaPrimera()
        Using b As New Base
            Dim f = b.Principal()
            Dim apps = CType(Miembro(f, "RPG_Aplicaciones"), DevExpress.XtraBars.Ribbon.RibbonPageGroup)
            ' The ribbon group holds one button per application, in this order.
            Assert.Equal({"StrAuth", "ValroLio", "CalriRia"}, apps.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item.Caption))
            Assert.Equal("Principal|  Usuarios", Menu(Acordeon(f)))
            Assert.Equal("Perfil: ADMIN", CType(Miembro(f, "BSI_Perfil"), DevExpress.XtraBars.BarStaticItem).Caption)
        End Using
    End Sub

    <Fact>
    Public Sub CambioDeAplicacion_MenuDeLaOtra()
        Using b As New Base
            Dim f = b.Principal()
            Dim apps = CType(Miembro(f, "RPG_Aplicaciones"), DevExpress.XtraBars.Ribbon.RibbonPageGroup)
            ' The second button switches the accordion's Auth to ValroLio; Pausa lets the switch
            ' and the menu rebuild finish.
            apps.ItemLinks(1).Item.PerformClick()
            Pausa()
            Assert.Equal("ValroLio", Acordeon(f).Auth.Aplicacion)
            Assert.Equal("Principal|  Jornadas", Menu(Acordeon(f)))
        End Using
    End Sub

    ' Each application's button opens its session on its own settings (ValroLio_PRO.ini,
    ' StrTrazabilidad_PRO.ini): ValroLio's Jornadas lists the workdays of its database; CalriRia's
    ' button (its AssemblyName StrTrazabilidad) shows CalriRia's branches.
    <Fact>
    Public Sub BotonesDeAplicacion_CadaUnaEnSuBaseDeDatos()
        Using b As New Base
            ' Deleting the file gives ValroLio a fresh database with two workday rows. The
            ' connection is closed so that the program opens its own session.
            IO.File.Delete(IO.Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), "ValroLio.db"))
            Dim v As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=ValroLio", "ValroLio")
            v.EjecutarSql("CREATE TABLE RH_JORNADAS (IdJornada int, Empleado varchar(20), Fecha datetime)", False)
            v.EjecutarSql("INSERT INTO RH_JORNADAS (IdJornada, Empleado, Fecha) VALUES (1, 'E001', '2026-12-14'), (2, 'E002', '2026-12-14')", False)
            v.Conexion.Close()
            Dim f = b.Principal()
            Dim apps = CType(Miembro(f, "RPG_Aplicaciones"), DevExpress.XtraBars.Ribbon.RibbonPageGroup)
            apps.ItemLinks(1).Item.PerformClick()
            Pausa()
            Assert.Equal("ValroLio", Acordeon(f).Auth.DB.Info.Database)
            Acordeon(f).Auth.LanzarFormulario(b.IdRama("Jornadas"))
            Pausa()
            ' The Jornadas list shows both rows, so it read ValroLio's database, not Sistema.
            Assert.Equal(2, Filas(f.MdiChildren.Single(Function(c) c.Text = "Jornadas")))
            apps.ItemLinks(2).Item.PerformClick()
            Pausa()
            ' The third button opens CalriRia on the database Empresa1.
            Assert.Equal("CalriRia|Empresa1", Acordeon(f).Auth.Aplicacion & "|" & Acordeon(f).Auth.DB.Info.Database)
            Assert.Equal("Principal|  Articulos", Menu(Acordeon(f)))
        End Using
    End Sub

    <Fact>
    Public Sub RamaSql_MuestraElListadoYQuedaAuditada()
        Using b As New Base
            Dim f = b.Principal()
            Acordeon(f).Auth.LanzarFormulario(b.IdRama("Usuarios"))
            Pausa()
            Dim lista = f.MdiChildren.Single(Function(c) c.Text = "Usuarios")
            Assert.Equal(1, Filas(lista))
            ' The audit row stores path, user, profile, environment and application. IdFormulario
            ' is 0 because an SQL branch runs no form.
            Assert.Equal("Usuarios|ADMIN|ADMIN|PRO|StrAuth|0", b.Valor("SELECT Ruta || '|' || Usuario || '|' || Perfil || '|' || Entorno || '|' || Aplicacion || '|' || IdFormulario FROM S_AuditoriaRamas"))
        End Using
    End Sub

    <Fact>
    Public Sub RamaDeFormulario_CreaLaClasePorReflexionYLlamaAlMetodo()
        Using b As New Base
            Dim f = b.Principal()
            Dim a = Acordeon(f).Auth
            Dim idF = CInt(a.Formularios.Nuevo({"IdAplicacion", "Nombre", "Assembly", "Clase", "Metodo"}, {a.IdAplicacion, "Entornos", "StrAuth.exe", "StrAuth.__Entornos", "WinPantallaMaestro"}))
            ' The new branch is top level (parent 0) and opens as an MDI child.
            Dim idR = CInt(a.Ramas.Nuevo({"IdArbol", "Nombre", "IdFormulario", "IdRamaPadre", "Orden", "MDI"}, {1, "Entornos del sistema", idF, 0, 2, True}))
            ' Reads WinPantallaMaestro's signature and stores one branch parameter per argument,
            ' in order: a Form, then a String.
            a.Ramas.TratamientoParametros(idR)
            Assert.Equal("System.Windows.Forms.Form|System.String", b.Valor("SELECT GROUP_CONCAT(Tipo, '|') FROM (SELECT Tipo FROM S_ParametrosRama WHERE IdRama = " & idR & " ORDER BY Orden)"))
            a.LanzarFormulario(idR)
            Pausa()
            Dim maestro = f.MdiChildren.Single(Function(c) c.Text = "Entornos del sistema")
            ' The branch creates __Entornos by reflection and calls its method; the master that
            ' opens lists the one seeded environment, and the audit row keeps the form id.
            Assert.Equal(1, Filas(maestro))
            Assert.Equal(CStr(idF), b.Valor("SELECT IdFormulario FROM S_AuditoriaRamas WHERE IdRama = " & idR))
        End Using
    End Sub

    <Fact>
    Public Sub Administracion_UnUsuarioConPerfilVeSoloLasRamasDeSusRoles()
        Using b As New Base
            Dim a = b.Auth
            ' Builds the chain user → profile → role → branch: the new user gets profile OFI in
            ' the current environment, OFI holds role CONSULTA, and CONSULTA is linked to the new
            ' Roles branch.
            Dim idU = a.Usuarios.Nuevo({"Usuario", "Password", "Nombre"}, {"PEPE", "pepe", "Pepe"})
            Dim idP = a.PerfilesAplicacion.Nuevo({"IdAplicacion", "Perfil", "Nombre"}, {a.IdAplicacion, "OFI", "Oficina"})
            Dim idRol = a.Roles.Nuevo({"IdAplicacion", "Rol", "Nombre"}, {a.IdAplicacion, "CONSULTA", "Consulta"})
            a.RolesPerfil.Nuevo({"IdPerfilAplicacion", "IdRol"}, {idP, idRol})
            a.Ramas.Nuevo({"IdArbol", "Nombre", "IdRamaPadre", "TipoAccion", "Accion", "Orden"}, {1, "Roles", 0, "SQL", "SELECT * FROM S_Roles", 2})
            a.RamasRol.Nuevo({"IdRol", "IdRama"}, {idRol, b.IdRama("Roles")})
            a.PerfilesUsuario.Nuevo({"IdUsuario", "IdEntorno", "IdAplicacion", "IdPerfilAplicacion"}, {idU, a.IdEntorno, a.IdAplicacion, idP})
            ' The administrator sees every branch, including the new one.
            Assert.Equal("Principal|  Usuarios|  Roles", Menu(Acordeon(b.Principal())))

            ' The command-line mode signs the user in by name, with no password window.
            Dim pepe As New __Auth(Nothing, __Identificacion.ModosInicio.LineaComandos, "PEPE")
            Assert.False(pepe.EsAdministrador)
            Assert.Equal("OFI", pepe.Perfil)
            Dim f = b.Principal(pepe)
            Assert.Equal("Principal|  Roles", Menu(Acordeon(f)))
            ' The user sees only the branch of their role, and the users button is disabled
            ' because they are not an administrator.
            Assert.False(CType(Miembro(f, "BBI_Usuarios"), DevExpress.XtraBars.BarItem).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RamasDeUnRol_SeQuitanYSeDanEnSuVentana()
        Using b As New Base
            ' Shown through Mostrar, so the window is closed when Base is disposed.
            Dim f = CType(b.Mostrar(New RalvaVel.frmAdminRamas(b.Auth)), RalvaVel.frmAdminRamas)
            CType(Miembro(f, "LUE_Roles"), DevExpress.XtraEditors.SearchLookUpEdit).ItemIndex = 0     ' GENERAL, the only role of StrAuth
            Pausa()
            Dim arbol = CType(Miembro(f, "TreeListRamas"), DevExpress.XtraTreeList.TreeList)
            Dim usuarios = arbol.Nodes(0).Nodes(0)
            ' Column 1 holds the branch name. Check tells whether the branch is linked to the
            ' chosen role.
            Assert.Equal("Usuarios", usuarios(1))
            Assert.Equal(True, usuarios("Check"))
            ' Unchecking and saving removes the link; the confirmation message is recorded and
            ' closed.
            usuarios("Check") = False
            Using c As New Cerrador
                CType(Miembro(f, "Bt_Guardar"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                Pausa()
                Assert.Contains(c.Vistos, Function(v) v.Contains("Ramas guardadas para ese ROL"))
            End Using
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM S_RamasRol WHERE IdRama = " & b.IdRama("Usuarios")))
            usuarios("Check") = True
            Using c As New Cerrador
                CType(Miembro(f, "Bt_Guardar"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                Pausa()
            End Using
            ' Checking it again and saving creates a new link, marked as generated from this
            ' window.
            Assert.Equal("Generado desde frmAdminRamas", b.Valor("SELECT Observacion FROM S_RamasRol WHERE IdRama = " & b.IdRama("Usuarios")))
        End Using
    End Sub

    <Fact>
    Public Sub RamasDeUnRol_SeGuardanParaElRolElegidoEnLaLista()
        Using b As New Base
            b.Sql("INSERT INTO S_Roles (IdAplicacion, Rol, Nombre) VALUES (" & b.Auth.IdAplicacion & ", 'SUPERV', 'Supervisor')")
            Dim f = CType(b.Mostrar(New RalvaVel.frmAdminRamas(b.Auth)), RalvaVel.frmAdminRamas)
            Dim roles = CType(Miembro(f, "LUE_Roles"), DevExpress.XtraEditors.SearchLookUpEdit)
            Dim lista = roles.Controls.OfType(Of ComboBox).Single     ' the role chosen in the box, as with the mouse
            ' The role is chosen through the combo box inside the lookup, the way the mouse
            ' chooses it.
            lista.SelectedIndex = lista.Items.IndexOf("SUPERV")
            Pausa()
            Dim usuarios = CType(Miembro(f, "TreeListRamas"), DevExpress.XtraTreeList.TreeList).Nodes(0).Nodes(0)
            ' The new role has no branches yet, so Usuarios starts unchecked.
            Assert.Equal(False, usuarios("Check"))
            usuarios("Check") = True
            Using c As New Cerrador
                CType(Miembro(f, "Bt_Guardar"), DevExpress.XtraEditors.SimpleButton).PerformClick()
                Pausa()
            End Using
            ' After saving, the box still shows SUPERV, and the link was stored for SUPERV, not
            ' for GENERAL.
            Assert.Equal("SUPERV", roles.Text)
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM S_RamasRol RR JOIN S_Roles R ON R.IdRol = RR.IdRol WHERE R.Rol = 'SUPERV' AND RR.IdRama = " & b.IdRama("Usuarios")))
        End Using
    End Sub

    <Fact>
    Public Sub Parametros_ElValorMasConcretoYElQueSeCreaParaTodos()
        Using b As New Base
            Dim a = b.Auth
            ' "*" creates a user and a profile that stand for any user and any profile.
            Dim todos = a.Usuarios.Nuevo({"Usuario", "Nombre"}, {"*", "Todos"})
            Dim cualquiera = a.PerfilesAplicacion.Nuevo({"IdAplicacion", "Perfil", "Nombre"}, {a.IdAplicacion, "*", "Cualquiera"})
            ' One value applies to any user with the current profile (2), the other to the current
            ' user with any profile (3). The lookup returns 3, so the row naming the user itself
            ' wins over the one naming the profile.
            a.Parametros.Nuevo({"IdAplicacion", "IdUsuario", "IdPerfilAplicacion", "Parametro", "Valor"}, {a.IdAplicacion, todos, a.IdPerfilAplicacion, "Copias", "2"})
            a.Parametros.Nuevo({"IdAplicacion", "IdUsuario", "IdPerfilAplicacion", "Parametro", "Valor"}, {a.IdAplicacion, a.IdUsuarioParaPermisos, cualquiera, "Copias", "3"})
            Assert.Equal("3", a.Parametros.DimeValorParametro("Copias"))
            ' An unknown parameter gives an empty string.
            Assert.Equal("", a.Parametros.DimeValorParametro("Impresora"))
            ' With True and a default, the default is returned and also stored, so a later plain
            ' lookup finds PDF.
            Assert.Equal("PDF", a.Parametros.DimeValorParametro("Impresora", True, "PDF"))
            Assert.Equal("PDF", a.Parametros.DimeValorParametro("Impresora"))
            ' The created row is stored for the "*" user and the "*" profile, so it applies to
            ' everyone.
            Assert.Equal(todos.ToString & "|" & cualquiera.ToString, b.Valor("SELECT IdUsuario || '|' || IdPerfilAplicacion FROM S_Parametros WHERE Parametro = 'Impresora'"))
        End Using
    End Sub

    <Fact>
    Public Sub DiccionarioDelSistema_MuestraSusTablas()
        Using b As New Base
            Dim f = b.Principal()
            Using c As New Cerrador
                CType(Miembro(f, "BBI_DiccionarioSistema"), DevExpress.XtraBars.BarItem).PerformClick()
                ' The dictionary button opens modal windows. Cerrador records a warning and the
                ' dictionary window, and closes both.
                Pausa()
                Assert.Contains(c.Vistos, Function(v) v.Contains("GENERE LOS OBJETOS DESDE EL DICCIONARIO"))
                Assert.Contains(c.Vistos, Function(v) v.StartsWith("Diccionario de datos"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub GestionDeCambios_LosDeLaAplicacionActual()
        Using b As New Base
            b.Sql("INSERT INTO UT_GestionCambios (Maestro, Asunto, Estado, IdApp) VALUES ('Ramas', 'Nueva rama', 'Pendiente', 1)")
            b.Sql("INSERT INTO UT_GestionCambios (Maestro, Asunto, Estado, IdApp) VALUES ('Jornadas', 'Otro programa', 'Pendiente', 2)")
            Dim f = b.Principal()
            CType(Miembro(f, "BBI_GestionCambios"), DevExpress.XtraBars.BarItem).PerformClick()
            Pausa()
            ' Only the change with IdApp 1, the current application, is listed; the row for
            ' application 2 is left out.
            Assert.Equal(1, Filas(f.MdiChildren.Single(Function(c) c.Text = "Gestión de cambios")))
        End Using
    End Sub

    <Fact>
    Public Sub AuditoriaDeRama_DesdeElMenuDeLaRama()
        Using b As New Base
            Dim f = b.Principal()
            Dim acc = Acordeon(f)
            acc.Auth.LanzarFormulario(b.IdRama("Usuarios"))
            ' Two launches of Usuarios leave two audit rows.
            acc.Auth.LanzarFormulario(b.IdRama("Usuarios"))
            Dim arbol = acc.Controls.OfType(Of TreeView).Single
            Dim nodo = arbol.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "Usuarios")
            Dim punto = New Drawing.Point(nodo.Bounds.Left + 5, nodo.Bounds.Top + 5)
            ' A right click 5 pixels inside the Usuarios node opens that branch's menu.
            acc.Auth.WinMostrarPopUpMenu(New MouseEventArgs(MouseButtons.Right, 1, punto.X, punto.Y, 0))
            CType(Miembro(acc.Auth, "_itemAuditoriaRama"), DevExpress.XtraBars.BarItem).PerformClick()
            Pausa()
            ' The audit entry opens a window titled with the branch id, listing both launches.
            Assert.Equal(2, Filas(f.MdiChildren.Single(Function(c) c.Text.StartsWith("Auditoría Rama " & b.IdRama("Usuarios")))))
        End Using
    End Sub

End Class
