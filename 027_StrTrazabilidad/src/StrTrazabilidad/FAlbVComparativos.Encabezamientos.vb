' Sets up and drives a form that compares two periods side by side in the list view `LV`.
' `EncabezamientosLV` rebuilds the columns according to the selected tab and list-type option, and
' stores a display format string in each column's `Tag`. The event handlers keep shared fields and
' control visibility in step with the user's choices. The date, currency and rebuild handlers
' re-run `RellenaLV`, and the currency handler updates `_FormatoM` and `_sDiv` before that call.
Imports SW.General.Text
Imports SW.Form.Control
Imports SW.Util
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVComparativos
    Inherits System.Windows.Forms.Form

#Region "EncabezamientosLV"
    ''' <summary>
    ''' Always returns True. Because of `On Error Resume Next`, a failing step is skipped silently
    ''' rather than raised. When a tab other than the first is selected, or no list-type option is
    ''' checked, the list is left with no items and no columns.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        On Error Resume Next
        ' Items are cleared before columns, so no row is left pointing at columns that no longer
        ' exist.
        Me.LV.Items.Clear()
        Me.LV.Columns.Clear()
        If Me.TabC.SelectedIndex = 0 Then
            If _OTipoLista_0.Checked = True Then
                ' Every layout has the same shape: code and name at indices 0–1, then four groups
                ' of four at indices 2–5 (period 1), 6–9 (period 2), 10–13 (increments) and 14–17
                ' (percentages). The hard-coded `Columns.Item(n)` indices depend on this `Add`
                ' order, so inserting a column shifts all later indices.
                LV.Columns.Add("CODIGO", "Código", 80, HorizontalAlignment.Left, "")
                LV.Columns.Add("NOMBRE", "Artículo", 120, HorizontalAlignment.Left, "")

                'periodo1
                LV.Columns.Add("UD1", "Ud1", 80, HorizontalAlignment.Right, "")
                ' The `Tag` holds a numeric format string for the column. "#,###,##0" groups
                ' thousands and shows no decimals, so 1234567 displays as 1,234,567 (separators
                ' follow the current culture).
                LV.Columns.Item(2).Tag = "#,###,##0"
                LV.Columns.Add("KG1", "Kg1", 100, HorizontalAlignment.Right, "")
                ' Weight columns take their format from `_ST.Core.FormatoPeso` rather than a
                ' literal.
                LV.Columns.Item(3).Tag = _ST.Core.FormatoPeso
                LV.Columns.Add("PRECIO1", "Precio1", 90, HorizontalAlignment.Right, "")
                ' `_FormatoM` is the currency format chosen in `ODivisa_0_CheckedChanged`, so
                ' these columns pick up whichever currency was selected before the rebuild.
                LV.Columns.Item(4).Tag = _FormatoM
                LV.Columns.Add("IMPORTE1", "Importe1", 110, HorizontalAlignment.Right, "")
                LV.Columns.Item(5).Tag = _FormatoM
                'periodo2
                LV.Columns.Add("UD2", "Ud2", 80, HorizontalAlignment.Right, "")
                LV.Columns.Item(6).Tag = "#,###,##0"
                LV.Columns.Add("KG2", "Kg2", 100, HorizontalAlignment.Right, "")
                LV.Columns.Item(7).Tag = _ST.Core.FormatoPeso
                LV.Columns.Add("PRECIO2", "Precio2", 90, HorizontalAlignment.Right, "")
                LV.Columns.Item(8).Tag = _FormatoM
                LV.Columns.Add("IMPORTE2", "Importe2", 110, HorizontalAlignment.Right, "")
                LV.Columns.Item(9).Tag = _FormatoM
                'incrementos
                LV.Columns.Add("IncUD", "Inc.Ud", 60, HorizontalAlignment.Right, "")
                LV.Columns.Item(10).Tag = "#,###,##0"
                LV.Columns.Add("IncKG", "Inc.Kg", 90, HorizontalAlignment.Right, "")
                LV.Columns.Item(11).Tag = _ST.Core.FormatoPeso
                LV.Columns.Add("IncPRECIO", "Inc.Precio", 90, HorizontalAlignment.Right, "")
                LV.Columns.Item(12).Tag = _FormatoM
                LV.Columns.Add("IncIMPORTE", "Inc.Importe", 100, HorizontalAlignment.Right, "")
                LV.Columns.Item(13).Tag = _FormatoM

                'porcents
                LV.Columns.Add("PORC_UD", "%Ud", 70, HorizontalAlignment.Right, "")
                ' "0.00" always shows two decimals, so 7.5 displays as 7.50.
                LV.Columns.Item(14).Tag = "0.00"
                LV.Columns.Add("PORC_KG", "%Kg", 70, HorizontalAlignment.Right, "")
                LV.Columns.Item(15).Tag = "0.00"
                LV.Columns.Add("PORC_PR", "%Precio", 70, HorizontalAlignment.Right, "")
                LV.Columns.Item(16).Tag = "0.00"
                LV.Columns.Add("PORC_IM", "%Importe", 70, HorizontalAlignment.Right, "")
                LV.Columns.Item(17).Tag = "0.00"
            ElseIf Me.OTipoLista_1.Checked = True Then
                ' The agent layout keeps the same indices and formats pattern, but each period
                ' holds order count, kg, kg per order and amount instead of units, kg, price and
                ' amount.
                Me.LV.Columns.Add("CODIGO", "Agente", 90, HorizontalAlignment.Left, "")
                Me.LV.Columns.Add("NOMBRE", "Nombre", 120, HorizontalAlignment.Left, "")

                'periodo1
                Me.LV.Columns.Add("N_PED1", "NºPed.1", 80, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(2).Tag = "#,###,##0"
                Me.LV.Columns.Add("KG1", "Kg1", 100, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(3).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("KG_PED1", "Kg/Pedido1", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(4).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IMPORTE1", "Importe1", 110, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(5).Tag = _FormatoM
                'periodo2
                Me.LV.Columns.Add("N_PED2", "NºPed.2", 80, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(6).Tag = "#,###,##0"
                Me.LV.Columns.Add("KG2", "Kg2", 100, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(7).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("KG_PED2", "Kg/Pedido2", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(8).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IMPORTE2", "Importe2", 110, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(9).Tag = _FormatoM
                'incrementos
                Me.LV.Columns.Add("Incped", "Inc.Ped", 80, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(10).Tag = "#,###,##0"
                Me.LV.Columns.Add("IncKG", "Inc.Kg", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(11).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IncKG_PED", "Inc.Kg/Ped", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(12).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IncIMPORTE", "Inc.Importe", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(13).Tag = _FormatoM

                'porcents
                Me.LV.Columns.Add("PORC_NP", "%Nºpedidos", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(14).Tag = "0.00"
                Me.LV.Columns.Add("PORC_KG", "%Kg", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(15).Tag = "0.00"
                Me.LV.Columns.Add("PORC_KGP", "%Kg/pedido", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(16).Tag = "0.00"
                Me.LV.Columns.Add("PORC_IMP", "%Importe", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(17).Tag = "0.00"
            ElseIf Me.OTipoLista_2.Checked = True Then
                ' The client layout matches the agent layout except for the first header and two
                ' widths: Inc.Ped is 60 here versus 80, and Inc.Importe is 100 versus 90.
                Me.LV.Columns.Add("CODIGO", "Cliente", 90, HorizontalAlignment.Left, "")
                Me.LV.Columns.Add("NOMBRE", "Nombre", 120, HorizontalAlignment.Left, "")

                'periodo1
                Me.LV.Columns.Add("N_PED1", "NºPed.1", 80, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(2).Tag = "#,###,##0"
                Me.LV.Columns.Add("KG1", "Kg1", 100, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(3).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("KG_PED1", "Kg/Pedido1", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(4).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IMPORTE1", "Importe1", 110, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(5).Tag = _FormatoM
                'periodo2
                Me.LV.Columns.Add("N_PED2", "NºPed.2", 80, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(6).Tag = "#,###,##0"
                Me.LV.Columns.Add("KG2", "Kg2", 100, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(7).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("KG_PED2", "Kg/Pedido2", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(8).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IMPORTE2", "Importe2", 110, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(9).Tag = _FormatoM
                'incrementos
                Me.LV.Columns.Add("Incped", "Inc.Ped", 60, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(10).Tag = "#,###,##0"
                Me.LV.Columns.Add("IncKG", "Inc.Kg", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(11).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IncKG_PED", "Inc.Kg/Ped", 90, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(12).Tag = _ST.Core.FormatoPeso
                Me.LV.Columns.Add("IncIMPORTE", "Inc.Importe", 100, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(13).Tag = _FormatoM


                'porcents
                Me.LV.Columns.Add("PORC_NP", "%Nºpedidos", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(14).Tag = "0.00"
                Me.LV.Columns.Add("PORC_KG", "%Kg", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(15).Tag = "0.00"
                Me.LV.Columns.Add("PORC_KGP", "%Kg/pedido", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(16).Tag = "0.00"
                Me.LV.Columns.Add("PORC_IMP", "%Importe", 70, HorizontalAlignment.Right, "")
                Me.LV.Columns.Item(17).Tag = "0.00"
            End If
        Else

        End If
        Return True
    End Function
#End Region




    ''' <summary>
    ''' One handler serves both date options. It fires on both check and uncheck, so switching
    ''' between them can rebuild the list twice.
    ''' </summary>
    Private Sub OFecha_0_CheckedChanged(sender As Object, e As EventArgs) Handles OFecha_0.CheckedChanged, OFecha_1.CheckedChanged
        RellenaLV()
    End Sub

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        RellenaLV()
    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        ' Copies the contents of `LV` through the shared `SW.Form.Control.LV.Copiar` helper.
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    ''' <summary>
    ''' Only `ODivisa_0` is wired here. `CheckedChanged` fires on both check and uncheck, so this
    ''' handler also runs when the other currency option takes over.
    ''' </summary>
    Private Sub ODivisa_0_CheckedChanged(sender As Object, e As EventArgs) Handles ODivisa_0.CheckedChanged
        Try
            If ODivisa_0.Checked = True Then
                ' `_FormatoM` must be set before `RellenaLV` runs so that the money columns use
                ' the new format.
                _FormatoM = Gl_FormatoPts
                ' `_sDiv` holds a suffix chosen together with the format: "_PTS" or "_EUR".
                _sDiv = "_PTS"
            Else
                _FormatoM = Gl_FormatoEur
                _sDiv = "_EUR"
            End If
            RellenaLV()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only records the list type and does not refresh the list. The assignment does not test
    ''' `Checked`, so it also runs when this option is being cleared.
    ''' </summary>
    Private Sub OTipoLista_0_CheckedChanged(sender As Object, e As EventArgs) Handles OTipoLista_0.CheckedChanged
        _TipoLista = 0
    End Sub

    Private Sub OTipoLista_1_CheckedChanged(sender As Object, e As EventArgs) Handles OTipoLista_1.CheckedChanged
        _TipoLista = 1
        ' Ties `GrAgente` visibility to the agent option; unchecking it hides the group again.
        GrAgente.Visible = OTipoLista_1.Checked
    End Sub
    Private Sub OTipoLista_2_CheckedChanged(sender As Object, e As EventArgs) Handles OTipoLista_2.CheckedChanged
        _TipoLista = 2
        ' `ChCentros` is shown only for the client list on the first tab. The same expression is
        ' evaluated in `TabC_SelectedIndexChanged`, so the result is the same whichever control
        ' changes last.
        ChCentros.Visible = OTipoLista_2.Checked And TabC.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Shared handler for the three options; it runs on both check and uncheck of each one.
    ''' </summary>
    Private Sub RaNuevosTodos_CheckedChanged(sender As Object, e As EventArgs) Handles RaNuevosTodos.CheckedChanged, RaNuevos.CheckedChanged, RaPerdidos.CheckedChanged
        Try
            If RaNuevosTodos.Checked Then
                CoBlanco_0.Enabled = True
                CoBlanco_1.Enabled = True
                ' Index 2 is set only when each `CoBlanco_0` combo has more than two items, which
                ' avoids an out-of-range selection. `CoBlanco_1` is assumed to have as many items.
                If CoBlanco_0.Items.Count > 2 Then
                    CoBlanco_0.SelectedIndex = 2
                    CoBlanco_1.SelectedIndex = 2
                End If
            Else
                ' For the fixed choices the two combos are disabled, so the forced yes/no pair
                ' cannot be changed by hand.
                CoBlanco_0.Enabled = False
                CoBlanco_1.Enabled = False
                If RaNuevos.Checked Then
                    ' "New" selects yes for the first combo and no for the second; "lost" below is
                    ' the mirror image. Both assume each combo has at least two items.
                    CoBlanco_0.SelectedIndex = 0 'si
                    CoBlanco_1.SelectedIndex = 1 'no
                ElseIf RaPerdidos.Checked Then
                    CoBlanco_0.SelectedIndex = 1 'no
                    CoBlanco_1.SelectedIndex = 0 'si
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub
    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            ' Tab 0 shows `GrNuevos` and tab 1 hides it. Any other index leaves it as it was.
            Select Case TabC.SelectedIndex
                Case 0
                    GrNuevos.Visible = True
                Case 1
                    GrNuevos.Visible = False
            End Select
            ' Recomputed on every tab change so that `ChCentros` follows both the tab and the
            ' client option.
            ChCentros.Visible = OTipoLista_2.Checked And TabC.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the calendar for the start date box; `BHasta_Click` does the same for the end date.
    ''' </summary>
    Private Sub BDesde_Click(sender As Object, e As EventArgs) Handles BDesde.Click
        MostrarCalendario(TDesde, "")
    End Sub

    Private Sub BHasta_Click(sender As Object, e As EventArgs) Handles BHasta.Click
        MostrarCalendario(THasta, "")
    End Sub

    Private Sub CoMarcados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoMarcados.SelectedIndexChanged
        Try
            ' Reacts only when configuration parameter "AlbVUsarTiposCheck" is nonzero. Otherwise
            ' `CoTipoMarca` keeps whatever visibility it had.
            If _ST.Core.ParametroConfiguracion("AlbVUsarTiposCheck").A_Integer <> 0 Then


                ' Selecting index 1 fills `CoTipoMarca` before showing it, so it is refilled each
                ' time that index is chosen. Any other index hides it.
                If CoMarcados.SelectedIndex = 1 Then
                    StrT.Doc.AlbV.RellenarComboTiposCheck(CoTipoMarca, True)
                    CoTipoMarca.Visible = True
                Else
                    CoTipoMarca.Visible = False
                End If
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
