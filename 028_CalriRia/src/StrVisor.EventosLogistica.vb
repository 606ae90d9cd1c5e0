' Event handlers for a weighing user control that keep its on-screen controls in step with the
' _Logistica object in both directions. User edits to the combo, check boxes, labels and the
' gross-weight box are written into _Logistica, and most are followed by a RellenaLogistica pass.
' Each change event from _Logistica updates the matching label and is then re-raised under the
' same name for whoever hosts the control. PesoOK is the shared weight check: it colours the
' weight labels and decides whether a weighing is accepted. The _RellenandoLogistica flag keeps
' the gross-weight box from writing back into _Logistica while a fill is running.
Imports StrExtensiones

Partial Public Class StrVisor
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' A new scale selection recomputes the starting record type from the core configuration and
    ''' refills the control. The setup button then shows the scale name, or the default caption when
    ''' no scale is selected.
    ''' </summary>
    Private Sub CoBasculas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoBasculas.SelectedIndexChanged

        Try
            If _Logistica IsNot Nothing Then
                _Logistica.TipoRegistro = DimeTipoDeRegistroInicial(_Logistica.Core)
                RellenaLogistica()
            End If
            If CoBasculas.Text = "" Then
                BSetup.Text = "Setup báscula"
            Else
                BSetup.Text = CoBasculas.Text
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Sub


    ''' <summary>
    ''' One handler serves three labels, so any change to net weight, article code or part re-runs
    ''' the weight check in non-blocking mode. The check only recolours labels here; it never
    ''' prompts.
    ''' </summary>
    Private Sub LPesoNeto_TextChanged(sender As Object, e As EventArgs) Handles LPesoNeto.TextChanged, LCodArticulo.TextChanged, LParte.TextChanged
        Try
            LPesoNeto.Refresh()
            PesoOK(False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when there is no _Logistica or when an exception occurs. Otherwise it returns
    ''' True when the net weight per unit lies between PesoNetoUdMin and PesoNetoUdMax, where a
    ''' maximum of 0 means there is no upper limit. An out-of-range weight can only return True when
    ''' bloquear is set and one of three things holds: NoComprobPesosMinMax is on, the record type
    ''' is not CJ, CR, PL or CT, or the user confirms the prompt.
    ''' </summary>
    Public Function PesoOK(Optional bloquear As Boolean = False) As Boolean
        Try

            If _Logistica Is Nothing Then Return False
            Dim PesoMaximo As Decimal

            PesoMaximo = _Logistica.PesoNetoUdMax
            Dim PesoMinimo As Decimal

            PesoMinimo = _Logistica.PesoNetoUdMin
            Dim PesoMaximoMal As Boolean

            PesoMaximoMal = False
            ' A nonzero maximum that differs from the configured "PesoMaximo" gets the neutral
            ' LLNeto colour and is marked to be shown, so a per-article override stays visible
            ' even when the weight is fine.
            If PesoMaximo <> 0 Then
                If _Logistica.Core.ParametroConfiguracion("PesoMaximo").A_Decimal <> PesoMaximo Then
                    LPesoMaximo.ForeColor = LLNeto.ForeColor
                    PesoMaximoMal = True
                End If
            End If
            Dim PesoMinimoMal As Boolean
            PesoMinimoMal = False
            ' The same applies to the minimum. Note that a minimum of 0 still takes part in the
            ' range test below, so only negative per-unit weights fail it.
            If PesoMinimo <> 0 Then
                If _Logistica.Core.ParametroConfiguracion("PesoMinimo").A_Decimal <> PesoMinimo Then
                    LPesoMinimo.ForeColor = LLNeto.ForeColor
                    PesoMinimoMal = True
                End If
            End If
            ' The LLNeto caption is hidden once the net weight reaches 1000 or more.
            LLNeto.Visible = PesoNeto < 1000
            Dim PesoNetoxUd As Decimal
            ' With zero units, the whole net weight counts as a single unit, which avoids dividing
            ' by zero. Example: a net weight of 12.5 over 5 units gives 2.5 per unit.
            If _Logistica.NumeroUnidades = 0 Then
                PesoNetoxUd = PesoNeto
            Else
                PesoNetoxUd = PesoNeto / _Logistica.NumeroUnidades
            End If
            Dim PesoCorrecto As Boolean
            PesoCorrecto = False
            ' Example: with min 2 and max 3, a per-unit weight of 2.5 passes, while 3.2 turns the
            ' net, gross and kg labels red. With max 0, the same 3.2 passes because only the
            ' minimum is checked.
            If (PesoNetoxUd < PesoMinimo) OrElse (PesoNetoxUd > PesoMaximo AndAlso PesoMaximo <> 0) Then
                LPesoNeto.ForeColor = Color.Red
                TPesoBrutoVisor.ForeColor = Color.Red
                lkg.ForeColor = Color.Red

                If PesoNetoxUd < PesoMinimo Then
                    PesoMinimoMal = True
                    LPesoMinimo.ForeColor = Color.Red
                End If
                If PesoNetoxUd > PesoMaximo AndAlso PesoMaximo <> 0 Then
                    PesoMaximoMal = True
                    LPesoMaximo.ForeColor = Color.Red
                End If
                ' Without bloquear, an out-of-range weight keeps PesoCorrecto False and no
                ' question is asked.
                If bloquear Then
                    If _Logistica.Core.ParametroConfiguracion("NoComprobPesosMinMax").A_Boolean Then
                        PesoCorrecto = True
                    Else
                        ' Only box, CR, pallet and CT records ask the user. The prompt shows the
                        ' per-unit weight and both bound labels, and the answer decides the
                        ' result. Every other record type accepts the weighing silently.
                        Select Case _Logistica.TipoRegistro
                            Case Is = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CR, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CT
                                If _Logistica.Core.Utilidades.W_SiNo("Peso neto/ud incorrecto: " & Format(PesoNetoxUd, "") & vbCrLf & LPesoMinimo.Text & vbCrLf & LPesoMaximo.Text & vbCrLf & "¿Desea validar la pesada?", 0) Then
                                    PesoCorrecto = True
                                Else
                                    PesoCorrecto = False
                                End If
                            Case Else
                                PesoCorrecto = True
                        End Select
                    End If
                End If
            Else
                ' In range: the net label takes the LTaraPalets colour, while the gross box and
                ' the kg unit return to yellow.
                LPesoNeto.ForeColor = LTaraPalets.ForeColor
                TPesoBrutoVisor.ForeColor = Color.Yellow
                lkg.ForeColor = Color.Yellow
                PesoCorrecto = True
            End If
            ' The bound labels are only ever made visible by this method, never hidden by it.
            If PesoMinimoMal Then LPesoMinimo.Visible = True
            If PesoMaximoMal Then LPesoMaximo.Visible = True
            Return PesoCorrecto

        Catch ex As Exception
            ' A failure is reported and treated as an unacceptable weight.
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the destare option into _Logistica and refills. Any exception, including one from a
    ''' missing _Logistica, is swallowed without a message.
    ''' </summary>
    Private Sub ChDestararUnidades_CheckedChanged(sender As Object, e As EventArgs) Handles ChDestararUnidades.CheckedChanged
        Try
            _Logistica.DestararUnidades = ChDestararUnidades.Checked
            RellenaLogistica()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BNPiezas_Click(sender As Object, e As EventArgs) Handles BNPiezas.Click
        WinPantallaPreguntaNumeroUnidades("")
    End Sub
    ''' <summary>
    ''' Hands the unit-count dialog to _Logistica with the optional prompt text, then refills. It
    ''' returns False only when an exception was caught and shown.
    ''' </summary>
    Public Function WinPantallaPreguntaNumeroUnidades(Optional textoUnidades_ As String = "") As Boolean
        Try
            _Logistica.WinPantallaPreguntaNumeroUnidades(textoUnidades_)
            RellenaLogistica()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' When checked, the number typed in CoNPiezas becomes the fixed unit count. When unchecked, 0
    ''' is stored so the count is no longer fixed.
    ''' </summary>
    Private Sub ChFijarUds_CheckedChanged(sender As Object, e As EventArgs) Handles ChFijarUds.CheckedChanged
        Try
            If ChFijarUds.Checked Then
                _Logistica.NumeroUnidadesDato = (CoNPiezas).Text.A_Integer

            Else
                _Logistica.NumeroUnidadesDato = 0
            End If
            RellenaLogistica()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Picking a value stores it and ticks ChFijarUds. If the box was not already ticked, its
    ''' CheckedChanged handler runs, stores the same value again and refills. If it was already
    ''' ticked, no refill happens here.
    ''' </summary>
    Private Sub CoNPiezas_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles CoNPiezas.CloseUp
        Try


            _Logistica.NumeroUnidadesDato = (CoNPiezas).Text.A_Integer
            ChFijarUds.Checked = True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A manual tare is only allowed when the record-type label reads "__". An accepted value
    ''' becomes the per-unit tare with one fixed unit and destaring turned on. For any other type
    ''' the user is told that the tare is calculated.
    ''' </summary>
    Private Sub LTara_Click(sender As Object, e As EventArgs) Handles LTara.Click
        Try

            If LTipoRegistro.Text = "__" Then
                Dim Tara As String = (LTara.Text)
                ' The current tare text pre-fills the box, and Tara is read back only when the
                ' input is accepted.
                If SW.Util.StrInputBox("Tara", Tara, True, False, "", False, False, True, False) Then
                    _Logistica.DestararUnidades = True
                    _Logistica.NumeroUnidadesDato = 1
                    _Logistica.TaraUnidad = Tara.A_Decimal
                    RellenaLogistica()
                End If
            Else
                SW.Util.DarMensaje("La tara es calculada")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Typed gross weight goes into _Logistica unless RellenaLogistica is filling the box, which
    ''' stops values set by the fill from being written back. The net weight and unit count are
    ''' re-read from _Logistica in both cases.
    ''' </summary>
    Private Sub TPesoBrutoVisor_TextChanged(sender As Object, e As EventArgs) Handles TPesoBrutoVisor.TextChanged
        Try
            If _Logistica IsNot Nothing Then
                If Not _RellenandoLogistica Then
                    _Logistica.PesoBrutoVisor = TPesoBrutoVisor.Text.A_Decimal

                End If
                LPesoNeto.Text = Format(_Logistica.PesoNeto, _Logistica.FormatoPeso)
                CoNPiezas.Text = Format(_Logistica.NumeroUnidades, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LTara_TextChanged(sender As Object, e As EventArgs) Handles LTara.TextChanged
        Try
            If _Logistica IsNot Nothing Then
                LPesoNeto.Text = Format(_Logistica.PesoNeto, _Logistica.FormatoPeso)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub _Logistica_EsPesoFijo_Changed() Handles _Logistica.EsPesoFijo_Changed
        Try
            LPesoNetoUdFijo.Visible = Logistica.EsPesoFijo
            RaiseEvent EsPesoFijo_Changed()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter in the gross-weight box treats its text as a scanned code when it is longer than two
    ''' characters. The prefixes AR, LT, UB and ET are recognised but do nothing. "TA" followed by a
    ''' number applies that tare; for example "TA0.35" applies 0.35. The box is then cleared and the
    ''' weigh button clicked if visible. A non-numeric tail after TA still clears the box and
    ''' weighs.
    ''' </summary>
    Private Sub TPesoBruto_KeyDown(sender As Object, e As KeyEventArgs) Handles TPesoBrutoVisor.KeyDown
        Try
            Dim Generar As Boolean

            If e.KeyCode = Keys.Enter Then
                Dim lector As String
                lector = TPesoBrutoVisor.Text
                If lector = "" Then
                    Exit Sub
                End If
                If lector.Length > 2 Then
                    Dim Inicio As String
                    Inicio = lector.Substring(0, 2).ToUpper
                    Select Case Inicio
                        Case "AR"
                        Case "LT"
                        Case "UB"
                        Case "ET"
                        Case "TA"
                            Dim Tara As String
                            Tara = lector.Substring(2)
                            If IsNumeric(Tara) Then
                                Logistica.AplicarTara(Tara.A_Decimal)
                            End If
                            Generar = True
                    End Select
                    If Generar Then
                        TPesoBrutoVisor.Text = ""
                        If BPeso.Visible Then BPeso.PerformClick()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The article label and the article button both open the article picker.
    ''' </summary>
    Private Sub LCodArticulo_Click(sender As Object, e As EventArgs) Handles LCodArticulo.Click, BArticulo.Click
        Try
            _Logistica.WinPantallaSeleccionarArticulo()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty article code hides the code and its caption and shows the article button instead,
    ''' so exactly one of the two is visible.
    ''' </summary>
    Private Sub LCodArticulo_TextChanged(sender As Object, e As EventArgs) Handles LCodArticulo.TextChanged
        Try
            If LCodArticulo.Text = "" Then
                LLCodArticulo.Visible = False
                LCodArticulo.Visible = False
                BArticulo.Visible = True
            Else

                LLCodArticulo.Visible = True
                LCodArticulo.Visible = True
                BArticulo.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LParte_TextChanged(sender As Object, e As EventArgs) Handles LParte.TextChanged
        Try
            If LParte.Text = "" Then
                LLParte.Visible = False
            Else
                LLParte.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The control is refilled before the event is re-raised, so host handlers see the updated
    ''' display.
    ''' </summary>
    Private Sub _Logistica_CodArticulo_Changed() Handles _Logistica.CodArticulo_Changed
        Try
            RellenaLogistica()

            RaiseEvent CodArticulo_Changed()
        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub _Logistica_Parte_Changed() Handles _Logistica.Parte_Changed
        Try
            LParte.Text = Logistica.Parte

            RaiseEvent Parte_Changed()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The maximum is shown with up to six decimals, e.g. 0.25 gives "max/ud:0.25". The weight
    ''' colours are then re-evaluated against the new bound.
    ''' </summary>
    Private Sub _Logistica_PesoNetoMax_changed() Handles _Logistica.PesoNetoUdMax_Changed
        Try

            LPesoMaximo.Text = "max/ud:" & Format(Logistica.PesoNetoUdMax, "0.######")
            PesoOK(False)
            RaiseEvent PesoNetoUdMax_changed()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as for the maximum: update the label text, re-run the non-blocking check, then
    ''' re-raise.
    ''' </summary>
    Private Sub _Logistica_PesoNetoUdMin_changed() Handles _Logistica.PesoNetoUdMin_Changed
        Try

            LPesoMinimo.Text = "min/ud:" & Format(Logistica.PesoNetoUdMin, "0.######")

            PesoOK(False)

            RaiseEvent PesoNetoUdMin_changed()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The box is overwritten only when its numeric value differs. Text that equals the new weight
    ''' in a different format is left alone, and fewer text writes means fewer round trips through
    ''' TPesoBrutoVisor_TextChanged.
    ''' </summary>
    Private Sub _Logistica_PesoBrutoVisor_changed() Handles _Logistica.PesoBrutoVisor_Changed
        Try

            Dim txt As String
            txt = Format(PesoBrutoVisor, Logistica.FormatoPeso)
            If PesoBrutoVisor - TPesoBrutoVisor.Text.A_Decimal <> 0 Then
                TPesoBrutoVisor.Text = txt
            End If
            lblPesoNeto.Refresh()
            txtPesoBrutoVisor.Refresh()
            RaiseEvent PesoBrutoVisor_changed()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub _Logistica_Tara_changed() Handles _Logistica.Tara_Changed
        Try

            lblTara.Refresh()
            lblPesoNeto.Refresh()
            RaiseEvent Tara_Changed()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub _Logistica_TipoPalet_Changed() Handles _Logistica.TipoPalet_Changed
        RellenaLogistica()
        RaiseEvent TipoPalet_Changed()
    End Sub

    Private Sub _Logistica_TipoCaja_Changed() Handles _Logistica.TipoCaja_Changed
        RellenaLogistica()
        RaiseEvent TipoCaja_Changed()
    End Sub

    ''' <summary>
    ''' Sets default counts for the new record type. CJ gets 1 box and no pallets; CR and CT get 1
    ''' pallet and no boxes; PL gets 1 pallet and keeps the box count. PZ, BQ and every other type
    ''' get no boxes or pallets and one unit. The control is refilled after the counts change.
    ''' </summary>
    Private Sub _Logistica_TipoRegistro_Changed() Handles _Logistica.TipoRegistro_Changed
        Select Case Logistica.TipoRegistro
            Case Is = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ
                Logistica.NumeroCajas = 1
                Logistica.NumeroPalets = 0
            Case Is = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CR, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CT
                Logistica.NumeroCajas = 0
                Logistica.NumeroPalets = 1
            Case Is = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL
                Logistica.NumeroPalets = 1

            Case Is = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PZ, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.BQ
                Logistica.NumeroCajas = 0
                Logistica.NumeroPalets = 0
                Logistica.NumeroUnidadesDato = 1
            Case Else
                Logistica.NumeroCajas = 0
                Logistica.NumeroPalets = 0
                Logistica.NumeroUnidadesDato = 1
        End Select
        RellenaLogistica()
        RaiseEvent TipoRegistro_Changed()
    End Sub

    Private Sub LParte_Click(sender As Object, e As EventArgs) Handles LParte.Click
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub _Logistica_NumeroCajas_Changed() Handles _Logistica.NumeroCajas_Changed
        RellenaLogistica()
        RaiseEvent NumeroCajas_Changed()
    End Sub

    Private Sub _Logistica_NumeroPalets_Changed() Handles _Logistica.NumeroPalets_Changed
        RellenaLogistica()
        RaiseEvent NumeroPalets_Changed()
    End Sub
    ''' <summary>
    ''' Zero straps blanks the label; 3 shows "3 flejes".
    ''' </summary>
    Private Sub _Logistica_NumeroFlejes_Changed() Handles _Logistica.NumeroFlejes_Changed
        If _Logistica.NumeroFlejes = 0 Then
            LNumeroFlejes.Text = ""
        Else
            LNumeroFlejes.Text = Format(_Logistica.NumeroFlejes, "") & " flejes"
        End If
        RaiseEvent NumeroFlejes_Changed()
    End Sub

    ''' <summary>
    ''' Clicking the kg unit label does the same as pressing the weigh button.
    ''' </summary>
    Private Sub lkg_Click(sender As Object, e As EventArgs) Handles lkg.Click
        BPeso.PerformClick()
    End Sub
    Private Sub _Logistica_TaraCaja_Changed() Handles _Logistica.TaraCaja_Changed
        Try

            RellenaLogistica()
            RaiseEvent TaraCaja_Changed()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub _Logistica_TaraPalet_Changed() Handles _Logistica.TaraPalet_Changed
        Try

            RellenaLogistica()
            RaiseEvent TaraPalet_Changed()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub _Logistica_TaraTapa_Changed() Handles _Logistica.TaraTapa_Changed
        Try

            RellenaLogistica()
            RaiseEvent TaraTapa_Changed()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LLNCajas_Click(sender As Object, e As EventArgs) Handles LLNCajas.Click

    End Sub
    ''' <summary>
    ''' Moves focus to the unit count and selects its text for overtyping. It returns False only
    ''' when an exception occurs.
    ''' </summary>
    Public Function Focus_NumeroUnidades() As Boolean
        Try


            CoNPiezas.Focus()
            CoNPiezas.SelectAll()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Focus_NumeroCajas() As Boolean
        Try


            CoNCajas.Focus()
            CoNCajas.SelectAll()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' On a pallet (PL) record the bundle count is the box count; every other type uses the unit
    ''' count.
    ''' </summary>
    Public Function Focus_NumeroBultos() As Boolean
        Try


            Select Case Logistica.TipoRegistro
                Case Is = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL
                    Return Focus_NumeroCajas()
                Case Else
                    Return Focus_NumeroUnidades()
            End Select

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A zero average clears the label; otherwise it is shown with up to four decimals, e.g.
    ''' "P.medio:1.25".
    ''' </summary>
    Private Sub _Logistica_PesoNetoMedio_Changed() Handles _Logistica.PesoNetoUdMedio_Changed
        Try

            If _Logistica.PesoNetoUdMedio = 0 Then
                LPesoNetoMedioPieza.Text = ""
            Else
                LPesoNetoMedioPieza.Text = "P.medio:" & Format(Logistica.PesoNetoUdMedio, "0.####")
            End If
            RaiseEvent PesoNetoUdMedio_changed()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChCalcularUnidades_CheckedChanged(sender As Object, e As EventArgs)
        RellenaLogistica()
    End Sub
    Private Sub _Logistica_NumeroPiezas_Changed() Handles _Logistica.NumeroUnidadesDato_Changed
        Try
            RellenaLogistica()
            RaiseEvent NumeroUnidadesDato_Changed()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub BSetup_Click(sender As Object, e As EventArgs) Handles BSetup.Click
        Try
            ' Opens the scale setup flyout; BOcultarSetup below closes it.
            FlyoutPanel1.ShowBeakForm()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BOcultarSetup_Click(sender As Object, e As EventArgs) Handles BOcultarSetup.Click
        Try
            FlyoutPanel1.HideBeakForm()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The retry count is kept as text in TReintentos and changes only when the input box is
    ''' accepted.
    ''' </summary>
    Private Sub BReintentos_Click(sender As Object, e As EventArgs) Handles BReintentos.Click
        Try
            Dim Reintentos As String = TReintentos.Text
            If SW.Util.StrInputBox("Nº de reintentos", Reintentos, True, False, "", False, False, True, False) Then
                TReintentos.Text = Reintentos
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the delay in milliseconds between retries.
    ''' </summary>
    Private Sub BMilisegundos_Click(sender As Object, e As EventArgs) Handles BMilisegundos.Click
        Try
            Dim Milisegundos As String = TMilisegundosReintento.Text
            If SW.Util.StrInputBox("Tiempo (ms) entre reintentos", Milisegundos, True, False, "", False, False, True, False) Then
                TMilisegundosReintento.Text = Milisegundos
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clicking this label forces a manual refill.
    ''' </summary>
    Private Sub LRellenando_Click(sender As Object, e As EventArgs) Handles LRellenando.Click
        RellenaLogistica()
    End Sub
    ''' <summary>
    ''' The per-unit tare is multiplied by 1000 for display, so 0.035 shows as "35 gr". The destare
    ''' check box is only offered when the tare is nonzero.
    ''' </summary>
    Private Sub _Logistica_TaraUnidad_Changed() Handles _Logistica.TaraUnidad_Changed
        Try
            If _Logistica Is Nothing Then Exit Sub
            Dim tara As Decimal

            tara = _Logistica.TaraUnidad

            LTaraPieza.Text = Format(tara * 1000, "#,###,##0.####") & " gr"

            If tara = 0 Then
                ChDestararUnidades.Visible = False
            Else
                ChDestararUnidades.Visible = True
            End If
            RaiseEvent TaraUnidad_Changed()

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' A zero part line blanks the label; otherwise it is padded to two digits, e.g. 3 gives "L03".
    ''' </summary>
    Private Sub _Logistica_LineaParte_Changed() Handles _Logistica.LineaParte_Changed
        Try

            If _Logistica.LineaParte = 0 Then
                LLineaParte.Text = ""
            Else
                LLineaParte.Text = "L" & Format(_Logistica.LineaParte, "00")
            End If
            RaiseEvent LineaParte_Changed()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Puts the theoretical gross weight into the gross box. Its TextChanged handler then passes
    ''' the value on to _Logistica.PesoBrutoVisor, unless a fill is running.
    ''' </summary>
    Private Sub LPesoFijoBruto_Click(sender As Object, e As EventArgs) Handles LPesoFijoBruto.Click
        Try

            If _Logistica Is Nothing Then Exit Sub
            TPesoBrutoVisor.Text = Format(_Logistica.PesoBrutoVisorTeoricoCalculado, _Logistica.FormatoPeso)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Parameterless handler signatures for the change notifications that this control re-raises to
    ''' its host after mirroring _Logistica.
    ''' </summary>
    Public Delegate Sub CodArticulo_ChangedEventHandler()
    Public Delegate Sub EsPesoFijo_ChangedEventHandler()
    Public Delegate Sub LineaParte_ChangedEventHandler()
    Public Delegate Sub NumeroCajas_ChangedEventHandler()
    Public Delegate Sub NumeroFlejes_ChangedEventHandler()
    Public Delegate Sub NumeroPalets_ChangedEventHandler()
    Public Delegate Sub NumeroUnidadesDato_ChangedEventHandler()
    Public Delegate Sub Parte_ChangedEventHandler()
    Public Delegate Sub PesoBrutoVisor_changedEventHandler()
    Public Delegate Sub PesoNetoUdMax_changedEventHandler()
    Public Delegate Sub PesoNetoUdMedio_changedEventHandler()
    Public Delegate Sub PesoNetoUdMin_changedEventHandler()
    Public Delegate Sub TaraCaja_ChangedEventHandler()
    Public Delegate Sub TaraPalet_ChangedEventHandler()
    Public Delegate Sub TaraTapa_ChangedEventHandler()
    Public Delegate Sub TaraUnidad_ChangedEventHandler()
    Public Delegate Sub Tara_ChangedEventHandler()
    Public Delegate Sub TipoCaja_ChangedEventHandler()
    Public Delegate Sub TipoPalet_ChangedEventHandler()
    Public Delegate Sub TipoRegistro_ChangedEventHandler()

End Class
