' A sales contract (frmContrato) from the contracts master: code, name and type.
Public Class ContratoTests

    <Fact>
    Public Sub UnContratoNuevoDeVentaSeGraba()
        Using b As New Base
            ' Both tables are emptied so that ANUAL is the only contract type, and the IdTipo
            ' lookup inside the window action returns exactly that row.
            b.Sql("DELETE FROM ContratosCab")
            b.Sql("DELETE FROM ContratosTipos")
            b.Sql("INSERT INTO ContratosTipos (Tipo, Nombre, Ventas) VALUES ('ANUAL', 'Anual', 1)")
            ' The action is registered before the window is opened because WinPantallaNuevo does
            ' not return until frmContrato closes; a modal window with no action registered under
            ' its type name would be closed with Cancel instead.
            b.Dialogos.Acciones("frmContrato") = Sub(f)
                                                     CType(Base.Ctl(f, "TCodigo"), Control).Text = "CT1"
                                                     CType(Base.Ctl(f, "TNombre"), Control).Text = "Suministro 2027"
                                                     Dim tipo = Base.Ctl(f, "SL_TipoContrato")
                                                     ' The type box is set by its database id here, where
                                                     ' the other tests set it by its code through
                                                     ' ValorCodigo.
                                                     tipo.ValorId = CInt(b.Valor("SELECT IdTipo FROM ContratosTipos WHERE Tipo='ANUAL'"))
                                                     ' Llamar invokes the handler by name with a Nothing
                                                     ' sender and Nothing arguments; saving and closing
                                                     ' is what makes WinPantallaNuevo return OK.
                                                     Base.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                 End Sub
            ' id starts at -1 so that the id > 0 check proves WinPantallaNuevo wrote the new
            ' contract's id back; codigo likewise has to come back as CT1.
            Dim id As Integer = -1, codigo As String = ""
            ' From the sales contracts: the filter makes the new contract a sale.
            Dim r = b.Core.Empresa.Contratos.WinPantallaNuevo(id, codigo, Nothing, Nothing, "EsCompra=0")
            ' The failure message joins everything recorded in Vistos, meaning the texts of
            ' windows closed and any exceptions caught, so a window that did not save shows why.
            Assert.True(r = DialogResult.OK, String.Join(" / ", b.Dialogos.Vistos))
            Assert.True(id > 0, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("CT1", codigo)
            ' The Replace makes the check hold whether the EsCompra cast renders as 0 or as False;
            ' for example, a row reading "Name|False" becomes "Name|0".
            Assert.Equal("Suministro 2027|0", b.Valor("SELECT Nombre || '|' || CAST(EsCompra AS VARCHAR) FROM ContratosCab WHERE IdContrato=" & id).Replace("False", "0"))
        End Using
    End Sub

    ' The sales contracts' list (Ventas › Contratos): Nuevo, code, name and type, saved in EUR
    ' chosen in its box; a line of 1000 boxes (unit chosen in its box) at 7 saved, in euros
    ' as well; the contract reopened shows its line in the line's boxes.
    <Fact>
    Public Sub NuevoDeLaListaConUnaLineaSeReabreConSusValores()
        Using b As New Base
            b.Sql("DELETE FROM ContratosCab")
            b.Sql("DELETE FROM ContratosLin")
            b.Sql("DELETE FROM ContratosTipos")
            b.Sql("INSERT INTO ContratosTipos (Tipo, Nombre, Ventas) VALUES ('ANUAL', 'Anual', 1)")
            ' Each row is deleted by its key before it is inserted, so the test can run again
            ' without duplicate rows.
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='LOMO1'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CH_VENTAS) VALUES ('LOMO1', 'Lomo fresco', 1)")
            b.Sql("DELETE FROM TB_Unidades WHERE Ud='caja'")
            b.Sql("INSERT INTO TB_Unidades (Ud, Descripcion) VALUES ('caja', 'Caja')")
            ' The list is opened with the same sales filter, and the returned form is kept so that
            ' its Nuevo handler can be called once the contract window's action is in place.
            Dim lista = b.Core.Empresa.Contratos.WinPantallaMaestro(Nothing, "EsCompra=0")
            b.Dialogos.Acciones("frmContrato") = Sub(f)
                                                     CType(Base.Ctl(f, "TCodigo"), Control).Text = "CV"
                                                     CType(Base.Ctl(f, "TNombre"), Control).Text = "Suministro lomo"
                                                     Base.Ctl(f, "SL_TipoContrato").ValorCodigo = "ANUAL"
                                                     Dim mon = CType(Base.Ctl(f, "CoMoneda"), DevExpress.XtraEditors.ComboBoxEdit)
                                                     mon.EditValue = ""
                                                     ' First picks the first currency whose text starts
                                                     ' with EUR and throws if there is none; an exception
                                                     ' inside the action ends up in Vistos rather than
                                                     ' failing the test at this point.
                                                     mon.SelectedItem = mon.Properties.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith("EUR"))
                                                     ' The header is saved first, with Grabar rather than
                                                     ' GrabarCerrar, so the window stays open for the
                                                     ' line buttons that follow.
                                                     Base.Llamar(f, "BBI_Grabar_ItemClick", Nothing, Nothing)
                                                     Base.Llamar(f, "BNuevaLinea_Click", Nothing, EventArgs.Empty)
                                                     Base.Ctl(f, "SL_Articulo").ValorCodigo = "LOMO1"
                                                     CType(Base.Ctl(f, "TCantidadEstimada"), Control).Text = "1000"
                                                     CType(Base.Ctl(f, "TPrecio"), Control).Text = "7"
                                                     ' The price type is set to ud, with the unit chosen
                                                     ' from CoUdPrecio just below, so the 7 is a price
                                                     ' per caja.
                                                     Base.Ctl(f, "CoTipoPrecio").EditValue = "ud"
                                                     Dim ud = CType(Base.Ctl(f, "CoUdPrecio"), DevExpress.XtraEditors.ComboBoxEdit)
                                                     ud.SelectedItem = ud.Properties.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith("caja"))
                                                     Base.Llamar(f, "BGrabarLinea_Click", Nothing, EventArgs.Empty)
                                                     ' After the line is saved, saving and closing the
                                                     ' header ends the modal window and lets the Nuevo
                                                     ' call return.
                                                     Base.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                 End Sub
            Base.Llamar(lista, "TSB_Nuevo_ItemClick", Nothing, Nothing)
            ' CInt of the lookup throws if no contract with code CV was saved, so a failed save
            ' stops the test here.
            Dim id = CInt(b.Valor("SELECT IdContrato FROM ContratosCab WHERE Contrato='CV'"))
            Assert.Equal("0|ANUAL", b.Valor("SELECT CAST(C.EsCompra AS INT) || '|' || T.Tipo FROM ContratosCab C JOIN ContratosTipos T ON T.IdTipo=C.IdTipo WHERE C.IdContrato=" & id))
            ' With a single line, the header total is that line's amount: 1000 × 7 = 7000, saved
            ' in EUR.
            Assert.Equal("EUR|7000", b.Valor("SELECT Moneda || '|' || CAST(ImporteEur AS INT) FROM ContratosCab WHERE IdContrato=" & id))
            ' Because the currency is EUR, the price and amount in the contract's currency equal
            ' their euro columns: 7 and 7000 both times.
            Assert.Equal("LOMO1|Lomo fresco|1000|7|7000|7|7000|caja", b.Valor("SELECT CodArticulo || '|' || Concepto || '|' || CAST(CantidadEstimada AS INT) || '|' || CAST(PrecioMon AS INT) || '|' || CAST(ImporteMon AS INT) || '|' || CAST(PrecioEur AS INT) || '|' || CAST(ImporteEur AS INT) || '|' || UdPrecio FROM ContratosLin WHERE IdContrato=" & id))
            Dim vistos As New List(Of String)
            ' A new action is registered because the first one was removed once it had run.
            b.Dialogos.Acciones("frmContrato") = Sub(f)
                                                     CType(Base.Ctl(f, "XtraTabC"), DevExpress.XtraTab.XtraTabControl).SelectedTabPage = CType(Base.Ctl(f, "XtraTabPageLineas"), DevExpress.XtraTab.XtraTabPage)
                                                     ' Pausa runs between selecting the lines tab and
                                                     ' reading the line boxes.
                                                     Base.Pausa()
                                                     vistos.Add(Base.Ctl(f, "SL_Articulo").ValorCodigo)
                                                     For Each n In {"TCantidadEstimada", "TPrecio"}
                                                         vistos.Add(CType(Base.Ctl(f, n), Control).Text)
                                                     Next
                                                     ' Closing the window is what lets WinPantallaEditar
                                                     ' return to the assertion.
                                                     f.Close()
                                                 End Sub
            b.Core.Empresa.Contratos.WinPantallaEditar(id)
            Assert.Equal({"LOMO1", "1000", "7"}, vistos)
        End Using
    End Sub

    ' A contract window closed at another size than its own reopens at that size with its bar
    ' shown; its Grabar button saves the contract.
    <Fact>
    Public Sub ReabiertoConOtroTamanoSeGrabaConSuBotonGrabar()
        Using b As New Base
            b.Sql("DELETE FROM ContratosCab")
            b.Sql("DELETE FROM ContratosTipos")
            b.Sql("INSERT INTO ContratosTipos (Tipo, Nombre, Ventas) VALUES ('ANUAL', 'Anual', 1)")
            b.Dialogos.Acciones("frmContrato") = Sub(f)
                                                     ' This first opening only resizes the window and
                                                     ' closes it without saving; the 900×640 size is what
                                                     ' the second opening must come back with.
                                                     f.Size = New Size(900, 640)
                                                     f.Close()
                                                 End Sub
            b.Core.Empresa.Contratos.WinPantallaNuevo(-1, "", Nothing, Nothing, "EsCompra=0")
            b.Dialogos.Acciones("frmContrato") = Sub(f)
                                                     CType(Base.Ctl(f, "TCodigo"), Control).Text = "CT2"
                                                     CType(Base.Ctl(f, "TNombre"), Control).Text = "Reabierto"
                                                     Base.Ctl(f, "SL_TipoContrato").ValorCodigo = "ANUAL"
                                                     Dim barra = CType(Base.Ctl(f, "barDockControlTop"), Control)
                                                     ' The Grabar button is looked for among the items of
                                                     ' the ToolStrips docked in the top bar; First throws
                                                     ' if no item has that text.
                                                     Dim grabar = barra.Controls.OfType(Of ToolStrip).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)).First(Function(i) i.Text = "Grabar")
                                                     ' The bar being at least as tall as the bottom of
                                                     ' the strip that owns Grabar means the strip is not
                                                     ' cut off; the window size must also be the 900×640
                                                     ' left by the first opening.
                                                     Assert.True(barra.Height >= grabar.Owner.Bottom AndAlso f.Size = New Size(900, 640), barra.Height & " " & f.Size.ToString)
                                                     ' PerformClick raises the button's Click the way a
                                                     ' user's click would, so the save goes through the
                                                     ' bar button itself.
                                                     grabar.PerformClick()
                                                     f.Close()
                                                 End Sub
            b.Core.Empresa.Contratos.WinPantallaNuevo(-1, "", Nothing, Nothing, "EsCompra=0")
            Assert.True("Reabierto" = b.Valor("SELECT Nombre FROM ContratosCab WHERE Contrato='CT2'"), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' A contract of two lines, one of them annulled: its totals count the line in force alone.
    <Fact>
    Public Sub SusTotalesNoCuentanLasLineasAnuladas()
        Using b As New Base
            b.Sql("DELETE FROM ContratosCab")
            b.Sql("DELETE FROM ContratosLin")
            ' The header is inserted straight into the table, without the window, so Calcular is
            ' tested on its own.
            b.Sql("INSERT INTO ContratosCab (Contrato, Nombre, Estado, EsCompra) VALUES ('CA1', 'Suministro paleta', 'A', 0)")
            Dim id = CInt(b.Valor("SELECT IdContrato FROM ContratosCab WHERE Contrato='CA1'"))
            b.Sql("INSERT INTO ContratosLin (IdContrato, Linea, CodArticulo, ImporteEur) VALUES (" & id & ", 1, 'PAL1', 6000)")
            ' The second line has a FechaAnulacion set, which is what marks it as annulled.
            b.Sql("INSERT INTO ContratosLin (IdContrato, Linea, CodArticulo, ImporteEur, FechaAnulacion) VALUES (" & id & ", 2, 'PAL2', 4000, '2027-01-10')")
            Assert.True(b.Core.Empresa.Contratos.Calcular(id))
            Assert.Equal("1|6000", b.Valor("SELECT CAST(NumLineas AS INT) || '|' || CAST(ImporteEur AS INT) FROM ContratosCab WHERE IdContrato=" & id))
        End Using
    End Sub

    ' A sales contract that generates invoices: asking for its invoice makes the delivery note of
    ' its line for its customer, on the date proposed.
    <Fact>
    Public Sub UnContratoDeFacturasGeneraElAlbaranDeSuFactura()
        Using b As New Base
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='CLI'")
            ' The customer type CLI gets a delivery-note series, A, for the note to be made under.
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, SERIE_ALBARAN) VALUES ('CLI', 'Clientes', 'A')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='C1'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('C1', 'Carnes Uno', 'CLI', 'A')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='A1'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('A1', 'Lomo', '')")
            b.Sql("DELETE FROM ContratosCab")
            b.Sql("DELETE FROM ContratosLin")
            b.Sql("INSERT INTO ContratosCab (Contrato, Nombre, Estado, EsCompra, DocumentoGenerar, TipoTercero, CodTercero, CodCentro, Moneda) VALUES ('CF1', 'Lomo mensual', 'A', 0, 'Factura', 'CLI', 'C1', '', 'EUR')")
            Dim id = CInt(b.Valor("SELECT IdContrato FROM ContratosCab WHERE Contrato='CF1'"))
            ' The line is 10 units at 5 with unit kg; it is the only line the invoice can take.
            b.Sql("INSERT INTO ContratosLin (IdContrato, Linea, CodArticulo, Concepto, CantidadDoc, PrecioMon, TipoPrecio, UdPrecio) VALUES (" & id & ", 1, 'A1', 'Lomo', 10, 5, 1, 'kg')")
            ' The input box is accepted as shown, so the date it proposes is the one used.
            b.Dialogos.Acciones("XF_Inputbox") = Sub(f) Base.Clic(Base.Ctl(f, "BAceptar"))
            b.Core.Empresa.Contratos.GenerarFactura(id)
            ' The table name comes from Docs.TablaAlbVCab, and the note is found by its
            ' IdContrato, which has to be linked to customer C1.
            Assert.True("C1" = b.Valor("SELECT COD_TERCERO FROM " & b.Core.Empresa.Docs.TablaAlbVCab & " WHERE IdContrato=" & id), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
