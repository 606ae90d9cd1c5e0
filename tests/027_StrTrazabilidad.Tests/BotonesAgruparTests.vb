''' <summary>
''' Ventas › Agrupar albaranes (FAlbVAgruparEnFra): the customer type's "...", the options that
''' show or enable their boxes, and a double click on a note to invoice that opens it.
''' </summary>
Public Class BotonesAgruparTests

    <Fact>
    Public Sub Agrupar_TipoOpcionesYAlbaranAFacturar()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W42T'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('W42T', 'Clientes W42', 'C')")
            Dim albs = DirectCast(GetType(FacturacionTests).GetMethod("DosAlbaranes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {b, "W42C"}), String())
            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasFraAgruparAlb"))
            Dim f = Base027.Abierto("FAlbVAgruparEnFra")
            ElegirCodigo(b, "W42T")
            Base027.Clic(Base027.Ctl(f, "BTipoTercero"))
            Base027.Pausa()
            Assert.True("W42T" = Texto(f, "TTipoTercero"), String.Join(" / ", b.Dialogos.Vistos))
            ' Each option shows or enables its box, and hides or disables it again.
            For Each o In {"ChCentroDado|TCentro|Visible", "ChComprobarCampo|TCampo|Visible", "ChFechaEntrega|FrFecha|Enabled", "ChObsImp|FrT|Enabled"}
                Dim p = o.Split("|"c), ch = DirectCast(Base027.Ctl(f, p(0)), CheckBox)
                For Each v In {True, False}
                    ch.Checked = v
                    Assert.Equal(v, CBool(CallByName(Base027.Ctl(f, p(1)), p(2), CallType.Get)))
                Next
            Next
            ' A note moved to the lower list opens on its screen with a double click.
            Ctrl(f, "TTipoTercero").Text = ""
            Ctrl(f, "TCliente").Text = "W42C"
            Base027.Clic(Base027.Ctl(f, "TSB_RehacerLista"))
            DirectCast(Base027.Ctl(f, "LDISP"), ListBox).SetSelected(2, True)
            Base027.Clic(Base027.Ctl(f, "BFlecha_0"))
            ' Total EUR: the amount of the note to invoice (1 ud at 5, 21% VAT).
            Assert.Equal(Format(6.05, "0.00"), Texto(f, "LImporte_0"))
            Dim lalb = DirectCast(Base027.Ctl(f, "LALB"), ListBox)
            lalb.SelectedIndex = 2
            Dim n = b.Dialogos.Vistos.Count
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lalb, {EventArgs.Empty})
            Base027.Pausa()
            Dim cod = lalb.Items(2).ToString.Trim.Split(" "c).Last
            Assert.Contains(cod, albs)
            Assert.True(b.Dialogos.Vistos.Skip(n).Any(Function(x) x.StartsWith("Documento de venta:") AndAlso x.Contains("Nº AA " & cod)), String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
