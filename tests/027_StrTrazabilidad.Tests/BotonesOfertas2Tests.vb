''' <summary>
''' The offers document (FDoc, FMain's Compras › Ofertas › Nueva oferta de proveedor): Recientes and
''' its menu fill the usual articles, a double click or Enter on one adds it as a line, F3 saves,
''' Marcado enables the mark type, the second date's "..." shows its weekday, and closing keeps the
''' lines' column widths.
''' </summary>
Public Class BotonesOfertas2Tests

    <Fact>
    Public Sub Oferta_ArticulosTipicosF3YAnchos()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W44P'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W44P', 'Proveedores W44', 'P')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W44'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W44', 'Granja W44', 'W44P', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo ='W44A'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_RECEPCION) VALUES ('W44A', 'Paleta W44', 1)")
            b.Sql("DELETE FROM D_Tipos_Iva WHERE TipIva='G'")
            b.Sql("INSERT INTO D_Tipos_Iva (TipIva, Descripcion, P_IVA, P_RE) VALUES ('G', 'General', 21, 5.2)")
            b.Sql("DELETE FROM TB_ART_TIPICOS WHERE COD_TERCERO='W44'")
            b.Sql("INSERT INTO TB_ART_TIPICOS (COD_TERCERO, COD_CENTRO, TIPO_TERCERO, COD_ARTICULO, CONCEPTO) VALUES ('W44', '~', '~', 'W44A', 'Paleta W44')")
            b.Sql("DELETE FROM DocOfeCLin WHERE Id IN (SELECT Id FROM DocOfeCCab WHERE CodTercero='W44')")
            b.Sql("DELETE FROM DocOfeCCab WHERE CodTercero='W44'")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Llamar(m, "NuevaOfertaDeProveedorToolStripMenuItem_Click", m, EventArgs.Empty)
            Dim f = Base027.Abierto("FDoc")
            Ctrl(f, "TTercero").Text = "W44"
            Dim lista = DirectCast(Base027.Ctl(f, "ListaArtTipicos"), ListBox)
            Dim lineas = DirectCast(Base027.Ctl(Base027.Ctl(f, "StrGrLineas"), "StrGr"), DataGridView)
            ' Recientes: the supplier's usual articles; a double click and Enter add one as a line each.
            DirectCast(Base027.Ctl(f, "ChRecientes"), CheckBox).Checked = True
            Assert.Equal({"W44A    Paleta W44"}, lista.Items.Cast(Of String))
            lista.SelectedIndex = 0
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lista, {EventArgs.Empty})
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lista, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal({"W44A|Paleta W44", "W44A|Paleta W44"}, lineas.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(3).Value.ToString & "|" & r.Cells(7).Value.ToString))
            ' F3 saves the offer with both lines (their VAT code typed).
            lineas.Rows(0).Cells(23).Value = "G" : lineas.Rows(1).Cells(23).Value = "G"
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(Keys.F3)})
            Assert.True("2" = b.Valor("SELECT COUNT(*) FROM DocOfeCLin L JOIN DocOfeCCab C ON C.Id=L.Id WHERE C.CodTercero='W44'"), String.Join(" / ", b.Dialogos.Vistos))
            ' Ver precios adds the tariff's price; Mostrar los artículos típicos calculados reads them
            ' from the supplier's recent offers, over the days of Días de cálculo.
            DirectCast(Base027.Ctl(f, "TipicosVerPrecios"), ToolStripMenuItem).Checked = True
            Assert.Matches("^W44A    Paleta W44 +0$", lista.Items(0).ToString)
            DirectCast(Base027.Ctl(f, "TipicosVerPrecios"), ToolStripMenuItem).Checked = False
            b.Sql("DELETE FROM TB_ART_TIPICOS WHERE COD_TERCERO='W44'")
            DirectCast(Base027.Ctl(f, "TipicosCalculadosMenuItem"), ToolStripMenuItem).Checked = True
            Assert.Equal({"W44A    Paleta W44"}, lista.Items.Cast(Of String))
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, "30")
            Base027.Clic(Base027.Ctl(f, "TipicosDiasCalculoMenuItem"))
            Assert.Equal("Días de cálculo: 30", Texto(f, "TipicosDiasCalculoMenuItem"))
            Assert.Equal(1, lista.Items.Count)
            ' The lines' Opciones button opens its menu; each "Permitir edición directa" item unlocks
            ' its column when ticked and locks it when cleared.
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Base027.Ctl(f, "BLinOpciones"), {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
            Assert.True(DirectCast(Base027.Ctl(f, "ContextMenuLineasOpciones"), ContextMenuStrip).Visible)
            DirectCast(Base027.Ctl(f, "ContextMenuLineasOpciones"), ContextMenuStrip).Close()
            For Each p In {"Concepto|7", "Estado|5", "Precio|14"}
                Dim c = p.Split("|"c)
                For Each v In {True, False}
                    Base027.Clic(Base027.Ctl(f, "LinPermitirEdicion" & c(0) & "MenuItem"))
                    Assert.Equal(Not v, lineas.Columns(CInt(c(1))).ReadOnly)
                Next
            Next
            ' Marcado enables the mark type; the second date's calendar writes it and its weekday.
            DirectCast(Base027.Ctl(f, "ChMarca"), CheckBox).Checked = True
            Assert.True(Ctrl(f, "CoTipoMarca").Enabled)
            DirectCast(Base027.Ctl(f, "ChMarca"), CheckBox).Checked = False
            Assert.False(Ctrl(f, "CoTipoMarca").Enabled)
            Fecha(b, #12/10/2026#)
            Base027.Clic(Base027.Ctl(f, "BSegundaFecha"))
            Base027.Pausa()
            Assert.Equal(Format(#12/10/2026#, "d") & "|" & Format(#12/10/2026#, "dddd"), Texto(f, "TSegundaFecha") & "|" & Texto(f, "LSegundaFechaDiaSemana"))
            ' Closing keeps the code column's width.
            lineas.Columns(3).Width = 133
            f.Close()
            Dim ajustes = GetType(StrTrazabilidad.FDoc).Assembly.GetType("My.MySettings")
            Dim anchos = CStr(CallByName(ajustes.GetProperty("Default").GetValue(Nothing), "AnchoLineasOfeC", CallType.Get))
            Assert.Contains("-CODIGO:133-", anchos)
        End Using
    End Sub

End Class
