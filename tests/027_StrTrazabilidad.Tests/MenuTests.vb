''' <summary>
''' Session, company and administration, and tasks, messages and utilities, as
''' FMain's own menu items run them: change of user, connection and company, users, parameters,
''' tasks, internal messages, the task scheduler and the check-digit calculators; then the start
''' options that IniciarPrograma ignores and the purchase list an INICIAR: option opens.
''' </summary>
Public Class MenuTests

    ' The sign-in window answered as a user does.

    Private Shared Function Pie(f As Form, panel As String) As String
        ' Pie returns the text of the StatusBarPanel found by name in the form. SBP_Usuario holds
        ' the user and SBP_Info the company code.
        Return DirectCast(Base027.Ctl(f, panel), StatusBarPanel).Text
    End Function

    ''' <summary>
    ''' Checks that a wrong password at sign-in brings the window back, and that the correct one
    ''' then restores ADMIN and EMP1.
    ''' </summary>
    <Fact>
    Public Sub CambiarUsuario_LaContrasenaMalaSeRechaza_YLaBuenaVuelveALaEmpresa()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Dim ventanas = 0
            ' The first action swaps in a second one before answering with the wrong password. The
            ' window that comes back then gets the right one. If the program did not ask again,
            ' ventanas would stay at 1.
            b.Dialogos.Acciones("FrmUsuarioPassword") = Sub(w)
                                                            ventanas += 1
                                                            b.Dialogos.Acciones("FrmUsuarioPassword") = Sub(w2)
                                                                                                            ventanas += 1
                                                                                                            Base027.Entrar(w2, "ADMIN", "admin")
                                                                                                        End Sub
                                                            Base027.Entrar(w, "ADMIN", "malo")
                                                        End Sub
            Base027.Clic(Base027.Ctl(f, "CambiarUsuarioMenuItem"))
            ' The wrong password brings the sign-in window back.
            Assert.Equal(2, ventanas)
            ' After the good password the user is authenticated, and the status bar shows ADMIN
            ' and company EMP1 again.
            Assert.True(b.ST.Core.Identificacion.Usuario.Autenticado)
            Assert.Equal("ADMIN", Pie(f, "SBP_Usuario"))
            Assert.Equal("EMP1", Pie(f, "SBP_Info"))
        End Using
    End Sub

    ''' <summary>
    ''' Checks that the session row written at start gets its Hasta filled when FMain closes.
    ''' </summary>
    <Fact>
    Public Sub CerrarElPrograma_TerminaLaSesionDelUsuario()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' The program's start records the user's session (S_Sesiones).
            Dim id = b.ST.Core.IdSesion
            ' An IdSesion above zero shows that a session row was created at start.
            Assert.True(id > 0)
            ' While the session is open, Hasta reads as an empty string. After Close it must hold
            ' a value.
            Assert.Equal("", SL.__DB.__A_Texto(b.ST.Core.dbComunes.DimeValorCampo("SELECT Hasta FROM S_Sesiones WHERE Id=" & id)))
            f.Close()
            Assert.NotEqual("", SL.__DB.__A_Texto(b.ST.Core.dbComunes.DimeValorCampo("SELECT Hasta FROM S_Sesiones WHERE Id=" & id)))
        End Using
    End Sub

    ''' <summary>
    ''' Checks that cancelling both choosers keeps the same core, and that choosing connection, user
    ''' and company builds a new one on EMP1.
    ''' </summary>
    <Fact>
    Public Sub SeleccionarConexionYEmpresa_ConectaLaElegida_YCancelarNoCambiaNada()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' antes keeps the current core so that identity checks can tell whether a new
            ' connection was made.
            Dim antes = b.ST.Core
            ' Cancelled: the same connection and company stay.
            Base027.Clic(Base027.Ctl(f, "SeleccionarBaseDeDatosToolStripMenuItem"))
            Base027.Clic(Base027.Ctl(f, "SeleccionarEmpresaMenuItem"))
            Assert.Same(antes, b.ST.Core)

            ' The sign-in and company actions are registered inside this one because those windows
            ' only appear after PulsarAceptar accepts the first connection row.
            b.Dialogos.Acciones("FConexionSeleccionar") = Sub(w)
                                                              DirectCast(Base027.Ctl(w, "LV"), ListView).Items(0).Selected = True
                                                              b.Dialogos.Acciones("FrmUsuarioPassword") = Sub(w2) Base027.Entrar(w2, "ADMIN", "admin")
                                                              b.Dialogos.Acciones("FEmpresaSeleccionar") = Sub(w3) Base027.Llamar(w3, "Aceptar")
                                                              Base027.Llamar(w, "PulsarAceptar")
                                                          End Sub
            Base027.Clic(Base027.Ctl(f, "SeleccionarBaseDeDatosToolStripMenuItem"))
            ' A new core object means the connection was rebuilt. ConexionActual 0 matches the
            ' first row selected.
            Assert.NotSame(antes, b.ST.Core)
            Assert.Equal(0, b.ST.ConexionActual)
            Assert.Equal("EMP1", b.ST.Core.Sistema.Empresa.Codigo)

            ' Choosing the company on its own keeps EMP1 in the status bar.
            b.Dialogos.Acciones("FEmpresaSeleccionar") = Sub(w) Base027.Llamar(w, "Aceptar")
            Base027.Clic(Base027.Ctl(f, "SeleccionarEmpresaMenuItem"))
            Assert.Equal("EMP1", Pie(f, "SBP_Info"))
        End Using
    End Sub

    ' Conexión › Propiedades de la empresa shows the company's T_Empresas row (its Nombre box is
    ' TextBox15); a new name is saved with "(F3) Grabar y cerrar" and shown the next time.
    <Fact>
    Public Sub PropiedadesEmpresa_MuestraSuNombre_YGrabaElNuevo()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Dim leidos As New List(Of String)
            ' The first pass reads the stored name and saves the new one with TSB_Grabar. The
            ' second pass, with Nothing, only reads and closes. leidos therefore holds the old
            ' name, then the new one.
            For Each nuevo In {"Carnicas del Norte SL", Nothing}
                b.Dialogos.Acciones("FEmpresa") = Sub(w)
                                                      leidos.Add(Base027.Ctl(w, "TextBox15").Text)
                                                      If nuevo Is Nothing Then w.Close() : Return
                                                      Base027.Ctl(w, "TextBox15").Text = nuevo
                                                      Base027.Clic(Base027.Ctl(w, "TSB_Grabar"))
                                                  End Sub
                Base027.Clic(Base027.Ctl(f, "EmpresaMenuItem"))
            Next
            ' The name is set back to "Empresa 1" before the asserts, so the row is restored
            ' whether or not they pass.
            b.ST.Core.dbComunes.EjecutarSql("UPDATE T_Empresas SET Nombre='Empresa 1' WHERE Empresa='EMP1'", False)
            Assert.Equal({"Empresa 1", "Carnicas del Norte SL"}, leidos)
            ' No recorded dialog may mention an exception.
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
        End Using
    End Sub

    ' Mantenimiento de usuarios › Perfiles › Nuevo: the profile and its rights go to the system
    ' database, where the sign-in's permissions and FrmOperaciones read them.
    <Fact>
    Public Sub Perfiles_NuevoPerfil_SusDerechosEnSistema()
        Using b As New Base027
            ' Deleting VENTAS2 first means the test creates the profile rather than meeting one
            ' from an earlier run.
            b.ST.Core.dbComunes.EjecutarSql("DELETE FROM S_Perfiles WHERE Perfil='VENTAS2'", False)
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "MantenimientoDeUsuariosToolStripMenuItem"))
            Dim u = Base027.Abierto("FUsuarios")
            ' Tab index 1 makes TSB_Nuevo create a profile in FUsuarios.
            DirectCast(Base027.Ctl(u, "TabC"), TabControl).SelectedIndex = 1
            ' The profile gets description Ventas and only the ACCESO_VENTAS node ticked, searched
            ' through the whole tree. Its code VENTAS2 is asked in an input window after BAceptar,
            ' so that answer is registered just before the click.
            b.Dialogos.Acciones("FPerfil") = Sub(w)
                                                 Base027.Ctl(w, "TPerfil").Text = "Ventas"
                                                 DirectCast(Base027.Ctl(w, "TV"), TreeView).Nodes.Find("ACCESO_VENTAS", True)(0).Checked = True
                                                 b.Dialogos.Acciones("Form") = Sub(i) Responder(i, "VENTAS2")
                                                 Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                             End Sub
            Base027.Clic(Base027.Ctl(u, "TSB_Nuevo"))
            Assert.Equal("Ventas", SL.__DB.__A_Texto(b.ST.Core.dbComunes.DimeValorCampo("SELECT Descripcion FROM S_Perfiles WHERE Perfil='VENTAS2'")))
            ' Only the ticked right is granted: ACCESO_VENTAS yes, ACCESO_COMPRAS no.
            Assert.True(b.ST.Core.Permisos.TienePermisos("VENTAS2", "ACCESO_VENTAS"))
            Assert.False(b.ST.Core.Permisos.TienePermisos("VENTAS2", "ACCESO_COMPRAS"))
            Assert.Equal("Ventas", b.ST.Core.Sistema.Perfiles.DataRow("VENTAS2")("Descripcion").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub Usuarios_NuevoConPerfil_EntraConSuContrasena()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "MantenimientoDeUsuariosToolStripMenuItem"))
            Dim u = Base027.Abierto("FUsuarios")
            b.Dialogos.Acciones("FEdRegistro") = Sub(w)
                                                     ' FEdRegistro keeps its editors in the _cajas
                                                     ' dictionary keyed by column name. The test fills
                                                     ' Usuario, Password, Perfil and Descripcion, then
                                                     ' accepts.
                                                     Dim cajas = DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))
                                                     cajas("Usuario").Text = "OPER1"
                                                     cajas("Password").Text = "clave1"
                                                     cajas("Perfil").Text = "ADMIN"
                                                     cajas("Descripcion").Text = "Operario de báscula"
                                                     Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                                 End Sub
            Base027.Clic(Base027.Ctl(u, "TSB_Nuevo"))
            Assert.Equal("ADMIN", SL.__DB.__A_Texto(b.ST.DbComunes.DimeValorCampo("SELECT Perfil FROM S_Usuarios WHERE Usuario='OPER1'")))

            ' The program's sign-in, as the user just made.
            Dim dbS As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Sistema", "Sistema")
            ' A separate connection to database Sistema carries the sign-in below.
            Assert.True(dbS.Conectar())
            b.Dialogos.Acciones("FrmUsuarioPassword") = Sub(w) Base027.Entrar(w, "OPER1", "clave1")
            ' The identification is built on that connection with an empty second argument, and
            ' shows FrmUsuarioPassword. The action above answers it with OPER1's password.
            Dim ident = CalriRia.__Core.__IdentificacionStrTrazabilidad(dbS, "")
            Assert.True(ident.Usuario.Autenticado)
            Assert.Equal("OPER1", ident.Usuario.Codigo)
            ' The profile returned is the one stored for OPER1, ADMIN.
            Assert.Equal("ADMIN", ident.Perfil)
            ' Another's password is refused.
            Assert.False(ident.Autenticar("OPER1", "admin"))
        End Using
    End Sub

    <Fact>
    Public Sub Parametrizacion_GrabaUnValor_YSeLeeDeNuevoTrasCambiarlo()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' Two passes write 42 and then 43 to the same parameter. The first pass creates row
            ' PruebaAdm and the second must update it.
            For Each valor In {"42", "43"}
                b.Dialogos.Acciones("FParametros") = Sub(w)
                                                         ' Nuevo is found by its text among all the window's
                                                         ' controls. Its value is asked in XF_Inputbox and
                                                         ' answered with this pass's value, then FParametros
                                                         ' is closed.
                                                         DirectCast(Base027.Ctl(w, "TParametro"), TextBox).Text = "PruebaAdm"
                                                         b.Dialogos.Acciones("XF_Inputbox") = Sub(i) Responder(i, valor)
                                                         Base027.Clic(CerradorDialogos.Todos(w).First(Function(c) c.Text = "Nuevo"))
                                                         w.Close()
                                                     End Sub
                Base027.Clic(Base027.Ctl(f, "ParametrizacionMenuItem"))
                ' The second value updates the row; the dialog's close clears the cache of values.
                Assert.Equal(valor, b.ST.Core.ParametroConfiguracion("PruebaAdm"))
            Next
            ' A single row shows the second pass updated PruebaAdm instead of adding a duplicate.
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM TB_CONFIG WHERE Parametro='PruebaAdm'"))
        End Using
    End Sub

    <Fact>
    Public Sub Tareas_NuevaTareaParaUnUsuario_QuedaEnLaLista()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "TareasToolStripMenuItem"))
            Dim t = Base027.Abierto("FTareas")
            ' Each pass creates one task for user ADMIN through FTarea, started by BNuevo in the
            ' FTareas list.
            For Each tarea In {"Limpieza cámara 2", "Revisar báscula 1"}
                b.Dialogos.Acciones("FTarea") = Sub(w)
                                                    Base027.Ctl(w, "TTarea").Text = tarea
                                                    Base027.Ctl(w, "TDescripcion").Text = "Antes del turno de tarde"
                                                    Base027.Ctl(w, "TPara").Text = "ADMIN"
                                                    Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                                End Sub
                Base027.Clic(Base027.Ctl(t, "BNuevo"))
            Next
            ' Each new task takes the highest id plus one.
            Assert.Equal("Limpieza cámara 2", b.Valor("SELECT TAREA FROM TbTareas WHERE ID=1"))
            ' IDs 1 and 2 are expected, so TbTareas must have no earlier tasks when the test
            ' starts.
            Assert.Equal("Revisar báscula 1", b.Valor("SELECT TAREA FROM TbTareas WHERE ID=2"))
        End Using
    End Sub

    <Fact>
    Public Sub Mensajes_NuevoMensajeAvisaQueNoSeEnvia_YVerAbreLaLista()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' The message goes to OPER1 with subject "Báscula 2" and is sent with TSB_Enviar, then
            ' the window is closed.
            b.Dialogos.Acciones("FMensaje") = Sub(w)
                                                  Base027.Ctl(w, "TPara").Text = "OPER1"
                                                  Base027.Ctl(w, "TAsunto").Text = "Báscula 2"
                                                  Base027.Clic(Base027.Ctl(w, "TSB_Enviar"))
                                                  w.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(f, "BMensajeNuevo"))
            ' Sending was never written in the program: it says so.
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("En desarrollo"))
            ' BMensajeVer must leave FMensajes open.
            Base027.Clic(Base027.Ctl(f, "BMensajeVer"))
            Assert.NotNull(Base027.Abierto("FMensajes"))
        End Using
    End Sub

    <Fact>
    Public Sub Temporizador_TareaSql_CorreCadaCiclo_YLaDeCeroCiclosNo()
        Using b As New Base027
            ' Each tarea is "SQL:" followed by a statement. The doubled quotes store single quotes
            ' inside it. The 1-cycle task inserts a TB_CONFIG row, and the 0-cycle task would
            ' empty TB_DELEGACIONES.
            b.Sql("INSERT INTO TbTemporizadorTareas (tarea,DESCRIPCION,Ciclos) VALUES ('SQL:INSERT INTO TB_CONFIG (Parametro,Valor) VALUES (''TemporizadorPrueba'',''1'')','Prueba',1)")
            b.Sql("INSERT INTO TbTemporizadorTareas (tarea,DESCRIPCION,Ciclos) VALUES ('SQL:DELETE FROM TB_DELEGACIONES','Nunca',0)")
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "TemporizadorToolStripMenuItem"))
            Dim tm = Base027.Abierto("FTemporizador")
            ' Checking RaIniciar starts the scheduler. Its message counts 1 task, so the 0-cycle
            ' task is not counted.
            DirectCast(Base027.Ctl(tm, "RaIniciar"), RadioButton).Checked = True
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("INICIADO: 1 tareas"))
            ' Timer1_Tick is called once through Llamar with sender Nothing, which runs one cycle
            ' without waiting for the timer.
            Base027.Llamar(tm, "Timer1_Tick", Nothing, EventArgs.Empty)
            ' Stopping before the checks keeps a later tick from adding rows.
            DirectCast(Base027.Ctl(tm, "RaDetener"), RadioButton).Checked = True
            ' Exactly one TemporizadorPrueba row means the 1-cycle task ran once.
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM TB_CONFIG WHERE Parametro='TemporizadorPrueba'"))
            Assert.Equal("1", Base027.Ctl(tm, "LCiclos").Text)
            ' TB_DELEGACIONES still holding rows shows the 0-cycle task never ran.
            Assert.NotEqual("0", b.Valor("SELECT COUNT(*) FROM TB_DELEGACIONES"))
            tm.Close()
            ' The tasks are removed so no later test's scheduler runs them.
            b.Sql("DELETE FROM TbTemporizadorTareas")
        End Using
    End Sub

    <Fact>
    Public Sub Calculadoras_DigitoEanYLetraNif_YCodigoNoValido()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' Each case gives the input, the menu item and the expected message. For EAN, the
            ' digits of 842100000001 weighted 1,3,1,3… from the left sum to 8+12+2+3+3 = 28, and
            ' 10 − 8 gives check digit 2. "84A1" holds a letter and is rejected. For NIF, 12345678
            ' mod 23 = 14, which is Z in the letter table.
            For Each caso In {({"842100000001", "CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem", "Código: 8421000000012"}),
                              ({"84A1", "CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem", "Código no válido: 84A1"}),
                              ({"12345678", "CálculoDeLetraDeNIFToolStripMenuItem", "Letra / dígito de control: Z"})}
                ' The calculator's input window is answered with the case's value before its item
                ' is clicked.
                b.Dialogos.Acciones("Form") = Sub(w) Responder(w, caso(0))
                Base027.Clic(Base027.Ctl(f, caso(1)))
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains(caso(2)))
            Next
        End Using
    End Sub

    ' Utilidades › Pruebas comunicaciones con PLC Siemens: the window FMain opens beside it writes a
    ' value to a data block of the S7 PLC (stubs/S7Plc, on the port typed) and reads it back.
    <Fact>
    Public Sub PruebasPlc_EscribeUnValorYLoLee()
        Using b As New Base027
            ' The port given to StandIn, 10256, must match the one typed into TPuerto.
            Dim plc = Base027.StandIn("S7Plc", "10256")
            Try
                Dim f = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(f, "PruebasPlcMenuItem"))
                Dim p = Base027.Abierto("FormPrincipal")
                DirectCast(Base027.Ctl(p, "TPuerto"), TextBox).Text = "10256"
                DirectCast(Base027.Ctl(p, "TDB"), TextBox).Text = "5"
                DirectCast(Base027.Ctl(p, "TValor"), TextBox).Text = "1234"
                ' boton finds a button by its text among all controls of FormPrincipal.
                Dim boton = Function(t As String) CerradorDialogos.Todos(p).OfType(Of Button).First(Function(x) x.Text = t)
                Base027.Clic(boton("Escribir"))
                Dim resultado = DirectCast(Base027.Ctl(p, "LResultado"), Label)
                Assert.Equal("Escrito", resultado.Text)
                ' Clearing TValor means "Valor: 1234" can only come from the read.
                DirectCast(Base027.Ctl(p, "TValor"), TextBox).Text = ""
                Base027.Clic(boton("Leer"))
                Assert.Equal("Valor: 1234", resultado.Text)
                p.Close()
            Finally
                ' Parar runs in Finally, so the PLC process stops even when an assertion fails.
                Base027.Parar(plc)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub VentasListaDePedidos_AbreLaListaDePedidos()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "VentasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbVLista")
            ' The order list opens as a child of FMain.
            Assert.Same(f, l.MdiParent)
            ' Orders, not delivery notes; a second click brings the same window forward.
            Assert.False(CBool(Base027.Ctl(l, "_VerAlbaranes")))
            Base027.Clic(Base027.Ctl(f, "VentasListaDePedidosMenuItem"))
            ' After the second click there is still exactly one FAlbVLista child.
            Assert.Single(f.MdiChildren, Function(h) h.GetType.Name = "FAlbVLista")
        End Using
    End Sub

    <Fact>
    Public Sub Administrador_CadaOpcionAbreSuPantalla()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            For Each item In {"BasculasToolStripMenuItem", "EtiquetadorasToolStripMenuItem", "TiposDeBásculasToolStripMenuItem",
                              "TiposDeEtiquetadorasToolStripMenuItem", "IniciarStrGeneradorArchivosMenu", "DefinicionDeTraspasosToolStripMenuItem",
                              "DefinicionExportacionArchivosTextoMenu", "InsertarRegistrosPegandoDesdeExcelToolStripMenuItem",
                              "ConexionPropiedadesMenuItem", "AcercaDeStrTrazabilidadToolStripMenuItem", "AlmacenConTrazabilidadMenu"}
                ' Vistos is counted before each click, so only dialogs opened by this item count.
                Dim antes = b.Dialogos.Vistos.Count
                Base027.Clic(Base027.Ctl(f, item))
                Base027.Pausa()
                ' A modal window (closed and kept in Vistos) or a child of FMain opened.
                Assert.True(b.Dialogos.Vistos.Count > antes OrElse f.MdiChildren.Length > 0, item)
                ' All children are closed after each item, so the next item's MdiChildren check
                ' starts from none.
                For Each h In f.MdiChildren : h.Close() : Next
            Next
            ' Ventas › Albaranes › Packing-list: the elements of the order asked for.
            b.Dialogos.Acciones("XF_Inputbox") = Sub(i) Responder(i, "P001")
            Base027.Clic(Base027.Ctl(f, "AlbVPackingMenuItem"))
            Assert.NotNull(Base027.Abierto("FElementosLista"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
        End Using
    End Sub

    <Fact>
    Public Sub Opciones_DesconocidasSeIgnoran_YLaListaDePedidosDeCompraAbre()
        Using b As New Base027
            ' The count before the call lets the check below see exactly one new dialog.
            Dim vistos = b.Dialogos.Vistos.Count
            ' An unknown option, the typo 028 sends and a bare prefix open nothing and return.
            Assert.True(LorvaRa.ModInicio.IniciarPrograma({"INICIAR:NO_EXISTE", "INCIAR:TARIFAS:LISTA:T1", "INICIAR:", Nothing}))
            ' Only the FechaLimite warning was shown.
            Assert.Equal(vistos + 1, b.Dialogos.Vistos.Count)
            ' INICIAR:PEDC:LISTA's screen reads the purchase tables it names.
            StrTrazabilidad.StrT.Doc.PedC.PantallaLista(Nothing)
            ' No dialog recorded while the purchase list opened may contain "no such".
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("no such"))
        End Using
    End Sub

    ' As INICIAR:DATOS_BASICOS, INICIAR:USUARIOS and INICIAR:BASES:DIVISAS open them, without a
    ' parent: the company's properties, the users and the currencies, each with its rows.
    <Fact>
    Public Sub Opciones_DatosBasicosUsuariosYDivisas_AbrenConSusDatos()
        Using b As New Base027
            Dim vistos As New List(Of String)
            ' Each action records one value and closes its window: FEmpresa its name box,
            ' FUsuarios the Usuario of GridView2's first row, and FMaestro its title with its
            ' record count.
            b.Dialogos.Acciones("FEmpresa") = Sub(w)
                                                  vistos.Add(Base027.Ctl(w, "TextBox15").Text)
                                                  w.Close()
                                              End Sub
            b.Dialogos.Acciones("FUsuarios") = Sub(w)
                                                   vistos.Add(CStr(DirectCast(Base027.Ctl(w, "GridView2"), DevExpress.XtraGrid.Views.Grid.GridView).GetDataRow(0)("Usuario")))
                                                   w.Close()
                                               End Sub
            b.Dialogos.Acciones("FMaestro") = Sub(w)
                                                  ' The regex takes the digits before " registros" in
                                                  ' the joined texts of all controls. For the
                                                  ' currencies it yields "Monedas:2".
                                                  vistos.Add(w.Text & ":" & Text.RegularExpressions.Regex.Match(String.Join(" ", CerradorDialogos.Todos(w).Select(Function(c) c.Text)), "(\d+) registros").Groups(1).Value)
                                                  w.Close()
                                              End Sub
            ' The three screens are opened in this order, which is the order of the expected list.
            b.ST.Empresa.PantallaPropiedades(b.ST.Core.Sistema.Empresa.Codigo)
            b.ST.Seguridad.PantallaSeguridad(Nothing)
            b.ST.Core.Sistema.Monedas.WinPantallaMaestro(Nothing, "")
            Assert.Equal({"Empresa 1", "ADMIN", "Monedas:2"}, vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Informes_ListadosReportsDashboardYEmail()
        Using b As New Base027
            b.Sql("DELETE FROM D_Listados WHERE Codigo IN ('W39L1','W39L2')")
            ' Only W39L1 is of type StrTrazabilidad. W39L2, of type AlbV, must not show up under
            ' Informes.
            b.Sql("INSERT INTO D_Listados (Codigo, Nombre, Tipo, ISql, Orden) VALUES ('W39L1', 'Terceros W39', 'StrTrazabilidad', 'SELECT COD_TERCERO, NOMBRE FROM TB_TERCEROS', 1)")
            b.Sql("INSERT INTO D_Listados (Codigo, Nombre, Tipo, ISql, Orden) VALUES ('W39L2', 'Albaranes W39', 'AlbV', 'SELECT 1', 1)")
            ' ComprobarEstructura must succeed on the company database before ZI_INFORMES is
            ' filled.
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            b.Sql("DELETE FROM ZI_INFORMES WHERE INFORME IN ('W39R1','W39R2')")
            ' Only W39R1 is in chapter StrTrazabilidad. W39R2, in Compras, must be left out of the
            ' chooser.
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO) VALUES ('W39R1', 'Resumen', 'StrTrazabilidad')")
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO) VALUES ('W39R2', 'Pedido', 'Compras')")
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' Listados y tablas: filled with the listings of type StrTrazabilidad when Informes opens, once each time.
            For i = 1 To 2
                f.InformesMenuItem.ShowDropDown()
                Base027.Pausa(100)
                f.InformesMenuItem.HideDropDown()
            Next
            Dim textos = f.InformesListadosMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList
            Assert.Equal({"W39L1: Terceros W39"}, textos.Where(Function(t) t.StartsWith("W39")))
            ' The W39L1 item opens FGridLista, titled with the listing's name.
            Base027.Clic(f.InformesListadosMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text.StartsWith("W39L1")))
            Dim l = Base027.Abierto("FGridLista")
            Assert.Equal("Terceros W39", l.Text)
            l.Close()
            ' Reports: the report chooser shows the reports of chapter StrTrazabilidad.
            Dim vistos As New List(Of String)
            ' The chooser's action collects INFORME from every grid row, then cancels.
            b.Dialogos.Acciones("FSeleccionaInforme") = Sub(s)
                                                            For Each r As DataGridViewRow In CType(Base027.Ctl(s, "Grid"), DataGridView).Rows
                                                                vistos.Add(CStr(r.Cells("INFORME").Value))
                                                            Next
                                                            s.DialogResult = DialogResult.Cancel
                                                        End Sub
            Base027.Clic(f.InformesReportsMenuItem)
            Assert.Contains("W39R1", vistos)
            Assert.DoesNotContain("W39R2", vistos)
            ' Dashboard: the list of the dashboards the user may open.
            Base027.Clic(f.InformesDashboardMenuItem)
            ' The dashboard opens exactly one ZalsaNia.FMain, which is closed here.
            Application.OpenForms.OfType(Of ZalsaNia.FMain).Single.Close()
            ' Email: the report mails (StrMail's jobs).
            Dim correo As Form = Nothing
            ' The action under "FMain" captures the window. Its full type name tells StrMail's
            ' form apart from other FMain forms.
            b.Dialogos.Acciones("FMain") = Sub(m) correo = m
            Base027.Clic(f.InformesEmailMenuItem)
            Assert.Equal("StrMail.FMain", correo.GetType.FullName)
        End Using
    End Sub

    ' Reports on a company database as the shipped schema makes it (EMP2's, no structure check run):
    ' the chooser opens on its reports of chapter StrTrazabilidad, none yet.
    <Fact>
    Public Sub Informes_ReportsEnUnaEmpresaNueva()
        Using b As New Base027
            b.Empresa2()
            ' db2 is a direct connection to Empresa2, which has no structure check run on it.
            Dim db2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Dim visto = ""
            b.Dialogos.Acciones("FSeleccionaInforme") = Sub(s)
                                                            Dim g = CType(Base027.Ctl(s, "Grid"), DataGridView)
                                                            ' visto holds the grid's column names and its row
                                                            ' count. For a new company that is
                                                            ' "INFORME,NOMBRE,CAPITULO:0".
                                                            visto = String.Join(",", g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name)) & ":" & g.Rows.Count
                                                            s.DialogResult = DialogResult.Cancel
                                                        End Sub
            ' The chooser is asked for chapter StrTrazabilidad with an empty first argument. After
            ' Cancel, conf.Formato is expected to be empty.
            Dim conf = New DrameZa.ControlImpresion(db2).SeleccionaInforme_Imprimir("", "StrTrazabilidad")
            ' The connection and Empresa2 are released before the assert, so they are released
            ' whether or not it passes.
            db2.Conexion.Close()
            b.Empresa2(False)
            Assert.Equal("INFORME,NOMBRE,CAPITULO:0|", visto & "|" & conf.Formato)
        End Using
    End Sub

    ' ? › Links: the links of TB_LINKS (system database) by group, each group once however often the
    ' menu opens.
    <Fact>
    Public Sub Ayuda_LinksPorGrupo()
        Using b As New Base027
            ' TB_LINKS is emptied and given one link, so exactly one group with one item is
            ' expected.
            b.ST.Core.dbComunes.EjecutarSql("DELETE FROM TB_LINKS", False)
            b.ST.Core.dbComunes.EjecutarSql("INSERT INTO TB_LINKS (NOMBRE, GRUPO, RUTA, ORDEN) VALUES ('Manual', 'Documentos', 'manual.pdf', 1)", False)
            Dim f = b.Mostrar(New LorvaRa.FMain)
            ' The ? menu is opened twice to show its groups are not added again.
            For i = 1 To 2
                f.AyudaPrincipalMenuItem.ShowDropDown()
                Base027.Pausa(100)
                f.AyudaPrincipalMenuItem.HideDropDown()
            Next
            Dim grupos = f.LinksMenuItem.DropDownItems.Cast(Of ToolStripMenuItem).ToList
            Assert.Equal({"Documentos"}, grupos.Select(Function(g) g.Text))
            Assert.Equal({"Manual"}, grupos(0).DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        End Using
    End Sub

    ' ? › Ayuda looks for the program's help PDF in its folder and names it when it is missing.
    <Fact>
    Public Sub Ayuda_PdfDelPrograma()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(f.AyudaMenuItem)
            ' The message ends with the full path of StrTrazabilidad.pdf under
            ' Application.StartupPath.
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.EndsWith("No existe el archivo: " & IO.Path.Combine(Application.StartupPath, "StrTrazabilidad.pdf")))
        End Using
    End Sub

End Class
