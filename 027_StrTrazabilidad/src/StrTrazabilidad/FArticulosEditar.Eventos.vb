' Handlers for the article editor's pick buttons, its combos and its locked export date. Each pick
' button passes one of the form's text boxes to a selection routine from the program's data
' layers, together with fixed arguments for the columns and the code. The combo handler only
' changes colour, so the work of saving stays in GrabarDatos.
Namespace StrTrazabilidad

    ' The handlers of FArticulosEditar's pick buttons and combos. A combo changed once the data are in
    ' (RellenarDatos makes _FormDatos) turns
    ' red: GrabarDatos saves the combos that are red.
    Partial Class FArticulosEditar

        Private Sub Combos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEstado.SelectedIndexChanged, CoTipoUd.SelectedIndexChanged, CoUd.SelectedIndexChanged
            ' While _FormDatos is Nothing, which covers the loading phase, changes leave the
            ' colour alone. Nothing here resets the red, so a combo stays marked once changed.
            If _FormDatos IsNot Nothing Then CType(sender, Control).ForeColor = Color.Red
        End Sub

        Private Sub BUdCompra_Click(sender As Object, e As EventArgs) Handles BUdCompra.Click
            ' The three unit buttons share SeleccionarUd, and each passes its own box.
            SeleccionarUd(TUdCompra)
        End Sub

        Private Sub BUdProd_Click(sender As Object, e As EventArgs) Handles BUdProd.Click
            SeleccionarUd(TUdProd)
        End Sub

        Private Sub BUdExpedicion_Click(sender As Object, e As EventArgs) Handles BUdExpedicion.Click
            SeleccionarUd(TUdExpedicion)
        End Sub

        Private Sub BArtGenerico_Click(sender As Object, e As EventArgs) Handles BArtGenerico.Click
            StrT.Datos.Articulos.Seleccionar(TArtGenerico, False, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
        End Sub

        Private Sub BTiposCaja_Click(sender As Object, e As EventArgs) Handles BTiposCaja.Click
            ' Box types, brands and raw materials pass True as the fourth argument, while the
            ' internal third party and the equivalent articles pass False; the rest of the
            ' arguments match.
            _ST.Core.Empresa.ProduccionTiposCaja.WinPantallaSeleccionar(TTiposCaja, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BRango_Click(sender As Object, e As EventArgs) Handles BRango.Click
            StrT.Datos.Articulos.Rangos.Seleccionar(TRango, False, Nothing, "")
        End Sub

        Private Sub BClasePeso_Click(sender As Object, e As EventArgs) Handles BClasePeso.Click
            StrT.Datos.ClasesPeso.Seleccionar(TClasePeso, False)
        End Sub

        Private Sub BMarcasPosibles_Click(sender As Object, e As EventArgs) Handles BMarcasPosibles.Click
            _ST.Core.Empresa.Marcas.WinPantallaSeleccionar(TMarcasPosibles, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BMatPrimaPosibles_Click(sender As Object, e As EventArgs) Handles BMatPrimaPosibles.Click
            _ST.Core.Empresa.Articulos.WinPantallaSeleccionar(TMatPrimaPosibles, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BTerceroInterno_Click(sender As Object, e As EventArgs) Handles BTerceroInterno.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionar(TTerceroInterno, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub TArtEq_ButtonClick(sender As Object, e As EventArgs) Handles TArtEqCong.ButtonClick, TArtEqFresco.ButtonClick
            ' One handler serves both equivalent-article boxes by passing the sender, so the code
            ' goes to the box whose button was clicked.
            _ST.Core.Empresa.Articulos.WinPantallaSeleccionar(CType(sender, Control), "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        ' "Stock almacén KJ": the stock list of the KJ warehouse.
        Private Sub BKJStock_Click(sender As Object, e As EventArgs) Handles BKJStock.Click
            StrT.Datos.Almacen.KJ.PantallaListadoStock(Nothing)
        End Sub

        ' The export date to Mecalux is kept locked; a double click on its caption unlocks it to be corrected.
        Private Sub LFechaMecalux_DoubleClick(sender As Object, e As EventArgs) Handles LFechaMecalux.DoubleClick
            ' Enabling must come first, because a disabled control cannot take focus.
            TFechaMecalux.Enabled = True
            TFechaMecalux.Focus()
        End Sub

    End Class

End Namespace
