Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The purchase list (FAlbCLista, FMain's Compras › Pedidos › Lista de pedidos): the current
''' order's and the selection's items that open, write or print what their names say.
''' </summary>
Public Class BotonesCompras5Tests

    ' Supplier W40P with three open orders W40-1..3; the list opened on it, W40-1 in focus.
    <Fact>
    Public Sub Lista_ItemsDelPedidoActualYDeLaSeleccion()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W40P'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W40P', 'Proveedor W40', 'A')")
            b.Sql("DELETE FROM Expedientes WHERE Expediente='W40E'")
            b.Sql("INSERT INTO Expedientes (Expediente, Nombre) VALUES ('W40E', 'Expediente W40')")
            b.Sql("DELETE FROM TB_COMPRAS_DEP WHERE DEPOSITO='W40D'")
            b.Sql("INSERT INTO TB_COMPRAS_DEP (DEPOSITO, DESCRIPCION) VALUES ('W40D', 'Deposito W40')")
            Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C")
            Dim ej = b.ST.Core.DimeFecha(False).Year, dl = b.ST.Core.Sistema.Empresa.Delegacion
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO LIKE 'W40-%'")
            For Each c In {"W40-1", "W40-2", "W40-3"}
                b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, FECHA_ENTREGA, TIPO, RegIva) " &
                      "VALUES ('" & c & "', 'PA', 40, 'EMP1', '" & dl & "', '" & ej & "', 'W40P', '" & ej & "-12-01', '" & ej & "-12-01', 'D', 'CNAC')")
            Next
            Informe(b, "ALBC40", cab, "COD_PEDIDO")
            Parametros(b, {"AlbCFmtAlbaran", "ALBC40"}, {"UsarExpedientes", "1"})
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbCLista")
            Ctrl(l, "TTercero").Text = "W40P"
            Base027.Llamar(l, "RellenaLV")
            Dim v = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            Dim foco = Sub(cod As String)
                           v.ClearSelection()
                           v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = cod)
                           v.SelectRow(v.FocusedRowHandle)
                       End Sub
            foco("W40-1")
            ' Each step waits until what it checks holds, or 20 seconds.
            Dim hasta = Sub(cumple As Func(Of Boolean))
                            Dim fin = Now.AddSeconds(20)
                            Do Until cumple() OrElse Now > fin
                                Base027.Pausa(100)
                            Loop
                        End Sub
            ' Nuevo pedido opens the purchase document; Mostrar ficha del proveedor the supplier's card.
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FAlbCEditar") = Sub(w)
                                                     vistos.Add(w.GetType.Name)
                                                     w.Close()
                                                 End Sub
            Base027.Clic(Base027.Ctl(l, "NuevoPedidoToolStripMenuItem"))
            Base027.Clic(Base027.Ctl(l, "MostrarFichaProveedorMenuItem"))
            hasta(Function() vistos.Count > 0 AndAlso b.Dialogos.Vistos.Any(Function(x) x.StartsWith("Ficha de tercero W40P")))
            Assert.True(vistos.SequenceEqual({"FAlbCEditar"}), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.StartsWith("Ficha de tercero W40P"))
            ' Imprimir › Albarán de proveedor prints in its format.
            Dim antes = Base027.Trabajos()
            Base027.Clic(Base027.Ctl(l, "ImprimirAlbaranMenuItem"))
            Esperar(antes + 1)
            Assert.Equal(antes + 1, Base027.Trabajos())
            ' Asignar depósito origen and Asociar a expediente write the value picked on the selection.
            b.Dialogos.Respuesta = DialogResult.Yes
            ElegirEnDatos(b, "W40D")
            Base027.Clic(Base027.Ctl(l, "AsignarDepçositoOrigenToolStripMenuItem"))
            foco("W40-1")
            ElegirCodigo(b, "W40E")
            Base027.Clic(Base027.Ctl(l, "MeSelAsociarExpediente"))
            hasta(Function() "W40D|W40E" = b.Valor("SELECT DEP_ORIGEN || '|' || EXPEDIENTE FROM " & cab & " WHERE COD_PEDIDO='W40-1'"))
            Assert.True("W40D|W40E" = b.Valor("SELECT DEP_ORIGEN || '|' || EXPEDIENTE FROM " & cab & " WHERE COD_PEDIDO='W40-1'"), String.Join(" / ", b.Dialogos.Vistos))
            ' The D.ori. and T.internos pickers fill their filter boxes.
            ElegirEnDatos(b, "W40D")
            Base027.Clic(Base027.Ctl(l, "BDepOrigen"))
            Assert.Equal("W40D", Texto(l, "TDepOrigen"))
            Ctrl(l, "TDepOrigen").Text = ""
            ' Servir pedido closes the order (Cerrar y finalizar).
            b.Dialogos.Acciones("XF_DocCerrar") = Sub(w) Base027.Clic(Base027.Ctl(w, "BCierreTotal"))
            Base027.Clic(Base027.Ctl(l, "TSB_CerrarPedido"))
            hasta(Function() "" <> b.Valor("SELECT IFNULL(FECHA_CIERRE,'') FROM " & cab & " WHERE COD_PEDIDO='W40-1'"))
            Assert.NotEqual("", b.Valor("SELECT IFNULL(FECHA_CIERRE,'') FROM " & cab & " WHERE COD_PEDIDO='W40-1'"))
            ' Anular asks the reason and voids W40-2; Borrar deletes W40-3.
            foco("W40-2")
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "Roto")
            Base027.Clic(Base027.Ctl(l, "AnularToolStripMenuItem"))
            Assert.Equal("ADMIN", b.Valor("SELECT ANULADO_POR FROM " & cab & " WHERE COD_PEDIDO='W40-2'"))
            foco("W40-3")
            Base027.Clic(Base027.Ctl(l, "BorrarToolStripMenuItem"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM " & cab & " WHERE COD_PEDIDO='W40-3'"))
            ' The expediente named in the filter opens on a double click of its label.
            Ctrl(l, "TExpedientes").Text = "W40E"
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Ctrl(l, "LExpedientes"), {EventArgs.Empty})
            hasta(Function() b.Dialogos.Vistos.Any(Function(x) x.StartsWith("Edición de registro: Expedientes")))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.StartsWith("Edición de registro: Expedientes  -  Expediente='W40E'"))
            Parametros(b, {"AlbCFmtAlbaran", Nothing}, {"UsarExpedientes", Nothing})
        End Using
    End Sub

    ' Exportación › traspaso with AlbCCodExport a transfer into this database (no BASE_DESTINO) whose
    ' line copies each selected note's code into TB_GASTOS_COMPRAS: both notes go and are marked exported.
    <Fact>
    Public Sub Lista_TraspasoDeDosAlbaranes()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W89P'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W89P', 'Proveedor W89', 'A')")
            Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C")
            Dim ej = b.ST.Core.DimeFecha(False).Year, dl = b.ST.Core.Sistema.Empresa.Delegacion
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO LIKE 'W89-%'")
            For Each c In {"W89-1", "W89-2"}
                b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, FECHA_ENTREGA, TIPO) " &
                      "VALUES ('" & c & "', 'PA', 89, 'EMP1', '" & dl & "', '" & ej & "', 'W89P', '" & ej & "-12-01', '" & ej & "-12-01', 'D')")
            Next
            b.Sql("DELETE FROM TB_GASTOS_COMPRAS")
            b.Sql("DELETE FROM TB_TRASPASOS WHERE CODIGO='W89T'")
            b.Sql("DELETE FROM TB_TRASPASO_LIN WHERE CODIGO='W89T'")
            b.Sql("INSERT INTO TB_TRASPASOS (CODIGO) VALUES ('W89T')")
            b.Sql("INSERT INTO TB_TRASPASO_LIN (CODIGO, LINEA, SQL1, CAMPO_ORIGEN, TABLA_DESTINO, CAMPO_DESTINO) VALUES " &
                  "('W89T', 1, 'SELECT COD_PEDIDO FROM " & cab & " WHERE COD_PEDIDO=''~V1~''', 'COD_PEDIDO', 'TB_GASTOS_COMPRAS', 'COD_PEDIDO')")
            Parametros(b, {"AlbCCodExport", "W89T"})
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbCLista")
            Ctrl(l, "TTercero").Text = "W89P"
            Base027.Llamar(l, "RellenaLV")
            Todas(l)
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, Nothing)
            Base027.Clic(Base027.Ctl(l, "ExportacionTraspasoMenuItem"))
            Parametros(b, {"AlbCCodExport", Nothing})
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("2 EXPORTADOS"))
            Assert.Equal("W89-1,W89-2", b.Valor("SELECT GROUP_CONCAT(COD_PEDIDO) FROM (SELECT COD_PEDIDO FROM TB_GASTOS_COMPRAS ORDER BY 1)"))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM " & cab & " WHERE COD_PEDIDO LIKE 'W89-%' AND CH_EXPORTADO=1"))
        End Using
    End Sub

    ' A transfer of two tables whose second one fails (its row, article W96A, is already in
    ' ARTICULOS): Ejecutar reports the failed row and the first table's row does not stay.
    <Fact>
    Public Sub Traspaso_ConFallo_NoDejaLoTraspasado()
        Using b As New Base027
            b.Sql("DELETE FROM TB_GASTOS_COMPRAS")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W96A'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('W96A', 'Articulo W96')")
            b.Sql("DELETE FROM TB_TRASPASOS WHERE CODIGO='W96T'")
            b.Sql("DELETE FROM TB_TRASPASO_LIN WHERE CODIGO='W96T'")
            b.Sql("INSERT INTO TB_TRASPASOS (CODIGO) VALUES ('W96T')")
            b.Sql("INSERT INTO TB_TRASPASO_LIN (CODIGO, LINEA, SQL1, CAMPO_ORIGEN, TABLA_DESTINO, CAMPO_DESTINO) VALUES " &
                  "('W96T', 1, 'SELECT CODIGO FROM TB_TRASPASOS WHERE CODIGO=''W96T''', 'CODIGO', 'TB_GASTOS_COMPRAS', 'COD_PEDIDO'), " &
                  "('W96T', 2, 'SELECT Cod_Articulo FROM ARTICULOS WHERE Cod_Articulo=''W96A''', 'Cod_Articulo', 'ARTICULOS', 'Cod_Articulo')")
            Dim f = b.Mostrar(New StrTrazabilidad.FTraspasos)
            Ctrl(f, "TTraspaso").Text = "W96T"
            Base027.Clic(Base027.Ctl(f, "BEjecutar"))
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("Fallo al guardar registro"))
            Assert.Equal("0", b.Valor("SELECT COUNT(*) FROM TB_GASTOS_COMPRAS"))
        End Using
    End Sub

    ' A transfer whose destination is another database's connection string (ODBC, the SQLite driver
    ' on the second company's file) keeps that text, shown as the definition's destination, and
    ' Ejecutar writes its line there: the definition's own code copied into that database.
    <Fact>
    Public Sub Traspaso_DestinoEnOtraBaseDeDatos()
        Using b As New Base027
            b.Empresa2()
            Dim destino = "Driver=SQLite3;Database=" & IO.Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), "Empresa2.db")
            b.Sql("DELETE FROM TB_TRASPASOS WHERE CODIGO='W95T'")
            b.Sql("DELETE FROM TB_TRASPASO_LIN WHERE CODIGO='W95T'")
            b.ST.Core.dbE.NuevoRegistro("TB_TRASPASOS", {"CODIGO", "BASE_DESTINO"}, {"W95T", destino})
            b.ST.Core.dbE.NuevoRegistro("TB_TRASPASO_LIN", {"CODIGO", "LINEA", "SQL1", "CAMPO_ORIGEN", "TABLA_DESTINO", "CAMPO_DESTINO"},
                                        {"W95T", 1, "SELECT CODIGO FROM TB_TRASPASOS WHERE CODIGO='W95T'", "CODIGO", "TB_TRASPASOS", "CODIGO"})
            Dim f = b.Mostrar(New StrTrazabilidad.FTraspasos)
            Dim lv = DirectCast(Base027.Ctl(f, "LV"), ListView)
            Dim col = lv.Columns.Cast(Of ColumnHeader).First(Function(c) c.Text = "BASE_DESTINO").Index
            Assert.Equal(destino, lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "W95T").SubItems(col).Text)
            Ctrl(f, "TTraspaso").Text = "W95T"
            Base027.Clic(Base027.Ctl(f, "BEjecutar"))
            Dim e2 As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Assert.True("W95T" = SL.__DB.__A_Texto(e2.DimeValorCampo("SELECT CODIGO FROM TB_TRASPASOS")), String.Join(" / ", b.Dialogos.Vistos))
            e2.Conexion.Close()
            b.Empresa2(False)
        End Using
    End Sub

End Class
