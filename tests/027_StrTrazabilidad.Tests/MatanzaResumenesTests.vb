' Checks three settlement-related StrTrazabilidad windows by seeding rows with b.Sql, driving
' their bar items and controls, and reading back either the grid's data source or the tables. Lote
' builds a farmer's lot of animals in MV_Partidas and MV_PartidasLin and returns its Id, which the
' hides and generator tests filter on. Filas turns a DevExpress grid's data source into rows. The
' first-grade price test calls ClMatanzaPorcino directly, answers the dialogs it opens through
' b.Dialogos.Acciones, and switches the pig module on and off around itself.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The cattle hides' summary (FMatVCueros), the settlement generator (FGenerarLiquidaciones) and
''' the pigs' first-grade price of a settlement (FLiquidaciones › precio de la primera).
''' </summary>
Public Class MatanzaResumenesTests

    ' Lot of a farmer with its animals (crotal|sex|net kg|hide condemned 0/1), slaughtered today.
    Private Shared Function Lote(b As Base027, tercero As String, tipo As String, ParamArray animales() As String) As String
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A')")
        ' The date is written as yyyy-MM-dd text and the state as D; no Id is given, and the new
        ' one is read back afterwards.
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, TipoTercero, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', '" & tipo & "', '" & tercero & "', 'D')")
        ' The farmer's highest lot Id is taken as the one just inserted, so callers delete the
        ' farmer's earlier lots first.
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        For i = 0 To animales.Length - 1
            ' Each animal is crotal|sex|net kg|condemned; the last two go into the SQL unquoted,
            ' so they must be numbers, and lines are numbered from 1.
            Dim a = animales(i).Split("|"c)
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, CodArticulo, PesoNeto, Dec_Piel) VALUES (" & id & ", " & i + 1 & ", '" & a(0) & "', '" & a(1) & "', 'VAC1', " & a(2) & ", " & a(3) & ")")
        Next
        Return id
    End Function

    ''' <summary>
    ''' The data source may be a DataView, a DataSet (its first table is used) or a DataTable;
    ''' anything else makes the final cast throw.
    ''' </summary>
    Private Shared Function Filas(g As Object) As DataRow()
        Dim d = DirectCast(g, DevExpress.XtraGrid.GridControl).DataSource
        If TypeOf d Is DataView Then Return DirectCast(d, DataView).Cast(Of DataRowView).Select(Function(r) r.Row).ToArray
        If TypeOf d Is DataSet Then d = DirectCast(d, DataSet).Tables(0)
        Return DirectCast(d, DataTable).Rows.Cast(Of DataRow).ToArray
    End Function

    ' Two lots' hides, counted per lot with those condemned, then per lot with its supplier.
    <Fact>
    Public Sub Cueros_ResumenPorPartidaYPorProveedor()
        Using b As New Base027
            b.Sql("DELETE FROM MV_PartidasLin WHERE Id IN (SELECT Id FROM MV_Partidas WHERE CodTercero IN ('W84A','W84B'))")
            b.Sql("DELETE FROM MV_Partidas WHERE CodTercero IN ('W84A','W84B')")
            ' Lot one has two hides, one condemned; lot two has one hide, none condemned.
            Dim l1 = Lote(b, "W84A", "P", "ES840000001|M|300|0", "ES840000002|H|280|1")
            Dim l2 = Lote(b, "W84B", "P", "ES840000003|M|310|0")
            Dim f = b.Mostrar(New StrTrazabilidad.FMatVCueros)
            ' Only the two lots made here are kept, each as Id:hides/condemned, with :supplier
            ' added once the grid has a CodTercero column.
            Dim resumen = Function() String.Join(",", Filas(Base027.Ctl(f, "GridControl1")).Where(Function(r) {l1, l2}.Contains(r("Id").ToString)).
                                                     Select(Function(r) r("Id").ToString & ":" & r("Cueros").ToString & "/" & r("Decomisados").ToString & If(r.Table.Columns.Contains("CodTercero"), ":" & r("CodTercero").ToString, "")))
            DirectCast(Base027.Ctl(f, "BBI_Lista"), DevExpress.XtraBars.BarItem).PerformClick()
            Assert.True(resumen() = l1 & ":2/1," & l2 & ":1/0", resumen() & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' With the supplier included and the filter set to W84B, only the second lot is left,
            ' now with its supplier.
            DirectCast(Base027.Ctl(f, "ChIncluirTercero"), DevExpress.XtraEditors.CheckEdit).Checked = True
            DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = "W84B"
            DirectCast(Base027.Ctl(f, "BBI_Lista"), DevExpress.XtraBars.BarItem).PerformClick()
            Assert.True(resumen() = l2 & ":1/0:W84B", resumen() & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' A settlement of type LVM (sales delivery notes) with one line: the slaughtered kg of each
    ' farmer's unsettled lots at 0.25 a kg; generating for two farmers makes a note each and marks their lots.
    <Fact>
    Public Sub GeneradorDeLiquidaciones_UnAlbaranPorProveedorConSusLineas()
        Using b As New Base027
            b.Sql("DELETE FROM MV_PartidasLin WHERE Id IN (SELECT Id FROM MV_Partidas WHERE CodTercero IN ('W84C','W84D'))")
            b.Sql("DELETE FROM MV_Partidas WHERE CodTercero IN ('W84C','W84D')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='VAC1'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('VAC1', 'Sacrificio vacuno')")
            ' W84C has 2 animals, 300 + 200 = 500 kg; W84D has 1 animal of 250 kg.
            Lote(b, "W84C", "W8", "ES840000011|M|300|0", "ES840000012|M|200|0")
            Lote(b, "W84D", "W8", "ES840000013|H|250|0")
            ' The farmers' type gives the notes their series.
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W8'")
            ' Type W8's SERIE_ALBARAN LQ is the notes' series, counted from 0 in TB_CONTADORES.
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('W8', 'Ganaderos maquila', 'C', 'LQ')")
            b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='LQ'")
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'LQ', 0)")
            b.Sql("DELETE FROM LiqTipos WHERE TipoLiq='LVM'")
            b.Sql("DELETE FROM LiqCab WHERE CodigoLiq='LV1'")
            b.Sql("DELETE FROM LiqLin WHERE CodigoLiq='LV1'")
            ' In the stored SQL, {{...}} are placeholders and doubled quotes are quotes inside the
            ' SQL literal; SqlTerceros picks each W8 farmer that still has unsettled lots.
            b.Sql("INSERT INTO LiqTipos (TipoLiq, Nombre, TipoDoc, EsCompra, SqlTerceros) VALUES ('LVM', 'Maquila', 'ALB', 0, " &
                  "'SELECT DISTINCT ''{{LiqCab}}'' AS Liq, ''{{TipoLiq}}'' AS Tipo, P.TipoTercero, P.CodTercero, '''' AS Centro FROM MV_Partidas P WHERE P.FraVMatanza IS NULL AND P.TipoTercero=''W8''')")
            b.Sql("INSERT INTO LiqCab (CodigoLiq, Nombre, TipoLiq) VALUES ('LV1', 'Maquila vacuno', 'LVM')")
            ' Units and kg per article come from the farmer's unsettled lots at 0.25, described by
            ' the article's name; SqlMarcaLiquidados then stamps the note into FraVMatanza, so the
            ' lots stop being unsettled.
            b.Sql("INSERT INTO LiqLin (CodigoLiq, Orden, Descripcion, SqlArticuloUdKg, Concepto, Precio, TipoPrecio, SqlMarcaLiquidados) VALUES ('LV1', 1, 'Sacrificio', " &
                  "'SELECT L.CodArticulo, COUNT(*) AS Uds, SUM(L.PesoNeto) AS Kg FROM MV_PartidasLin L JOIN MV_Partidas P ON P.Id=L.Id WHERE P.CodTercero=''{{Tercero}}'' AND P.FraVMatanza IS NULL GROUP BY L.CodArticulo', " &
                  "'{{NombreArticulo}}', '0.25', 0, 'UPDATE MV_Partidas SET FraVMatanza=''{{Doc}}'' WHERE CodTercero=''{{Tercero}}'' AND FraVMatanza IS NULL')")
            Dim f = b.Mostrar(New StrTrazabilidad.FGenerarLiquidaciones)
            DirectCast(Base027.Ctl(f, "TTipoLiquidacion"), Control).Text = "LV1"
            DirectCast(Base027.Ctl(f, "TFecha"), Control).Text = Format(Today, "d")
            ' Listing, selecting all and generating are clicked in that order.
            DirectCast(Base027.Ctl(f, "BBI_Lista"), DevExpress.XtraBars.BarItem).PerformClick()
            DirectCast(Base027.Ctl(f, "BBI_SeleccionarTodo"), DevExpress.XtraBars.BarItem).PerformClick()
            DirectCast(Base027.Ctl(f, "BBI_GenerarLiquidaciones"), DevExpress.XtraBars.BarItem).PerformClick()
            Dim log = DirectCast(Base027.Ctl(f, "TLog"), Control).Text
            ' Each farmer's distinct FraVMatanza, ordered by farmer, as W84C=doc,W84D=doc.
            Dim docs = b.Valor("SELECT GROUP_CONCAT(CodTercero || '=' || FraVMatanza, ',') FROM (SELECT DISTINCT CodTercero, FraVMatanza FROM MV_Partidas WHERE CodTercero IN ('W84C','W84D') ORDER BY CodTercero)")
            Assert.True(Text.RegularExpressions.Regex.IsMatch(docs, "^W84C=[^,]+,W84D=[^,]+$"), docs & " / " & log & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' Each note's lines come from the sales delivery-note lines table by COD_PEDIDO;
            ' expected: 2 units, 500 kg and 1 unit, 250 kg, both at 0.25.
            Dim lineas = String.Join(",", docs.Split(","c).Select(Function(d) b.Valor("SELECT GROUP_CONCAT(COD_ARTICULO || ' ' || UDS || ' ' || Peso || ' ' || Precio, ';') FROM " & b.ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & d.Split("="c)(1) & "'")))
            Assert.True(lineas = "VAC1 2 500 0.25,VAC1 1 250 0.25", lineas & " / " & log)
        End Using
    End Sub

    ' Porcino › Liquidaciones › precio de la primera of a settlement bought dead: its reference
    ' article's settled price plus the spread differences; the price is stored and listed.
    <Fact>
    Public Sub PrecioPrimera_SeCalculaGrabaYLista()
        Using b As New Base027
            b.ST.Modulos.CambiarActivacion("Matanza_Porcino", True, "CLAVE_ACTIVACION")
            Try
                Dim tabla = b.ST.Core.Empresa.MatP.TablaMatanza
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W84E'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W84E', 'Granja W84E', 'A')")
                b.Sql("DELETE FROM TB_DIFERENCIAS_PRECIOS_PRIMERA")
                ' A difference of 0 for CER01, so the expected first-grade price is the settled
                ' 1.6 + 0 = 1.6.
                b.Sql("INSERT INTO TB_DIFERENCIAS_PRECIOS_PRIMERA (COD_ARTICULO, DIFERENCIA_PRECIO) VALUES ('CER01', 0)")
                b.Sql("DELETE FROM TB_PRECIOS_TESTIGO")
                b.Sql("INSERT INTO TB_PRECIOS_TESTIGO (Fecha, ARTICULO_REF, PRECIO_TESTIGO, DIVISA) VALUES ('2000-01-01', 'CER01', 1.5, 'EUR')")
                b.Sql("DELETE FROM TB_CABLIQ WHERE COD_LIQ='LW84E'")
                ' COMPRA_VIVO N makes this the bought-dead case; BASE_EUR 160 matches 100 kg at
                ' 1.6.
                b.Sql("INSERT INTO TB_CABLIQ (COD_LIQ, COD_TERCERO, PARTIDA, FECHA_COMPRA, FECHA_MATANZA, COMPRA_VIVO, DIVISA, BASE_EUR) VALUES ('LW84E', 'W84E', 'PW84E', '" & Today.ToString("yyyy-MM-dd") & "', '" & Today.ToString("yyyy-MM-dd") & "', 'N', 'EUR', 160)")
                b.Sql("DELETE FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ='LW84E'")
                b.Sql("DELETE FROM " & tabla & " WHERE COD_LIQ='LW84E'")
                ' One carcass of 100 kg gross and no tare, the 100 expected as
                ' KG_ARTIC_REFERENCIA.
                b.Sql("INSERT INTO " & tabla & " (ID, COD_TERCERO, PARTIDA, COD_LIQ, COD_ARTICULO, TARA, BRUTO) VALUES ('W84E01', 'W84E', 'PW84E', 'LW84E', 'CER01', 0, 100)")
                b.Sql("DELETE FROM TB_LINLIQ WHERE COD_LIQ='LW84E'")
                b.Sql("INSERT INTO TB_LINLIQ (COD_LIQ, COD_ARTICULO, PRECIO) VALUES ('LW84E', 'CER01', 1.6)")
                Dim precio As String = Nothing
                ' Plain Forms are accepted with OK, and any FLiquidaciones that opens is closed.
                b.Dialogos.Acciones("Form") = Sub(w) CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
                b.Dialogos.Acciones("FLiquidaciones") = Sub(q) q.Close()
                ' Called directly rather than through the menu; the price is both returned and
                ' stored in TB_PRECIOS_PRIMERA.
                Dim primera = StrTrazabilidad.ClMatanzaPorcino.CalcularPrecioPrimera("LW84E")
                Dim lista As String = Nothing
                b.Dialogos.Acciones("FMatPPreciosPrimera") =
                    Sub(f)
                        Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
                        ' For LW84E's rows, subitems 9 to 11 are joined by |, and the first of
                        ' them must be the article CER01.
                        lista = String.Join(",", DirectCast(Base027.Ctl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Where(Function(i) i.Text = "LW84E").Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(8).Take(3).Select(Function(s) s.Text))))
                        f.Close()
                    End Sub
                ' The window it opens is handled by the FMatPPreciosPrimera handler above.
                StrTrazabilidad.ClMatanzaPorcino.Liquidaciones.PantallaPreciosPrimera(Nothing)
                Assert.Equal(1.6, primera)
                Assert.Equal("1.6|100", b.Valor("SELECT PRECIO_PRIMERA || '|' || KG_ARTIC_REFERENCIA FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ='LW84E'"))
                Assert.True(lista IsNot Nothing AndAlso lista.StartsWith("CER01|"), lista & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Porcino", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

End Class
