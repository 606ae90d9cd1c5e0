Imports System.Globalization

''' <summary>
''' The purchase list's (FAlbCLista, from FMain's Compras menu) Informes summaries:
''' the purchases on the list's filter by article, by article in its sales unit, and by
''' article and supplier (FGridLista).
''' </summary>
Public Class BotonesCompras3Tests

    ' Suppliers W7P and W7Q; article W7A sold by the unit (UD_FACT caja), W7B by kg. Note W37C-1 of
    ' W7P: W7A 2 ud 10 kg 30.5, W7B 1 ud 5 kg 20; note W37C-2 of W7Q: W7A 4 ud 20 kg 60.5. The list
    ' opened and filtered on the two suppliers.
    Private Shared Function Lista(b As Base027) As Form
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('W7P','W7Q')")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W7P', 'Proveedor P', 'A'), ('W7Q', 'Proveedor Q', 'A')")
        b.Sql("DELETE FROM ARTICULOS WHERE COD_ARTICULO IN ('W7A','W7B')")
        b.Sql("INSERT INTO ARTICULOS (COD_ARTICULO, NOMBRE, TIPO_PRECIO, UD_FACT) VALUES ('W7A', 'Bandeja', '1', 'caja'), ('W7B', 'Lomo', '0', 'ud')")
        Dim cab = StrTrazabilidad.StrT.Doc.AlbC.Tabla("C"), lin = StrTrazabilidad.StrT.Doc.AlbC.Tabla("L")
        Dim ej = b.ST.Core.DimeFecha(False).Year, dl = b.ST.Core.Sistema.Empresa.Delegacion
        b.Sql("DELETE FROM " & cab & " WHERE COD_PEDIDO LIKE 'W37C-%'")
        b.Sql("DELETE FROM " & lin & " WHERE COD_PEDIDO LIKE 'W37C-%'")
        For Each n In {1, 2}
            b.Sql("INSERT INTO " & cab & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, FECHA_ENTREGA, TIPO) " &
                  "VALUES ('W37C-" & n & "', 'PA', " & (370 + n) & ", 'EMP1', '" & dl & "', '" & ej & "', '" & If(n = 1, "W7P", "W7Q") & "', '" & ej & "-12-01', '" & ej & "-12-01', 'D')")
        Next
        b.Sql("INSERT INTO " & lin & " (COD_PEDIDO, NUM_LINEA, COD_ARTICULO, TIPO_PRECIO, UD_REAL, KG_REAL, BASE_EUR) VALUES " &
              "('W37C-1', 1, 'W7A', '1', 2, 10, 30.5), ('W37C-1', 2, 'W7B', '0', 1, 5, 20), ('W37C-2', 1, 'W7A', '0', 4, 20, 60.5)")
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
        Dim l = Base027.Abierto("FAlbCLista")
        Assert.True(l IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
        Ctrl(l, "TTercero").Text = "W7P;W7Q"
        Return l
    End Function

    ' The item clicked; the grid it shows as "title: row ; row", each row its columns given.
    Private Shared Function Informe(b As Base027, item As String, ParamArray columnas() As String) As String
        Base027.Clic(Base027.Ctl(Lista(b), item))
        Dim g = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
        Assert.True(g IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
        Try
            Dim gv = g.StrGrid.GridV
            Return g.Text & ": " & String.Join(" ; ", Enumerable.Range(0, gv.RowCount).Select(
                Function(i) String.Join(",", columnas.Select(Function(c) Texto(gv.GetRowCellValue(i, c))))))
        Finally
            g.Close()
        End Try
    End Function

    Private Shared Function Texto(v As Object) As String
        If TypeOf v Is String OrElse v Is Nothing OrElse v Is DBNull.Value Then Return If(v, "").ToString
        Return Convert.ToDouble(v).ToString("0.##", CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub Lista_ComprasPorArticulos()
        Using b As New Base027
            Assert.Equal("Compras por artículos: W7A,6,30,91,15.17,3.03 ; W7B,1,5,20,20,4",
                         Informe(b, "ComprasPorArticulosMenuItem", "Código", "Unidades", "Kg", "Importe", "PrecioUd", "PrecioKg"))
        End Using
    End Sub

    <Fact>
    Public Sub Lista_ComprasPorArticulosPorUdDeVenta()
        Using b As New Base027
            Assert.Equal("Compras por artículos por ud de venta: W7A,6,caja,15.17 ; W7B,5,kg,4",
                         Informe(b, "ComprasPorArticulosuDMenuItem", "Código", "Cantidad", "Ud", "Precio"))
        End Using
    End Sub

    <Fact>
    Public Sub Lista_ComprasPorArticulosYProveedores()
        Using b As New Base027
            Assert.Equal("Compras por artículos y proveedores: W7A,W7P,2,10,30.5 ; W7A,W7Q,4,20,60.5 ; W7B,W7P,1,5,20",
                         Informe(b, "ComprasPorArticulosYProveedoresMenuItem", "Código", "CodTercero", "Unidades", "Kg", "Importe"))
        End Using
    End Sub

End Class
