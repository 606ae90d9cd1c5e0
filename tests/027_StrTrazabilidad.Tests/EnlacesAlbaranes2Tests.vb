Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The supplier filters of the purchase list (FAlbCLista, opened from FMain's Compras menu): the
''' type, centre and cost-centre pickers filtering the list, the type's name following its code,
''' the centre shown for one supplier only, and the linked records of the order selected.
''' </summary>
Public Class EnlacesAlbaranes2Tests

    ' The codes of the grid's column 0, and the row of a code focused and selected.
    Private Shared Function Elegir(v As GridView, codigo As String) As List(Of String)
        Dim codigos = Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)(0).ToString & "|" & v.GetDataRow(i)(v.GetDataRow(i).Table.Columns.Count - 1).ToString).ToList
        Dim fila = codigos.FindIndex(Function(c) c.StartsWith(codigo & "|"))
        v.ClearSelection()
        v.FocusedRowHandle = fila
        v.SelectRow(fila)
        Return codigos
    End Function

    ' The selection grid of a master (FGridLista) answered with one code.
    Private Shared Sub ElegirEnLista(b As Base027, codigo As String, vistos As List(Of String))
        b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                vistos.AddRange(Elegir(DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV, codigo))
                                                Base027.Llamar(f, "PulsarAceptar")
                                            End Sub
    End Sub

    ' Supplier types J2P/J2Q (a customer type J2C), suppliers J2A (centres 01, 02) and J2B, cost
    ' centres J2X/J2Y, and three orders; then FMain's list of purchase orders.
    Private Shared Function Lista(b As Base027) As Form
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO LIKE 'J2%'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('J2P', 'Proveedores J2', 'P'), ('J2Q', 'Proveedores J2 bis', 'P'), ('J2C', 'Clientes J2', 'C')")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO LIKE 'J2%'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('J2A', 'Carnes J2A', 'J2P', 'A'), ('J2B', 'Ganados J2B', 'J2P', 'A')")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO LIKE 'J2%'")
        b.Sql("INSERT INTO TB_CENTROS (COD_TIPO, COD_TERCERO, COD_CENTRO, NOMBRE) VALUES ('J2P', 'J2A', '01', 'Norte'), ('J2P', 'J2A', '02', 'Sur'), ('J2P', 'J2B', '01', 'Granja')")
        b.Sql("DELETE FROM TB_CENTROS_COSTE WHERE Centro_Coste LIKE 'J2%'")
        b.Sql("INSERT INTO TB_CENTROS_COSTE (Centro_Coste, Nombre) VALUES ('J2X', 'Despiece'), ('J2Y', 'Matadero')")
        Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
        Dim ej = b.ST.Core.DimeFecha(False).Year, dl = b.ST.Core.Sistema.Empresa.Delegacion
        b.Sql("DELETE FROM " & tabla & " WHERE COD_PEDIDO LIKE 'J2-%'")
        For Each p In {"J2-1|J2A|01|J2X", "J2-2|J2A|02|J2Y", "J2-3|J2B|01|J2X"}
            Dim c = p.Split("|"c)
            b.Sql("INSERT INTO " & tabla & " (COD_PEDIDO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, TIPO_TERCERO, COD_CENTRO, CENTRO_COSTE, FECHA_PEDIDO, FECHA_ENTREGA, TIPO) VALUES ('" &
                  c(0) & "', 'EMP1', '" & dl & "', '" & ej & "', '" & c(1) & "', 'J2P', '" & c(2) & "', '" & c(3) & "', '" & ej & "-12-01', '" & ej & "-12-02', 'D')")
        Next
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(Base027.Ctl(m, "ComprasListaDePedidosMenuItem"))
        Return Base027.Abierto("FAlbCLista")
    End Function

    Private Shared Function Pedidos(l As Form) As String
        Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
        Dim v = Vista(l)
        Return String.Join(",", Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetDataRow(i)(0).ToString).Where(Function(c) c.StartsWith("J2-")).OrderBy(Function(c) c))
    End Function

    <Fact>
    Public Sub Compras_FiltrosDeProveedor_TipoCentroYCentroDeCoste()
        Using b As New Base027
            Dim l = Lista(b)
            ' "..." of Tipo: the suppliers' types only; J2P chosen, its name beside it.
            Dim tipos As New List(Of String)
            ElegirEnLista(b, "J2P", tipos)
            Base027.Clic(Base027.Ctl(l, "BTipo"))
            Assert.True("J2P|Proveedores J2" = Ctrl(l, "TTipo").Text & "|" & Ctrl(l, "LTipo").Text, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Contains("J2Q|Proveedores J2 bis", tipos)
            Assert.DoesNotContain(tipos, Function(t) t.StartsWith("J2C|"))
            ' A code typed takes the old name away; leaving the box names the new one.
            Ctrl(l, "TTipo").Text = "J2Q"
            Assert.Equal("", Ctrl(l, "LTipo").Text)
            Salir(Ctrl(l, "TTipo"))
            Assert.Equal("Proveedores J2 bis", Ctrl(l, "LTipo").Text)
            Ctrl(l, "TTipo").Text = "J2P"
            ' One supplier: its centre shown, picked from its own centres, and the list filtered.
            Ctrl(l, "TTercero").Text = "J2A"
            Salir(Ctrl(l, "TTercero"))
            Assert.True(Ctrl(l, "BCentro").Visible AndAlso Ctrl(l, "TCentro").Visible)
            Dim centros As New List(Of String)
            b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                                  Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                                  centros.AddRange(lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                  lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "02").Selected = True
                                                  Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                              End Sub
            Base027.Clic(Base027.Ctl(l, "BCentro"))
            Assert.True("01,02" = String.Join(",", centros), String.Join(",", centros) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("02", Ctrl(l, "TCentro").Text)
            Assert.Equal("J2-2", Pedidos(l))
            ' Two suppliers: no centre (hidden and emptied); the cost centre J2X picked filters.
            Ctrl(l, "TTercero").Text = "J2A;J2B"
            Salir(Ctrl(l, "TTercero"))
            Assert.False(Ctrl(l, "BCentro").Visible)
            Assert.Equal("", Ctrl(l, "TCentro").Text)
            ElegirEnLista(b, "J2X", New List(Of String))
            Base027.Clic(Base027.Ctl(l, "BCentroCoste"))
            Assert.Equal("J2X", Ctrl(l, "TCentroCoste").Text)
            Assert.Equal("J2-1,J2-3", Pedidos(l))
        End Using
    End Sub

    <Fact>
    Public Sub Compras_SeleccionMuestraSusVinculos_SoloConElPanelAbierto()
        Using b As New Base027
            Dim l = Lista(b)
            Pedidos(l)
            Dim s = DirectCast(Base027.Ctl(l, "SplitCab"), DevExpress.XtraEditors.SplitContainerControl)
            s.Panel2.Controls.Clear()
            Elegir(Vista(l), "J2-2")
            Base027.Pausa(100)
            Assert.True(s.Panel2.Controls.Count > 0, String.Join(" / ", b.Dialogos.Vistos))
            s.Collapsed = True
            s.Panel2.Controls.Clear()
            Elegir(Vista(l), "J2-1")
            Assert.Equal(0, s.Panel2.Controls.Count)
        End Using
    End Sub

End Class
