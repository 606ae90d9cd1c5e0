''' <summary>
''' Jobs that read tables and columns of the shipped scripts (Sistema.sql, Empresa.sql), on the data
''' the program starts with, and the program's own structure check on that data.
''' </summary>
Public Class EsquemaTests

    <Fact>
    Public Sub ComprobarEstructura_LlegaAlFinalSinMensajes()
        Using b As New Base027
            Dim f = b.Mostrar(New StrTrazabilidad.FComprobarBBDD)
            ' Errors show their window, as in the program, instead of being thrown.
            SW.Util.lanzarExcepcion = False
            Try
                Base027.Clic(f.BAceptar)
            Finally
                SW.Util.lanzarExcepcion = True
            End Try
            Dim resumen = f.ListaLogResumen.Items.Cast(Of Object).Select(Function(i) i.ToString).ToList
            Assert.Equal("· OK - EMP1", resumen.Last)
            ' Only its messages of what it checks (Sistema, each company).
            Assert.All(b.Dialogos.Vistos, Sub(v) Assert.StartsWith("Mensaje: ", v))
            Assert.Equal(b.ST.Core.Sistema.Version.Actual, b.ST.Core.Sistema.Version.UltimaVersion)
        End Using
    End Sub

    ' Lista de albaranes › Actual › Generar Excel: the exports of type LorvaRa, read on the company's connection.
    <Fact>
    Public Sub Excelerator_MenuDeLasExportacionesDeLaEmpresa()
        Using b As New Base027
            b.Sql("DELETE FROM UT_Excelerator")
            b.Sql("INSERT INTO UT_Excelerator (Excelerator, Nombre, Tipo, ISql) VALUES ('ALBV', 'Albaranes', 'LorvaRa', 'SELECT COD_PEDIDO FROM TB_PEDIDOS')")
            Dim menu As New ToolStripMenuItem
            Assert.True(New NorsaNia.__Excelerator(b.ST.Core.Conexion).CrearMenusExcelerator("LorvaRa", menu, True))
            Assert.Equal("ALBV: Albaranes", menu.DropDownItems(0).Text)
        End Using
    End Sub

    ' The audit log's Recortar log reads its settings, whose first reading writes the defaults.
    <Fact>
    Public Sub Log_RecortarLeeSuConfiguracion()
        Using b As New Base027
            b.ST.Core.dbComunes.EjecutarSql("DELETE FROM G_LOG_CFG", False)
            Assert.True(b.ST.Log.RecortarLog())
            Assert.Equal("90", SL.__DB.__A_Texto(b.ST.Core.dbComunes.DimeValorCampo("SELECT DIAS FROM G_LOG_CFG WHERE CODIGO='1'")))
        End Using
    End Sub

    ' Mantenimiento de usuarios, tab Puntos de red.
    <Fact>
    Public Sub Usuarios_PuntosDeRed()
        Using b As New Base027
            b.ST.Core.dbComunes.EjecutarSql("DELETE FROM S_PuntosRed", False)
            b.ST.Core.dbComunes.EjecutarSql("INSERT INTO S_PuntosRed (Codigo, Descripcion, Puesto) VALUES ('R01', 'Roseta muelle', '001')", False)
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(f, "MantenimientoDeUsuariosToolStripMenuItem"))
            Dim u = Base027.Abierto("FUsuarios")
            DirectCast(Base027.Ctl(u, "TabC"), TabControl).SelectedIndex = 4
            Base027.Pausa()
            Dim g = DirectCast(Base027.Ctl(u, "GridListaPuntosRed"), DevExpress.XtraGrid.GridControl)
            Assert.Equal("R01", DirectCast(g.MainView, DevExpress.XtraGrid.Views.Grid.GridView).GetRowCellValue(0, "Codigo"))
        End Using
    End Sub

    ' An element made from a work part takes the part's data (its lot among them).
    <Fact>
    Public Sub Elemento_TomaLosDatosDelParte()
        Using b As New Base027
            b.Sql("DELETE FROM TB_PARTES WHERE PARTE='P88'")
            b.Sql("INSERT INTO TB_PARTES (PARTE, NOMBRE, Lote, CH_AGRUPAR_CAJAS) VALUES ('P88', 'Despiece', 27, 1)")
            Dim t = GetType(StrTrazabilidad.FOpPesaje).Assembly.GetType("StrTrazabilidad.Elemento")
            Dim e = Activator.CreateInstance(t)
            t.GetProperty("ParteOrigen").SetValue(e, "P88")
            t.GetProperty("LineaParteOrigen").SetValue(e, 1)
            t.GetMethod("AsignarDatosParte").Invoke(e, Nothing)
            Assert.Equal("27", CStr(t.GetProperty("LoteOrigen").GetValue(e)))
        End Using
    End Sub

    ' A label for an element going to dispatch whose order has no delivery note yet: the
    ' delivery-note field is left empty and the rest of the label stays.
    <Fact>
    Public Sub Elemento_EtiquetaConCampoDeAlbaranSinAlbaran_QuedaVacio()
        Using b As New Base027
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='PSA88'")
            Dim bf = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
            Dim t = GetType(StrTrazabilidad.FOpPesaje).Assembly.GetType("StrTrazabilidad.Elemento")
            Dim e = Activator.CreateInstance(t)
            t.GetField("_Destino", bf).SetValue(e, "Expedicion")
            t.GetProperty("DestinoDetalle").SetValue(e, "PSA88")
            Dim args As Object() = {"Alb {AlbV:COD_PEDIDO} lote 7"}
            Dim hilo As New Threading.Thread(Sub() t.GetMethod("ReemplazaValoresAlbV", bf).Invoke(e, args))
            hilo.Start()
            Dim acabo = hilo.Join(10000)
            If Not acabo Then hilo.Abort()
            Assert.True(acabo)
            Assert.Equal("Alb  lote 7", args(0))
        End Using
    End Sub

    ' Datos básicos de COMPRAS › Observaciones de recepción: the list, ordered by its code.
    <Fact>
    Public Sub ObservacionesDeRecepcion_Lista()
        Using b As New Base027
            b.Sql("DELETE FROM TB_COMPRAS_OBS_LISTA")
            b.Sql("INSERT INTO TB_COMPRAS_OBS_LISTA (CODIGO, DESCRIPCION) VALUES ('2', 'Temperatura alta'), ('1', 'Embalaje roto')")
            Dim codigos As String = ""
            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                  codigos = String.Join(",", DirectCast(Base027.Ctl(g, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                  g.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(b.Mostrar(New LorvaRa.FMain), "ComprasObservacionesRecepcionMenuItem"))
            Base027.Pausa()
            Assert.True(codigos = "1,2", codigos & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Conceptos de calidad: a clicked concept fills the form, so it can be edited.
    <Fact>
    Public Sub ConceptosDeCalidad_ElConceptoElegidoSeEdita()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CALIDAD_CONC")
            b.Sql("INSERT INTO TB_CALIDAD_CONC (CONCEPTO, DESCRIPCION, VAL_DEFECTO) VALUES ('PH', 'Acidez', '5.8')")
            Dim f = b.Mostrar(New LorvaRa.FCalidadConceptos)
            Dim lv = DirectCast(Base027.Ctl(f, "LV"), ListView)
            lv.Items(0).Selected = True
            Base027.Pausa()
            Assert.Equal("PH", f.TConcepto.Text)
            Assert.Equal("5.8", f.TValorDefecto.Text)
            Base027.Clic(f.TSB_Editar)
            Assert.Empty(b.Dialogos.Vistos)
        End Using
    End Sub

    ' Export of purchase notes to a text file, ordered by the format's field list.
    <Fact>
    Public Sub ExportacionTexto_OrdenadaPorSusCampos()
        Using b As New Base027
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "exp88.txt")
            IO.File.Delete(archivo)
            b.Sql("DELETE FROM TB_ARCHIVOS_EXP WHERE CODIGO='EXP88'")
            b.Sql("INSERT INTO TB_ARCHIVOS_EXP (CODIGO, Nombre, Tipo, CAMPOS1, tablas, Orden, CAMPOS_INDICE, ARCHIVO_DESTINO, SEP_CAMPOS) VALUES ('EXP88', 'Compras', 'ALBC', 'COD_TERCERO', 'TB_ALBC_CAB', 'COD_TERCERO DESC', 'COD_PEDIDO', '" & archivo & "', ';')")
            b.Sql("DELETE FROM TB_ALBC_CAB WHERE COD_PEDIDO IN ('C88A','C88B')")
            b.Sql("INSERT INTO TB_ALBC_CAB (COD_PEDIDO, COD_TERCERO) VALUES ('C88A', 'PROV1'), ('C88B', 'PROV2')")
            Dim m = GetType(StrTrazabilidad.FOpPesaje).Assembly.GetType("StrTrazabilidad.ModExportacionTexto").GetMethod("ExportarAArchivoTexto")
            m.Invoke(Nothing, {"ALBC", "COD_PEDIDO IN ('C88A','C88B')", "EXP88", 0})
            Assert.Equal({"PROV2", "PROV1"}, IO.File.ReadAllLines(archivo).Select(Function(l) l.Trim(";"c).Trim))
        End Using
    End Sub

    ' The article card keeps its cost centre as typed; its variants and the party's articles are kept too.
    <Fact>
    Public Sub Articulo_CentroDeCosteVariantesYArticulosDeTercero()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W88A'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W88A', 'Lomo W88')")
            Dim e = b.Mostrar(New StrTrazabilidad.FArticulosEditar("W88A"))
            DirectCast(Base027.Ctl(e, "TextBox39"), Control).Text = "CCV1"
            Assert.True(CBool(Base027.Llamar(e, "GrabarDatos")))
            Assert.Equal("CCV1", b.Valor("SELECT CCoste_C1 FROM ARTICULOS WHERE Cod_Articulo='W88A'"))
            b.Sql("INSERT INTO TB_ART_VARIANTES (CodArticulo, Nombre) VALUES ('W88A', 'Loncheado')")
            Assert.Equal(0, b.ST.Core.Empresa.ArtVariantes.WinPantallaSeleccionarVariante("W88A", Today))
            Assert.NotNull(b.ST.Core.Empresa.ArticulosTercero.Nuevo({"COD_TERCERO", "COD_ARTICULO", "NOMBRE"}, {"T88", "W88A", "Lomo del cliente"}))
            Assert.Equal("ADMIN", b.Valor("SELECT UsuarioCrea FROM TB_DESCRIP_ARTICULOS WHERE COD_TERCERO='T88' AND COD_ARTICULO='W88A'"))
        End Using
    End Sub

    ' Diferencias de precios con tarifas: the delivery notes' lines with their header's dates.
    <Fact>
    Public Sub DiferenciasDePreciosConTarifas_SinAmbiguedad()
        Using b As New Base027
            Dim t = GetType(StrTrazabilidad.FOpPesaje).Assembly.GetType("StrTrazabilidad.StrT.Doc+AlbV+Lista")
            Dim m = t.GetMethod("DiferenciaPreciosConTarifasDetalle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            Assert.True(CBool(m.Invoke(Nothing, {"", False, False, "C.COD_PEDIDO='NINGUNO'", "_EUR", "", "", Nothing})))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No hay registros"))
        End Using
    End Sub

    ' Procesar archivos: a process made in Acciones › Nuevo keeps its action typed whole; a file in
    ' its folder gives its variables from the line, position and length defined (trimmed where
    ' asked), runs the action with them and is moved to RutaOk.
    <Fact>
    Public Sub ProcesarArchivos_VariablesAccionYArchivoMovido()
        Using b As New Base027
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "Proc-" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(IO.Path.Combine(dir, "ok"))
            IO.File.WriteAllText(IO.Path.Combine(dir, "a.txt"), "ELEM0042" & vbCrLf & "UBI  P3  " & vbCrLf)
            b.Sql("DELETE FROM UT_ProcesoArchivos")
            b.Sql("DELETE FROM UT_ProcesoArchivosVar")
            b.Sql("INSERT INTO UT_ProcesoArchivosVar (Proceso, Variable, Linea, Posicion, Longitud, Recortar) VALUES ('P95', 'E', 1, 5, 4, 0), ('P95', 'U', 2, 4, 5, 1)")
            b.Sql("DELETE FROM TB_CALIDAD_CONC WHERE CONCEPTO='P95'")
            b.Sql("INSERT INTO TB_CALIDAD_CONC (CONCEPTO) VALUES ('P95')")
            Dim accion = "SQL:UPDATE TB_CALIDAD_CONC SET DESCRIPCION='{{E}}/{{U}}' WHERE CONCEPTO='P95'"
            b.Dialogos.Acciones("FEdicion") = Sub(e)
                                                  Dim fe = DirectCast(e, NorsaNia.FEdicion)
                                                  For Each c In {"Proceso=P95", "RutaOk=ok", "Ruta=" & dir, "Filtro=*.txt", "SegundosComprobacion=1"}
                                                      fe.DimeControl(c.Split("="c)(0)).Text = c.Substring(c.IndexOf("="c) + 1)
                                                  Next
                                                  ' The action typed key by key: the box takes no more keys than its length.
                                                  Dim caja = CerradorDialogos.Todos(fe.DimeControl("Accion")).OfType(Of TextBox).First
                                                  For Each ch In accion
                                                      GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(caja, {Message.Create(caja.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
                                                  Next
                                                  fe.StrLayout.PulsarAceptar()
                                              End Sub
            Dim f = b.Mostrar(New StrTrazabilidad.XF_ProcesarArchivos)
            DirectCast(Base027.Ctl(f, "BBI_Acciones"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim acciones = Base027.Abierto("FMaestro")
            DirectCast(Base027.Ctl(acciones, "TSB_Nuevo"), DevExpress.XtraBars.BarItem).PerformClick()
            Base027.Pausa()
            acciones.Close()
            Assert.Equal(accion, b.Valor("SELECT Accion FROM UT_ProcesoArchivos WHERE Proceso='P95'"))
            DirectCast(Base027.Ctl(f, "BBI_Iniciar"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim fin = Now.AddSeconds(10)
            Do While IO.File.Exists(IO.Path.Combine(dir, "a.txt")) AndAlso Now < fin
                Base027.Pausa(200)
            Loop
            DirectCast(Base027.Ctl(f, "BBI_Detener"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim log = String.Join(" / ", DirectCast(Base027.Ctl(f, "ListLog"), DevExpress.XtraEditors.ListBoxControl).Items.Cast(Of Object))
            Assert.True("0042/P3" = b.Valor("SELECT DESCRIPCION FROM TB_CALIDAD_CONC WHERE CONCEPTO='P95'"), log)
            Assert.True(IO.File.Exists(IO.Path.Combine(dir, "ok", "a.txt")), log)
            b.Sql("DELETE FROM UT_ProcesoArchivos")
            IO.Directory.Delete(dir, True)
        End Using
    End Sub

    ' Fichas de calidad: Editar on a sheet's line saves the line, and the lines list shows it changed.
    <Fact>
    Public Sub FichasDeCalidad_LineaEditada()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CALIDAD WHERE CODIGO='F95'")
            b.Sql("DELETE FROM TB_CALIDAD_LIN WHERE CODIGO='F95'")
            b.Sql("INSERT INTO TB_CALIDAD (CODIGO, DESCRIPCION) VALUES ('F95', 'Canales')")
            b.Sql("INSERT INTO TB_CALIDAD_LIN (CODIGO, CONCEPTO, OBLIGATORIO, ORDEN) VALUES ('F95', 'PH', 'S', 1), ('F95', 'TEMP', 'N', 2)")
            Dim f = b.Mostrar(New LorvaRa.FFichasCalidad)
            DirectCast(Base027.Ctl(f, "LV"), ListView).Items.Cast(Of ListViewItem).First(Function(i) i.Text = "F95").Selected = True
            Base027.Pausa()
            Dim lin = DirectCast(Base027.Ctl(f, "LVLin"), ListView)
            Dim temp = Function() lin.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "TEMP")
            temp().Selected = True
            b.Dialogos.Acciones("FEdRegistro") = Sub(w)
                                                     DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))("OBLIGATORIO").Text = "S"
                                                     Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                                 End Sub
            Base027.Clic(Base027.Ctl(f, "TSB_LineaEditar"))
            Base027.Pausa()
            Assert.True("S" = temp().SubItems(2).Text, String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
