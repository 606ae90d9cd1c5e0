' Each test gets its own forms database from NuevaDb through the field initializer, and Dispose
' hands it to Cerrar. Cerrar closes every open window and deletes the database file. Most tests
' store the Pesaje definition and then build its window with StrForm.FormularioIniciar. They pass
' a level such as "Nivel:1" and, where fields must be filled, the query in Relleno, and they
' inspect the result through z_FormGenerado. Any window the code opens during a test is answered
' or cancelled by a Dialogos kept alive around the call.
Imports StrForms

''' <summary>
''' Windows built at run time from the FORM_ rows (StrForm.FormularioIniciar), their actions, the
''' choice of form by action and condition, and the screens that edit, create, select and clone
''' the stored definitions.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from an empty database of
    ''' its own.
    ''' </summary>
    Private ReadOnly _db As SW.__DB = NuevaDb()
    ''' <summary>
    ''' This is query 1, which the Load event's Rellenar action uses for fields tagged "DR1:"; row
    ''' L1 has Kilos 500.
    ''' </summary>
    Private Const Relleno As String = "SQL:1:SELECT Lote, Kilos FROM Pesadas WHERE Lote='L1'"

    Public Sub Dispose() Implements IDisposable.Dispose
        Cerrar(_db)
    End Sub

    <Fact>
    Public Sub FormularioIniciar_ConstruyeLaVentanaDeSusFilas()
        Dim p As New Pesaje(_db)
        ' Level 2 is above 1, so the label's condition {Nivel}>1 holds; the last argument True
        ' leaves the window shown, as w.Visible confirms.
        Dim sf = StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:2", Relleno}, True)
        Dim w As Form = sf.z_FormGenerado
        Assert.True(w.Visible)
        Assert.Equal("Pesaje de lote", w.Text)
        Assert.Equal(360, w.Width)
        Dim kilos = Ctl(w, "TKilos")
        Assert.IsType(Of TextBox)(kilos)
        Assert.Equal(New Point(120, 40), kilos.Location)
        ' 500 comes from row L1 through the field's DR1:Kilos tag.
        Assert.Equal("500", kilos.Text)
        Assert.False(Ctl(w, "LAdmin").Visible)
        ' The check box was stored with the group as parent, so it is placed inside the group
        ' rather than on the window.
        Assert.Equal("GOpciones", Ctl(w, "CTara").Parent.Name)
        Dim archivo = CType(CType(Ctl(w, "MPrincipal"), MenuStrip).Items("MArchivo"), ToolStripMenuItem)
        Assert.Equal("Cerrar", archivo.DropDownItems("MCerrar").Text)
        ' Above level 1 the window offers no edit menu.
        Assert.Null(w.ContextMenuStrip)
    End Sub

    <Fact>
    Public Sub LasAccionesDeLosEventos_RecogenCambiosCambianPropiedadesYCierran()
        Dim p As New Pesaje(_db)
        ' At level 1 the label's hiding condition fails and the window keeps its context menu.
        Dim sf = StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:1", Relleno}, True)
        Dim w As Form = sf.z_FormGenerado
        Assert.True(Ctl(w, "LAdmin").Visible)
        Dim kilos = Ctl(w, "TKilos")
        Assert.NotEqual(Color.LightYellow, kilos.BackColor)
        kilos.Text = "520"
        ' The field's Campo:Kilos tag tracks it, so an edit turns it LightYellow.
        Assert.Equal(Color.LightYellow, kilos.BackColor)
        Pulsar(w, "BAceptar")
        ' After Aceptar, CamposValores holds field names in row 0 and new values in row 1; the
        ' window's Tag holds the same array.
        Assert.Equal("Kilos", sf.CamposValores(0, 0))
        Assert.Equal("520", sf.CamposValores(1, 0))
        Assert.Same(sf.CamposValores, w.Tag)

        Pulsar(w, "BBloquear")
        ' The action "Propiedad:id:Enabled:!" flips Enabled on each click, so two clicks restore
        ' it.
        Assert.False(kilos.Enabled)
        Pulsar(w, "BBloquear")
        Assert.True(kilos.Enabled)

        Dim archivo = CType(CType(Ctl(w, "MPrincipal"), MenuStrip).Items("MArchivo"), ToolStripMenuItem)
        archivo.DropDownItems("MCerrar").PerformClick()
        ' The Cerrar action closes the window with DialogResult OK.
        Assert.Equal(DialogResult.OK, w.DialogResult)
        Assert.False(w.Visible)
    End Sub

    <Fact>
    Public Sub Rellenar_SinFilas_VaciaLosCampos()
        Dim p As New Pesaje(_db)
        ' No row L9 exists, so the fill finds nothing.
        Dim sf = StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:1", "SQL:1:SELECT Lote, Kilos FROM Pesadas WHERE Lote='L9'"}, True)
        Assert.Equal("", Ctl(sf.z_FormGenerado, "TKilos").Text)
        ' The fill is not an edit: nothing changed is collected.
        Pulsar(sf.z_FormGenerado, "BAceptar")
        ' A field emptied by the fill is not tracked as changed, so the first slot of the
        ' collected array is Nothing.
        Assert.Null(sf.CamposValores(0, 0))
    End Sub

    <Fact>
    Public Sub FormularioCargar_EligeElPrimeroCuyaCondicionSeCumple()
        ' Both forms answer action PESAR. The admin form comes first, with order 1 and the
        ' condition {Nivel}<=1; the other has order 2 and no condition.
        Dim admin As New Pesaje(_db, "PESAJE_ADM", "PESAR", 1, "{Nivel}<=1")
        Dim todos As New Pesaje(_db, "PESAJE", "PESAR", 2)
        Assert.Equal(admin.IdForm, StrForm.FormularioCargar(_db, "PESAR", {"Nivel:0"}).Id)
        ' Level 0 meets the admin condition; level 3 fails it, so the choice falls to the order 2
        ' form.
        Assert.Equal(todos.IdForm, StrForm.FormularioCargar(_db, "PESAR", {"Nivel:3"}).Id)
        ' No form answers action OTRA, so an exception is thrown instead of returning Nothing.
        Dim ex = Assert.Throws(Of Exception)(Function() StrForm.FormularioCargar(_db, "OTRA", {"Nivel:0"}))
        Assert.Contains("NO TIENE ACCESO AL FORMULARIO", ex.Message)
        ex = Assert.Throws(Of Exception)(Function() New StrForm(_db, Nothing, "NOESTA"))
        Assert.Contains("Registro no encontrado Codigo=NOESTA", ex.Message)
    End Sub

    <Fact>
    Public Sub ModificarFormulario_AnadeSubeYBorraControles()
        Dim p As New Pesaje(_db)
        Dim sf = StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:1", Relleno}, True)
        ' At level 1 the context menu exists, and its first item opens the definition editor, an
        ' FMain.
        sf.z_FormGenerado.ContextMenuStrip.Items(0).PerformClick()
        Dim ed As Form = Application.OpenForms.OfType(Of FMain).Single
        Dim tv = CType(Ctl(ed, "TvControles"), TreeView)
        Dim ts = CType(Ctl(ed, "TS"), ToolStrip)
        ' Tree nodes are keyed by control id, and their text is the type, two spaces, then the
        ' name.
        Assert.Equal("TEXTBOX  TKilos", tv.Nodes.Find(p.IdKilos.ToString, True)(0).Text)

        ' A button inside the group, after its check box.
        tv.SelectedNode = tv.Nodes.Find(p.IdGrupo.ToString, True)(0)
        CType(ts.Items("TSC_Tipo"), ToolStripComboBox).SelectedItem = "BUTTON"
        ts.Items("TSB_Nuevo").PerformClick()
        Dim id As Integer = CInt(tv.SelectedNode.Tag)
        Assert.Equal(p.IdGrupo, Cuenta(_db, "SELECT IdPadre FROM FORM_Controles WHERE IdControl=" & id))
        ' The new button hangs from the selected group and gets Orden 2, after the check box's 1.
        Assert.Equal(2, Cuenta(_db, "SELECT Orden FROM FORM_Controles WHERE IdControl=" & id))

        ' Adding a property opens FListaPropiedades to pick "Text" and then an input box for its
        ' value. The responder answers each in turn, and Vistos records them in that order.
        Using d As New Dialogos(Sub(f)
                                    If TypeOf f Is FListaPropiedades Then
                                        Ctl(f, "TFiltro").Text = "Text"
                                        CType(Ctl(f, "LbLista"), ListBox).SelectedItem = "Text"
                                        Pulsar(f, "BAceptar")
                                    Else
                                        Contestar(f, "Pesar")
                                    End If
                                End Sub)
            CType(Ctl(ed, "TSPropiedades"), ToolStrip).Items("TSB_NuevaPropiedad").PerformClick()
            Assert.Equal({"FListaPropiedades", "XF_Inputbox"}, d.Vistos)
        End Using
        Assert.Equal("Pesar", _db.DimeValorCampo("SELECT Valor FROM FORM_Propiedades WHERE Propiedad='Text' AND IdControl=" & id))

        ' Subir swaps the orders, so the button becomes 1 and the check box 2.
        ts.Items("TSB_Subir").PerformClick()
        Assert.Equal(1, Cuenta(_db, "SELECT Orden FROM FORM_Controles WHERE IdControl=" & id))
        Assert.Equal(2, Cuenta(_db, "SELECT Orden FROM FORM_Controles WHERE IdControl=" & p.IdTara))

        ts.Items("TSB_Ver").PerformClick()
        ' Ver rebuilds the generated window; the button has no Name property, so it is found under
        ' its id.
        Dim boton = Ctl(sf.z_FormGenerado, id.ToString)
        Assert.Equal("Pesar", boton.Text)
        Assert.Equal("GOpciones", boton.Parent.Name)

        tv.SelectedNode = tv.Nodes.Find(p.IdGrupo.ToString, True)(0)
        Using New Dialogos()
            ' Borrar asks for confirmation, which Dialogos answers with its default Yes.
            ts.Items("TSB_Borrar").PerformClick()
        End Using
        Dim ids As String = p.IdGrupo & "," & p.IdTara & "," & id
        ' Deleting the group also removes its children, the check box and the button, with all
        ' their properties.
        Assert.Equal(0, Cuenta(_db, "SELECT COUNT(*) FROM FORM_Controles WHERE IdControl IN (" & ids & ")"))
        Assert.Equal(0, Cuenta(_db, "SELECT COUNT(*) FROM FORM_Propiedades WHERE IdControl IN (" & ids & ")"))
        Assert.Empty(tv.Nodes.Find(p.IdGrupo.ToString, True))
    End Sub

    <Fact>
    Public Sub Nuevo_Propiedades_YSeleccionar_GuardanYEligenLaDefinicion()
        Dim p As New Pesaje(_db)
        Dim nuevo As StrForm
        Using New Dialogos(Sub(f)
                               Ctl(f, "TCodigo").Text = "ETIQ"
                               Ctl(f, "TNombre").Text = "Etiquetas"
                               Ctl(f, "TAccion").Text = "ETIQUETAR"
                               Ctl(f, "TOrden").Text = "3"
                               Pulsar(f, "BAceptar")
                           End Sub)
            ' WinPantallaNuevo opens a window with the code, name, action and order fields, and
            ' saves the form when it is accepted.
            nuevo = StrForm.WinPantallaNuevo(_db)
        End Using
        Dim fila = _db.DataTable("SELECT Codigo, Nombre, Tipo, Accion, Orden FROM FORM_Formularios WHERE IdForm=" & nuevo.Id).Rows(0)
        ' Values are compared as text, so the stored order 3 is "3" and the type is stored as
        ' "EditarRegistro".
        Assert.Equal({"ETIQ", "Etiquetas", "EditarRegistro", "ETIQUETAR", "3"}, fila.ItemArray.Select(Function(v) v.ToString))

        Using New Dialogos(Sub(f)
                               ' The properties window opens filled with the form's current
                               ' values.
                               Assert.Equal("ETIQ", Ctl(f, "TCodigo").Text)
                               Ctl(f, "TNombre").Text = "Etiquetas caja"
                               Pulsar(f, "BAceptar")
                           End Sub)
            Assert.True(nuevo.WinPantallaPropiedades())
        End Using
        Assert.Equal("Etiquetas caja", _db.DimeValorCampo("SELECT Nombre FROM FORM_Formularios WHERE IdForm=" & nuevo.Id))
        ' Renaming the new form leaves the stored Pesaje definition as it was.
        Assert.Equal("Pesaje de lote", _db.DimeValorCampo("SELECT Nombre FROM FORM_Formularios WHERE IdForm=" & p.IdForm))

        Using New Dialogos(Sub(f)
                               ' The filter "caja" leaves only the renamed form, so accepting
                               ' selects it.
                               Ctl(f, "TFiltro").Text = "caja"
                               Pulsar(f, "BAceptar")
                           End Sub)
            Assert.Equal(nuevo.Id, StrForm.WinPantallaSeleccionar(_db).Id)
        End Using
        Using New Dialogos()
            ' With no responder the selection window is cancelled, and the result is Nothing.
            Assert.Null(StrForm.WinPantallaSeleccionar(_db))
        End Using
    End Sub

    <Fact>
    Public Sub Clonar_CopiaElFormularioConSuArbolPropiedadesYEventos()
        Dim p As New Pesaje(_db)
        Dim copia As StrForm
        ' Clonar asks for the new code through an input box.
        Using New Dialogos(Sub(f) Contestar(f, "PESAJE2"))
            copia = New StrForm(_db, Nothing, p.IdForm).Clonar()
        End Using
        Assert.NotEqual(p.IdForm, copia.Id)
        Assert.Equal("PESAR", _db.DimeValorCampo("SELECT Accion FROM FORM_Formularios WHERE Codigo='PESAJE2'"))
        For Each consulta In {"SELECT COUNT(*) FROM FORM_Controles WHERE IdForm={0}",
                              "SELECT COUNT(*) FROM FORM_Propiedades P JOIN FORM_Controles C ON C.IdControl=P.IdControl WHERE C.IdForm={0}",
                              "SELECT COUNT(*) FROM FORM_Eventos P JOIN FORM_Controles C ON C.IdControl=P.IdControl WHERE C.IdForm={0}"}
            ' Controls, properties and events are each counted for both forms, and each pair must
            ' match.
            Assert.Equal(Cuenta(_db, String.Format(consulta, p.IdForm)), Cuenta(_db, String.Format(consulta, copia.Id)))
        Next
        ' The copy's check box hangs from the copy's group.
        Assert.Equal("GROUPBOX", _db.DimeValorCampo("SELECT G.Tipo FROM FORM_Controles C JOIN FORM_Controles G ON G.IdControl=C.IdPadre " &
                                                    "WHERE C.Tipo='CHECKBOX' AND C.IdForm=" & copia.Id & " AND G.IdForm=" & copia.Id))
    End Sub

    <Fact>
    Public Sub UnTipoOUnaAccionDesconocidos_SeAvisan_YUnEventoInexistenteDetieneLaVentana()
        Dim p As New Pesaje(_db)
        ' RELOJ is not a known control type.
        p.Agregar(p.IdVentana, "RELOJ", 7)
        Dim saltar = p.Agregar(p.IdVentana, "BUTTON", 8, "Name", "BSaltar")
        ' Saltar is not a known action.
        p.Evento(saltar, "Click", "Saltar")
        Dim sf As StrForm
        Using d As New Dialogos()
            sf = StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:1"}, True)
            Pulsar(sf.z_FormGenerado, "BSaltar")
            Pausa()
            ' Both problems are reported in message boxes, the type while building and the action
            ' on the click. The window still appears and keeps working afterwards.
            Assert.Equal(2, d.Vistos.Count)
            Assert.Contains("Error creando control tipo: RELOJ", d.Vistos(0))
            Assert.Contains("Error lanzando evento: Saltar", d.Vistos(1))
        End Using
        Assert.Equal("Aceptar", Ctl(sf.z_FormGenerado, "BAceptar").Text)

        ' Pulsado is not a known event name.
        p.Evento(saltar, "Pulsado", "Cerrar")
        Using New Dialogos()
            ' This run passes False, and the unknown event makes FormularioIniciar throw instead
            ' of showing a message.
            Dim ex = Assert.Throws(Of Exception)(Function() StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:1"}, False))
            Assert.Contains("Evento incorrecto: Pulsado", ex.Message)
        End Using
    End Sub

    <Fact>
    Public Sub UnFormularioIncrustado_TraeSusControlesConSusHijos()
        Dim p As New Pesaje(_db)
        Dim sub_ As New Pesaje(_db, "TARA", "TARAR")
        Dim c = New StrForm(_db, Nothing, sub_.IdForm).Controles
        c.ActualizarPropiedad(sub_.IdVentana, "Text", "Tara")
        c.ActualizarPropiedad(sub_.IdVentana, "Width", "200")
        c.ActualizarPropiedad(sub_.IdGrupo, "Name", "GTara")
        c.ActualizarPropiedad(sub_.IdTara, "Name", "CTaraSub")
        ' A FORM control with an IdForm property embeds that stored form's controls in this
        ' window.
        p.Agregar(p.IdVentana, "FORM", 7, "IdForm", sub_.IdForm.ToString)
        Dim sf = StrForm.FormularioIniciar(_db, "PESAR", {"Nivel:1", Relleno}, True)
        Dim w As Form = sf.z_FormGenerado
        ' The embedded group sits directly on the outer window and brings its check box with it.
        Assert.Same(w, Ctl(w, "GTara").Parent)
        Assert.Equal("GTara", Ctl(w, "CTaraSub").Parent.Name)
        Assert.Equal("Pesaje de lote", w.Text)
        ' The embedded form's own Text and Width do not replace the outer window's.
        Assert.Equal(360, w.Width)
    End Sub

End Class
