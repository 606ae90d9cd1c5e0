' Runs each job of the utility end to end from FMain against a fresh database from Base. It checks
' both what the windows show and what ends up in files or databases afterwards. Jobs with their
' own modal window are driven by a Cuando action queued before the click that opens the window;
' the action reads the window's controls and closes it so the click returns. Jobs that only use
' file dialogs, input boxes and message boxes are answered by Respuestas, whose Archivo names a
' new file in the run folder. Vistos then holds the exact texts the job reported, so any extra or
' reworded message fails the test.
Imports System.IO

''' <summary>One test a job of the utility, each from FMain as a user starts it.</summary>
Public Class TrabajosTests

    <Fact>
    Public Sub Conectar_MuestraLasTablasYHabilitaLasOpciones()
        Dim db = DbArticulos()
        Using f = Principal(db)
            ' The count of 2 matches the two tables DbArticulos creates, and LConexion repeats the
            ' string Principal connected with.
            Assert.Equal("Nº tablas:2", Ctl(f, "LInfo").Text)
            Assert.Equal(db.CnxCadena, Ctl(f, "LConexion").Text)
            Assert.True(Ctl(f, "FrBase1").Visible)
            Assert.True(Menu(f, "Datos").Enabled)
            ' The connection must also reach StrDB, pointing it at the same database as db.
            Assert.Equal(db.Info.Database, StrDB.Info.Database)
        End Using
    End Sub

    <Fact>
    Public Sub Estructura_ArbolDeTablasYCamposYAbrirTabla()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas
            ' filas starts at -1, so a grid window that never opened fails the comparison with 3.
            Dim filas As Integer = -1, propiedades As New List(Of String), nodos As New List(Of String)
            Cuando("FSchema", Sub(s)
                                  Dim tv = CType(Ctl(s, "TV"), TreeView)
                                  Dim tablas = tv.Nodes(0).Nodes(0)
                                  nodos.AddRange({tv.Nodes(0).Text, tablas.Text})
                                  Dim articulos = tablas.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "ARTICULOS")
                                  articulos.Expand()
                                  ' Selecting a field node fills L1 with that field's properties.
                                  ' This is where NombreCampo and DataType are read.
                                  tv.SelectedNode = articulos.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Nombre")
                                  propiedades.AddRange(CType(Ctl(s, "L1"), ListBox).Items.Cast(Of String))
                                  tv.SelectedNode = articulos
                                  ' This Cuando is queued inside the FSchema action, just before
                                  ' TSB_AbrirTabla opens the grid window. So it is already waiting
                                  ' when FGrDatos appears, and closing FGrDatos lets the button
                                  ' click return.
                                  Cuando("FGrDatos", Sub(g)
                                                         filas = CType(Ctl(g, "LV"), ListView).Items.Count
                                                         g.Close()
                                                     End Sub)
                                  Boton(s, "TSB_AbrirTabla").PerformClick()
                                  s.Close()
                              End Sub)
            Menu(f, "Visualizar estructura de la BBDD").PerformClick()
            ' The root node carries the database name, and its first child carries the table
            ' count.
            Assert.Equal({db.Info.Database, "Tablas (2)"}, nodos)
            Assert.Contains("NombreCampo=Nombre", propiedades)
            Assert.Contains("DataType=System.String", propiedades)
            Assert.Equal(3, filas)
            Assert.Empty(r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub GenerarXml_EscribeElEsquemaXsdDeLasTablas()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas With {.Archivo = Archivo("e.xsd")}
            Menu(f, "Archivo XML").PerformClick()
            Dim ds As New DataSet
            ds.ReadXmlSchema(r.Archivo)
            ' A MaxLength of 7 matches the varchar(7) of Cod_Articulo in the shipped schema, which
            ' the text job also prints.
            Assert.Equal(7, ds.Tables("ARTICULOS").Columns("Cod_Articulo").MaxLength)
            Assert.True(ds.Tables.Contains("TB_DESCRIP_ARTICULOS"))
            Assert.Equal({"Archivo generado: " & r.Archivo}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub GenerarSch_ConElNombreDeEsquemaIndicado()
        Dim db = DbArticulos()
        ' Texto fills the job's single-TextBox input box. The test expects that text back as the
        ' DataSetName of the written schema.
        Using f = Principal(db), r As New Respuestas With {.Archivo = Archivo("e.sch"), .Texto = "MI_ESQUEMA"}
            Menu(f, "Archivo SCH").PerformClick()
            Dim ds As New DataSet
            ds.ReadXmlSchema(r.Archivo)
            Assert.Equal("MI_ESQUEMA", ds.DataSetName)
            Assert.Equal(2, ds.Tables.Count)
            ' Message texts are compared exactly, including the missing space after the colon
            ' here, unlike the XML job's message.
            Assert.Equal({"Se ha generado el archivo:" & r.Archivo}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub GenerarTexto_MuestraLaEstructuraYLaGuarda()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas With {.Archivo = Archivo("e.txt")}
            Dim texto As String = ""
            Cuando("FEstructura", Sub(e)
                                      texto = Ctl(e, "TTexto").Text
                                      ' TSB_Guardar opens a save dialog that Respuestas answers
                                      ' with e.txt while this action is still running. The file
                                      ' must then hold exactly the text shown in TTexto.
                                      Boton(e, "TSB_Guardar").PerformClick()
                                      e.Close()
                                  End Sub)
            Menu(f, "Archivo texto").PerformClick()
            Assert.Contains("TABLA ARTICULOS", texto)
            ' The name, type and nullability columns are separated by runs of spaces, hence the "
            ' +" in the pattern.
            Assert.Matches("Cod_Articulo +varchar\(7\) +NOT NULL", texto)
            Assert.Matches("Nombre +varchar\(100\) +NULL", texto)
            Assert.Equal(texto, File.ReadAllText(r.Archivo))
        End Using
    End Sub

    <Fact>
    Public Sub GenerarAccess_SinJetEnMonoDiceQueNoPuedeConectar()
        Dim db = DbArticulos()
        Using f = Principal(db), r As New Respuestas With {.Archivo = Archivo("e.mdb")}
            Menu(f, "Archivo Access").PerformClick()
            ' The test expects the Jet OLE DB provider to be unavailable under Mono. The only
            ' message is then the connection failure, whose provider string ends with the chosen
            ' file.
            Assert.Equal({"Error al conectar:" & vbCrLf & "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & r.Archivo}, r.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub ImportarSch_CreaLasTablasEnLaBaseConectada()
        Dim origen = DbArticulos(), destino = NuevaDb()
        Dim sch = Archivo("e.sch")
        ' The .sch is written straight from origen's Info before FMain opens, so only the import
        ' goes through the UI.
        Assert.True(origen.Info.SCH_GenerarSchema(sch, "STR_SCHEMA"))
        Using f = Principal(destino), r As New Respuestas With {.Archivo = sch}
            Menu(f, "Importar archivo SCH con estructura BBDD").PerformClick()
            Assert.Equal({"Esquema importado correctamente"}, r.Vistos)
        End Using
        Assert.Equal(2, destino.Info.NumeroTablas)
        ' Equal comma-joined field lists for ARTICULOS show its columns came across, not just its
        ' name.
        Assert.Equal(origen.Info.DimeCamposTablaSepComas("ARTICULOS"), destino.Info.DimeCamposTablaSepComas("ARTICULOS"))
    End Sub

    <Fact>
    Public Sub ImportarXsd_CreaLasTablasEnLaBaseConectada()
        Dim origen = DbArticulos(), destino = NuevaDb()
        Dim xsd = Archivo("e.xsd")
        ' The XSD of every table ("*") is written in UTF-16 before the import reads it. This job
        ' reports nothing on success, hence Assert.Empty.
        File.WriteAllText(xsd, origen.XML_GeneraSchemaTablas("*"), Text.Encoding.Unicode)
        Using f = Principal(destino), r As New Respuestas With {.Archivo = xsd}
            Menu(f, "Importar estructura de archivo XSD").PerformClick()
            Assert.Empty(r.Vistos)
        End Using
        Assert.True(destino.Info.ExisteTabla("", "", "TB_DESCRIP_ARTICULOS"))
        Assert.Equal(origen.Info.DimeCamposTablaSepComas("ARTICULOS"), destino.Info.DimeCamposTablaSepComas("ARTICULOS"))
    End Sub

    <Fact>
    Public Sub CopiarRegistros_LosCamposIndicadosDeLasFilasDeLaCondicion()
        Dim db = DbArticulos()
        Using f = Principal(db)
            Dim resultado As String = ""
            Cuando("FCopiar", Sub(c)
                                  Ctl(c, "CoOrigen").Text = "ARTICULOS"
                                  Ctl(c, "TCamposOrigen").Text = "Cod_Articulo,Nombre"
                                  Ctl(c, "CoDestino").Text = "TB_DESCRIP_ARTICULOS"
                                  Ctl(c, "TCamposDestino").Text = "COD_ARTICULO,NOMBRE"
                                  ' FAMILIA='CERDO' matches A001 and A002 but not V001, so 2 rows
                                  ' are copied into the empty destination table.
                                  Ctl(c, "TCondicion").Text = "FAMILIA='CERDO'"
                                  CType(Ctl(c, "BCopiar"), Button).PerformClick()
                                  resultado = Ctl(c, "LResultado").Text
                                  c.Close()
                              End Sub)
            Menu(f, "Copiar registros indicando campos").PerformClick()
            Assert.Equal("2 registros copiados", resultado)
        End Using
        Assert.Equal("Lomo embuchado", db.DimeValorCampo("SELECT NOMBRE FROM TB_DESCRIP_ARTICULOS WHERE COD_ARTICULO='A002'"))
        Assert.Equal(2, db.DimeValorCampo_int("SELECT COUNT(*) FROM TB_DESCRIP_ARTICULOS"))
    End Sub

    <Fact>
    Public Sub TraspasarTablasIguales_AOtraBaseVaciandoAntesElDestino()
        Dim origen = DbArticulos(), destino = NuevaDb("ARTICULOS")
        ' Z999 exists only in destino. Its absence at the end shows ChkBorrarDestino emptied the
        ' table before the copy.
        destino.NuevoRegistro("ARTICULOS", {"Cod_Articulo", "Nombre"}, {"Z999", "Antiguo"})
        Using f = Principal(origen)
            Dim log As New List(Of String)
            Cuando("FTraspasarTablas", Sub(t)
                                           Conexion(destino.CnxCadena)
                                           CType(Ctl(t, "BDestino"), Button).PerformClick()
                                           Dim tablas = CType(Ctl(t, "LTablas"), CheckedListBox)
                                           ' Only ARTICULOS is checked, so the log has a single
                                           ' line, and TB_DESCRIP_ARTICULOS is not reported as
                                           ' missing.
                                           tablas.SetItemChecked(tablas.Items.IndexOf("ARTICULOS"), True)
                                           CType(Ctl(t, "ChkBorrarDestino"), CheckBox).Checked = True
                                           CType(Ctl(t, "BTraspasar"), Button).PerformClick()
                                           log.AddRange(CType(Ctl(t, "LLog"), ListBox).Items.Cast(Of String))
                                           t.Close()
                                       End Sub)
            Menu(f, "Traspasar datos entre tablas iguales").PerformClick()
            Assert.Equal({"ARTICULOS: 3 registros"}, log)
        End Using
        ' Only the three source rows remain, read back sorted as A001, A002, V001.
        Assert.Equal("A001,A002,V001", String.Join(",", destino.DataTable("SELECT Cod_Articulo FROM ARTICULOS ORDER BY 1").AsEnumerable.Select(Function(x) x(0).ToString)))
    End Sub

    <Fact>
    Public Sub SqlManager_EjecutaInstruccionesYConsultas()
        Dim db = DbArticulos()
        Using f = Principal(db)
            Dim resultados As New List(Of String), filas As Integer
            Cuando("FSQLManager", Sub(m)
                                      Dim sql = CType(Ctl(m, "TSql"), TextBox)
                                      ' The UPDATE changes the two CERDO rows, giving 2 filas
                                      ' afectadas. The SELECT that follows then finds both rows as
                                      ' IBERICO, so LResultado says 2 filas and the grid holds 2
                                      ' rows.
                                      sql.Text = "UPDATE ARTICULOS SET FAMILIA='IBERICO' WHERE FAMILIA='CERDO'"
                                      Boton(m, "TSB_Ejecutar").PerformClick()
                                      resultados.Add(Ctl(m, "LResultado").Text)
                                      sql.Text = "SELECT * FROM ARTICULOS WHERE FAMILIA='IBERICO'"
                                      Boton(m, "TSB_Ejecutar").PerformClick()
                                      resultados.Add(Ctl(m, "LResultado").Text)
                                      filas = CType(Ctl(m, "Grid"), DataGridView).Rows.Count
                                      m.Close()
                                  End Sub)
            CType(Ctl(f, "BSqlManager"), Button).PerformClick()
            Assert.Equal({"2 filas afectadas", "2 filas"}, resultados)
            Assert.Equal(2, filas)
        End Using
    End Sub

End Class
