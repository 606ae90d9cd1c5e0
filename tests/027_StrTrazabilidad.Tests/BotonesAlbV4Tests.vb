''' <summary>
''' The sales list (FAlbVLista, FMain's Ventas › Albaranes › Lista): the items on the note in focus
''' (customer's card, observations, deposit weighings), the article and family pickers, the
''' reports by customer and by agent and family, and the data source and export pickers.
''' </summary>
Public Class BotonesAlbV4Tests

    ' A note of customer W41 (agent W41G) with a line of article W41A (family W41F); the list
    ' opened on the customer.
    <Fact>
    Public Sub Ventas_ItemsDelAlbaranEnFocoYDelFiltro()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W41'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W41', 'Cliente W41', 'C', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W41A'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS) VALUES ('W41A', 'Lomo W41', 'W41F', 1)")
            b.Sql("DELETE FROM TB_FAMILIAS WHERE Codigo='W41F'")
            b.Sql("INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('W41F', 'Familia W41')")
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
            End If
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W41')")
            b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W41'")
            Dim cod = docs.AlbV.GrabarCabecera("V", "W41", "0", Today, Today, "C")
            docs.AlbV.GrabarLinea(cod, Today, "W41A", "W41", "0", "C", "", 1, 10.0, 3.0, 1, 10.0)
            b.Sql("UPDATE " & docs.TablaAlbVCab & " SET AGENTE='W41G' WHERE COD_PEDIDO='" & cod & "'")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            DirectCast(Base027.Ctl(l, "CoPreparados"), ComboBox).SelectedIndex = 2 ' Todos: its orders are open
            Ctrl(l, "TCliente").Text = "W41"
            Base027.Llamar(l, "RellenaLV")
            Vista(l).FocusedRowHandle = 0
            ' Actual › Mostrar ficha del cliente, Mostrar observaciones and Asignar pesadas de depósito.
            Base027.Clic(Base027.Ctl(l, "ActualMostrarClienteMenuItem"))
            Base027.Pausa()
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.StartsWith("Ficha de tercero W41:"))
            Base027.Clic(Base027.Ctl(l, "ActualMostrarObservacionesMenuItem"))
            Dim g = Base027.Abierto("FGridLista")
            Assert.Equal("Tabla de observaciones asociada al pedido", g.Text)
            g.Close()
            Base027.Clic(Base027.Ctl(l, "AsignarPasadasDepoMenuItem"))
            Base027.Pausa()
            Assert.Contains(b.Dialogos.Vistos, Function(x) x.StartsWith("Depósito: pesadas:") AndAlso x.EndsWith("Pedido " & cod))
            ' The article and family "..." fill the filter.
            Elegir(b, "W41A")
            Base027.Clic(Base027.Ctl(l, "BCodArticulo"))
            ElegirCodigo(b, "W41F")
            Base027.Clic(Base027.Ctl(l, "BCodFamilia"))
            Base027.Pausa()
            Assert.True("W41A|W41F" = Texto(l, "TCodArticulo") & "|" & Texto(l, "TCodFamilia"), String.Join(" / ", b.Dialogos.Vistos))
            ' Informes › Por agentes › Por familias: the filter's kilos by agent and family.
            Base027.Clic(Base027.Ctl(l, "InformeAgentesPorFamiliasMenuItem"))
            g = Base027.Abierto("FGridLista")
            Dim v = DirectCast(Base027.Ctl(g, "_StrGrid"), DorraLor.XtraGridManager).GridV
            Assert.Equal("W41G|W41F|10", String.Join(" ", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)("Agente").ToString & "|" & v.GetDataRow(i)("Familia").ToString & "|" & CDbl(v.GetDataRow(i)("Kg")))))
            g.Close()
            ' Ordenado por código de cliente, the data source of the headers and Exportar a archivo de texto open their screens.
            For Each i In {"ImporteIvaOrdCodigoMenuItem", "SelTablaCabeceraMenuItem", "SelTablaLineasMenuItem", "SelTablaResumenMenuItem", "FiltroActualExportarTextoMenuItem"}
                Base027.Clic(Base027.Ctl(l, i))
            Next
            Base027.Pausa()
            For Each t In {"Ventas por clientes", "Origen de datos AV-C:", "Origen de datos AV-L:", "Origen de datos AV-R:", "FORMATO DE EXPORTACION A ARCHIVO:"}
                Assert.True(b.Dialogos.Vistos.Any(Function(x) x.StartsWith(t)), t & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Next
        End Using
    End Sub

    ' Two closed notes of customer W42; the list's Delegación, Ejercicio, Serie and Número boxes filled
    ' with the second's keep it alone on the headers' tab and on the lines' tab.
    <Fact>
    Public Sub Ventas_FiltroPorSerieNumero_DejaSoloEseAlbaran()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W42'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W42', 'Cliente W42', 'C', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='W42A'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_VENTAS) VALUES ('W42A', 'Lomo W42', 1)")
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
            End If
            Dim docs = b.ST.Core.Empresa.Docs
            b.Sql("DELETE FROM " & docs.TablaAlbVLin & " WHERE COD_PEDIDO IN (SELECT COD_PEDIDO FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W42')")
            b.Sql("DELETE FROM " & docs.TablaAlbVCab & " WHERE COD_TERCERO='W42'")
            Dim cod = ""
            For i = 1 To 2
                cod = docs.AlbV.GrabarCabecera("V", "W42", "0", Today, Today, "C")
                docs.AlbV.GrabarLinea(cod, Today, "W42A", "W42", "0", "C", "", 1, 10.0, 3.0, 1, 10.0)
                docs.AlbV.Cerrar(cod, SerieALB:="AA")
            Next
            Dim claves = b.Valor("SELECT SIGES_CDDELEGA || '|' || SIGES_CDEJERCI || '|' || SIGES_CDSERIE || '|' || SIGES_CDNUMERO FROM " & docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & cod & "'").Split("|"c)
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            Ctrl(l, "TCliente").Text = "W42"
            For Each c In {"TDelega", "TEjerci", "TSerie", "TNumero"}.Zip(claves, Function(n, v) {n, v})
                Ctrl(l, c(0)).Text = c(1)
            Next
            Base027.Clic(Base027.Ctl(l, "TS_RehacerLista"))
            Dim cabeceras = Enumerable.Range(0, Vista(l).RowCount).Select(Function(i) Vista(l).GetDataRow(i)("COD_PEDIDO").ToString).ToList
            DirectCast(Base027.Ctl(l, "XtraTabControl1"), DevExpress.XtraTab.XtraTabControl).SelectedTabPageIndex = 1
            Dim v2 = DirectCast(Base027.Ctl(l, "GridView2"), DevExpress.XtraGrid.Views.Grid.GridView)
            Dim lineas = Enumerable.Range(0, v2.RowCount).Select(Function(i) v2.GetDataRow(i)("COD_PEDIDO").ToString).ToList
            Assert.True(cabeceras.SequenceEqual({cod}) AndAlso lineas.SequenceEqual({cod}), String.Join(",", cabeceras) & " / " & String.Join(",", lineas) & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
