''' <summary>
''' The masters 027 opens from FMain's Mantenimiento menu and its INICIAR:ARTICULOS / TERCEROS / TARIFAS
''' options: third parties and their delivery centres (FTercerosLista, FTerceroNuevo, FTercerosCentro),
''' articles (FArticulosLista, FArticulosEditar) and tariffs with their prices (FTarifas, FTarifa,
''' FTarifasNuevaLinea), each clicked as a user does, then the checks they make on what is typed.
''' </summary>
Public Class MaestrosTests

    Private Shared Sub Evento(c As Object, metodo As String, e As EventArgs)
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
        Base027.Pausa(50)
    End Sub

    ' D: the list's Nuevo makes an active customer, Enter in its filter finds it, Nuevo on the
    ' centres tab gives it a delivery centre (an unknown type is refused first), and a double click
    ' on the centre opens it again with what was saved.
    <Fact>
    Public Sub Terceros_ClienteConCentro_PorLaLista()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='T901'")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T901'")
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C9'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,Tipo) VALUES ('C9','Clientes','C')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T900'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('T900','Otro cliente','A')")
            Dim f = b.Mostrar(New StrTrazabilidad.FTercerosLista)
            b.Dialogos.Acciones("FTerceroNuevo") = Sub(d)
                                                       Escribir(d, "TCodigo", "T901")
                                                       Escribir(d, "TNombre", "Carnes Norte SL")
                                                       Escribir(d, "TTipo", "C9")
                                                       Base027.Clic(d.AcceptButton)
                                                   End Sub
            Base027.Clic(f.TSBNuevo)
            Assert.Equal("A", b.Valor("SELECT SITUACION FROM TB_TERCEROS WHERE COD_TERCERO='T901'"))
            Assert.True(f.GridView2.RowCount > 1)

            f.TFiltro.Text = "T901"
            Evento(f.TFiltro, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal(1, f.GridView2.RowCount)

            f.TabC.SelectedIndex = 1
            Base027.Pausa()
            b.Dialogos.Acciones("FTercerosCentro") = Sub(d)
                                                         Dim c = DirectCast(d, StrTrazabilidad.FTercerosCentro)
                                                         c.TTipoTercero.Text = "ZZ"
                                                         c.TCodCentro.Text = "01"
                                                         c.TNombre.Text = "Almacen Burgos"
                                                         Base027.Clic(c.BAceptar)
                                                         c.TTipoTercero.Text = "C9"
                                                         Base027.Clic(c.BAceptar)
                                                     End Sub
            Base027.Clic(f.TSBNuevo)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No existe el tipo de tercero ZZ"))
            Assert.Equal("Almacen Burgos", b.Valor("SELECT NOMBRE FROM TB_CENTROS WHERE COD_TIPO='C9' AND COD_TERCERO='T901' AND COD_CENTRO='01'"))

            Dim leido As String = ""
            b.Dialogos.Acciones("FTercerosCentro") = Sub(d)
                                                         leido = DirectCast(d, StrTrazabilidad.FTercerosCentro).TNombre.Text
                                                         Base027.Clic(DirectCast(d, StrTrazabilidad.FTercerosCentro).BCancelar)
                                                     End Sub
            Evento(f.GridListaCentros, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("Almacen Burgos", leido)
        End Using
    End Sub

    ' As INICIAR:ARTICULOS and INICIAR:TERCEROS open them, without a parent: each list shows its
    ' rows as it opens.
    <Fact>
    Public Sub Opciones_ArticulosYTerceros_AbrenConSusFilas()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='A903'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE) VALUES ('A903','Lomo de cerdo')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T903'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('T903','Carnes Sur SL','A')")
            Dim vistos As New List(Of String)
            For Each lista In {"FArticulosLista", "FTercerosLista"}
                b.Dialogos.Acciones(lista) = Sub(w)
                                                 ' Activated raised as the window manager does on showing it.
                                                 Base027.Llamar(w, "OnActivated", EventArgs.Empty)
                                                 Dim v = DirectCast(Base027.Ctl(w, If(lista = "FArticulosLista", "GridView1", "GridView2")), DevExpress.XtraGrid.Views.Grid.GridView)
                                                 vistos.AddRange(Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)(0).ToString))
                                                 w.Close()
                                             End Sub
            Next
            StrTrazabilidad.StrT.Datos.Articulos.PantallaLista(Nothing)
            StrTrazabilidad.StrT.Datos.Terceros.PantallaLista(Nothing)
            Assert.Contains("A903", vistos)
            Assert.Contains("T903", vistos)
        End Using
    End Sub

    ' The centre card: accepting with no centre code saves nothing and says so; cancelling a new
    ' one gives no third party back, so Centros.PantallaNuevo answers False.
    <Fact>
    Public Sub CentroNuevo_SinCodigo_NoSeGraba()
        Using b As New Base027
            b.Dialogos.Acciones("FTercerosCentro") = Sub(d)
                                                         Dim c = DirectCast(d, StrTrazabilidad.FTercerosCentro)
                                                         c.TTipoTercero.Text = "C9"
                                                         Base027.Clic(c.BAceptar)
                                                         Base027.Clic(c.BCancelar)
                                                     End Sub
            Assert.False(StrTrazabilidad.StrT.Datos.Terceros.Centros.PantallaNuevo("T902"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Indique el tercero, el tipo y el código del centro"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_CENTROS WHERE COD_TERCERO='T902'"))
        End Using
    End Sub

    ' C: two articles through the list's Nuevo; the unit chosen by hand is saved, the combos the
    ' card fills on opening are not; a code already taken is refused and the card stays open.
    <Fact>
    Public Sub Articulos_DosNuevos_YUnCodigoRepetido()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('A901','A902')")
            Dim f = b.Mostrar(New StrTrazabilidad.FArticulosLista)
            For Each a In {"A901", "A902"}
                b.Dialogos.Acciones("FArticulosEditar") = Sub(d)
                                                              Dim e = DirectCast(d, StrTrazabilidad.FArticulosEditar)
                                                              e.TCodigo.Text = a
                                                              e.TNombre.Text = "Articulo " & a
                                                              If a = "A901" Then e.CoUd.SelectedIndex = 1
                                                              Base027.Clic(e.BCerrar)
                                                          End Sub
                Base027.Clic(f.BArticulosNuevo)
            Next
            Assert.Equal("Articulo A902", b.Valor("SELECT NOMBRE FROM ARTICULOS WHERE COD_ARTICULO='A902'"))
            Assert.Equal("1", b.Valor("SELECT TIPO_PRECIO FROM ARTICULOS WHERE COD_ARTICULO='A901'"))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM ARTICULOS WHERE COD_ARTICULO='A902' AND TIPO_UD IS NULL AND ESTADO IS NULL"))

            Dim abierta As Boolean
            b.Dialogos.Acciones("FArticulosEditar") = Sub(d)
                                                          Dim e = DirectCast(d, StrTrazabilidad.FArticulosEditar)
                                                          e.TCodigo.Text = "A901"
                                                          e.TNombre.Text = "Otro"
                                                          Base027.Clic(e.BCerrar)
                                                          abierta = e.Visible
                                                          Base027.Clic(e.BCancelar)
                                                      End Sub
            Base027.Clic(f.BArticulosNuevo)
            Assert.True(abierta)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("YA EXISTE EL ARTICULO: A901"))
            Assert.Equal("Articulo A901", b.Valor("SELECT NOMBRE FROM ARTICULOS WHERE COD_ARTICULO='A901'"))
        End Using
    End Sub

    ' A new article through the list's Nuevo gets its date and user of creation; an article already
    ' there without them keeps them empty.
    <Fact>
    Public Sub Articulos_Nuevo_FechaDeAltaSoloEnElNuevo()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('A904','A905')")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE) VALUES ('A905','Cabeza de lomo')")
            Dim f = b.Mostrar(New StrTrazabilidad.FArticulosLista)
            b.Dialogos.Acciones("FArticulosEditar") = Sub(d)
                                                          Dim e = DirectCast(d, StrTrazabilidad.FArticulosEditar)
                                                          e.TCodigo.Text = "A904"
                                                          e.TNombre.Text = "Articulo A904"
                                                          Base027.Clic(e.BCerrar)
                                                      End Sub
            Base027.Clic(f.BArticulosNuevo)
            Assert.True(b.Valor("SELECT USUARIO_ALTA FROM ARTICULOS WHERE COD_ARTICULO='A904' AND FECHA_ALTA IS NOT NULL") <> "", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1", b.Valor("SELECT COUNT(*) FROM ARTICULOS WHERE COD_ARTICULO='A905' AND FECHA_ALTA IS NULL AND USUARIO_ALTA IS NULL"))
        End Using
    End Sub

    ' E: Nueva tarifa makes the tariff (Editar tarifa shows it again), Nuevo on its prices gives an article its price (an unknown
    ' article is refused first), and the tariffs then price that article.
    <Fact>
    Public Sub Tarifas_NuevaTarifaYPrecio()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TARIFA_LIN WHERE TARIFA='T9'")
            ' Only the new tariff in the list (other tests leave theirs), so it is the one in focus.
            b.Sql("DELETE FROM TB_TARIFAS")
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO='A903'")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO,NOMBRE) VALUES ('A903','Lomo')")
            Dim f = b.Mostrar(New StrTrazabilidad.FTarifas)
            b.Dialogos.Acciones("FTarifa") = Sub(d)
                                                 Escribir(d, "TTarifa", "T9")
                                                 Escribir(d, "TNombre", "Tarifa general")
                                                 DirectCast(Base027.Ctl(d, "RaVentas"), RadioButton).Checked = True
                                                 Base027.Clic(Base027.Ctl(d, "TSB_Aceptar"))
                                             End Sub
            Base027.Clic(f.TSB_TarifasNuevo)
            Assert.Equal("V", b.Valor("SELECT TIPO_TARIFA FROM TB_TARIFAS WHERE TARIFA='T9'"))
            ' Editar tarifa opens the card of the tariff in focus with what was saved.
            Dim nombre As String = ""
            b.Dialogos.Acciones("FTarifa") = Sub(d)
                                                 nombre = DirectCast(Base027.Ctl(d, "TNombre"), Control).Text
                                                 Base027.Clic(Base027.Ctl(d, "TSB_Cancelar"))
                                             End Sub
            Base027.Clic(f.TSB_TarifasEditar)
            Assert.Equal("Tarifa general", nombre)

            f.TTarifa.Text = "T9"
            Dim aviso As String = ""
            b.Dialogos.Acciones("FTarifasNuevaLinea") = Sub(d)
                                                            Escribir(d, "TArticulo", "ZZZ")
                                                            Escribir(d, "TPrecio", "7.5")
                                                            Base027.Clic(Base027.Ctl(d, "TSB_Aceptar"))
                                                            aviso = DirectCast(Base027.Ctl(d, "LInfo"), Object).Text
                                                            Escribir(d, "TArticulo", "A903")
                                                            Base027.Clic(Base027.Ctl(d, "TSB_Aceptar"))
                                                        End Sub
            Base027.Clic(f.TSB_PreciosNuevo)
            Assert.Equal("Artículo incorrecto", aviso)
            Assert.Equal(7.5, b.ST.Core.Empresa.Tarifas.DimePrecio(False, "T9", "A903"))
        End Using
    End Sub

    ' Definición de ETIQUETAS › Nuevo: a ZPL label of 120 characters is saved whole and listed; a
    ' list whose query fails shows the error and the program goes on.
    <Fact>
    Public Sub Etiquetas_NuevaDe120Caracteres_SeGrabaYSeLista()
        Using b As New Base027
            Dim zpl = "^XA^FO140,40^A0N,45,45^FD{Id:COD_ARTICULO} {Id:ID}^FS^FO140,110^A0N,50,50^FDNETO {Id:Cantidad:""0.00""} KG^FS^PQ1,0,1,Y^XZ"
            Assert.Equal(120, zpl.Length)
            b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PT120'")
            b.Dialogos.Acciones("frmEtiqueta") = Sub(f)
                                                     Escribir(f, "TCodigo", "PT120")
                                                     Escribir(f, "TNombre", "Producto 120")
                                                     Escribir(f, "TContenido", zpl)
                                                     Base027.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                 End Sub
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "DefinicionEtiquetasMenuItem"))
            Dim l = Base027.Abierto("FEtiquetas")
            Base027.Clic(CerradorDialogos.Todos(l).First(Function(c) c.Text = "Nuevo"))
            Assert.Equal(zpl, b.Valor("SELECT Contenido FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PT120'"))
            Dim filas = DirectCast(DirectCast(Base027.Ctl(l, "Grid"), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow)
            Assert.True(filas.Any(Function(r) r("Contenido").ToString = zpl), String.Join(" / ", b.Dialogos.Vistos))
            l.Close()
            SW.Util.lanzarExcepcion = False
            Try
                Dim mala = b.Mostrar(New StrTrazabilidad.FListaDatos("Etiquetas", "SELECT Contenido FROM TB_ETIQUETAS_NO"))
                Base027.Pausa(500)
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("TB_ETIQUETAS_NO"))
                Assert.True(mala.Visible)
            Finally
                SW.Util.lanzarExcepcion = True
            End Try
        End Using
    End Sub

End Class
