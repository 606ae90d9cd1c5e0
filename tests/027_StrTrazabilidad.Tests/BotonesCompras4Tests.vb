' Checks the paste import reached from the purchase list. A note is written straight into the
' header table, the list is filtered and focused on it, and a handler registered for
' FImportarPegado fills in and imports three rows when the menu item opens that screen. The result
' is read back from ELEM_RECEPCION and from the note's lines. The note is then closed, and the
' same item must stop before the screen opens.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The purchase list's (FAlbCLista, from FMain's Compras menu) Actual › Generar lista de elementos
''' desde Excel: rows pasted made received elements of the current note.
''' </summary>
Public Class BotonesCompras4Tests

    ' Supplier W38P, article W38A and the open note W38-1 of W38P without lines; the list opened on
    ' it, three rows pasted in the paste screen and imported (the third of an unknown article).
    <Fact>
    Public Sub Lista_GenerarListaDeElementosDesdeExcel_CreaLosElementosDelAlbaran()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W38P'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W38P', 'Proveedor W38', 'A')")
            ' W38X is deleted but never inserted, so the third pasted row names an article that
            ' does not exist and must end up as the single error.
            b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('W38A','W38X')")
            b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE, TIPO_PRECIO) VALUES ('W38A', 'Paleta', '0')")
            Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C"), lin = StrTrazabilidad.StrT.Doc.AlbC.Tabla("L")
            Dim ej = b.ST.Core.DimeFecha(False).Year, dl = b.ST.Core.Sistema.Empresa.Delegacion
            b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO='W38-1'")
            b.Sql("DELETE FROM " & lin & " WHERE COD_PEDIDO='W38-1'")
            ' Elements left by an earlier run are removed as well, because the GROUP_CONCAT check
            ' below must see only this run's rows.
            b.Sql("DELETE FROM ELEM_RECEPCION WHERE CodPedidoCompra='W38-1'")
            b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, FECHA_ENTREGA, TIPO, RegIva) " &
                  "VALUES ('W38-1', 'PA', 381, 'EMP1', '" & dl & "', '" & ej & "', 'W38P', '" & ej & "-12-01', '" & ej & "-12-01', 'D', 'CNAC')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
            Dim l = Base027.Abierto("FAlbCLista")
            Assert.True(l IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Ctrl(l, "TTercero").Text = "W38P"
            ' RellenaLV is invoked so the grid holds the W38P filter's notes before the row is
            ' searched.
            Base027.Llamar(l, "RellenaLV")
            Dim v = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            ' Column 0 of each data row is matched against the note code; First throws if W38-1 is
            ' not in the grid.
            Dim fila = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = "W38-1")
            ' The selection is cleared, then the row is focused and selected, so the menu item
            ' acts on W38-1 alone.
            v.ClearSelection()
            v.FocusedRowHandle = fila
            v.SelectRow(fila)
            Dim log As String() = Nothing
            b.Dialogos.Acciones("FImportarPegado") = Sub(w)
                                                         Dim p = DirectCast(w, PelvoTra.FImportarPegado)
                                                         ' The first pasted line is the column header; the
                                                         ' data rows are W38A 12.5 kg lot L1, W38A 7.5 kg lot
                                                         ' L2, and W38X 3 kg lot L3.
                                                         p.TDatos.Text = "Articulo" & vbTab & "Kg" & vbTab & "Cajas" & vbTab & "Lote" & vbTab & "FechaCad" & vbCrLf &
                                                             "W38A" & vbTab & "12.5" & vbTab & "2" & vbTab & "L1" & vbTab & "2026-12-31" & vbCrLf &
                                                             "W38A" & vbTab & "7.5" & vbTab & "1" & vbTab & "L2" & vbTab & "2026-12-30" & vbCrLf &
                                                             "W38X" & vbTab & "3" & vbTab & "1" & vbTab & "L3" & vbTab & "2026-12-30"
                                                         p.Importar()
                                                         ' log collects each LErrores entry and then the
                                                         ' LInfo text, so a length of 2 means one error line
                                                         ' followed by the summary.
                                                         log = p.LErrores.Items.Cast(Of String).Append(p.LInfo.Text).ToArray
                                                         p.Close()
                                                     End Sub
            Base027.Clic(Base027.Ctl(l, "GenerarListaDeElementosDesdeExcelMenuItem"))
            ' A null log would mean the paste screen never opened.
            Assert.True(log IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(2, log.Length)
            Assert.StartsWith("Error en W38X", log(0))
            Assert.Equal("2 importados, 1 errores", log(1))
            ' The weight compared is PESO_BRUTO minus TARA, with a null TARA taken as 0; ordering
            ' by LoteOrigen puts L1 before L2, and the W38X row is absent.
            Assert.Equal("W38A|12.5|L1|W38P|2026-12-31 ; W38A|7.5|L2|W38P|2026-12-30", b.Valor(
                "SELECT GROUP_CONCAT(COD_ARTICULO || '|' || (PESO_BRUTO - IFNULL(TARA, 0)) || '|' || LoteOrigen || '|' || PROVEEDOR || '|' || SUBSTR(FECHA_CAD, 1, 10), ' ; ') FROM " &
                "(SELECT * FROM ELEM_RECEPCION WHERE CodPedidoCompra='W38-1' ORDER BY LoteOrigen)"))
            ' Both added to the note's line of their article.
            Assert.Equal("1|20.0", b.Valor("SELECT NUM_LINEA || '|' || CAST(KG_REAL AS REAL) FROM " & lin & " WHERE COD_PEDIDO='W38-1'"))
            ' A closed note is refused before the paste screen opens.
            b.Sql("UPDATE " & cab & " SET FECHA_CIERRE='" & ej & "-12-02' WHERE COD_PEDIDO='W38-1'")
            ' log is reset so the next check can tell whether the handler ran again.
            log = Nothing
            Base027.Clic(Base027.Ctl(l, "GenerarListaDeElementosDesdeExcelMenuItem"))
            Assert.Null(log)
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.Contains("W38-1 ya está cerrado"))
        End Using
    End Sub

End Class
