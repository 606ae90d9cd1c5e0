''' <summary>
''' The stock with traceability's finished goods (FAlmacen) and the A3ERP payment letters of a
''' suppliers' remittance (FMain's A3ERP › Envío carta de pago por e-mail).
''' </summary>
Public Class AlmacenPagosTests

    ''' <summary>
    ''' Sent mail is read back from this folder as .eml files, and only files that are new since the
    ''' click count.
    ''' </summary>
    Private Const Correo As String = "/tmp/StrTrazabilidad.Tests/correo"

    ' Two finished-product elements of two articles, with their kg and sale price, listed with the
    ' production stock (Unión) in the PT list.
    <Fact>
    Public Sub Almacen_ListaElProductoTerminadoConSusKgEImportes()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('PT84','PT85')")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE) VALUES ('PT84', 'Lomo embuchado'), ('PT85', 'Chorizo')")
            b.Sql("DELETE FROM " & b.ST.Core.Empresa.TablaPT & " WHERE COD_ARTICULO IN ('PT84','PT85')")
            ' Net kg is gross minus tare, and the sale amount is net kg times the price. PT84:
            ' 10.5 − 0.5 = 10 kg × 12 = 120. PT85: 4 − 0 = 4 kg × 7.5 = 30. These are the figures
            ' asserted below.
            b.Sql("INSERT INTO " & b.ST.Core.Empresa.TablaPT & " (ID, COD_ARTICULO, PESO_BRUTO, TARA, PrecioVenta, NumCajas) VALUES ('PT8400000001', 'PT84', 10.5, 0.5, 12, 1), ('PT8500000001', 'PT85', 4, 0, 7.5, 1)")
            Dim filas As String = Nothing
            b.Dialogos.Acciones("FAlmacen") = Sub(f)
                                                  ' FAlmacen_Activated is invoked directly so its
                                                  ' setup runs inside the handler. ChUnion adds the
                                                  ' production stock, and TSC_Tipo index 1 picks the
                                                  ' PT list before the grid is rebuilt.
                                                  Base027.Llamar(f, "FAlmacen_Activated", f, EventArgs.Empty)
                                                  DirectCast(Base027.Ctl(f, "ChUnion"), CheckBox).Checked = True
                                                  DirectCast(Base027.Ctl(f, "TSC_Tipo"), ToolStripComboBox).SelectedIndex = 1
                                                  Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                                                  Dim d = DirectCast(Base027.Ctl(f, "GridPT"), DevExpress.XtraGrid.GridControl).DataSource
                                                  ' The grid's DataSource may be a DataSet, a DataView
                                                  ' or a DataTable; each case is reduced to the table
                                                  ' that holds the rows.
                                                  Dim t = If(TypeOf d Is DataSet, DirectCast(d, DataSet).Tables(0), If(TypeOf d Is DataView, DirectCast(d, DataView).Table, DirectCast(d, DataTable)))
                                                  ' Only rows whose first column matches PT8? are
                                                  ' kept, so other stock in the company can't change
                                                  ' the result.
                                                  filas = String.Join(",", t.Rows.Cast(Of DataRow).Where(Function(r) r(0).ToString Like "PT8?").Select(Function(r) r(0).ToString & " " & CDec(r("Cantidad")) & " " & CDec(r("Imp.Venta"))))
                                                  f.Close()
                                              End Sub
            StrTrazabilidad.StrT.Datos.Almacen.PantallaLista(Nothing, "")
            Assert.True(filas = "PT84 10 120,PT85 4 30", filas & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Comprobar cantidades: an element of an article priced by weight takes its net kg as quantity,
    ' one of an article priced by unit its boxes, each after its own article.
    <Fact>
    Public Sub Almacen_ComprobarCantidades_SegunElTipoDePrecioDeCadaArticulo()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('CQ1','CQ2')")
            ' TIPO_PRECIO 0 and 1 give the two cases: CQ1 should get 12 − 2 = 10 net kg, and CQ2
            ' its 4 packages. Cantidad starts at 0, so a changed value shows the check ran.
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE, TIPO_PRECIO) VALUES ('CQ1', 'Panceta', 0), ('CQ2', 'Pollo entero', 1)")
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID IN ('CQ100000001','CQ200000001')")
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, NUM_BULTOS, Cantidad, Destino) VALUES ('CQ100000001', 'CQ1', 12, 2, 3, 0, 'Almacen'), ('CQ200000001', 'CQ2', 20, 0, 4, 0, 'Almacen')")
            b.Dialogos.Acciones("FAlmacen") = Sub(f)
                                                  ' Both articles are typed separated by ';' so a
                                                  ' single Comprobar cantidades run covers both.
                                                  DirectCast(Base027.Ctl(f, "TArticulos"), Control).Text = "CQ1;CQ2"
                                                  Base027.Clic(Base027.Ctl(f, "ComprobarCantidadesMenuItem"))
                                                  f.Close()
                                              End Sub
            StrTrazabilidad.StrT.Datos.Almacen.PantallaLista(Nothing, "")
            ' COUNT is 2 only when each element holds its expected quantity; the message shows
            ' CQ1's actual value.
            Dim bien = b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE (ID='CQ100000001' AND Cantidad=10) OR (ID='CQ200000001' AND Cantidad=4)")
            Assert.True(bien = "2", b.Valor("SELECT Cantidad FROM ELEM_RECEPCION WHERE ID='CQ100000001'") & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Remittance 7 pays supplier P84 an effect of 1,234.56 (another of his effects is in no
    ' remittance): the letter mailed to the supplier's treasury contact tells that effect alone.
    <Fact>
    Public Sub CartaDePago_SeEnviaAlProveedorConSusEfectos()
        Using b As New Base027
            ' A3 gives the A3ERP connection used to seed the supplier, its treasury contact,
            ' remittance 70 (document 7) and two effects.
            Dim nexus = A3(b)
            nexus.EjecutarSql("INSERT INTO PROVEED (CODPRO, NOMPRO, IDORG) VALUES ('P84', 'Piensos del Norte', 84)", False)
            nexus.EjecutarSql("INSERT INTO __CARGOS (ID, CODIGO, DESCRIPCION) VALUES (1, 'TES', 'Tesorería')", False)
            nexus.EjecutarSql("INSERT INTO CONTACTOS (IDCONTACTO, CODIGO, NOMBRE, EMAIL, IDCARGO) VALUES (1, 84, 'Ana Ruiz', 'tesoreria@piensos.es', 1)", False)
            nexus.EjecutarSql("INSERT INTO RemesasP (IdRemesa, NUMDOC, FECHA, CODMON) VALUES (70, 7, '2026-03-01', 'EURO')", False)
            ' Effect 1 (1,234.56) belongs to remittance 70 through PADREREME. Effect 2 (99) has no
            ' remittance, so it must stay out of the letter.
            nexus.EjecutarSql("INSERT INTO CARTERA (IDCARTERA, PROCEDE, PROCEDEID, COBPAG, CODTERCERO, FECHA, IMPORTE, DOCPAG, PADREREME) VALUES (1, 'FC', 1, 'P', 'P84', '2026-03-05', 1234.56, 'TR', 70), (2, 'FC', 2, 'P', 'P84', '2026-04-05', 99, 'TR', NULL)", False)
            nexus.Conexion.Close()
            Parametros(b, {"Mail_SmtpServidor", "localhost"}, {"Mail_De", "pagos@empresa.es"}, {"Mail_SmtpPassword", "x"})
            ' Existing .eml files are recorded first, so Except keeps only the ones written during
            ' this run.
            Dim antes = If(IO.Directory.Exists(Correo), IO.Directory.GetFiles(Correo, "*.eml"), {})
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' The remittance prompt is answered with the document number 7, not IdRemesa 70.
            Responder(b, "7")
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(m, "EnvioCartaPagoEmailMenuItem"))
            Dim nuevos = IO.Directory.GetFiles(Correo, "*.eml").Except(antes).Select(Function(x) IO.File.ReadAllText(x)).Where(Function(x) x.Contains("tesoreria@piensos.es")).ToArray
            Assert.True(nuevos.Length = 1, String.Join(" / ", b.Dialogos.Vistos))
            ' Format uses the current culture for both amounts, so 1,234.56 must appear in the
            ' letter and 99 written the same way must not.
            Assert.Contains("Total: " & Format(1234.56, "#,##0.00"), nuevos(0))
            Assert.DoesNotContain(Format(99, "#,##0.00"), nuevos(0))
        End Using
    End Sub

End Class
