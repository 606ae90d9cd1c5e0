Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The invoice list (FFrasLista) and the invoice (FFra) of a sales invoice the program
''' makes from a closed delivery note: the list's Listado combo and Informes entries (D_Listados),
''' its Mantenimiento menu and links panel; the invoice's F5 line editing and header button.
''' </summary>
Public Class EnlacesFacturas2Tests

    ' A listing of sales invoices defined by the user shows in the Listado combo and the Informes
    ' menu; chosen, the grid shows its columns on the invoices the filters give, and the blank entry
    ' gives back the list's own. The Mantenimiento menu opens the articles and customers lists, and
    ' the links panel, once open, follows the invoice selected.
    <Fact>
    Public Sub ListaDeFacturas_ListadoMantenimientoYVinculos()
        Using b As New Base027
            b.Sql("DELETE FROM D_Listados WHERE Codigo='LF2'")
            b.Sql("INSERT INTO D_Listados (Codigo, Nombre, Tipo, ISql, Orden) VALUES ('LF2', 'Importes', 'FraV', 'SELECT COD_FACTURA,TOTAL_DIV FROM {C} {WFiltro}', 1)")
            Dim fra = ""
            Dim l = ListaFacturas(b, "CLF2", Nothing, fra)
            Dim g = DirectCast(Base027.Ctl(l, "GridView1"), GridView)
            Dim co = DirectCast(Base027.Ctl(l, "CoLista"), ComboBox)
            Dim propias = g.Columns.Count
            Assert.Contains(DirectCast(Base027.Ctl(l, "InformesMenuItem"), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem), Function(i) Equals(i.Tag, "LF2"))
            co.SelectedItem = "LF2: Importes"
            Base027.Pausa()
            Assert.Equal(2, g.Columns.Count)
            Assert.Equal(1, g.RowCount)
            Assert.Equal("6.05", SL.__DB.__A_Texto(g.GetRowCellValue(0, "TOTAL_DIV")))
            co.SelectedIndex = 0
            Base027.Pausa()
            Assert.Equal(propias, g.Columns.Count)
            Base027.Clic(Base027.Ctl(l, "ArticulosMenuItem"))
            Assert.NotNull(Base027.Abierto("FArticulosLista"))
            Base027.Clic(Base027.Ctl(l, "TercerosToolStripMenuItem"))
            Dim t = Base027.Abierto("FTercerosLista")
            Assert.Equal("C", DirectCast(t, StrTrazabilidad.FTercerosLista)._TipoBasico)
            Dim s = DirectCast(Base027.Ctl(l, "SplitCCabVinculos"), DevExpress.XtraEditors.SplitContainerControl)
            s.Collapsed = False
            s.Panel2.Controls.Clear()
            g.ClearSelection()
            g.SelectRow(0)
            Base027.Pausa()
            Assert.NotEmpty(s.Panel2.Controls.Cast(Of Control))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
        End Using
    End Sub

    ' F5 (Editar) on a line of a provisional invoice: its price changed in the record editor, the
    ' invoice is recalculated; a definitive invoice refuses it. The header button opens its editor.
    <Fact>
    Public Sub Factura_F5EditaLaLineaYRecalcula_SoloProvisional()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CED5", Nothing, fra)
            DirectCast(Base027.Ctl(l, "GridView1"), GridView).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FFra")
            Base027.Clic(Base027.Ctl(f, "BEditarCabecera"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.StartsWith("Editar cabecera de factura"))
            Base027.Clic(Base027.Ctl(f, "BLineas"))
            DirectCast(Base027.Ctl(f, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPage = DirectCast(Base027.Ctl(f, "XtraTabPageLineas"), DevExpress.XtraTab.XtraTabPage)
            Base027.Pausa()
            ' The article's line (the note's own caption line comes first).
            Dim lv = DirectCast(Base027.Ctl(f, "LvLineas"), ListView)
            Dim linea = Function() lv.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems.Count > 1 AndAlso i.SubItems(1).Text = "AFAC")
            linea().Selected = True
            b.Dialogos.Acciones("FEdRegistro") = Sub(r)
                                                     Dim c = CerradorDialogos.Todos(r).ToList
                                                     c(c.FindIndex(Function(x) x.Text = "PRECIO_DIVISA") + 1).Text = "7"
                                                     r.AcceptButton.PerformClick()
                                                 End Sub
            Base027.Clic(Base027.Ctl(f, "BEditar"))
            Base027.Pausa()
            Assert.Equal("8.47", b.Valor("SELECT TOTAL_DIV FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Assert.Equal("8.47", DirectCast(Base027.Ctl(f, "LTotalFra"), Label).Text.Replace(",", "."))
            b.Sql("UPDATE TB_CABFACT SET Estado='D' WHERE COD_FACTURA='" & fra & "'")
            Base027.Llamar(f, "RellenaFRA")
            linea().Selected = True
            Base027.Llamar(f, "OnKeyDown", New KeyEventArgs(Keys.F5))
            Base027.Pausa()
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("La factura debe ser provisional"))
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.StartsWith("Editar registro") OrElse v.StartsWith("Línea"))
        End Using
    End Sub

    ' The invoice type chosen on a saved invoice is written by F11 (Grabar y cerrar) and shown when
    ' it opens again; the values it opened with are not taken for changes.
    <Fact>
    Public Sub Factura_TipoElegidoSeGraba()
        Using b As New Base027
            Dim fra = ""
            Dim l = ListaFacturas(b, "CTF2", Nothing, fra)
            DirectCast(Base027.Ctl(l, "GridView1"), GridView).FocusedRowHandle = 0
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = DirectCast(Base027.Abierto("FFra"), StrTrazabilidad.FFra)
            Assert.NotEqual(Drawing.Color.DarkBlue, f.SL_TipoFactura.ForeColor)
            f.SL_TipoFactura.Text = "R"
            b.Dialogos.Respuesta = DialogResult.No
            Base027.Clic(Base027.Ctl(f, "BGrabar"))
            Assert.Equal("R", b.Valor("SELECT TIPO_FRA FROM TB_CABFACT WHERE COD_FACTURA='" & fra & "'"))
            Dim g = b.Mostrar(New StrTrazabilidad.FFra With {.CodFra = fra})
            Assert.Equal("R", DirectCast(g, StrTrazabilidad.FFra).SL_TipoFactura.Text)
            g.Close()
        End Using
    End Sub

End Class
