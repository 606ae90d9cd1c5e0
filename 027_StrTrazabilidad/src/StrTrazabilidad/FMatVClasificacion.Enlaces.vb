Namespace StrTrazabilidad

    ' More handlers of FMatVClasificacion: the net after
    ' the chilling shrink, the price or lump sum, the internal grade, the age, the large-type data,
    ' the counters, the lot's animals, the moves between animals and between fields.
    Partial Public Class FMatVClasificacion

        ''' <summary>PESO NETO: the net before the shrink less its percentage, as ColocarPesos stores PesoNetoConOreo (rounded down with MatVRedondeoFloor).</summary>
        Private Sub LPesoNeto_TextChanged(sender As Object, e As EventArgs) Handles LPesoNeto.TextChanged, LPorcOreo.TextChanged
            Dim neto As Double = (1 - LPorcOreo.Text.A_Double / 100) * LPesoNeto.Text.A_Double
            If _ST.Core.ParametroConfiguracion("MatVRedondeoFloor").A_Integer <> 0 Then neto = Math.Floor(neto)
            LNetoConOreo.Text = Format(neto, _ST.Core.FormatoPeso)
        End Sub

        ''' <summary>The internal grade and its name for the grade, ESPECIAL and the net, from the classification prices (MV_Precios), and their price per kilo where there is one.</summary>
        Private Sub TClasificacion_TextChanged(sender As Object, e As EventArgs) Handles TClasificacion.TextChanged, ChEspecial.CheckedChanged, LNetoConOreo.TextChanged
            Dim ci As String = "", nombre As String = ""
            Dim precio As Double = StrT.Doc.MatV.Clasificacion.Tipos.DimePrecio(LTipoClasificacion.Text, TClasificacion.Text, ChEspecial.Checked, LNetoConOreo.Text.A_Double, ci, nombre)
            SW.Form.Control.Combo.Situar(CoClasificacionInterna, ci)
            LInfoClasificacion.Text = nombre
            If precio <> 0 AndAlso Not ChPrecioAlzado.Checked Then TPrecio.Text = precio.ToString
        End Sub

        ''' <summary>PRECIO ALZADO: the amount is given and the price follows it; else the amount follows the price (as MatV Calcular stores them).</summary>
        Private Sub TPrecio_TextChanged(sender As Object, e As EventArgs) Handles TPrecio.TextChanged, TImporte.TextChanged, ChPrecioAlzado.CheckedChanged, LNetoConOreo.TextChanged
            TImporte.Enabled = ChPrecioAlzado.Checked : TPrecio.Enabled = Not ChPrecioAlzado.Checked
            Dim neto As Double = LNetoConOreo.Text.A_Double
            If Not ChPrecioAlzado.Checked Then
                If TPrecio.Text <> "" Then TImporte.Text = Math.Round(TPrecio.Text.A_Double * neto, 2).ToString
            ElseIf TImporte.Text <> "" AndAlso neto <> 0 Then
                TPrecio.Text = Math.Round(TImporte.Text.A_Double / neto, 4).ToString
            End If
        End Sub

        ''' <summary>The internal grades of the article's classification type, for the computed and the forced one.</summary>
        Private Sub LTipoClasificacion_TextChanged(sender As Object, e As EventArgs) Handles LTipoClasificacion.TextChanged
            StrT.Doc.MatV.Clasificacion.Tipos.RellenaComboClasificacionInterna(CoClasificacionInterna, LTipoClasificacion.Text)
            StrT.Doc.MatV.Clasificacion.Tipos.RellenaComboClasificacionInterna(CoClasificacionInternaForzada, LTipoClasificacion.Text)
        End Sub

        ''' <summary>The age in days and months today, as the animal's card counts it; ColocaSiguiente picks the age class by it.</summary>
        Private Sub LFechaNacimiento_TextChanged(sender As Object, e As EventArgs) Handles LFechaNacimiento.TextChanged
            Dim dias, meses As Integer
            Dim ok As Boolean = IsDate(LFechaNacimiento.Text) AndAlso StrT.Doc.MatV.Edad(CDate(LFechaNacimiento.Text), Today, dias, meses)
            LEdadDias.Text = If(ok, dias.ToString, "")
            LEdadMeses.Text = If(ok, meses.ToString, "")
        End Sub

        ''' <summary>The red warnings of an animal over 24 or over 48 months.</summary>
        Private Sub LEdadMeses_TextChanged(sender As Object, e As EventArgs) Handles LEdadMeses.TextChanged
            Dim meses As Double = LEdadMeses.Text.A_Double
            LMayor48.Visible = meses > 48
            LMayor24.Visible = meses > 24 AndAlso meses <= 48
        End Sub

        ''' <summary>The large-type data (shown instead of the touch grading with MatVOcultarClTactil) repeat ear tag, hair mark and farmer.</summary>
        Private Sub LCrotal_TextChanged(sender As Object, e As EventArgs) Handles LCrotal.TextChanged, LPelo.TextChanged, LGanadero.TextChanged, LTratante.TextChanged
            LCrotalAmpliado.Text = LCrotal.Text : LPeloAmpliado.Text = LPelo.Text : LGanaderoAmpliado.Text = LGanadero.Text : LTratanteAmpliado.Text = LTratante.Text
        End Sub

        ''' <summary>Animales de la partida: graded / all of the lot in view.</summary>
        Private Sub LId_TextChanged(sender As Object, e As EventArgs) Handles LId.TextChanged
            Dim id As Integer = LId.Text.A_Integer
            LAnimalesPartida.Text = If(id = 0, "", StrT.Doc.MatV.Partidas.DimeNumeroAnimales(id, True) & "/" & StrT.Doc.MatV.Partidas.DimeNumeroAnimales(id))
        End Sub

        ''' <summary>TOTAL PARA HOY: slaughtered today and waiting for slaughter, as VerPendientes counts them.</summary>
        Private Sub LSacrificados_TextChanged(sender As Object, e As EventArgs) Handles LSacrificados.TextChanged, TSL_PteSacrificio.TextChanged
            TSL_TOTALHOY.Text = (LSacrificados.Text.A_Integer + TSL_PteSacrificio.Text.A_Integer).ToString
        End Sub

        ''' <summary>A click on a half's caption or net reads the scale into its gross, as BRUTO and the net do for the carcass.</summary>
        Private Sub LMedia1_Click(sender As Object, e As EventArgs) Handles LMedia1.Click, LNeto1.Click, LMedia2.Click, LNeto2.Click
            _ST.Core.Utilidades.Basculas.BasculaActual.LeerPeso(If(sender Is LMedia1 OrElse sender Is LNeto1, TBruto1, TBruto2), LPesoRecibido)
        End Sub

        ''' <summary>NETO ANTES OREO (the net's caption), clicked, reads the scale as the net and BRUTO do.</summary>
        Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
            _ST.Core.Utilidades.Basculas.BasculaActual.LeerPeso(TPesoBruto, LPesoRecibido)
        End Sub

        ''' <summary>Weighed in halves, the carcass's gross and tare are the sums of the halves', also over the scale's timer writing the gross.</summary>
        Private Sub LNeto1_TextChanged(sender As Object, e As EventArgs) Handles LNeto1.TextChanged, LNeto2.TextChanged, TPesoBruto.TextChanged
            If Not ChMediasCanales.Checked Then Return
            TPesoBruto.Text = Format(TBruto1.Text.A_Double + TBruto2.Text.A_Double, _ST.Core.FormatoPeso)
            CoTara.Text = Format(CoTara1.Text.A_Double + CoTara2.Text.A_Double, _ST.Core.FormatoPeso)
        End Sub

        ''' <summary>Clasif. edad: the article of the age class chosen (MV_ClasifEdad.CodArticulo), where it names one.</summary>
        Private Sub CoEdad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEdad.SelectedIndexChanged
            Dim art As String = StrT.Doc.MatV.Clasificacion.Edad.DimeValorCampo(LTipoClasificacion.Text, CInt(Val(CoEdad.Text)), "CodArticulo")
            If art <> "" AndAlso art <> TArticulo.Text Then TArticulo.Text = art : LArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(art)
        End Sub

        ''' <summary>The counters of the status bar, clicked, are counted again.</summary>
        Private Sub TSS_TotalHoy_Click(sender As Object, e As EventArgs) Handles TSS_TotalHoy.Click, TSL_TOTALHOY.Click, TSS_PteSacrificio.Click, TSL_PteSacrificio.Click, TSS_Sacrificados.Click, LSacrificados.Click, TSS_Pendiente.Click, LPendiente.Click
            VerPendientes()
        End Sub

        ''' <summary>Enter moves on to the next field of the grading, as the tare's Enter moves to the weight.</summary>
        Private Sub TClasificacion_KeyDown(sender As Object, e As KeyEventArgs) Handles TClasificacion.KeyDown, TPesoBruto.KeyDown, ChPrecioAlzado.KeyDown, TPrecio.KeyDown, TImporte.KeyDown, CoClasificacionInternaForzada.KeyDown, ChEspecial.KeyDown
            If e.KeyCode = Keys.Enter Then SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End Sub

        Private Sub TClasificacion_Enter(sender As Object, e As EventArgs) Handles TClasificacion.Enter
            TClasificacion.SelectAll()
        End Sub

        Private Sub TSB_IncCopiar_Click(sender As Object, e As EventArgs) Handles TSB_IncCopiar.Click
            SW.Form.Control.LV.Copiar(LvInc, True, False)
        End Sub

        ''' <summary>The underlined lot number opens the lot; the slaughter number, the animal's card.</summary>
        Private Sub LId_Click(sender As Object, e As EventArgs) Handles LId.Click, LAnimalesPartida.Click
            If LId.Text <> "" Then StrT.Doc.MatV.Partidas.PantallaEditarPartida(LId.Text.A_Integer)
        End Sub

        Private Sub LOrden_Click(sender As Object, e As EventArgs) Handles LOrden.Click
            If LId.Text <> "" Then StrT.Doc.MatV.Partidas.PantallaEditarLinea(LId.Text.A_Integer, LLinea.Text.A_Integer)
        End Sub

        ''' <summary>&lt;&lt; / &gt;&gt;: the animal slaughtered before or after the one in view, graded or not.</summary>
        Private Sub BAnterior_Click(sender As Object, e As EventArgs) Handles BAnterior.Click, BSiguiente.Click
            Dim id, linea As Integer
            If StrT.Doc.MatV.Partidas.Linea.DimeId(LOrden.Text.A_Integer + If(sender Is BSiguiente, 1, -1), id, linea) Then ColocaSiguiente(id, linea, True)
        End Sub

    End Class

End Namespace
