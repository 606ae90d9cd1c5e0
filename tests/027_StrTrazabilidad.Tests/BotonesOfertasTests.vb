Imports StrTrazabilidad.StrT

''' <summary>
''' The list of supplier offers (FDocs) as FMain's Compras › Ofertas › Lista de ofertas de
''' proveedor opens it: two offers saved in FDoc, the list refilled, filtered by reference, the
''' offer edited, its lines record shown; then the selection printed.
''' </summary>
Public Class BotonesOfertasTests

    ' Suppliers W1 and W2 (type PRO) and an offer of one line for each, saved from FDoc as
    ' Compras › Ofertas › Nueva oferta de proveedor opens it. Their ids.
    Private Shared Function Ofertas(b As Base027, m As Form) As String()
        If b.Valor("SELECT COUNT(*) FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='PRO'") = "0" Then
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,TIPO) VALUES ('PRO','Proveedores','P')")
        End If
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO IN ('W1','W2')")
        b.Sql("DELETE FROM DocOfeCLin WHERE Id IN (SELECT Id FROM DocOfeCCab WHERE CodTercero IN ('W1','W2'))")
        b.Sql("DELETE FROM DocOfeCCab WHERE CodTercero IN ('W1','W2')")
        Dim ids As New List(Of String)
        For Each t In {"W1", "W2"}
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,COD_TIPO_P) VALUES ('" & t & "','Proveedor " & t & "','PRO')")
            Base027.Clic(Base027.Ctl(m, "NuevaOfertaDeProveedorToolStripMenuItem"))
            Dim f = Base027.Abierto("FDoc")
            DirectCast(Base027.Ctl(f, "TTercero"), Control).Text = t
            DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text = "REF-" & t
            Dim g = DirectCast(Base027.Ctl(f, "StrGrLineas"), StrControles.StrGrid).StrGr
            Dim i = g.Rows.Add()
            g.Rows(i).Cells(3).Value = "A1" : g.Rows(i).Cells(7).Value = "Jamón"
            g.Rows(i).Cells(10).Value = 100 : g.Rows(i).Cells(14).Value = 4.5 : g.Rows(i).Cells(23).Value = "G"
            Base027.Clic(Base027.Ctl(f, "TSB_Grabar"))
            f.Close()
            ids.Add(b.Valor("SELECT MAX(Id) FROM DocOfeCCab WHERE CodTercero='" & t & "'"))
        Next
        Return ids.ToArray
    End Function

    Private Shared Function Filas(l As Form) As String()
        Dim g = DirectCast(Base027.Ctl(l, "StrGr"), StrControles.StrGrid).StrGr
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value.ToString).ToArray
    End Function

    <Fact>
    Public Sub Lista_SeRellenaFiltraYEditaLaOferta()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim ids = Ofertas(b, m)
            Assert.True(ids.All(Function(i) i <> ""), String.Join(" / ", b.Dialogos.Vistos))
            ' The list opens with its date filters (no "Index was out of range") and Rehacer
            ' lista fills it with both offers (not cancelled, not exported).
            Base027.Clic(Base027.Ctl(m, "ListaDeOfertasDeProveedorToolStripMenuItem"))
            Dim l = Base027.Abierto("FDocs")
            Assert.NotNull(l)
            Assert.Equal(8, DirectCast(Base027.Ctl(l, "StrGrFecha"), StrControles.StrGrid).StrGr.RowCount)
            ' A date cell takes keys (the grid passes its KeyDown on): Down on an empty one gives today.
            Dim fechas = DirectCast(Base027.Ctl(l, "StrGrFecha"), StrControles.StrGrid).StrGr
            fechas.CurrentCell = fechas(1, 7)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(fechas, {New KeyEventArgs(Keys.Down)})
            Assert.Equal(Format(Now, "d"), fechas(1, 7).Value & "")
            fechas(1, 7).Value = Nothing
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Assert.True(ids.All(Function(i) Filas(l).Contains(i)), String.Join(" / ", Filas(l)) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' Filtered by reference: only W2's offer.
            DirectCast(Base027.Ctl(l, "TReferencia"), Control).Text = "REF-W2"
            Base027.Clic(Base027.Ctl(l, "RehacerListaMenuItem"))
            Assert.Equal({ids(1)}, Filas(l))
            ' Editar opens it in FDoc.
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            Dim f = Base027.Abierto("FDoc")
            Assert.Equal("W2", DirectCast(Base027.Ctl(f, "TTercero"), Control).Text)
            f.Close()
            ' Actual › Editar registros › -Líneas: the offer's line record.
            Dim visto As String = ""
            b.Dialogos.Acciones("FGrDatos") = Sub(d)
                                                  Dim lv = DirectCast(Base027.Ctl(d, "LV"), ListView)
                                                  visto = d.Text & "|" & lv.Items.Count & "|" & lv.Items(0).SubItems(3).Text
                                                  d.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(l, "EdLineasMenuItem"))
            Base027.Pausa(500)
            Assert.True(visto = "Registros de líneas|1|A1", visto & " / " & String.Join(" / ", b.Dialogos.Vistos))
            ' An offer without lines opens too (its header shown, no lines).
            b.Sql("DELETE FROM DocOfeCLin WHERE Id=" & ids(1))
            Base027.Clic(Base027.Ctl(l, "TSB_Editar"))
            f = Base027.Abierto("FDoc")
            Assert.True("W2|REF-W2" = DirectCast(Base027.Ctl(f, "TTercero"), Control).Text & "|" & DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text, String.Join(" / ", b.Dialogos.Vistos))
            f.Close()
            l.Close()
        End Using
    End Sub


    <Fact>
    Public Sub Seleccion_Imprimir_SaleCadaOferta()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim ids = Ofertas(b, m)
            ' The report engine's tables and the default offer report (OFEC) on the header.
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME='OFEC'")
            Next
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('OFEC', 'Oferta', 'Compras', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('OFEC', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C.Id,C.CodTercero', 'DocOfeCCab C', 'C.Id', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('OFEC', 1, 1, 1, 'C', 'CodTercero', 1, 0, 0, 0)")
            Base027.Clic(Base027.Ctl(m, "ListaDeOfertasDeProveedorToolStripMenuItem"))
            Dim l = Base027.Abierto("FDocs")
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Dim g = DirectCast(Base027.Ctl(l, "StrGr"), StrControles.StrGrid).StrGr
            g.ClearSelection()
            For Each r As DataGridViewRow In g.Rows
                If ids.Contains(r.Cells(0).Value?.ToString) Then r.Selected = True
            Next
            ' Selección › Imprimir: one job per offer selected, each counted as printed.
            Dim antes = Base027.Trabajos()
            Base027.Clic(Base027.Ctl(l, "SeleccionImprimirMenu"))
            Dim fin = Now.AddSeconds(30)
            Do While Base027.Trabajos() < antes + 2 AndAlso Now < fin
                Base027.Pausa(500)
            Loop
            Assert.True(antes + 2 = Base027.Trabajos(), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("1|1", b.Valor("SELECT (SELECT NumImpresiones FROM DocOfeCCab WHERE Id=" & ids(0) & ") || '|' || (SELECT NumImpresiones FROM DocOfeCCab WHERE Id=" & ids(1) & ")"))
            l.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Seleccion_Recalcular_ImportesYResumen()
        Using b As New Base027
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Dim ids = Ofertas(b, m)
            Base027.Clic(Base027.Ctl(m, "ListaDeOfertasDeProveedorToolStripMenuItem"))
            Dim l = Base027.Abierto("FDocs")
            DirectCast(Base027.Ctl(l, "TReferencia"), Control).Text = "REF-W1"
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            Dim g = DirectCast(Base027.Ctl(l, "StrGr"), StrControles.StrGrid).StrGr
            g.Rows(0).Selected = True
            ' Selección › Recalcular: 100 kg at 4.50 give the line, its VAT summary and the header
            ' a base of 450.
            Base027.Clic(Base027.Ctl(l, "RecalcularToolStripMenuItem"))
            Dim iva = b.Valor("SELECT TipoIva FROM DocOfeCLin WHERE Id=" & ids(0))
            For Each t In {"DocOfeCLin", "DocOfeCRes", "DocOfeCCab"}
                Assert.True(Val(b.Valor("SELECT ImpBaseMon FROM " & t & " WHERE Id=" & ids(0))) = 450, t & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Next
            Assert.Equal(Math.Round(450 * Val(iva) / 100, 2), Val(b.Valor("SELECT ImpIvaMon FROM DocOfeCRes WHERE Id=" & ids(0))), 2)
            ' Actual › Editar registros › -Resumen shows that summary row.
            Dim visto As String = ""
            b.Dialogos.Acciones("FGrDatos") = Sub(d)
                                                  visto = d.Text & "|" & DirectCast(Base027.Ctl(d, "LV"), ListView).Items.Count
                                                  d.Close()
                                              End Sub
            Base027.Clic(Base027.Ctl(l, "EdResumenMenuItem"))
            Base027.Pausa(500)
            Assert.Equal("Registros de resumen|1", visto)
            l.Close()
        End Using
    End Sub

End Class
