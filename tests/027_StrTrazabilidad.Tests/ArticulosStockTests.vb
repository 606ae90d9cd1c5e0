''' <summary>
''' The stock limits of the articles (FArtCalculoStock, Artículos › Cálculo de stock of the
''' articles list): the sales of each period, their mean and the minimum and maximum around it.
''' </summary>
Public Class ArticulosStockTests

    ' Finished article W77S (by kilos, limits 5 / 15) sold 8, 9, 10 and 12 kg in the four periods:
    ' mean 9,75; with the default tolerance of 20 %, minimum 7,80 and maximum 11,70, which
    ' "Actualizar artículos seleccionados" saves in whole units.
    <Fact>
    Public Sub CuatroPeriodos_ListaMediaMinimoMaximo_YLosGraba()
        Using b As New Base027
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W77S'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_PRODUCTO_TERMINADO, TIPO_PRECIO, STOCK_MIN, STOCK_MAX) VALUES ('W77S', 'Chorizo W77', 1, 0, 5, 15)")
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO LIKE 'W77-%'")
            b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO LIKE 'W77-%'")
            Dim f = b.Mostrar(New StrTrazabilidad.FArtCalculoStock)
            Dim kilos = {8, 9, 10, 12}
            For p = 1 To 4
                b.Sql("INSERT INTO " & docs.TablaAlbVCab & " (COD_PEDIDO, FECHA_CIERRE) VALUES ('W77-" & p & "', '2026-0" & p & "-15')")
                b.Sql("INSERT INTO " & docs.TablaAlbVLin & " (COD_PEDIDO, SIGES_NMLINEA, COD_ARTICULO, KG_REAL, UD_REAL) VALUES ('W77-" & p & "', 1, 'W77S', " & kilos(p - 1) & ", 1)")
                Ctrl(f, "TFP" & p & "Ini").Text = Format(New Date(2026, p, 1), "d")
                Ctrl(f, "TFP" & p & "Fin").Text = Format(New Date(2026, p, 28), "d")
            Next
            Ctrl(f, "TArticulo").Text = "W77S"
            Base027.Clic(Base027.Ctl(f, "BRehacerLista"))
            Dim lv = DirectCast(Ctrl(f, "LV"), ListView)
            Assert.True(11 = lv.Columns.Count AndAlso 1 = lv.Items.Count, String.Join(" / ", b.Dialogos.Vistos))
            Dim it = lv.Items(0)
            Assert.Equal({"W77S", "Chorizo W77", "KG"}.Concat({8, 9, 10, 12, 9.75, 9.75, 7.8, 11.7}.Select(Function(v) Format(v, "0.00"))),
                         it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
            it.Selected = True
            Base027.Clic(Base027.Ctl(f, "ActualizarSeleccion"))
            Assert.Equal("8|12", b.Valor("SELECT CAST(STOCK_MIN AS INTEGER) || '|' || CAST(STOCK_MAX AS INTEGER) FROM ARTICULOS WHERE Cod_Articulo='W77S'"))
        End Using
    End Sub

End Class
