Namespace StrTrazabilidad
Partial Public Class FAlbVLista

    ' Buttons of the sales list on the current order or delivery note, as their names say.

    Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
        Try
            Dim cod As String = DimeCodPedidoActual(True)
            If cod = "" Then Exit Sub
            Dim Conf As New DrameZa.ControlImpresion.ConfiguracionImpresion
            Conf.VistaPrevia = True
            _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaranDX(cod, Conf)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' The header or lines tab chosen shows its own list.
    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As EventArgs) Handles XtraTabControl1.SelectedPageChanged
        RellenaLV()
    End Sub

    Private Sub BCodArticulo_Click(sender As Object, e As EventArgs) Handles BCodArticulo.Click
        Datos.Articulos.Seleccionar(TCodArticulo, True, "CH_VENTAS=1", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BCodFamilia_Click(sender As Object, e As EventArgs) Handles BCodFamilia.Click
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TCodFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TS_RehacerLista_Click(sender As Object, e As EventArgs) Handles TS_RehacerLista.Click, RehacerListaMenuItem.Click
        RellenaLV()
    End Sub

    ' The list of the tab shown: headers or lines.
    Private Sub TS_CopiarLista_Click(sender As Object, e As EventArgs) Handles TS_CopiarLista.Click, CopiarListaMenuItem.Click
        Dim g = If(XtraTabControl1.SelectedTabPageIndex = 1, _StrGridLin, _StrGrid)
        If g IsNot Nothing Then g.Copiar(False, False)
    End Sub

    ' The print button prints the current document as the note's own screen does: a closed one as
    ' a delivery note, an open one as an order.
    Private Sub TSB_Imprimir_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Imprimir.ButtonClick
        Try
            Dim cod As String = DimeCodPedidoActual(True)
            If cod = "" Then Exit Sub
            If Empresa.Docs.AlbV.EstaCerrado(cod) Then Empresa.Docs.AlbV.ImprimirAlbaran(cod, False, "") Else Empresa.Docs.AlbV.ImprimirPedido(cod, "", False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' The customer filter's pickers, as the items-to-prepare and comparison screens pick the same values.
    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
        _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipo, True, "C", LTipo)
    End Sub

    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    Private Sub BCentro_Click(sender As Object, e As EventArgs) Handles BCentro.Click
        _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro, TCliente.Text, TTipo.Text, CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Cliente, True, True, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
    End Sub

    ' Every agent "..." uses the agents' picker, each into its own box (BAgente2 → TAgente2, …).
    Private Sub BAgente_Click(sender As Object, e As EventArgs) Handles BAgente.Click, BAgente2.Click, BAgente3.Click, BComercialInt.Click
        _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(CType(Controls.Find("T" & CType(sender, Control).Name.Substring(1), True)(0), TextBox), True)
    End Sub

    Private Sub BRepart_Click(sender As Object, e As EventArgs) Handles BRepart.Click
        _ST.Core.Empresa.Personal.WinPantallaSeleccionarRepartidor(TRepart, True)
    End Sub

    Private Sub BRutas_Click(sender As Object, e As EventArgs) Handles BRutas.Click
        _ST.Core.Empresa.Rutas.WinPantallaSeleccionar(TRutas, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ' The date filters' calendars, each into the box beside it (BFEntregaIni → TFEntregaIni, …).
    Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFEntregaIni.Click, BFEntregaFin.Click, BFPedidoIni.Click, BFPedidoFin.Click,
        BFCierreIni.Click, BFCierreFin.Click, BFConformacionIni.Click, BFConformacionFin.Click, BFExportacionIni.Click, BFExportacionFin.Click
        Util.MostrarCalendario(Controls.Find("T" & CType(sender, Control).Name.Substring(1), True)(0), "")
    End Sub

End Class
End Namespace
