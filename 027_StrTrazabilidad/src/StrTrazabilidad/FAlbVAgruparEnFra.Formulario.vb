' Code-behind for a form that gathers options and a list of delivery notes before invoicing. Its
' Load handler fills the option combos and sets defaults from configuration parameters, raising
' _Iniciando while it does so. The close handlers block closing while the lower list still holds
' entries, and can end the whole process. F5 rebuilds the list through RehacerLista, and the
' radio-button handlers show or hide the controls that belong to each option.
Imports CalriRia
Imports StrExtensiones
Imports SW.Util
Namespace StrTrazabilidad
Partial Friend Class FAlbVAgruparEnFra
    Inherits System.Windows.Forms.Form


    Private Sub FAlbVAgruparEnFra_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' The _FormActivado flag makes the form maximize only on its first activation; later activations
            ' keep whatever window state the user has set.
            If _FormActivado = False Then
                _FormActivado = True
                WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            ' Every handler here catches its own exceptions and reports them through MostrarError,
            ' so a failure shows a message instead of reaching the message loop.
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FAlbVAgruparEnFra_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The End statement stops the whole application at once when _FinalizarAlCerrar is
            ' set, not just this form.
            If _FinalizarAlCerrar Then End
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FAlbVAgruparEnFra_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closing is cancelled only when LALB holds more than two items. For example, three
            ' items bring up the message and keep the form open, while zero to two items let it
            ' close.
            If LALB.Items.Count > 2 Then
                MsgBox("Quedan albaranes en la lista de abajo. Súbalos para salir")
                e.Cancel = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FAlbVAgruparEnFra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    ' The form gets F5 from focused child controls only when KeyPreview is set;
                    ' any error during the refresh is shown to the user.
                    RehacerLista()
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FAlbVAgruparEnFra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaConf_0)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaConf_1)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaEntrega)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCliente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoFact)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaEntrega)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TDivisa)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TAgente)

            CoEsPe.Items.Add("Todos")
            CoEsPe.Items.Add("Sin marcar")
            CoEsPe.Items.Add("Marcados")
            If _ST.Core.ParametroConfiguracion("FraVAlbSinMarcar").A_Integer <> 0 Then CoEsPe.SelectedIndex = 1 Else CoEsPe.SelectedIndex = 0

            ' These parameters only ever move a control away from its designer default. When the
            ' parameter is false, the control keeps that default.
            If _ST.Core.ParametroConfiguracion("FraVAlbFechaCierre").A_Boolean Then OFecha_1.Checked = True

            If _ST.Core.ParametroConfiguracion("FraVFacturarAlbVCero").A_Boolean Then ChAlbaranesCero.Checked = False

            TSerieAlb.Text = _ST.Core.ParametroConfiguracion("FraVSerieAlbV")
            ChDescripcionLineas.Checked = _ST.Core.ParametroConfiguracion("FraVDescripLin").A_Boolean

            CoAbonos.Items.Add("Todos")
            CoAbonos.Items.Add("Sólo positivos")
            CoAbonos.Items.Add("Sólo negativos")
            CoAbonos.SelectedIndex = 0

            ' _Iniciando stays True from here to the end of the setup, while the delegation combo
            ' is filled and its text assigned.
            _Iniciando = True
            _ST.Core.Empresa.Delegaciones.WinRellenaCombo(CoDelegacion, "")
            CoDelegacion.Text = _ST.Core.Sistema.Empresa.Delegacion

            ' For one company code combined with delegation "0", the centre field is preset to
            ' "_".
            If _ST.Core.Sistema.Empresa.Codigo = "SUME" And _ST.Core.Sistema.Empresa.Delegacion = "0" Then TCentro.Text = "_"

            TSerie.Text = _ST.Core.ParametroConfiguracion("FraVentasSerie")
            ' An empty FraVentasSerie parameter falls back to the series "MM".
            If TSerie.Text = "" Then TSerie.Text = "MM"

            ' The invoice date starts as today in short date format ("d"). The combo then receives
            ' two placeholders: index 0 is "{FECHA_ENTREGA}" and index 1 is "{FECHA_CIERRE}". A
            ' parameter of "1", "-1" or "ENTREGA" selects index 0, and "2" or "CIERRE" selects
            ' index 1. Any other value keeps today's date.
            CoFechaFra.Text = Format(_ST.Core.DimeFecha(False), "d")
            CoFechaFra.Items.Add("{FECHA_ENTREGA}")
            CoFechaFra.Items.Add("{FECHA_CIERRE}")
            Select Case _ST.Core.ParametroConfiguracion("FraVFechaDelAlbaran")
                Case "1", "-1", "ENTREGA"
                    CoFechaFra.SelectedIndex = 0
                Case "2", "CIERRE"
                    CoFechaFra.SelectedIndex = 1
            End Select

            TTipoTercero.Text = _ST.Empresa.TipoClienteDefecto()
            ' When conforming is mandatory, the checkbox is forced on and disabled so the user
            ' cannot clear it.
            If _ST.Core.ParametroConfiguracion("ObligatorioConformar").A_Integer <> 0 Then
                ChConformados.Checked = True
                ChConformados.Enabled = False
            End If

            CoRectificativas.Items.Add("Normales")
            CoRectificativas.Items.Add("Rectificativas")
            CoRectificativas.Items.Add("Todas")
            ' The rectification filter starts on "Normales", the first of its three items.
            CoRectificativas.SelectedIndex = 0

            If _ST.Core.ParametroConfiguracion("PoderExportarSinPrecio").A_Integer <> 0 Then
                ChComprobarPreciosCero.Checked = False
            End If

            _Iniciando = False

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BCerrar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Shift, Ctrl and Alt occupy the Keys bits &H10000, &H20000 and &H40000, so integer
            ' division by &H10000 is nonzero whenever any of them is held. For example, Ctrl alone
            ' gives 2. In that case the last SQL kept in _UltimaSql is passed to DimeUltimaSQL,
            ' and any error is silently ignored.
            Select Case Control.ModifierKeys \ &H10000
                Case Is <> 0
                    Call DimeUltimaSQL(_UltimaSql)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BFechaFra_Click(sender As Object, e As EventArgs) Handles BFechaFra.Click
        Try
            Dim Fecha As String = ""
            MostrarCalendario(Nothing, Fecha)
            ' An empty result means no date was picked, so the combo keeps its current text.
            If Fecha <> "" Then CoFechaFra.Text = Fecha

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFechaEntrega_Click(sender As Object, e As EventArgs) Handles BFechaEntrega.Click
        Dim Fecha As String = ""
        ' The entry-date textbox is passed to the calendar as its target.
        MostrarCalendario(TFechaEntrega, Fecha)
    End Sub

    Private Sub TSerie_Enter(sender As Object, e As EventArgs) Handles TSerie.Enter
        ' Selecting all on entry lets typed text replace the whole series code.
        TSerie.SelectAll()
    End Sub

    ''' <summary>
    ''' These handlers do not test Checked, so each one runs both when its option is selected and
    ''' when it is cleared. Across the group, only option 1 shows ChKg and ChRefAlbaran, only option
    ''' 0 shows ChDetalles, and options 2 and 3 hide all three.
    ''' </summary>
    Private Sub OLineas_0_CheckedChanged(sender As Object, e As EventArgs) Handles OLineas_0.CheckedChanged
        Try
            ChRefAlbaran.Visible = False
            ChKg.Visible = False
            ChDetalles.Visible = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OLineas_3_CheckedChanged(sender As Object, e As EventArgs) Handles OLineas_3.CheckedChanged
        Try
            ChRefAlbaran.Visible = False
            ChKg.Visible = False
            ChDetalles.Visible = False
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OLineas_1_CheckedChanged(sender As Object, e As EventArgs) Handles OLineas_1.CheckedChanged
        Try
            ChKg.Visible = True
            ChDetalles.Visible = False
            ChRefAlbaran.Visible = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OLineas_2_CheckedChanged(sender As Object, e As EventArgs) Handles OLineas_2.CheckedChanged
        Try
            ChRefAlbaran.Visible = False
            ChKg.Visible = False
            ChDetalles.Visible = False
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OCliente_0_CheckedChanged(sender As Object, e As EventArgs) Handles OCliente_0.CheckedChanged
        Try
            ChCentroDado.Visible = False
            TCentro.Visible = True
            ' Options 0 and 1 both force the OOrden_1 ordering. Only option 0 keeps the centre
            ' field visible.
            OOrden_1.Checked = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OCliente_1_CheckedChanged(sender As Object, e As EventArgs) Handles OCliente_1.CheckedChanged
        Try
            ChCentroDado.Visible = False
            TCentro.Visible = False
            OOrden_1.Checked = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OCliente_2_CheckedChanged(sender As Object, e As EventArgs) Handles OCliente_2.CheckedChanged
        Try
            TCentro.Visible = False
            ChCentroDado.Visible = True
            ' With option 2, the centre field becomes visible only if ChCentroDado is already
            ' checked.
            If ChCentroDado.Checked Then TCentro.Visible = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


End Class
End Namespace
