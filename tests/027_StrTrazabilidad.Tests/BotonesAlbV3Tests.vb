''' <summary>
''' The sales list (FAlbVLista, FMain's Ventas › Albaranes › Lista): Actual › Mostrar precios de
''' referencia lists, as Informes › Diferencias con PRECIOS de REFERENCIA does for the filter, the
''' lines of the note in focus only.
''' </summary>
Public Class BotonesAlbV3Tests

    <Fact>
    Public Sub Ventas_ActualMostrarPreciosRef_SoloLasLineasDelAlbaranEnFoco()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='H37'")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='H37'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('H37', 'Cliente precios ref', 'C', 'A')")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('H37', '0', 'C', 'Central')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('H37A','H37B')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('H37A', 'Lomo')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('H37B', 'Panceta')")
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
            End If
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='H37')")
            b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='H37'")
            ' Two notes of the client: the first with one line, the second with two; their amounts
            ' in euros, against a reference price of 2 per kg.
            Dim albv = docs.AlbV
            Dim cod1 = albv.GrabarCabecera("V", "H37", "0", Today, Today, "C")
            albv.GrabarLinea(cod1, Today, "H37A", "H37", "0", "C", "", 1, 10.0, 3.0, 1, 10.0)
            Dim cod2 = albv.GrabarCabecera("V", "H37", "0", Today, Today, "C")
            albv.GrabarLinea(cod2, Today, "H37A", "H37", "0", "C", "", 2, 50.0, 2.2, 2, 50.0)
            albv.GrabarLinea(cod2, Today, "H37B", "H37", "0", "C", "", 1, 5.0, 4.0, 1, 5.0)
            b.Sql("UPDATE " & docs.TablaAlbVLin & " SET PRECIO_REF=2, PRECIO_EUR=PRECIO, BASE_EUR=PRECIO*KG_REAL WHERE COD_PEDIDO IN ('" & cod1 & "','" & cod2 & "')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "TCliente"), Control).Text = "H37"
            Base027.Llamar(l, "RellenaLV")
            ' The second note in focus, then Actual › Mostrar precios de referencia.
            Dim gv = DirectCast(Base027.Ctl(l, "_StrGrid"), DorraLor.XtraGridManager).GridV
            Assert.Equal(2, gv.RowCount)
            For i = 0 To gv.RowCount - 1
                If gv.GetDataRow(i)(0).ToString = cod2 Then gv.FocusedRowHandle = i
            Next
            Base027.Clic(Base027.Ctl(l, "ActualMostrarPreciosRefMenuItem"))
            Dim g = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
            Assert.True(g IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Dim lg = g.StrGrid.GridV
            Dim filas As New List(Of String)
            For i = 0 To lg.RowCount - 1
                filas.Add(lg.GetRowCellValue(i, "Cod_pedido").ToString & ":" & lg.GetRowCellValue(i, "Código").ToString & ":" & CDbl(lg.GetRowCellValue(i, "Diferencia")).ToString("0.##", Globalization.CultureInfo.InvariantCulture))
            Next
            g.Close()
            ' 50 kg at 2.2 against 2 differ by 10; 5 kg at 4 against 2 by 10.
            Assert.Equal({cod2 & ":H37A:10", cod2 & ":H37B:10"}, filas.ToArray())
        End Using
    End Sub

End Class
