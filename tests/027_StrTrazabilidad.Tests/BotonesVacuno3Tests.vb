Imports DevExpress.XtraGrid.Views.Grid

' Cattle slaughter: the settlement items of the lots list and the romaneo's change and
' record-editing items.
Public Class BotonesVacuno3Tests

    ' A closed lot (state D, bought and on commission) of a farmer of type W3L whose purchase and
    ' slaughter settlement type is W3L, with two animals of article A1.
    Private Shared Function Lote(b As Base027, tercero As String) As String
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & tercero & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, SITUACION, COD_TIPO_P, MAT_TIPO_LIQC, MAT_TIPO_LIQ) VALUES ('" & tercero & "', 'Ganadero " & tercero & "', 'A', 'W3L', 'W3L', 'W3L')")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, TipoTercero, Estado, RealizarCompra, EsMaquila, EntradorTipo, EntradorCodigo) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', '" & tercero & "', 'W3L', 'D', 1, 1, 'W3L', '" & tercero & "')")
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='" & tercero & "'")
        For i = 1 To 2
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PesoBruto, Tara, PesoNetoConOreo, ImporteCompra, PorcOreo, CodArticulo) VALUES (" & id & ", " & i & ", 'ES33L" & id & i & "', 'M', 300, 10, 290, 1000, 0, 'A1')")
        Next
        Return id
    End Function

    Private Shared Function Vista(f As Form) As GridView
        Return DirectCast(DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, GridView)
    End Function

    ' Lots list: Selección › Generar liquidaciones de compra / de maquila write a purchase invoice
    ' of the lot chosen (FraCCanales, FraCCueros); Filtro actual › Generar liquidaciones de compra
    ' and de matanza settle the lot listed (FraCCanales, FraCMatanza on the date asked, of its own
    ' animals); Actual › Editar factura de compra opens that invoice, Imprimir liquidación prevista
    ' marks the lot settled, and Definición de clientes y proveedores opens the farmer's slaughter
    ' data.
    <Fact>
    Public Sub Partidas_LiquidacionesFacturaYDatosDeMatanza()
        Using b As New Base027
            GetType(LorvaRa.ModInicio).GetMethod("LeerTablas", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, Nothing)
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W3L'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W3L', 'Ganaderos W3L', 'P')")
            b.Sql("DELETE FROM MV_TiposLiquidacion WHERE Tipo='W3L'")
            b.Sql("INSERT INTO MV_TiposLiquidacion (Tipo, Nombre) VALUES ('W3L', 'Compra W3L')")
            b.Sql("DELETE FROM MV_LiquidacionLinea WHERE Tipo='W3L'")
            b.Sql("INSERT INTO MV_LiquidacionLinea (Tipo, Codigo, Nombre, Orden, Precio, TipoPrecio, TipoFra, TipoAgrupacion, FormulaCantidad, FormulaPeso) VALUES ('W3L', 'L1', 'Canales', 1, 0, 0, 'C', 'Articulo', 'COUNT(*)', 'SUM(PesoNetoConOreo)')")
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) SELECT 'FP', 'EMP1', '01', '" & Today.Year & "', 'LC', 0 WHERE NOT EXISTS (SELECT 1 FROM TB_CONTADORES WHERE TIPO='FP' AND SERIE='LC')")
            Dim elegida = Lote(b, "W33L1")
            Dim listada = Lote(b, "W33L2")
            Dim vistos As New List(Of String)
            b.Dialogos.Respuesta = DialogResult.Yes
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    Dim v = Vista(lista)
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "W33L1"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    v.SelectAll()
                    For Each item In {"GenerarLiquidacionesDeCompraMenuItem", "GenerarLiqMaquilaMenuItem"}
                        Base027.Clic(Base027.Ctl(lista, item))
                    Next
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "W33L2"
                    Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
                    Base027.Clic(Base027.Ctl(lista, "GenerarLiquidacionesDeCompraToolStripMenuItem1"))
                    Fecha(b, Today)
                    Base027.Clic(Base027.Ctl(lista, "GenerarLiquidacionesMatanzaMenuItem"))
                    ' The lot listed, in focus.
                    v.FocusedRowHandle = 0
                    b.Dialogos.Acciones("FFra") = Sub(f)
                                                      vistos.Add(DirectCast(f, StrTrazabilidad.FFra).CodFra)
                                                      f.Close()
                                                  End Sub
                    Base027.Clic(Base027.Ctl(lista, "EditarFacturaCompraMenuItem"))
                    Base027.Clic(Base027.Ctl(lista, "ActualImprimirLiqPrevistaMenuItem"))
                    b.Dialogos.Acciones("FTercerosMatanza") = Sub(f)
                                                                  vistos.Add(f.Text)
                                                                  f.Close()
                                                              End Sub
                    Base027.Clic(Base027.Ctl(lista, "DefiniciónDeClientesYProvedoresToolStripMenuItem"))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Dim fras = Function(id As String) b.Valor("SELECT (FraCCanales IS NOT NULL) || (FraCCueros IS NOT NULL) || (FraCMatanza IS NOT NULL) || '|' || COALESCE(Liquidado, 0) FROM MV_Partidas WHERE Id=" & id)
            Assert.True("110|0" = fras(elegida) AndAlso "101|1" = fras(listada), fras(elegida) & " " & fras(listada) & " // " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(4, CInt(b.Valor("SELECT COUNT(*) FROM TB_CABFACTC WHERE COD_TERCERO IN ('W33L1', 'W33L2')")))
            ' The slaughter settlement's line counts the animals of the lot settled only.
            Assert.Equal("2|580", b.Valor("SELECT CAST(UD AS INT) || '|' || CAST(KG AS INT) FROM TB_LINFACTC WHERE COD_FACTURA=(SELECT FraCMatanza FROM MV_Partidas WHERE Id=" & listada & ")"))
            Assert.Equal({b.Valor("SELECT FraCCanales FROM MV_Partidas WHERE Id=" & listada), "Datos de matanza de W33L2"}, vistos.ToArray)
        End Using
    End Sub

    ' Romaneo: Selección › Cambiar › Resultado análisis and Valor de campo write the value (and
    ' field) asked on the carcasses chosen; Edición de registros › Clasificación y precios makes the
    ' price column editable with Confirmar shown, and Todos los campos saves the carcass in focus
    ' through the record editor.
    <Fact>
    Public Sub Romaneo_CambiarSeleccion_YEditarRegistros()
        Using b As New Base027
            Dim id = Lote(b, "W33L3")
            Responder(b, "X", "Guia", "G-33L")
            b.Dialogos.Respuesta = DialogResult.Yes
            Dim edicion = ""
            b.Dialogos.Acciones("FMatVRomaneo") =
                Sub(r)
                    Dim v = Vista(r)
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(r, "SeleccionResultadoAnalisisMenuItem"))
                    v.SelectAll()
                    Base027.Clic(Base027.Ctl(r, "ValorDeCampoToolStripMenuItem"))
                    Base027.Clic(Base027.Ctl(r, "EdicionPreciosMenuItem"))
                    edicion = v.Columns("PrecioCompra").OptionsColumn.AllowEdit & "|" & DirectCast(Base027.Ctl(r, "TSB_ConfirmarCambios"), ToolStripItem).Visible
                    b.Dialogos.Acciones("FEdRegistro") = Sub(w)
                                                             DirectCast(Base027.Ctl(w, "_cajas"), Dictionary(Of String, Control))("Crotal").Text = "ES33LX"
                                                             Base027.Clic(Base027.Ctl(w, "BAceptar"))
                                                         End Sub
                    v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) CInt(v.GetRowCellValue(i, "Linea")) = 2)
                    Base027.Clic(Base027.Ctl(r, "TodosLosCamposToolStripMenuItem"))
                    r.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
            Assert.Equal("True|True", edicion)
            Assert.Equal("1:X:G-33L 2:X:G-33L:ES33LX", b.Valor("SELECT GROUP_CONCAT(Linea || ':' || ResultadoAnalisis || ':' || Guia || CASE WHEN Crotal='ES33LX' THEN ':ES33LX' ELSE '' END, ' ') FROM (SELECT * FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
        End Using
    End Sub

    ' A settlement line with a lower weight bound only (from 250 kg, the upper one left at 0)
    ' counts the lot's animals from that weight up: both carcasses of 290 kg.
    <Fact>
    Public Sub Liquidacion_SoloPesoDesde_CuentaLosAnimalesDesdeEsePeso()
        Using b As New Base027
            Dim id = Lote(b, "W33L4")
            Dim calcula = GetType(StrTrazabilidad.StrT.Doc.MatV.Partidas).GetMethod("CalculaFormulaCantidad", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
            Assert.Equal(2.0, CDbl(calcula.Invoke(Nothing, {id, "COUNT(*)", 250.0, 0.0, ""})))
            Assert.Equal(0.0, CDbl(calcula.Invoke(Nothing, {id, "COUNT(*)", 250.0, 280.0, ""})))
        End Using
    End Sub

End Class
