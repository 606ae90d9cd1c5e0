Namespace StrTrazabilidad

    ' FTercero's handlers.
    Partial Class FTercero

        Private Sub TSigla2_KeyDown(sender As Object, e As KeyEventArgs) Handles TSigla2.KeyDown
            ' F12 picks the street type (sigla) of the second address, as TSigla does in FEmpresa.
            If e.KeyCode = Keys.F12 Then _ST.Core.Empresa.Siglas.WinPantallaSeleccionar(CType(sender, TextBox), "{Codigo},{Nombre}")
        End Sub

        ' The rows of the a3ERP effects: the condition that their "..." and Actualizar datos put on the third party's pending
        ' effects in A3's portfolio, and the title. Effects remitted to the bank (PADREREME) are the discounted ones, no
        ' longer pending collection from the customer; the risk is both.
        Private Shared ReadOnly FilasNexus As New Dictionary(Of String, String()) From {
            {"EnCartera", {"", "Efectos en cartera"}}, {"PteCobro", {"C.COBPAG='C' AND C.PADREREME IS NULL", "Pendiente cobro"}},
            {"Descontado", {"C.COBPAG='C' AND C.PADREREME IS NOT NULL", "Efectos descontados"}}, {"PteRecibir", {"C.COBPAG='C' AND C.RECIBIR='T'", "Pendiente recibir"}}}

        ' The "..." of the a3ERP effects open the third party's effects of that row in the A3 portfolio.
        Private Sub BNexus_Click(sender As Object, e As EventArgs) Handles BNexusEnCartera.Click, BNexusPteCobro.Click, BNexusDescontado.Click, BNexusPteRecibir.Click
            Dim fila = FilasNexus(CType(sender, Control).Name.Substring(6))
            ClNexus.PantallaCarteraTercero(_CodTercero, fila(0), fila(1))
        End Sub

        ' Actualizar datos: the count and amount of each row, of all its effects and of the overdue ones.
        Private Sub TSB_Nexus_Click(sender As Object, e As EventArgs) Handles TSB_Nexus.Click
            Dim v = ClNexus.ResumenCarteraTercero(_CodTercero, FilasNexus.Values.Select(Function(f) f(0)).ToArray)
            If v Is Nothing Then Return
            For i = 0 To FilasNexus.Count - 1
                For j = 0 To 1
                    Dim nombre = FilasNexus.Keys.ElementAt(i) & If(j = 0, "", "Vencido")
                    GrA3erp.Controls("NexusN" & nombre).Text = CStr(v(i)(2 * j))
                    GrA3erp.Controls("Nexus" & nombre).Text = Format(v(i)(2 * j + 1), "#,##0.00")
                Next
            Next
        End Sub

        ' The risk in a3ERP is the pending collection plus the discounted effects, in each cell.
        Private Sub NexusRiesgo_TextChanged(sender As Object, e As EventArgs) Handles NexusPteCobro.TextChanged, NexusPteCobroVencido.TextChanged,
                NexusNPteCobro.TextChanged, NexusNPteCobroVencido.TextChanged, NexusDescontado.TextChanged, NexusDescontadoVencido.TextChanged,
                NexusNDescontado.TextChanged, NexusNDescontadoVencido.TextChanged
            Dim riesgo = CType(sender, Control).Name.Replace("PteCobro", "Riesgo").Replace("Descontado", "Riesgo")
            Dim suma = {"PteCobro", "Descontado"}.Sum(Function(f) SL.__DB.__A_Double(GrA3erp.Controls(riesgo.Replace("Riesgo", f)).Text))
            GrA3erp.Controls(riesgo).Text = Format(suma, If(riesgo.StartsWith("NexusN"), "0", "#,##0.00"))
        End Sub

        ' The "..." of the a3ERP risk shows the customer's risk (credit granted, invoices and notes pending), as the list's Riesgo does.
        Private Sub BNexusRiesgo_Click(sender As Object, e As EventArgs) Handles BNexusRiesgo.Click
            _ST.Core.Empresa.Clientes.ComprobarRiesgoCliente(_CodTercero, True)
        End Sub

        ' Info of each accounts group: the accounts the third party takes as customer / supplier (its own, else its type's).
        Private Sub BInfo_Click(sender As Object, e As EventArgs) Handles BInfoC.Click, BInfoP.Click
            Dim c(10) As String, Nombres() As String
            If sender Is BInfoC Then
                StrT.Datos.Terceros.DimeCuentasCliente(_CodTercero, TTipoCliente.Text, c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7), c(8), c(9), c(10))
                Nombres = {"Cliente", "Ventas", "Abonos", "Efectos cartera", "Efectos descontados", "Anticipos", "Provisión", "Pagos a cuenta", "IRPF", "IRPF alquiler"}
            Else
                StrT.Datos.Terceros.DimeCuentasProveedor(_CodTercero, TTipoP.Text, c(0), c(1), c(2), c(3), c(4), c(5), c(6), c(7))
                Nombres = {"Proveedor", "Compras", "Abonos", "Efectos a pagar", "Anticipos", "IRPF", "IRPF alquiler"}
            End If
            MsgBox(String.Join(vbCrLf, Nombres.Select(Function(n, i) n & ": " & c(i))), MsgBoxStyle.Information, CType(sender, Control).Parent.Text)
        End Sub

        ' Zone, Nielsen zone, sector and market: a code of the tables the Localización menu defines.
        Private Sub BLocalizacion_Click(sender As Object, e As EventArgs) Handles BZona.Click, BZonaNielsen.Click, BSector.Click, BMercado.Click
            StrT.Datos.Localizacion.Seleccionar(CType(sender, Control))
        End Sub

        ' The "..." of the card pick the code of the box beside them, as the same boxes of the lists and documents do.
        Private Sub BTipoCliente_Click(sender As Object, e As EventArgs) Handles BTipoCliente.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoCliente, False, "C")
        End Sub

        Private Sub BTipoP_Click(sender As Object, e As EventArgs) Handles BTipoP.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoP, False, "P")
        End Sub

        Private Sub BAgente_Click(sender As Object, e As EventArgs) Handles BAgente.Click, BAgente2.Click, BAgente3.Click, BComInterno.Click
            Dim t As TextBox = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            If t IsNot Nothing Then _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(t, False)
        End Sub

        Private Sub BTarifa_Click(sender As Object, e As EventArgs) Handles BTarifa.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifa, False, "", "Seleccione tarifa", "V")
        End Sub

        Private Sub BTarifaPro_Click(sender As Object, e As EventArgs) Handles BTarifaPro.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifaPro, False, "", "Seleccione tarifa", "C")
        End Sub

        Private Sub BTarifaPVP_Click(sender As Object, e As EventArgs) Handles BTarifaPVP.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifaPVP, False, "", "Seleccione tarifa", "")
        End Sub

        Private Sub BFormaPago_Click(sender As Object, e As EventArgs) Handles BFormaPago.Click
            StrT.Datos.FormasPago.Seleccionar(TFormaPago)
        End Sub

        Private Sub BFormaPagoPro_Click(sender As Object, e As EventArgs) Handles BFormaPagoPro.Click
            StrT.Datos.FormasPago.Seleccionar(TFormaPagoPro)
        End Sub

        Private Sub BTipoFacturacion_Click(sender As Object, e As EventArgs) Handles BTipoFacturacion.Click
            StrT.Datos.TiposFacturacion.Seleccionar(TTipoFacturacion, False)
        End Sub

        Private Sub BRuta_Click(sender As Object, e As EventArgs) Handles BRuta.Click
            _ST.Core.Empresa.Rutas.WinPantallaSeleccionar(TRuta, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BAgencia_Click(sender As Object, e As EventArgs) Handles BAgencia.Click
            StrT.Datos.Terceros.SeleccionarAgencia(TAgencia, False)
        End Sub

        Private Sub BAlbCFichaCalidad_Click(sender As Object, e As EventArgs) Handles BAlbCFichaCalidad.Click
            StrT.Datos.FichasCalidad.Seleccionar(TAlbCFichaCalidad)
        End Sub

        ' The country of both addresses, as FTercerosCentro picks it.
        Private Sub BPais_Click(sender As Object, e As EventArgs) Handles BPais.Click, BDir2CodPais.Click
            Dim t As TextBox = If(sender Is BPais, TPais, TDir2CodPais)
            Dim Cod As String = _ST.Core.Empresa.Paises.Seleccionar("", False, True)
            If Cod <> "" Then t.Text = Cod
        End Sub

        ' The province of each address, among its country's, as FTercerosCentro picks it.
        Private Sub BProvincia_Click(sender As Object, e As EventArgs) Handles BProvincia.Click, BDir2CodProvincia.Click
            Dim t As TextBox = If(sender Is BProvincia, TProvincia, TDir2CodProvincia)
            Dim Pais As String = If(sender Is BProvincia, TPais, TDir2CodPais).Text
            Dim Cod As String = _ST.Core.Empresa.Provincias.Seleccionar("", Pais)
            If Cod <> "" Then t.Text = Cod
        End Sub

        Private Sub BFmt_Click(sender As Object, e As EventArgs) Handles BFmtAlbV.Click, BFmtAlbVII.Click, BFmtFraV.Click, BFmtTarifa.Click
            Dim t As Control = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            Dim Cod As String = New DrameZa.ControlImpresion(_ST.Core.dbE).SeleccionaCodigoInforme()
            If t IsNot Nothing AndAlso Cod <> "" Then t.Text = Cod
        End Sub

        ' The e-mail buttons open a new message to the address beside them, the www one opens the page (as XF_Tercero does).
        Private Sub BEMail_Click(sender As Object, e As EventArgs) Handles BEMail_25.Click, BEMail_19.Click, BEMail_18.Click
            Dim t As Control = Controls.Find("TDato_" & CType(sender, Control).Name.Split("_"c)(1), True).FirstOrDefault
            If t IsNot Nothing AndAlso t.Text <> "" Then _ST.Core.Utilidades.W_PantallaNuevoEMail(t.Text)
        End Sub

        Private Sub BWWW_Click(sender As Object, e As EventArgs) Handles BWWW.Click
            If TDato_24.Text <> "" Then SW.Sistema.EjecutarArchivo(TDato_24.Text, "", "", ProcessWindowStyle.Normal, "open", 0)
        End Sub

        Private Sub BDomPago_Click(sender As Object, e As EventArgs) Handles BDomPago.Click
            StrT.Datos.Terceros.MostrarDomiciliosPago(_CodTercero)
        End Sub

        Private Sub BLiqMatanza_Click(sender As Object, e As EventArgs) Handles BLiqMatanza.Click
            StrT.Datos.Terceros.MostrarDatosMatanza(_CodTercero)
        End Sub

        ' The NIF / CIF check (FNif), on the tax number typed; its corrected code when accepted.
        Private Sub BComprobarCif_Click(sender As Object, e As EventArgs) Handles BComprobarCif.Click
            Dim F As New FNif
            F.z_Codigo = TNif.Text
            If F.ShowDialog() = DialogResult.OK AndAlso F.z_Codigo <> "" Then TNif.Text = F.z_Codigo
        End Sub

        ' The centres tab: the list of the third party's centres and the buttons that create, open and delete them.
        Private Sub BCentroLista_Click(sender As Object, e As EventArgs) Handles BCentroLista.Click
            StrT.Datos.Terceros.Centros.LV_RellenaLista(LVC, _CodTercero, "C.COD_TIPO,C.COD_CENTRO,C.NOMBRE", True)
        End Sub

        Private Sub BCentroNuevo_Click(sender As Object, e As EventArgs) Handles BCentroNuevo.Click
            Dim Cod As String = _CodTercero
            If StrT.Datos.Terceros.Centros.PantallaNuevo(Cod, "", "") Then BCentroLista_Click(sender, e)
        End Sub

        Private Sub BCentroEditar_Click(sender As Object, e As EventArgs) Handles BCentroEditar.Click
            If LVC.SelectedItems.Count = 0 Then Exit Sub
            If StrT.Datos.Terceros.Centros.PantallaEditar(_CodTercero, LVC.SelectedItems(0).Text, LVC.SelectedItems(0).SubItems(1).Text) Then BCentroLista_Click(sender, e)
        End Sub

        Private Sub BCentroBorrar_Click(sender As Object, e As EventArgs) Handles BCentroBorrar.Click
            If LVC.SelectedItems.Count = 0 Then Exit Sub
            StrT.Datos.Terceros.Centros.Borrar(_CodTercero, LVC.SelectedItems(0).Text, LVC.SelectedItems(0).SubItems(1).Text)
            BCentroLista_Click(sender, e)
        End Sub

        ' The "..." of the notes pick one of the defined observations (TB_OBSERVACIONES) into the note.
        Private Sub BObs_Click(sender As Object, e As EventArgs) Handles BObsAlbV.Click, BObsFraV1.Click, BObsFraV2.Click
            StrT.Datos.Observaciones.Seleccionar(Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault, "")
        End Sub

        ' The articles tab: the third party's own descriptions of the articles (its master, ArticulosTercero, keyed by third party and article) and the buttons that create, open and delete them.
        Private Sub BArticulosLista_Click(sender As Object, e As EventArgs) Handles BArticulosLista.Click
            SW.Form.Control.LV.RellenaLV(LVArticulos, _ST.Core.Empresa.ArticulosTercero.DataTable("COD_ARTICULO,COD_ART_TERCERO,NOMBRE", "COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero & ""), "COD_ARTICULO"))
        End Sub

        Private Sub BArticulosNuevo_Click(sender As Object, e As EventArgs) Handles BArticulosNuevo.Click
            If _ST.Core.Empresa.ArticulosTercero.WinPantallaNuevo() = DialogResult.OK Then BArticulosLista_Click(sender, e)
        End Sub

        Private Sub BArticulosEditar_Click(sender As Object, e As EventArgs) Handles BArticulosEditar.Click
            If LVArticulos.SelectedItems.Count = 0 Then Exit Sub
            If _ST.Core.Empresa.ArticulosTercero.WinPantallaEditar(_CodTercero & "," & LVArticulos.SelectedItems(0).Text) = DialogResult.OK Then BArticulosLista_Click(sender, e)
        End Sub

        Private Sub BArticulosBorrar_Click(sender As Object, e As EventArgs) Handles BArticulosBorrar.Click
            If LVArticulos.SelectedItems.Count = 0 Then Exit Sub
            If _ST.Core.Empresa.ArticulosTercero.BorrarWin(_CodTercero & "," & LVArticulos.SelectedItems(0).Text) Then BArticulosLista_Click(sender, e)
        End Sub

        ' Copiar of both lists copies them (as the article list's Copiar does).
        Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click, BArticulosCopiar.Click
            SW.Form.Control.LV.Copiar(If(sender Is BCopiar, LVC, LVArticulos))
        End Sub

    End Class

End Namespace
