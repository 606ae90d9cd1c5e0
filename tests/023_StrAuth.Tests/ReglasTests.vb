''' <summary>The rules and error paths the jobs rest on.</summary>
Public Class ReglasTests

    ''' <summary>
    ''' Each audited branch launch adds one row to S_AuditoriaRamas, so comparing this count before
    ''' and after a launch shows whether it was audited.
    ''' </summary>
    Private Shared Function Auditorias(b As Base) As Integer
        Return CInt(b.Valor("SELECT COUNT(*) FROM S_AuditoriaRamas"))
    End Function

    ''' <summary>Clicks an entry of a branch's right-click menu, as the user does over its element.</summary>
    Private Shared Sub MenuDeRama(acc As StrAccordionControl, texto As String, entrada As String)
        ' Single fails unless the accordion holds exactly one TreeView.
        Dim arbol = acc.Controls.OfType(Of TreeView).Single
        ' Finds the first node with that text anywhere in the tree, in depth-first order.
        Dim nodo = Todos(arbol.Nodes).First(Function(n) n.Text = texto)
        ' A right click 5 pixels inside the node's bounds lets the menu's hit test pick that node
        ' rather than the one next to it.
        acc.Auth.WinMostrarPopUpMenu(New MouseEventArgs(MouseButtons.Right, 1, nodo.Bounds.Left + 5, nodo.Bounds.Top + 5, 0))
        ' The menu entries are non-public members of Auth, read by name through Miembro, and
        ' clicked directly.
        CType(Miembro(acc.Auth, entrada), DevExpress.XtraBars.BarItem).PerformClick()
        ' Lets queued UI messages run, so the action's windows and data changes are in place
        ' before the caller checks them.
        Pausa()
    End Sub

    ''' <summary>
    ''' Yields each node before its children, recursively, so a branch at any depth is reached.
    ''' </summary>
    Private Shared Iterator Function Todos(nodos As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each n As TreeNode In nodos
            Yield n
            For Each h In Todos(n.Nodes) : Yield h : Next
        Next
    End Function

    <Fact>
    Public Sub UnArbolSoloSeDespliegaYUnaRamaSeLanza()
        Using b As New Base
            Dim acc = Acordeon(b.Principal())
            Dim arbol = acc.Elements(0)
            ' A tree's Tag is its id plus K_INCREMENTA_TAG_ARBOL, which keeps it apart from branch
            ' ids; the first tree, id 1, carries 1 plus that constant.
            Assert.Equal(1 + __Auth.K_INCREMENTA_TAG_ARBOL, CInt(arbol.Tag))
            ' Opening the tree element adds no audit row; opening its first branch adds exactly
            ' one.
            acc.Auth.WinAbrirFormulario(arbol)
            Assert.Equal(0, Auditorias(b))
            acc.Auth.WinAbrirFormulario(arbol.Elements(0))
            Assert.Equal(1, Auditorias(b))
        End Using
    End Sub

    <Fact>
    Public Sub RamasHtmlYDeFormularioQueFalta_NoSeAuditan()
        Using b As New Base
            Dim acc = Acordeon(b.Principal())
            Dim a = acc.Auth
            ' An HTML branch, and a branch pointing at form 99, which the seeded data must not
            ' contain.
            a.Ramas.Nuevo({"IdArbol", "Nombre", "IdRamaPadre", "TipoAccion", "Accion", "Orden"}, {1, "Ayuda", 0, "HTML", "<p>Ayuda</p>", 2})
            a.Ramas.Nuevo({"IdArbol", "Nombre", "IdRamaPadre", "IdFormulario", "Orden"}, {1, "Perdida", 0, 99, 3})
            a.LanzarFormulario(b.IdRama("Ayuda"))
            ' Cerrador closes the message about the missing form; otherwise that modal message
            ' would block LanzarFormulario.
            Using c As New Cerrador
                a.LanzarFormulario(b.IdRama("Perdida"))
                Assert.Contains(c.Vistos, Function(v) v.EndsWith("(MessageBoxForm)"))     ' the message that the form is missing
            End Using
            Assert.Equal(0, Auditorias(b))
        End Using
    End Sub

    <Fact>
    Public Sub BorrarRamaRolOFormulario_SeLlevaSusVinculosYParametros()
        Using b As New Base
            Dim a = b.Auth
            Dim idF = CInt(a.Formularios.Nuevo({"IdAplicacion", "Nombre", "Assembly", "Clase", "Metodo"}, {1, "Entornos", "StrAuth.exe", "StrAuth.__Entornos", "WinPantallaMaestro"}))
            Dim p = CInt(a.ParametrosFormulario.Nuevo({"IdFormulario", "Tipo", "Orden"}, {idF, "StrAuth.__Auth", 1}))
            a.ParametrosFormulario.Nuevo({"IdFormulario", "IdPadre", "Tipo", "Orden"}, {idF, p, "System.String", 1})
            Dim idR = b.IdRama("Usuarios")
            a.ParametrosRama.Nuevo({"IdRama", "Tipo", "Orden"}, {idR, "System.String", 1})
            ' The role that the seeded data links to Usuarios; it is reused below to check that
            ' deleting a role removes its links.
            Dim idRol = CInt(b.Valor("SELECT IdRol FROM S_RamasRol WHERE IdRama = " & idR))

            ' A parameter whose children have children of their own goes with all of them.
            Dim q = CInt(a.ParametrosFormulario.Nuevo({"IdFormulario", "Tipo", "Orden"}, {idF, "StrAuth.__Auth", 2}))
            ' Parameter q gets two children, each with one child of its own. With p and its child,
            ' the table holds 2 + 1 + 2 + 2 = 7 rows before the delete.
            For orden = 1 To 2
                Dim h = CInt(a.ParametrosFormulario.Nuevo({"IdFormulario", "IdPadre", "Tipo", "Orden"}, {idF, q, "SW.__Config", orden}))
                a.ParametrosFormulario.Nuevo({"IdFormulario", "IdPadre", "Tipo", "Orden"}, {idF, h, "System.String", 1})
            Next
            Assert.True(a.ParametrosFormulario.Borrar(q))
            ' Only p and its child remain, so q's whole subtree of five rows went with it.
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM S_ParametrosFormulario"))

            ' Deleting the form removes its remaining parameters, leaving the table empty.
            Assert.True(a.Formularios.BorrarWin(idF, False))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM S_ParametrosFormulario"))
            Assert.True(a.Ramas.BorrarWin(idR, False))
            ' The SQL joins two counts with || into "links|parameters"; "0|0" means deleting the
            ' branch removed its role links and its branch parameters.
            Assert.Equal("0|0", b.Valor("SELECT (SELECT COUNT(*) FROM S_RamasRol WHERE IdRama = " & idR & ") || '|' || (SELECT COUNT(*) FROM S_ParametrosRama)"))
            Dim otra = b.IdRama("Jornadas")
            ' The role gets a link to another branch, so the role delete below must remove that
            ' link too.
            a.RamasRol.Nuevo({"IdRol", "IdRama"}, {idRol, otra})
            Assert.True(a.Roles.BorrarWin(idRol, False))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM S_RamasRol WHERE IdRol = " & idRol))
        End Using
    End Sub

    <Fact>
    Public Sub BorrarRamaPorCondicion_NoLaBorraSiSusVinculosSeQuedan()
        Using b As New Base
            Dim a = b.Auth
            Dim idR = b.IdRama("Usuarios")
            Dim cancelar = True
            ' The handler sets the ByRef cancela flag. While cancelar is True, deleting the
            ' branch's role links is refused, and Borrar_C returns False and keeps the branch.
            AddHandler a.RamasRol.BorrarAntes, Sub(condicion As String, ByRef cancela As Boolean) cancela = cancelar
            Assert.False(a.Ramas.Borrar_C("IdRama = " & idR))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM S_Ramas WHERE IdRama = " & idR))
            cancelar = False
            ' Once the links may go, both the branch and its links are deleted.
            Assert.True(a.Ramas.Borrar_C("IdRama = " & idR))
            Assert.Equal("0|0", b.Valor("SELECT (SELECT COUNT(*) FROM S_Ramas WHERE IdRama = " & idR & ") || '|' || (SELECT COUNT(*) FROM S_RamasRol WHERE IdRama = " & idR & ")"))
        End Using
    End Sub

    <Fact>
    Public Sub CortarYPegar_MueveLaRamaConSusHijosYNoUnArbol()
        Using b As New Base
            Dim a = b.Auth
            ' A second tree, Otro, for application 1, placed after Principal.
            Dim otro = CInt(a.Arboles.Nuevo({"IdAplicacion", "Nombre", "Orden"}, {1, "Otro", 2}))
            Dim padre = b.IdRama("Usuarios")
            ' A child and a grandchild under Usuarios, so the move can be shown to carry the whole
            ' subtree.
            Dim hijo = CInt(a.Ramas.Nuevo({"IdArbol", "Nombre", "IdRamaPadre", "TipoAccion", "Accion", "Orden"}, {1, "Hija", padre, "SQL", "SELECT 1", 1}))
            Dim nieto = CInt(a.Ramas.Nuevo({"IdArbol", "Nombre", "IdRamaPadre", "TipoAccion", "Accion", "Orden"}, {1, "Nieta", hijo, "SQL", "SELECT 1", 1}))
            Dim acc = Acordeon(b.Principal())
            ' Cutting a tree element, not a branch, throws.
            Assert.Throws(Of Exception)(Sub() MenuDeRama(acc, "Principal", "_itemCortar"))
            Using c As New Cerrador
                MenuDeRama(acc, "Usuarios", "_itemCortar")
                ' A cut shows a message naming the node's id; Cerrador records it and closes it.
                Assert.Contains(c.Vistos, Function(v) v.Contains("Nodo " & padre & " enviado al portapapeles interno"))
            End Using
            MenuDeRama(acc, "Otro", "_itemPegar")
            ' With Otro's id at 2, the expected text is "2||2|2". Usuarios now belongs to Otro
            ' with no parent (COALESCE turns the null into an empty string), and its child and
            ' grandchild follow into the same tree.
            Assert.Equal(otro & "||" & otro & "|" & otro, b.Valor("SELECT (SELECT IdArbol || '|' || COALESCE(IdRamaPadre, '') FROM S_Ramas WHERE IdRama = " & padre & ") || '|' || " &
                                                                "(SELECT IdArbol FROM S_Ramas WHERE IdRama = " & hijo & ") || '|' || (SELECT IdArbol FROM S_Ramas WHERE IdRama = " & nieto & ")"))
            ' Principal is left with no branches; Otro shows Usuarios indented beneath it.
            Assert.Equal("Principal|Otro|  Usuarios", Menu(acc))
        End Using
    End Sub

    <Fact>
    Public Sub ReflexionElige_SobrecargaYConstructorPorLosTiposDeSusParametros()
        Using b As New Base
            Dim a = b.Auth
            Dim idR = b.IdRama("Usuarios")
            a.ParametrosRama.Nuevo({"IdRama", "Tipo", "Orden"}, {idR, "System.Int32", 1})
            a.ParametrosRama.Nuevo({"IdRama", "Tipo", "Orden"}, {idR, "System.Boolean", 2})
            ' Given the branch's Int32 and Boolean parameters, DameMethodInfo must pick the
            ' BorrarWin overload whose first parameter is an Integer.
            Dim m = a.DameMethodInfo(GetType(__Entornos), "BorrarWin", idR)
            Assert.Equal(GetType(Integer), m.GetParameters(0).ParameterType)

            Dim idF = CInt(a.Formularios.Nuevo({"IdAplicacion", "Nombre", "Assembly", "Clase", "Metodo"}, {1, "Auth", "StrAuth.exe", "StrAuth.__Auth", "RellenarMenus"}))
            a.ParametrosFormulario.Nuevo({"IdFormulario", "Tipo", "Orden"}, {idF, "NorsaNia.__Conexion", 1})
            ' The form's single parameter of type NorsaNia.__Conexion picks the __Auth constructor
            ' that takes just one __Conexion.
            Dim ctor = a.DameConstructorInfo(GetType(__Auth), idF)
            Assert.Equal(GetType(__Conexion), ctor.GetParameters.Single.ParameterType)
        End Using
    End Sub

    <Fact>
    Public Sub ClaseSinEspacioDeNombres_SeBuscaEnElDelEnsamblado()
        Using b As New Base
            Dim ensamblado = b.Auth.DameAssembly("StrAuth.exe")
            ' A bare class name is looked up in the namespace of the assembly, giving
            ' StrAuth.__Entornos.
            Assert.Equal(GetType(__Entornos), b.Auth.DameTipoClase(ensamblado, "__Entornos"))
            ' An unknown class throws a plain Exception whose message names the class.
            Dim e = Assert.Throws(Of Exception)(Function() b.Auth.DameTipoClase(ensamblado, "NoExiste"))
            Assert.Contains("No se ha encontrado la clase NoExiste", e.Message)
        End Using
    End Sub

    <Fact>
    Public Sub ParametrosDeUnaRama_NoTomanLosHijosPorLosSuyos()
        Using b As New Base
            Dim a = b.Auth
            Dim idR = b.IdRama("Usuarios")
            Dim idF = CInt(a.Formularios.Nuevo({"IdAplicacion", "Nombre", "Assembly", "Clase", "Metodo"}, {1, "Metodos", "StrAuth.exe", "StrAuth.__Auth", "DameMetodos"}))
            ' Usuarios now points at a form whose method is DameMethodos, so TratamientoParametros
            ' builds the parameters from that method's signature.
            a.Ramas.Actualizar(idR, {"IdFormulario"}, {idF})
            ' The branch's first parameter has a child of its own in second place.
            Dim p = CInt(a.ParametrosRama.Nuevo({"IdRama", "Tipo", "Orden"}, {idR, "System.Type", 1}))
            a.ParametrosRama.Nuevo({"IdRama", "IdPadre", "Tipo", "Orden"}, {idR, p, "System.Int32", 2})
            a.Ramas.TratamientoParametros(idR)
            ' The child keeps its Int32 type. Its Orden 2 is not counted as the branch's second
            ' parameter, so a new top-level String parameter is created at Orden 2.
            Assert.Equal("System.Int32", b.Valor("SELECT Tipo FROM S_ParametrosRama WHERE IdPadre = " & p))
            Assert.Equal("System.String", b.Valor("SELECT Tipo FROM S_ParametrosRama WHERE IdRama = " & idR & " AND IdPadre IS NULL AND Orden = 2"))
        End Using
    End Sub

    <Fact>
    Public Sub ParametrosDeUnaRama_QuitanLosQueElMetodoYaNoTiene()
        Using b As New Base
            Dim a = b.Auth
            Dim idR = b.IdRama("Usuarios")
            Dim idF = CInt(a.Formularios.Nuevo({"IdAplicacion", "Nombre", "Assembly", "Clase", "Metodo"}, {1, "Metodos", "StrAuth.exe", "StrAuth.__Auth", "DameMetodos"}))
            a.Ramas.Actualizar(idR, {"IdFormulario"}, {idF})
            ' The branch kept three parameters, stored without a parent as 0; the method now takes two.
            For orden = 1 To 3
                ' IdPadre is stored as 0, not NULL, which the treatment must still read as top
                ' level.
                a.ParametrosRama.Nuevo({"IdRama", "IdPadre", "Tipo", "Orden"}, {idR, 0, "System.String", orden})
            Next
            a.Ramas.TratamientoParametros(idR)
            ' GROUP_CONCAT over an ordered subquery gives "1,2": the extra parameter at Orden 3
            ' was removed.
            Assert.Equal("1,2", b.Valor("SELECT group_concat(Orden, ',') FROM (SELECT Orden FROM S_ParametrosRama WHERE IdRama = " & idR & " ORDER BY Orden)"))
        End Using
    End Sub

    <Fact>
    Public Sub ParametrosHijosDeUnaRama_VanASusParametrosDeRama()
        Using b As New Base
            Dim a = b.Auth
            Dim idR = b.IdRama("Usuarios")
            Dim p = CInt(a.ParametrosRama.Nuevo({"IdRama", "Assembly", "Tipo", "Orden"}, {idR, "StrAuth.exe", "StrAuth.__Entornos", 1}))
            ' The parameters' master window is opened with no owner and an empty argument before
            ' the treatment runs.
            a.ParametrosRama.WinPantallaMaestro(Nothing, "")
            a.ParametrosRama.TratamientoParametros(p, idR)
            ' The child parameter is created under p with the same IdRama, type StrAuth.__Auth and
            ' order 1; nothing goes to the form parameters table.
            Assert.Equal(idR & "|StrAuth.__Auth|1", b.Valor("SELECT IdRama || '|' || Tipo || '|' || Orden FROM S_ParametrosRama WHERE IdPadre = " & p))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM S_ParametrosFormulario"))
        End Using
    End Sub

End Class
