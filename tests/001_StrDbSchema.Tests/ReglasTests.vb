' Checks the guard rules and error paths of FMain's jobs: what a failed or dropped connection
' leaves behind, that cancelled file dialogs do nothing, and how the schema viewer, copy, transfer
' and SQL windows refuse bad input or report errors. Each test builds a throwaway database with
' Base and opens FMain connected to it through Principal. It then drives the job's modal window
' from a Cuando action, which is queued before the menu or button click that opens the window,
' since that click only returns once the window closes. Respuestas, held for the whole test,
' answers file dialogs and input boxes and collects every message box and error window text in
' Vistos, in order, for the asserts.
Imports System.IO

''' <summary>The rules and error paths the jobs rest on.</summary>
Public Class ReglasTests

    <Fact>
    Public Sub Conexion_FallidaODesconectadaDejaSinOpcionesDeConexion()
        ' The test starts from a working connection to DbArticulos. The asserts then show the
        ' failed connect clearing LInfo, the base frame, the Datos menu and the name, rather than
        ' those never having been set.
        Using f = Principal(DbArticulos())
            ' Conectar queues the Seleccionar conexión answer with Odbc as the type before
            ' clicking BSelConexion. The test expects this connection to fail.
            Conectar(f, "DSN=NoExiste", SL.__DB.TiposConexion.Odbc)
            Assert.Equal("Falló la conexión", Ctl(f, "LInfo").Text)
            Assert.False(Ctl(f, "FrBase1").Visible)
            Assert.False(Menu(f, "Datos").Enabled)
            Assert.Equal("", Ctl(f, "LNombre").Text)
        End Using
        ' A second form on a fresh database covers the other path, an explicit Desconectar. LInfo
        ' and LConexion are checked together by joining them, so both must be empty.
        Using f = Principal(DbArticulos())
            Menu(f, "Desconectar").PerformClick()
            Assert.False(Ctl(f, "FrBase1").Visible)
            Assert.False(Menu(f, "Visualizar estructura de la BBDD").Enabled)
            Assert.Equal("", Ctl(f, "LInfo").Text & Ctl(f, "LConexion").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Archivos_CancelarElDialogoNoHaceNadaNiAvisa()
        ' The database has no tables, so a count of 0 at the end shows that neither cancelled
        ' import created anything.
        Dim db = NuevaDb()
        ' Archivo is left empty, so Respuestas presses Cancel on each file dialog once its 800 ms
        ' wait has passed. Any message box a job still showed would land in Vistos and fail
        ' Assert.Empty.
        Using f = Principal(db), r As New Respuestas
            For Each m In {"Archivo XML", "Archivo SCH", "Importar archivo SCH con estructura BBDD", "Importar estructura de archivo XSD"}
                Menu(f, m).PerformClick()
            Next
            Assert.Empty(r.Vistos)
        End Using
        Assert.Equal(0, db.Info.NumeroTablas)
    End Sub

    <Fact>
    Public Sub ImportarSch_ArchivoQueNoEsUnEsquemaAvisaDelError()
        Dim db = NuevaDb()
        Dim sch = Archivo("mal.sch")
        ' Plain text rather than a schema, so the import has to fail.
        File.WriteAllText(sch, "esto no es un esquema")
        Using f = Principal(db), r As New Respuestas With {.Archivo = sch}
            Menu(f, "Importar archivo SCH con estructura BBDD").PerformClick()
            ' There must be exactly two windows, in this order: first the error window, whose
            ' LMensaje text Respuestas prefixes with ERROR, then the message box with the import's
            ' own summary.
            Assert.Equal(2, r.Vistos.Count)
            Assert.StartsWith("ERROR ", r.Vistos(0))
            Assert.Equal("Error importando esquema", r.Vistos(1))
        End Using
    End Sub

    <Fact>
    Public Sub Esquema_NoCuentaNiMuestraLosDiagramasYDaLasPropiedadesDeLaTabla()
        Dim db = DbArticulos()
        ' sysdiagrams sits beside the two shipped tables. The tree must still say Tablas (2) and
        ' list only ARTICULOS and TB_DESCRIP_ARTICULOS.
        db.EjecutarSql("CREATE TABLE sysdiagrams (name varchar(128))")
        Using f = Principal(db)
            Dim nodos As New List(Of String), propiedades As New List(Of String)
            Cuando("FSchema", Sub(s)
                                  Dim tv = CType(Ctl(s, "TV"), TreeView)
                                  ' Node 0 is the database root, and its first child holds one
                                  ' node per table.
                                  Dim tablas = tv.Nodes(0).Nodes(0)
                                  nodos.Add(tablas.Text)
                                  nodos.AddRange(tablas.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                                  ' Selecting the first table and pressing TSB_Propiedades fills
                                  ' L1. NUMERO_FILAS=3 matches the three rows DbArticulos inserts.
                                  tv.SelectedNode = tablas.Nodes(0)
                                  Boton(s, "TSB_Propiedades").PerformClick()
                                  propiedades.AddRange(CType(Ctl(s, "L1"), ListBox).Items.Cast(Of String))
                                  s.Close()
                              End Sub)
            Menu(f, "Visualizar estructura de la BBDD").PerformClick()
            Assert.Equal({"Tablas (2)", "ARTICULOS", "TB_DESCRIP_ARTICULOS"}, nodos)
            Assert.Contains("NUMERO_FILAS=3", propiedades)
        End Using
    End Sub

    <Fact>
    Public Sub Esquema_TablaConEspacioDaLasPropiedadesDeSusCamposYNoLasRepite()
        Dim db = DbArticulos()
        ' The table name is quoted because it holds a space. Properties must still load for it
        ' with no error window, which Assert.Empty over Vistos checks.
        db.EjecutarSql("CREATE TABLE ""MIS NOTAS"" (Nota varchar(20))")
        Using f = Principal(db), r As New Respuestas
            Dim campo As New List(Of String), tabla As New List(Of String)
            Cuando("FSchema", Sub(s)
                                  Dim tv = CType(Ctl(s, "TV"), TreeView)
                                  Dim nodo = tv.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "MIS NOTAS")
                                  nodo.Expand()
                                  ' Selecting a field node alone fills L1 with that field's
                                  ' properties; no button is pressed.
                                  tv.SelectedNode = nodo.Nodes(0)
                                  campo.AddRange(CType(Ctl(s, "L1"), ListBox).Items.Cast(Of String))
                                  tv.SelectedNode = nodo
                                  ' Propiedades is pressed twice on purpose. Assert.Single then
                                  ' requires exactly one NUMERO_CAMPOS=1 line, so the table's
                                  ' properties must not pile up; the table has one column.
                                  Boton(s, "TSB_Propiedades").PerformClick()
                                  Boton(s, "TSB_Propiedades").PerformClick()
                                  tabla.AddRange(CType(Ctl(s, "L1"), ListBox).Items.Cast(Of String))
                                  s.Close()
                              End Sub)
            Menu(f, "Visualizar estructura de la BBDD").PerformClick()
            Assert.Empty(r.Vistos)
            Assert.Contains("NombreCampo=Nota", campo)
            Assert.Single(tabla, "NUMERO_CAMPOS=1")
        End Using
    End Sub

    <Fact>
    Public Sub Copiar_RevisaTablasYCamposYSinCamposDestinoUsaLosMismosNombres()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Dim resultados As New List(Of String)
            Cuando("FCopiar", Sub(c)
                                  ' One button is pressed three times, each press testing one
                                  ' rule. With no destination table, a message box appears. With
                                  ' two origin fields but one destination field, the count
                                  ' mismatch is reported and LResultado stays empty. With the
                                  ' destination fields blank, the origin's names are used.
                                  Dim copiar = CType(Ctl(c, "BCopiar"), Button)
                                  Ctl(c, "CoOrigen").Text = "ARTICULOS"
                                  Ctl(c, "TCamposOrigen").Text = "Cod_Articulo,Nombre"
                                  copiar.PerformClick()
                                  Ctl(c, "CoDestino").Text = "TB_DESCRIP_ARTICULOS"
                                  Ctl(c, "TCamposDestino").Text = "COD_ARTICULO"
                                  copiar.PerformClick()
                                  resultados.Add(Ctl(c, "LResultado").Text)
                                  Ctl(c, "TCamposDestino").Text = ""
                                  ' No condition is set, so all three ARTICULOS rows are copied.
                                  copiar.PerformClick()
                                  resultados.Add(Ctl(c, "LResultado").Text)
                                  c.Close()
                              End Sub)
            Menu(f, "Copiar registros indicando campos").PerformClick()
            Assert.Equal({"Indique la tabla origen y la tabla destino", "El número de campos de origen y de destino no coincide"}, r.Vistos)
            Assert.Equal({"", "3 registros copiados"}, resultados)
        End Using
        ' V001 is of family VACUNO. Finding its name in the destination shows the
        ' blank-destination press copied every row and matched Nombre by name.
        Assert.Equal("Solomillo", db.DimeValorCampo("SELECT NOMBRE FROM TB_DESCRIP_ARTICULOS WHERE COD_ARTICULO='V001'"))
    End Sub

    <Fact>
    Public Sub Traspasar_PideDestinoYSoloLlevaLasFilasDeLaCondicionALasTablasQueExisten()
        ' destino has only ARTICULOS, holding one row of its own. So TB_DESCRIP_ARTICULOS has no
        ' destination table, and Z999 stays because this test never ticks ChkBorrarDestino.
        Dim origen = DbArticulos(), destino = NuevaDb("ARTICULOS")
        destino.NuevoRegistro("ARTICULOS", {"Cod_Articulo", "Nombre"}, {"Z999", "Antiguo"})
        Using f = Principal(origen), r As New Respuestas
            Dim log As New List(Of String)
            Cuando("FTraspasarTablas", Sub(t)
                                           Dim traspasar = CType(Ctl(t, "BTraspasar"), Button)
                                           ' The first press has no destination, giving the first
                                           ' message. The second press, after BDestino has picked
                                           ' destino, finds no table checked and gives the second
                                           ' message.
                                           traspasar.PerformClick()
                                           ' The Seleccionar conexión answer must be queued before
                                           ' BDestino is clicked, since that click opens the modal
                                           ' dialog and blocks.
                                           Conexion(destino.CnxCadena)
                                           CType(Ctl(t, "BDestino"), Button).PerformClick()
                                           traspasar.PerformClick()
                                           Dim tablas = CType(Ctl(t, "LTablas"), CheckedListBox)
                                           For i = 0 To tablas.Items.Count - 1
                                               tablas.SetItemChecked(i, True)
                                           Next
                                           ' The condition keeps only V001 of the three source
                                           ' rows. Z999 remains beside it, so the destination ends
                                           ' with 2 rows.
                                           Ctl(t, "TCondicion").Text = "FAMILIA='VACUNO'"
                                           traspasar.PerformClick()
                                           log.AddRange(CType(Ctl(t, "LLog"), ListBox).Items.Cast(Of String))
                                           t.Close()
                                       End Sub)
            Menu(f, "Traspasar datos entre tablas iguales").PerformClick()
            Assert.Equal({"Seleccione la conexión destino", "Marque las tablas a traspasar"}, r.Vistos)
            Assert.Equal({"ARTICULOS: 1 registros", "TB_DESCRIP_ARTICULOS: no existe en destino"}, log)
        End Using
        Assert.Equal(2, destino.DimeValorCampo_int("SELECT COUNT(*) FROM ARTICULOS"))
    End Sub

    <Fact>
    Public Sub SqlManager_EjecutaSoloLoSeleccionadoYAvisaDelError()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            Dim resultados As New List(Of String)
            Cuando("FSQLManager", Sub(m)
                                      Dim sql = CType(Ctl(m, "TSql"), TextBox)
                                      sql.Text = "SELECT * FROM ARTICULOS" & vbCrLf & "SELECT * FROM NO_EXISTE"
                                      ' The first 23 characters are exactly SELECT * FROM
                                      ' ARTICULOS. The last 23 are SELECT * FROM NO_EXISTE. So
                                      ' each run sends only one statement.
                                      sql.Select(0, 23)
                                      Boton(m, "TSB_Ejecutar").PerformClick()
                                      resultados.Add(Ctl(m, "LResultado").Text)
                                      sql.Select(sql.Text.Length - 23, 23)
                                      Boton(m, "TSB_Ejecutar").PerformClick()
                                      resultados.Add(Ctl(m, "LResultado").Text)
                                      m.Close()
                                  End Sub)
            CType(Ctl(f, "BSqlManager"), Button).PerformClick()
            Assert.Equal({"3 filas", "Error en la consulta"}, resultados)
            ' Assert.Single also requires that the bad query opened exactly one error window.
            Assert.StartsWith("ERROR ", Assert.Single(r.Vistos))
        End Using
    End Sub

End Class
