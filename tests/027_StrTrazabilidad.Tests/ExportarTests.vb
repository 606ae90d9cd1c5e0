''' <summary>
''' Ventas › Albaranes › Lista de albaranes › Selección › Exportar a otra conexión (FAlbVExportar):
''' a delivery note and its lines copied to a second company database (Empresa2, made from the
''' shipped scripts as CrearDatos.sh makes it), with the remote customer and article codes.
''' </summary>
Public Class ExportarTests

    <Fact>
    Public Sub ExportarAOtraConexion_ElAlbaranLlegaALaOtraEmpresa()
        Using b As New Base027
            ' The path goes four levels up from the test's output folder and then into
            ' 027_StrTrazabilidad/src/Sql, where the company scripts are.
            Dim sql = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
            ' Empresa2 is built from the schema script and then its data script, giving the target
            ' company for the export.
            Base027.Crear(sql, "Empresa2", "Empresa.sql", "Empresa.Datos.sql")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CEXP'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='CEXP'")
            ' REMOTO_TERCERO R77 is the code the customer must have in Empresa2, and the centre's
            ' REMOTO_CENTRO '1' is the centre it must have there, as asserted below.
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, REMOTO_TERCERO, REMOTO_TIPOCLI) VALUES ('CEXP', 'Cliente', 'C', 'A', 'R77', 'C')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre, REMOTO_CENTRO) VALUES ('CEXP', '0', 'C', 'Central', '1')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AX31'")
            ' CODIGO_REMOTO RX31 is the code the line's article must carry in Empresa2.
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CODIGO_REMOTO) VALUES ('AX31', 'Lomo', 'RX31')")
            ' The AV counter of series AA is added only when missing, so repeated runs keep the
            ' existing row.
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
            End If
            Dim albv = b.ST.Core.Empresa.Docs.AlbV
            ' The note is saved through AlbV directly, not through the editor, and its code is
            ' later looked up in Empresa2 by PACK.
            Dim cod = albv.GrabarCabecera("V", "CEXP", "0", Today, Today, "C")
            ' A zero from GrabarLinea fails the test before any window opens.
            Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "AX31", "CEXP", "0", "C", "", 2, 7.0, 5.0, 2, 7.0))

            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2 ' Todos: its orders are open
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "CEXP"
            ' RellenaLV is called after both filters are set, so the list holds CEXP's notes
            ' before a row is selected.
            Base027.Llamar(l, "RellenaLV")
            ' _StrGrid is a manager object, and its GridV is the grid view whose first row is
            ' selected for the export.
            Dim gv = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            gv.SelectRow(0)
            ' The export window's fields are found by key in its Campos dictionary; Prefijo 988 is
            ' what the new note code must start with.
            b.Dialogos.Acciones("FAlbVExportar") = Sub(w)
                                                       Dim c = DirectCast(Base027.Ctl(w, "Campos"), Dictionary(Of String, TextBox))
                                                       c("Empresa").Text = "EMP2" : c("Delegacion").Text = "01"
                                                       c("Conexion").Text = "server=(local);database=Empresa2" : c("Prefijo").Text = "988"
                                                       c("EmpresaInt").Text = ""
                                                       Base027.Clic(w.AcceptButton)
                                                   End Sub
            ' Clicking the menu item opens FAlbVExportar and so runs the handler registered just
            ' above.
            Base027.Clic(Base027.Ctl(l, "SeleccionExportarAOtraConexionMenuItem"))

            Dim destino As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            ' The new note is found by PACK, which holds the original note's code in Empresa2.
            Dim nuevo = SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT COD_PEDIDO FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE PACK='" & cod & "'"))
            Assert.True(nuevo.StartsWith("988"), String.Join(" / ", b.Dialogos.Vistos))
            ' SQL Server joins text with '+' instead of the || of the local queries; R77 comes
            ' from REMOTO_TERCERO, 1 from REMOTO_CENTRO and EMP2 from the window's Empresa field.
            Assert.Equal("R77|1|EMP2", SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT COD_TERCERO+'|'+COD_CENTRO+'|'+EMPRESA FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & nuevo & "'")))
            ' KG_REAL is cast to an integer first, so 7.0 reads as 7 and the result does not
            ' depend on decimal formatting.
            Assert.Equal("RX31|7", SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT COD_ARTICULO+'|'+CAST(CAST(KG_REAL AS INT) AS VARCHAR) FROM " & b.ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & nuevo & "'")))
            destino.Conexion.Close()
            ' Back in the origin company, the sent note keeps the new code in EXPEDIENTE and has
            ' FECHA_EXP set, which the query's condition requires.
            Assert.Equal(nuevo, b.Valor("SELECT EXPEDIENTE FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "' AND FECHA_EXP IS NOT NULL"))
        End Using
    End Sub

    ' A note to a supplier (its type of kind P) reaches the other company under the supplier type
    ' the supplier has there, not its customer type.
    <Fact>
    Public Sub ExportarAOtraConexion_UnProveedorLlegaConSuTipoDeProveedor()
        Using b As New Base027
            Dim sql = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
            Base027.Crear(sql, "Empresa2", "Empresa.sql", "Empresa.Datos.sql")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PEX'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('PEX', 'Proveedores', 'P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='PEXP'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='PEXP'")
            ' The supplier has both remote types, RC and RP, so the expected RP shows that the P
            ' kind chose REMOTO_TIPOPRO over REMOTO_TIPOCLI.
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION, REMOTO_TERCERO, REMOTO_TIPOCLI, REMOTO_TIPOPRO) VALUES ('PEXP', 'Proveedor', 'PEX', 'A', 'R78', 'RC', 'RP')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre, REMOTO_CENTRO) VALUES ('PEXP', '0', 'PEX', 'Central', '1')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AX32'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CODIGO_REMOTO) VALUES ('AX32', 'Lomo', 'RX32')")
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
            End If
            Dim albv = b.ST.Core.Empresa.Docs.AlbV
            Dim cod = albv.GrabarCabecera("V", "PEXP", "0", Today, Today, "PEX")
            Assert.NotEqual(0, albv.GrabarLinea(cod, Today, "AX32", "PEXP", "0", "PEX", "", 2, 7.0, 5.0, 2, 7.0))

            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "PEXP"
            Base027.Llamar(l, "RellenaLV")
            DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV.SelectRow(0)
            b.Dialogos.Acciones("FAlbVExportar") = Sub(w)
                                                       Dim c = DirectCast(Base027.Ctl(w, "Campos"), Dictionary(Of String, TextBox))
                                                       c("Empresa").Text = "EMP2" : c("Delegacion").Text = "01"
                                                       c("Conexion").Text = "server=(local);database=Empresa2" : c("Prefijo").Text = "989"
                                                       c("EmpresaInt").Text = ""
                                                       Base027.Clic(w.AcceptButton)
                                                   End Sub
            Base027.Clic(Base027.Ctl(l, "SeleccionExportarAOtraConexionMenuItem"))

            Dim destino As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            ' Only the header's code and type are read, looked up by PACK as in the first test.
            Dim llegado = SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT COD_TERCERO+'|'+TIPO_TERCERO FROM " & b.ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE PACK='" & cod & "'"))
            ' The connection is closed before asserting, so a failure does not leave it open.
            destino.Conexion.Close()
            Assert.True("R78|RP" = llegado, llegado & " " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
