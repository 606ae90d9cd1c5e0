' Works DevExpress bars, grids and tab pages as a user would, then checks the result on screen or
' in the database. Each test seeds its own W85 rows, registers a handler keyed by form name in
' b.Dialogos.Acciones, and opens the window through a menu item or an StrT/Core entry point. The
' handler does the user's work and closes or accepts the window, and the assertions run after the
' opening call returns. Tabla reaches the DataGridView inside a GridControl so cells can be edited
' directly. Zone deletions go through the grid's non-public key processing, which is how a Supr
' keypress is handled.
Imports DevExpress.XtraGrid

' Bars, grids and tabs as a user works them: the cattle tariffs' bar buttons, the romaneo's price
' cells, the pallet wizard's pages and the zones' editing grid.
Public Class RejillasYBarrasTests

    ' The table a grid shows its rows in.
    Private Shared Function Tabla(gc As Object) As DataGridView
        ' Takes the first DataGridView among the GridControl's child controls; First throws if
        ' there is none, so the test fails right here.
        Return DirectCast(gc, GridControl).Controls.OfType(Of DataGridView).First
    End Function

    ' Cattle tariffs: with a tariff in focus, Definición de precios and Tipos de tarifa each open
    ' their list in the main window.
    <Fact>
    Public Sub Tarifas_DefinicionDePreciosYTiposDeTarifa()
        Using b As New Base027
            b.Sql("DELETE FROM MV_Tarifas WHERE Tarifa='W85'")
            b.Sql("INSERT INTO MV_Tarifas (Tarifa, Nombre) VALUES ('W85', 'Tarifa W85')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' Opens the tariff master inside FMain filtered to W85, so it is one of the MDI
            ' children counted below.
            Dim t = DirectCast(b.ST.Core.Empresa.MatV.Tarifas.WinPantallaMaestro(m, "Tarifa='W85'"), NorsaNia.FMaestro)
            ' Gives the grid time to load before row 0 is focused; the bar buttons act on the
            ' focused tariff.
            Base027.Pausa(600)
            t.StrGrid.GridV.FocusedRowHandle = 0
            For Each n In {"BBI_Precios", "BBI_TiposTarifa"}
                ' Each button is found by name in the first bar of the window's bar manager and
                ' clicked.
                DorraLor.__XtraBar.__BarButtonItem(t.Z_BarManager.Bars(0), n).PerformClick()
                Base027.Pausa(600)
            Next
            Dim abiertas = m.MdiChildren.Select(Function(f) f.Text).ToArray
            ' Expects three windows: the tariff master and the two lists opened by the buttons.
            ' The message lists their titles and the dialogs seen.
            Assert.True(abiertas.Length = 3, String.Join(" / ", abiertas) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' Romaneo: after Editar precios the purchase price of a carcass is typed straight away, and
    ' Confirmar writes it.
    <Fact>
    Public Sub Romaneo_EditarPrecios_SeEscribeElPrecio()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W85R'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION) VALUES ('W85R', 'Ganadero W85R', 'A')")
            b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
            Dim hoy = Today.ToString("yyyy-MM-dd")
            b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & hoy & "', 'W85R', 'E')")
            Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='W85R'")
            ' Prefixing "0" makes an empty MAX give 0 and a value such as 12 give "012" = 12, so
            ' the new line takes the next slaughter order.
            Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
            ' The crotal is built from the batch id, e.g. id 57 gives ES8557, so it differs on
            ' each run.
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PorcOreo, OrdenMatanza, FechaMatanza, PesoBruto) VALUES (" & id & ", 1, 'ES85" & id & "', 'M', 2, " & orden + 1 & ", '" & hoy & "', 300)")
            Dim escrito = False
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    ' The price cells are edited only after Editar precios has been clicked.
                    Base027.Clic(Base027.Ctl(r, "TSB_EditarPrecios"))
                    Dim g = Tabla(Base027.Ctl(r, "GridControl1"))
                    ' The column is found by DataPropertyName, not by position, so a reordered
                    ' grid still reaches PrecioCompra.
                    g.CurrentCell = g.Rows(0).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "PrecioCompra").Index)
                    ' BeginEdit returns False when the cell cannot be edited; escrito keeps that
                    ' result for the assertion below.
                    escrito = g.BeginEdit(True)
                    If escrito Then g.EditingControl.Text = "4" : g.EndEdit()
                    Base027.Clic(Base027.Ctl(r, "TSB_ConfirmarCambios"))
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            ' After the screen closes, the batch is set to state C and its slaughter date moved to
            ' 2000, leaving it out of today's data. The price check reads by Id, so it is
            ' unaffected.
            b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE Id=" & id)
            b.Sql("UPDATE MV_PartidasLin SET FechaMatanza='2000-01-01' WHERE Id=" & id)
            Assert.True(escrito, String.Join(" / ", b.Dialogos.Vistos))
            ' 4 is the text typed into the cell; Confirmar must have stored it.
            Assert.Equal(4D, CDec(b.Valor("SELECT PrecioCompra FROM MV_PartidasLin WHERE Id=" & id)))
        End Using
    End Sub

    ' The pallet wizard (hub Almacén › Reagrupar PALETS): Siguiente on pallets of boxes shows the
    ' boxes' page, Anterior the pallet type's again.
    <Fact>
    Public Sub AsistenteAgrupacionPalets_SiguienteYAnterior()
        Using b As New Base027
            Dim vistas As New List(Of String)
            b.Dialogos.Acciones("FrmAsistenteAgrupacionPalets") =
                Sub(w)
                    Dim tab = DirectCast(Base027.Ctl(w, "XtraTabC"), DevExpress.XtraTab.XtraTabControl)
                    ' Checking pallets of boxes first makes Siguiente lead to the boxes' page.
                    DirectCast(Base027.Ctl(w, "ChPaletCajas"), DevExpress.XtraEditors.CheckButton).Checked = True
                    For Each boton In {"BSiguiente", "BAnterior"}
                        Base027.Clic(Base027.Ctl(w, boton))
                        ' After each click, records the selected page's name, whether it is
                        ' visible, and the LInfo text.
                        vistas.Add(tab.SelectedTabPage.Name & ":" & tab.SelectedTabPage.Visible & ":" & DirectCast(Base027.Ctl(w, "LInfo"), Control).Text)
                    Next
                    w.Close()
                End Sub
            b.ST.Core.Empresa.Operaciones.WinPantallaReagrupaciones()
            Assert.Equal("XtraTabPageCajas:True:Palets de cajas con ID | XtraTabPageTipoPalet:True:Indique el tipo de palet", String.Join(" | ", vistas))
        End Using
    End Sub

    ' Datos básicos COMUNES › Zonas: in the editing grid a zone selected and deleted with Supr;
    ' Aceptar saves it.
    <Fact>
    Public Sub Zonas_SeBorraUna()
        Using b As New Base027
            b.Sql("DELETE FROM TB_ZONAS WHERE COD_ZONA LIKE 'W85%'")
            b.Sql("INSERT INTO TB_ZONAS (COD_ZONA, NOMBRE) VALUES ('W85A', 'Zona A'), ('W85B', 'Zona B')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            b.Dialogos.Acciones("FGridLista") =
                Sub(w)
                    Dim g = Tabla(Base027.Ctl(w, "GridControl1"))
                    ' The row is found by the code in its first cell, since row order is not
                    ' fixed.
                    Dim fila = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Convert.ToString(r.Cells(0).Value) = "W85B")
                    g.CurrentCell = fila.Cells(0)
                    fila.Selected = True
                    ' Invokes the grid's non-public ProcessDataGridViewKey with Delete, which is
                    ' the same path a Supr keypress takes, so the grid's own row deletion runs.
                    GetType(DataGridView).GetMethod("ProcessDataGridViewKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New KeyEventArgs(Keys.Delete)})
                    DirectCast(Base027.Ctl(w, "TSB_Aceptar"), DevExpress.XtraBars.BarItem).PerformClick()
                End Sub
            Base027.Clic(Base027.Ctl(m, "LocalizacionZonasMenuItem"))
            ' Of the two seeded zones, only W85A should remain.
            Assert.Equal("W85A", b.Valor("SELECT GROUP_CONCAT(COD_ZONA, ' ') FROM TB_ZONAS WHERE COD_ZONA LIKE 'W85%'"))
        End Using
    End Sub

    ' Datos básicos COMUNES › Zonas: clicks on the new-row line add one row only when something is typed
    ' in it; with two zones added, one edited and one deleted, Aceptar saves just that.
    <Fact>
    Public Sub Zonas_SeAnadenDosSeEditaUnaYSeBorraOtra()
        Using b As New Base027
            b.Sql("DELETE FROM TB_ZONAS WHERE COD_ZONA LIKE 'W85%'")
            b.Sql("INSERT INTO TB_ZONAS (COD_ZONA, NOMBRE) VALUES ('W85A', 'Zona A'), ('W85B', 'Zona B')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            b.Dialogos.Acciones("FGridLista") =
                Sub(w)
                    Dim g = Tabla(Base027.Ctl(w, "GridControl1"))
                    ' Fila looks up the index again on each call, because adding rows can move the
                    ' row being searched for.
                    Dim Fila = Function(c As String) g.Rows.Cast(Of DataGridViewRow).First(Function(r) Convert.ToString(r.Cells(0).Value) = c).Index
                    Dim Escribir = Sub(f As Integer, col As Integer, texto As String)
                                       g.CurrentCell = g.Rows(f).Cells(col)
                                       ' NotifyCurrentCellDirty marks the value as typed, as a
                                       ' keystroke would, before EndEdit commits it.
                                       g.BeginEdit(True) : g.EditingControl.Text = texto : g.NotifyCurrentCellDirty(True) : g.EndEdit()
                                   End Sub
                    For Each z In {"W85C", "W85D"}
                        Dim n = g.NewRowIndex
                        ' The new-row line is clicked twice, and once more after the loop, with
                        ' nothing typed. The expected result has exactly two new zones, so these
                        ' visits alone must add no row.
                        g.CurrentCell = g.Rows(n).Cells(0) : g.CurrentCell = g.Rows(g.NewRowIndex).Cells(0)
                        Escribir(n, 0, z) : Escribir(n, 1, "Nueva " & z)
                    Next
                    g.CurrentCell = g.Rows(g.NewRowIndex).Cells(0)
                    Escribir(Fila("W85A"), 1, "Zona A2")
                    g.CurrentCell = g.Rows(Fila("W85B")).Cells(0)
                    g.Rows(Fila("W85B")).Selected = True
                    GetType(DataGridView).GetMethod("ProcessDataGridViewKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New KeyEventArgs(Keys.Delete)})
                    DirectCast(Base027.Ctl(w, "TSB_Aceptar"), DevExpress.XtraBars.BarItem).PerformClick()
                End Sub
            Base027.Clic(Base027.Ctl(m, "LocalizacionZonasMenuItem"))
            ' The inner ORDER BY fixes the concatenation order. W85B is gone, W85A carries the
            ' edited name, and C and D appear once each.
            Assert.Equal("W85A:Zona A2 W85C:Nueva W85C W85D:Nueva W85D", b.Valor("SELECT GROUP_CONCAT(COD_ZONA + ':' + NOMBRE, ' ') FROM (SELECT * FROM TB_ZONAS WHERE COD_ZONA LIKE 'W85%' ORDER BY COD_ZONA)"))
        End Using
    End Sub

End Class
