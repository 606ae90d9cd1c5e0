''' <summary>
''' Issue 32 on the operations hub (FrmOperaciones): the buttons and option checks whose job no
''' other test clicked, clicked as the user does.
''' </summary>
Public Class Operaciones2Tests

    ' Each button opens its screen (a modal window, known by its title); Grupo operarios keeps the
    ' operators chosen and shows them; the Despiece option checks show and hide their panel or button.
    <Fact>
    Public Sub Operaciones_BotonesYOpciones()
        Using b As New Base027
            b.Sql("DELETE FROM PERSONAL WHERE COD_PERSONAL IN ('H39O1','H39O2')")
            For Each c In {"H39O1", "H39O2"}
                b.Sql("INSERT INTO PERSONAL (Cod_Pesonal, COD_PERSONAL, Nombre, CH_DESHUESADOR) VALUES ('" & c.Substring(3) & "', '" & c & "', 'Operario " & c & "', 1)")
            Next
            Dim op = b.Mostrar(New StrTrazabilidad.FrmOperaciones(b.ST.Core))
            For Each boton In {({"BSacInfoGanaderos", "Información de sacrificio:"}), ({"BDespojosPZ", "Operaciones de pesaje:"}),
                               ({"BDespojosPT", "Operaciones de pesaje:"}), ({"BDespiecePlanificacion", "Órdenes de producción:"}),
                               ({"BCYE_PantallaGeneral", "Producción:"}), ({"BCYE_PlanPT", "Órdenes de producción:"}),
                               ({"BCYE_Encajado", "Encajado de carros de vianda:"}), ({"BCYE_Enfardado", "Enfardado de fiambres:"}),
                               ({"BCYE_PaletizadoAutomatico", "Paletizado automático:"}), ({"BCYE_PT", ":    SSCC del palet"}),
                               ({"BSgaPuntosDecision", "Puntos de decisión:"}), ({"BExpComprobarCodigos", "Comprobar artículos de expedición:"}),
                               ({"BExpedicionPorId", "Nº de pedido"}), ({"BExpedicionPesaje", "Nº de pedido"}),
                               ({"BExpMedianteEtiPedido", "Expedición mediante etiquetas de pedido:"})}
                Dim antes = b.Dialogos.Vistos.Count
                Base027.Clic(Base027.Ctl(op, boton(0)))
                Base027.Pausa()
                Assert.True(b.Dialogos.Vistos.Skip(antes).Any(Function(v) v.StartsWith(boton(1)) OrElse (boton(1).StartsWith("Nº") AndAlso v.Contains(boton(1)))), boton(0) & ": " & String.Join(" / ", b.Dialogos.Vistos.Skip(antes)))
            Next
            ' Grupo operarios: two operators picked.
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "H39O"
                                                    DirectCast(Base027.Ctl(s, "Grid"), DataGridView).SelectAll()
                                                    Base027.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Base027.Clic(Base027.Ctl(op, "BGrupoOperarios"))
            Base027.Pausa()
            Assert.Equal({"H39O1", "H39O2"}, b.ST.Core.Empresa.Produccion.Productividad.Operarios.OrderBy(Function(x) x))
            Assert.Equal("-H39O1-H39O2", Texto(op, "LGrupoOperarios"))
            b.ST.Core.Empresa.Produccion.Productividad.Operarios = Nothing
            ' Opciones: each Despiece check shows or hides its panel or button.
            Dim o = DirectCast(op, StrTrazabilidad.FrmOperaciones)
            o.XtraTabC.SelectedTabPage = o.XtraTabPageDespiece
            For Each par In {({"ChDesProcesosPrevios", "PanelDespiecePocesosPrevios"}), ({"ChDesMP", "PanelDespieceMP"}), ({"ChDesPZ", "PanelDespiecePZ"}),
                             ({"ChDesPT", "PanelDespiecePT"}), ({"ChDesMP_Parcial", "BMP_Parcial"}), ({"ChDesMP_Completo", "BMP_Completo"}),
                             ({"ChDesMP_Palets", "BMP_Palets"}), ({"ChDesMpAsignarOperario", "BDesMpAsignarOperario"}), ({"ChDesPT_PaletMonolote", "BPT_PaletMonolote"}),
                             ({"ChDesPT_PaletMultilote", "BPT_PaletMultilote"}), ({"ChFoss", "BFoss"}), ({"ChDesClasificador", "BDesClasificador"})}
                Dim ch = DirectCast(Base027.Ctl(o, par(0)), DevExpress.XtraEditors.CheckEdit)
                For Each v In {False, True}
                    ch.Checked = v
                    Assert.True(v = Ctrl(o, par(1)).Visible, par(0))
                Next
            Next
            op.Close()
        End Using
    End Sub

End Class
