' Handles the operations form's buttons, option checks and lifecycle events. Each button handler
' opens one screen or operation from the core, StrT or StrProduccion objects. The option checks
' show or hide tabs, panels and buttons. Three pieces of shared state tie the parts together. The
' _FrmActivado flag is set on the first Activated event, and MostrarDatosSac does nothing until it
' is set. FormClosing saves the check states through SW.Form.Posicion.Guardar as three parallel
' arrays under the key "OP". Several handlers refuse to run when TipoTransformacion is "AUX" by
' throwing an exception that their own Catch turns into an error message.
Imports SW.Tipos
Imports StrTrazabilidad.ModGlobal

Namespace StrTrazabilidad
Partial Public Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FUNCIONES INTERNAS"

    Private Function RellenaPie() As Boolean
        Try

            TimerHora.Interval = 1000
            TimerHora.Enabled = True
            TimerHora.Start()

            LEmpresa.Text = _core.Sistema.Empresa.Codigo
            LDelegacion.Text = _core.Sistema.Empresa.Delegacion
            LUsuario.Text = _core.Identificacion.Usuario.Codigo & "(" & My.User.Name & ")"
            LPerfil.Text = _core.Identificacion.Perfil
            LPuesto.Text = _core.Puesto & "(" & My.Computer.Name & ")"

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

#End Region

#Region "EVENTOS MENUS"

#Region "RECEPCION MATERIAS PRIMAS"
    ''' <summary>
    ''' In handlers wrapped like this, any exception from the opened screen goes to
    ''' Util.MostrarError. In handlers without a Try block, an exception leaves the event handler.
    ''' </summary>
    Private Sub BValidacionEncolado_Click(sender As System.Object, e As System.EventArgs) Handles BValidacionEncolado.Click
        Try
            _core.Empresa.Operaciones.WinPantallaValidarEncolado()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "EXPEDICION PRODUCTO TERMINADO"
    Private Sub BExpedicionesLector_Click(sender As System.Object, e As System.EventArgs) Handles BExpedicionesLector.Click
        Try
            ' BInventario, BAlmacenMov and BAlmacenAgruparCajas make this same call with the same
            ' arguments, so all four buttons open the same reader screen.
            _core.Empresa.Operaciones.WinPantallaOpLector("", False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpediciones_Click(sender As System.Object, e As System.EventArgs) Handles BPantallaGeneralExpediciones.Click
        Dim _frm As System.Windows.Forms.Form = Nothing
        ' A form variable set to Nothing is passed in. Nothing here reads it afterwards, whatever
        ' PantallaLista does with it.
        StrT.Doc.AlbV.Expediciones.PantallaLista(_frm)
    End Sub
    Private Sub BRecepcionarDevolucionCliente_Click(sender As System.Object, e As System.EventArgs) Handles BRecepcionarDevolucionCliente.Click
        Try
            StrT.Operaciones.PantallaDevoluciones()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "ALMACEN"
    Private Sub BAlmacenAgruparPalets_Click(sender As System.Object, e As System.EventArgs) Handles BAlmacenAgruparPalets.Click
        Try
            _core.Empresa.Operaciones.WinPantallaReagrupaciones()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDividir_Click(sender As System.Object, e As System.EventArgs) Handles BDividir.Click
        Try
            ' In "AUX" transformation mode the thrown exception is caught just below and shown as
            ' "No implementado", so the split screen never opens. BRecepcion and BCYE_MP use the
            ' same guard.
            If _core.TipoTransformacion = "AUX" Then Throw New Exception("No implementado")

            ' BCuarteo calls DividirElementos with the same first argument but True as the second.
            StrTrazabilidad.StrT.Operaciones.DividirElementos("", False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BConsultaStock_Click(sender As System.Object, e As System.EventArgs) Handles BConsultaStock.Click
        Try
            Dim f As System.Windows.Forms.Form = Nothing
            StrT.Datos.Almacen.PantallaLista(f, "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BInventario_Click(sender As System.Object, e As System.EventArgs) Handles BInventario.Click
        _ST.Core.Empresa.Operaciones.WinPantallaOpLector("", False)
    End Sub

    Private Sub BAlmacenMov_Click(sender As System.Object, e As System.EventArgs) Handles BAlmacenMov.Click
        _ST.Core.Empresa.Operaciones.WinPantallaOpLector("", False)
    End Sub

    Private Sub BAlmacenAgruparCajas_Click(sender As System.Object, e As System.EventArgs) Handles BAlmacenAgruparCajas.Click
        _ST.Core.Empresa.Operaciones.WinPantallaOpLector("", False)
    End Sub

    Private Sub BRecepcion_Click(sender As System.Object, e As System.EventArgs) Handles BRecepcion.Click
        Try
            If _core.TipoTransformacion = "AUX" Then Throw New Exception("No implementado")

            StrT.Operaciones.Recepcion()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDesglosarRecepcion_Click(sender As System.Object, e As System.EventArgs) Handles BDesglosarRecepcion.Click
        Try
            StrT.Operaciones.DesgloseRecepcion()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpDevolucionProveedor_Click(sender As System.Object, e As System.EventArgs) Handles BExpDevolucionProveedor.Click
        Try
            ' The dialog is disposed explicitly because a form shown with ShowDialog is not
            ' disposed when it closes. BRecepcionDeposito repeats this pattern with the
            ' AlbVDeposito type.
            Dim f As New XF_Devolucion(XF_Devolucion.TiposDevoluciones.AlbC)
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRecepcionDeposito_Click(sender As System.Object, e As System.EventArgs) Handles BRecepcionDeposito.Click
        Try
            Dim f As New XF_Devolucion(XF_Devolucion.TiposDevoluciones.AlbVDeposito)
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "PRODUCCION"
    Private Sub BTransformacionMP_Click(sender As System.Object, e As System.EventArgs) Handles BCYE_MP.Click
        Try
            If _core.TipoTransformacion = "AUX" Then Throw New Exception("No implementado")

            ' The entry form gets the shared StrProduccion instance from the _ST object. It is
            ' modal, so the handler waits here until the form is closed and then disposes it.
            Dim _f As New StrProduccion.FEntradaTransformacion(_ST.StrProduccion)
            _f.ShowDialog()
            _f.Dispose()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespieceEtiPiezas_Click(sender As System.Object, e As System.EventArgs) Handles BDespiecePZ.Click
        Try

            ' Index 1 opens the encolado screen. Every other index, including 0 and -1 when
            ' nothing is selected, opens the parts screen with empty lot, product and piece
            ' values.
            Select Case CoDesPzDefecto.SelectedIndex
                Case 1
                    _ST.StrProduccion.WinPantallaEncoladoBizerba()
                Case Else
                    Dim _lote As String = ""
                    Dim _codProducto As String = ""
                    Dim _idPieza As String = ""
                    StrT.Datos.Produccion.PantallaPiezas(_lote, _codProducto, _idPieza)
            End Select

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BDespiecePT_Click(sender As System.Object, e As System.EventArgs) Handles BDespiecePT.Click
        Try

            'entrada productos terminados
            Dim _ot As New Operaciones.Produccion.TiposPesaje
            ' Only this weighing type differs between this handler and BPT_PaletMonolote,
            ' BPT_PaletMultilote and BDespojosPT. All four pass the same empty lot, expiry,
            ' location and delegation values.
            _ot = Operaciones.Produccion.TiposPesaje.Generica
            Dim _lote As String = ""
            Dim _fCad As String = ""
            Dim _ubicacion As String = ""
            Dim _delegacion As String = ""
            StrT.Operaciones.Produccion.Iniciar(_ot, _lote, _fCad, _ubicacion, _delegacion, "", Nothing, "", "", False, "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BAlbCLista_Click(sender As System.Object, e As System.EventArgs) Handles BAlbCLista.Click
        ' BPedCLista opens the same list with "P" instead of "A". That letter is the only
        ' difference between the two buttons.
        StrT.Doc.AlbC.PantallaLista(Nothing, "A", "")
    End Sub
#End Region
#Region "CONSULTAS"
    Private Sub BRolCompras_Click(sender As System.Object, e As System.EventArgs) Handles BRolCompras.Click
        Try
            Dim f As System.Windows.Forms.Form = Nothing
            ' Only the record type is set here. The other arguments are empty strings, False or
            ' zeros. BRolMP, BRolPT and BRolVentas repeat the call with Transformado, Producido
            ' and Vendido.
            StrT.Doc.Elementos.PantallaLista(f, FElementosLista.tiposRegistros.Recepcion, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BEscandallo_Click(sender As System.Object, e As System.EventArgs) Handles BEscandallo.Click
        Try
            StrT.Datos.Produccion.PantallaEscandallos(Nothing, "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BRolMP_Click(sender As System.Object, e As System.EventArgs) Handles BRolMP.Click
        Try
            Dim f As System.Windows.Forms.Form = Nothing
            StrT.Doc.Elementos.PantallaLista(f, FElementosLista.tiposRegistros.Transformado, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BRolPT_Click(sender As System.Object, e As System.EventArgs) Handles BRolPT.Click
        Try
            Dim f As System.Windows.Forms.Form = Nothing

            StrT.Doc.Elementos.PantallaLista(f, FElementosLista.tiposRegistros.Producido, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BAlbVLista_Click(sender As System.Object, e As System.EventArgs) Handles BAlbVLista.Click
        Try
            ' The form passes itself as the owner. The True flag and the four empty strings are
            ' the same on every call from this form.
            StrT.Doc.AlbV.MostrarLista(True, Me, "", "", "", "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BRolVentas_Click(sender As System.Object, e As System.EventArgs) Handles BRolVentas.Click
        Try
            Dim _frm As System.Windows.Forms.Form = Nothing
            StrT.Doc.Elementos.PantallaLista(_frm, FElementosLista.tiposRegistros.Vendido, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "CYE"
    Private Sub BPlanificacionCYE_Click(sender As System.Object, e As System.EventArgs) Handles BCYE_PlanMP.Click

        ' MdiParent is Nothing when this form is not an MDI child, and the planning screen then
        ' receives Nothing.
        _ST.StrProduccion.WinPantallaPlanMateriaPrima(Me.MdiParent)

    End Sub
    Private Sub BDespojosEtiquetasIdentificacion_Click(sender As System.Object, e As System.EventArgs) Handles BDespojosEtiquetasIdentificacion.Click

        _core.Empresa.MatV.WinPantallaEtiquetasLoteDespojos()

    End Sub
    Private Sub BMatVCrotales_Click(sender As System.Object, e As System.EventArgs) Handles BMatVCrotales.Click

        StrT.Doc.MatV.Operaciones.PantallaRegistroOrden()

    End Sub

    Private Sub BMatVClasificacion_Click(sender As System.Object, e As System.EventArgs) Handles BMatVClasificacion.Click
        Dim _frm As System.Windows.Forms.Form = Nothing
        StrT.Doc.MatV.Clasificacion.PantallaClasificacion(_frm)

    End Sub
#End Region

#End Region

#Region "FORMULARIO"

    Private Sub BRecReclasificar_Click(sender As System.Object, e As System.EventArgs) Handles BRecReclasificar.Click
        StrT.Operaciones.PantallaReclasificarRecepcion("")
    End Sub

    Private Sub BReetiquetadoCajasE2_Click_1(sender As System.Object, e As System.EventArgs) Handles BReetiquetadoCajasE2.Click
        Try
            _core.Empresa.Operaciones.WinPantallaEtiquetarCajasE2()
        Catch ex As Exception
            Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub BDuplicarEtiquetas_Click(sender As System.Object, e As System.EventArgs) Handles BDuplicarEtiquetas.Click
        Try
            Dim FO As New FOpDuplicarEtiquetas
            FO.ShowDialog()
            FO.Dispose()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BAumentarPesada_Click(sender As System.Object, e As System.EventArgs) Handles BAumentarPesada.Click
        ' This runs without a Try block, so an exception raised by the screen is not shown through
        ' Util.MostrarError.
        StrT.Operaciones.PantallaAumentarPesada()
    End Sub

    Private Sub BProbarBascula_Click(sender As System.Object, e As System.EventArgs) Handles BProbarBascula.Click
        Try
            Dim _frm As New CalriRia.FrmVisor(_ST.Core)
            _frm.ShowDialog()
            _frm.Dispose()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BVariosRistraEtiGenerica_Click(sender As System.Object, e As System.EventArgs) Handles BVariosRistraEtiGenerica.Click
        ' BMatVEti runs this same generic label run, so both buttons do the same thing.
        _ST.Core.Empresa.Etiquetas.SacarRistraGenerica()
    End Sub

    Private Sub BDespieceAsignarOperario_Click(sender As System.Object, e As System.EventArgs) Handles BDesMpAsignarOperario.Click
        Try
            Dim _fA As New FIdEscanear
            ' The operation type is AsignarOperario, followed by the fixed strings ELEM_RECEPCION,
            ' COD_PERSONAL and ID. The screen object is not disposed here.
            _fA.MostrarPantalla(FIdEscanear.TiposOperacion.AsignarOperario, "ELEM_RECEPCION", "COD_PERSONAL", "ID")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespieceET_Click(sender As System.Object, e As System.EventArgs) Handles BDespieceMP.Click
        Try
            ' The default-entry combo is also checked. Convert.ToString turns an empty EditValue
            ' (Nothing) into an empty string, so a blank combo does not trip the guard.
            If _core.TipoTransformacion = "AUX" OrElse Convert.ToString(CoDesMpDefecto.EditValue) = "AUX" Then Throw New Exception("No implementado")

            ' The indexes match three buttons: 0 behaves like BMP_Parcial, 1 like BMP_Completo and
            ' 2 like BMP_Palets. Index -1 (no selection) or any higher value only shows the
            ' message asking for a default in the OPCIONES tab.
            Select Case CoDesMpDefecto.SelectedIndex
                Case 0
                    StrT.Operaciones.EntradaTransformacion.IniciarCanales(Nothing)
                Case 1
                    StrT.Operaciones.EntradaTransformacion.Iniciar(0, False, "", Me.MdiParent, "")
                Case 2
                    StrT.Operaciones.EntradaTransformacion.PantallaEntradaTransformacionPalets()

                Case Else
                    MsgBox("Defina el tipo de entrada a transformación en la pestaña OPCIONES")

            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespieceETAlternativo_Click(sender As System.Object, e As System.EventArgs)
        Try

            ' The choice comes from the TipoEntrTransf configuration value rather than the combo.
            ' Only "2" starts the complete entry, with no parent form. Any other value, including
            ' an empty one, starts the carcass entry.
            Dim _pte As String = _ST.Core.ParametroConfiguracion("TipoEntrTransf")
            Select Case _pte
                Case "2"
                    StrT.Operaciones.EntradaTransformacion.Iniciar(0, False, "", Nothing, "")
                Case Else
                    StrT.Operaciones.EntradaTransformacion.IniciarCanales(Nothing)
            End Select

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFoss_Click(sender As System.Object, e As System.EventArgs) Handles BFoss.Click
        StrT.Operaciones.Produccion.IniciarPantallaFoss()
    End Sub

    Private Sub BDespieceGenerarProductoDesdeEan13_Click(sender As System.Object, e As System.EventArgs) Handles BDespieceGenerarProductoDesdeEan13.Click
        StrT.Operaciones.PantallaGenerarProductoTerminadoDesdeEan13()
    End Sub
    Private Sub BEncoladoVentaExterna_Click(sender As System.Object, e As System.EventArgs) Handles BEncoladoVentaExterna.Click
        Try

            _ST.StrProduccion.WinPantallaEncoladoBizerba()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "MODULO GESTION SANITARIA"

    Private Sub BSGA_Declarar_Click(sender As Object, e As EventArgs) Handles BSGA_DeclararEntrada.Click
        Try
            ' Only the "KJ" value of TipoSGA opens the scan screen. Any other value makes the
            ' click do nothing, with no message.
            If _ST.Core.ParametroConfiguracion("TipoSGA") = "KJ" Then
                Dim _fI As New FIdEscanear
                _fI.MostrarPantalla(FIdEscanear.TiposOperacion.EntradaEnAlmacenKj, "", "", "")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

    Private Sub BMP_Palets_Click(sender As Object, e As EventArgs) Handles BMP_Palets.Click
        StrT.Operaciones.EntradaTransformacion.PantallaEntradaTransformacionPalets()
    End Sub

    Private Sub BMP_Parcial_Click(sender As Object, e As EventArgs) Handles BMP_Parcial.Click
        StrT.Operaciones.EntradaTransformacion.IniciarCanales(Nothing)
    End Sub

    Private Sub BMP_Completo_Click(sender As Object, e As EventArgs) Handles BMP_Completo.Click
        StrT.Operaciones.EntradaTransformacion.Iniciar(0, False, "", Me.MdiParent, "")
    End Sub

    Private Sub BPT_PaletMonolote_Click(sender As Object, e As EventArgs) Handles BPT_PaletMonolote.Click
        'entrada productos terminados
        Dim _ot As New Operaciones.Produccion.TiposPesaje
        ' Same call as BDespiecePT except that the weighing type is PaletMonolote.
        ' BPT_PaletMultilote differs only by PaletMultilote.
        _ot = Operaciones.Produccion.TiposPesaje.PaletMonolote
        Dim _lote As String = ""
        Dim _fCad As String = ""
        Dim _ubicacion As String = ""
        Dim _delegacion As String = ""
        StrT.Operaciones.Produccion.Iniciar(_ot, _lote, _fCad, _ubicacion, _delegacion, "", Nothing, "", "", False, "")
    End Sub

    Private Sub BPT_PaletMultilote_Click(sender As Object, e As EventArgs) Handles BPT_PaletMultilote.Click
        'entrada productos terminados
        Dim _ot As New Operaciones.Produccion.TiposPesaje
        _ot = Operaciones.Produccion.TiposPesaje.PaletMultilote
        Dim _lote As String = ""
        Dim _fCad As String = ""
        Dim _ubicacion As String = ""
        Dim _delegacion As String = ""
        StrT.Operaciones.Produccion.Iniciar(_ot, _lote, _fCad, _ubicacion, _delegacion, "", Nothing, "", "", False, "")
    End Sub

    Private Sub ChVerPlanificacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerPlanificacion.CheckedChanged
        Try
            Dim _valor As Boolean = ChVerPlanificacion.Checked

            ' In "AUX" mode only the purchases planning panel follows the check, and the other
            ' three stay hidden whatever its state. Any exception here is discarded without a
            ' message.
            If _ST.Core.TipoTransformacion = "AUX" Then
                PanelPlanificacionCompras.Visible = _valor
                PanelPlanificacionMatV.Visible = False
                PanelPlanificacionDespiece.Visible = False
                PanelPlanificacionCYE.Visible = False
            Else
                PanelPlanificacionCompras.Visible = _valor
                PanelPlanificacionMatV.Visible = _valor
                PanelPlanificacionDespiece.Visible = _valor
                PanelPlanificacionCYE.Visible = _valor
            End If


        Catch : End Try
    End Sub

    Private Sub ChVerRecepcion_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerRecepcion.CheckedChanged
        ' The Recepción tab follows this check alone. No other control and no mode check affects
        ' it here.
        XtraTabPageRecepcion.PageVisible = ChVerRecepcion.Checked
    End Sub

    Private Sub ChVerSacrificio_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerSacrificio.CheckedChanged
        MostrarDatosSac()
    End Sub

    ''' <summary>
    ''' Returns True without touching any control until the first Activated event has set
    ''' _FrmActivado. That handler then calls it once, so the layout matches the restored checks.
    ''' </summary>
    Private Function MostrarDatosSac() As Boolean
        If Not _FrmActivado Then Return True

        Dim _mostrar As Boolean = ChVerSacrificio.Checked
        XtraTabPageSacrificio.PageVisible = _mostrar
        ' Disabling the panel also disables the checks inside it. The Enabled test on ChSacVacuno
        ' below then reads False, so unticking ChVerSacrificio hides the cattle page even if
        ' ChSacVacuno stays ticked.
        PanelChecksSacrificio.Visible = _mostrar
        PanelChecksSacrificio.Enabled = _mostrar

        ' Both conditions must hold. For example, ChSacVacuno ticked inside a disabled panel gives
        ' False, which hides the cattle tab and its three sub-checks.
        Dim _vacuno As Boolean = ChSacVacuno.Checked And ChSacVacuno.Enabled
        XtraTabPageSacVacuno.PageVisible = _vacuno
        ChSacVacunoCrotales.Visible = _vacuno
        ChSacVacunoClasificacion.Visible = _vacuno
        ChSacVacunoDespojos.Visible = _vacuno
        ChSacVacunoCrotales.Enabled = _vacuno
        ChSacVacunoClasificacion.Enabled = _vacuno
        ChSacVacunoDespojos.Enabled = _vacuno

        ' The panel and the label button BMatVEti both show when either classification or ear-tags
        ' is on. The ear-tag and classification buttons each follow only their own value.
        PanelSacVacuno.Visible = VerSacVacunoClasificacion Or VerSacVacunoCrotales
        BMatVCrotales.Visible = VerSacVacunoCrotales

        BMatVEti.Visible = VerSacVacunoClasificacion Or VerSacVacunoCrotales
        BMatVClasificacion.Visible = VerSacVacunoClasificacion


        PanelSacVacunoDespojos.Visible = VerSacVacunoDespojos


        ' The pig tab follows only its own check. Unlike the cattle tab, it is not gated by
        ' ChVerSacrificio or by Enabled.
        XtraTabPageSacPorcino.PageVisible = ChSacPorcino.Checked

        Return True
    End Function

    Private Sub ChVerTransformacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerTransformacion.CheckedChanged
        XtraTabPageDespiece.PageVisible = ChVerTransformacion.Checked
        PanelChecksTransformacion.Visible = ChVerTransformacion.Checked
    End Sub

    Private Sub ChVerCYE_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerCYE.CheckedChanged
        XtraTabPageCYE.PageVisible = ChVerCYE.Checked
    End Sub

    Private Sub ChVerAlmacen_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerAlmacen.CheckedChanged
        XtraTabPageAlmacen.PageVisible = ChVerAlmacen.Checked
    End Sub

    Private Sub ChVerExpediciones_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerExpediciones.CheckedChanged
        XtraTabPageExpediciones.PageVisible = ChVerExpediciones.Checked
    End Sub

    Private Sub BTabAnterior_Click(sender As Object, e As EventArgs) Handles BTabAnterior.Click
        PaginaAnterior()
    End Sub

    Private Sub BTabSiguiente_Click(sender As Object, e As EventArgs) Handles BTabSiguiente.Click
        PaginaSiguiente()
    End Sub

    ''' <summary>
    ''' Moves the tab control to the previous page through the DorraLor helper, then focuses the tab
    ''' control before calling MandarTab, the same order BTab_Click uses. The result is the helper's
    ''' return value, or False if any step throws.
    ''' </summary>
    Private Function PaginaAnterior() As Boolean
        Try
            Dim _v As Boolean = DorraLor.__XtraTab.__PaginaAnterior(XtraTabC)
            XtraTabC.Focus()
            MandarTab()

            Return _v
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The forward counterpart of PaginaAnterior, with the same focus-then-MandarTab order and
    ''' False on any exception.
    ''' </summary>
    Private Function PaginaSiguiente() As Boolean
        Try
            Dim _v As Boolean = DorraLor.__XtraTab.__PaginaSiguiente(XtraTabC)
            XtraTabC.Focus()
            MandarTab()

            Return _v
        Catch
            Return False
        End Try
    End Function

    Private Sub FrmOperaciones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            '<VISIBLES>
            GenerarEventosVisualizacionInfo(True) 'Guardado de la información de VISIBLES

            'POSICION
            Dim _cs As Control() = {
                ChVerPlanificacion, ChVerRecepcion, ChVerSacrificio, ChVerTransformacion, ChVerCYE,
                ChVerAlmacen, ChVerExpediciones}

            ' Each call's result replaces the array, and _p and _v are grown in the same groups.
            ' The three arrays must stay index-aligned: entry i of _cs is saved using property
            ' _p(i) and value _v(i).
            _cs = _cs.STR_IncrementarArray({ChSacVacuno, ChSacVacunoClasificacion, ChSacVacunoCrotales, ChSacVacunoDespojos})

            _cs = _cs.STR_IncrementarArray({ChSacPorcino})

            _cs = _cs.STR_IncrementarArray({TDesNombre, ChDesProcesosPrevios, ChDesMP, ChDesPZ, ChDesPT})

            _cs = _cs.STR_IncrementarArray({CoDesMpDefecto, ChDesMP_Parcial, ChDesMP_Completo, ChDesMP_Palets, ChDesMpAsignarOperario})

            ' There are 22 entries in total (7+4+1+5+5). For example, index 12 pairs TDesNombre
            ' with "Text" and its text, and index 17 pairs CoDesMpDefecto with "EditValue". A new
            ' control must be added at the same position in all three arrays.
            Dim _p As String() = {"Checked", "Checked", "Checked", "Checked", "Checked",
                                  "Checked", "Checked"}

            _p = _p.STR_IncrementarArray({"Checked", "Checked", "Checked", "Checked"})

            _p = _p.STR_IncrementarArray({"Checked"})

            _p = _p.STR_IncrementarArray({"Text", "Checked", "Checked", "Checked", "Checked"})

            _p = _p.STR_IncrementarArray({"EditValue", "Checked", "Checked", "Checked", "Checked"})

            Dim _v As Object() = {ChVerPlanificacion.Checked, ChVerRecepcion.Checked, ChVerSacrificio.Checked, ChVerTransformacion.Checked, ChVerCYE.Checked,
                                  ChVerAlmacen.Checked, ChVerExpediciones.Checked}

            _v = _v.STR_IncrementarArray({ChSacVacuno.Checked, ChSacVacunoClasificacion.Checked, ChSacVacunoCrotales.Checked, ChSacVacunoDespojos.Checked})

            _v = _v.STR_IncrementarArray({ChSacPorcino.Checked})

            _v = _v.STR_IncrementarArray({TDesNombre.Text, ChDesProcesosPrevios.Checked, ChDesMP.Checked, ChDesPZ.Checked, ChDesPT.Checked})

            _v = _v.STR_IncrementarArray({CoDesMpDefecto.EditValue, ChDesMP_Parcial.Checked, ChDesMP_Completo.Checked, ChDesMP_Palets.Checked, ChDesMpAsignarOperario.Checked})

            ' The states are stored under the key "OP" together with the form itself. The True
            ' argument is passed as is.
            SW.Form.Posicion.Guardar(Me, "OP", True, _cs, _p, _v)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus. The flag limits the MostrarDatosSac call
    ''' to the first activation, and any exception there is discarded.
    ''' </summary>
    Private Sub FrmOperaciones_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If Not _FrmActivado Then
                _FrmActivado = True

                MostrarDatosSac()
            End If
        Catch
        End Try
    End Sub

    Private Sub BCuarteo_Click(sender As Object, e As EventArgs) Handles BCuarteo.Click
        ' The second argument is True here, while BDividir passes False. There is no AUX check and
        ' no Try block on this path.
        StrT.Operaciones.DividirElementos("", True)
    End Sub

    Private Sub BPedCLista_Click(sender As Object, e As EventArgs) Handles BPedCLista.Click
        StrT.Doc.AlbC.PantallaLista(Nothing, "P", "")
    End Sub
#Region "BOTONES SIN EVENTO"
    Private Sub BMatVPartidas_Click(sender As Object, e As EventArgs) Handles BMatVPartidas.Click
        Try
            StrT.Doc.MatV.Partidas.PantallaLista(Me.MdiParent)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BSacInfoGanaderos_Click(sender As Object, e As EventArgs) Handles BSacInfoGanaderos.Click
        Try
            StrT.Doc.MatV.PantallaInfoGanaderos()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespojosPZ_Click(sender As Object, e As EventArgs) Handles BDespojosPZ.Click
        Try
            StrT.Datos.Produccion.PantallaPiezas("", "", "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespojosPT_Click(sender As Object, e As EventArgs) Handles BDespojosPT.Click
        Try
            StrT.Operaciones.Produccion.Iniciar(Operaciones.Produccion.TiposPesaje.Generica, "", "", "", "", "", Nothing, "", "", False, "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRecExpedicionDeOtraDelegacion_Click(sender As Object, e As EventArgs) Handles BRecExpedicionDeOtraDelegacion.Click
        Try
            StrT.Doc.AlbC.ImportarExpedicionDeOtraConexion()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespieceAgruparEnCajas_Click(sender As Object, e As EventArgs) Handles BDespieceAgruparEnCajas.Click
        Try
            StrT.Operaciones.AgruparEnCajas()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespieceAsignarPeso_Click(sender As Object, e As EventArgs) Handles BDespieceAsignarPeso.Click
        Try
            StrT.Operaciones.PantallaAsignarPeso()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDespiecePlanificacion_Click(sender As Object, e As EventArgs) Handles BDespiecePlanificacion.Click
        Try
            ' The button's text names what it opens (see the Load): production parts or orders.
            If _core.Empresa.UsarPartesProduccion Then
                StrT.Doc.Partes.MostrarPantallaLista(Nothing, "D")
            Else
                AbrirProduccion(StrProduccion.FormProduccion.AccionesInicio.Produccion)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the production form modally with the chosen start action and returns True once it
    ''' closes. If creating or showing it throws, the error is shown and the result is False.
    ''' BDespiecePlanificacion and BCYE_PlanPT both pass Produccion.
    ''' </summary>
    Private Function AbrirProduccion(accion As StrProduccion.FormProduccion.AccionesInicio) As Boolean
        Try
            Dim NuevoP As New StrProduccion.FormProduccion(_ST.StrProduccion, accion)
            NuevoP.ShowDialog()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BCYE_PantallaGeneral_Click(sender As Object, e As EventArgs) Handles BCYE_PantallaGeneral.Click
        ' Ninguna opens the production form without starting any particular action.
        AbrirProduccion(StrProduccion.FormProduccion.AccionesInicio.Ninguna)
    End Sub

    Private Sub BCYE_PlanPT_Click(sender As Object, e As EventArgs) Handles BCYE_PlanPT.Click
        AbrirProduccion(StrProduccion.FormProduccion.AccionesInicio.Produccion)
    End Sub

    Private Sub BCYE_PZ_Click(sender As Object, e As EventArgs) Handles BCYE_PZ.Click
        AbrirProduccion(StrProduccion.FormProduccion.AccionesInicio.EtiquetadoCarroViandaPieza)
    End Sub

    Private Sub BCYE_Encajado_Click(sender As Object, e As EventArgs) Handles BCYE_Encajado.Click
        AbrirProduccion(StrProduccion.FormProduccion.AccionesInicio.EncajadoCarroVianda)
    End Sub

    Private Sub BCYE_Enfardado_Click(sender As Object, e As EventArgs) Handles BCYE_Enfardado.Click
        AbrirProduccion(StrProduccion.FormProduccion.AccionesInicio.EnfardadoFiambres)
    End Sub

    Private Sub BCYE_PaletizadoAutomatico_Click(sender As Object, e As EventArgs) Handles BCYE_PaletizadoAutomatico.Click
        Try
            _ST.StrProduccion.WinPantallaPaletizadoAutomatico()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCYE_PT_Click(sender As Object, e As EventArgs) Handles BCYE_PT.Click
        Try
            _ST.StrProduccion.WinPantallaPesajePalets()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BSgaPuntosDecision_Click(sender As Object, e As EventArgs) Handles BSgaPuntosDecision.Click
        Try
            _ST.StrProduccion.IniciarPuntosDeDecision()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpComprobarCodigos_Click(sender As Object, e As EventArgs) Handles BExpComprobarCodigos.Click
        Try
            Dim Opl As New CalriRia.FrmOpLectorExpComprArticulos(_core)
            Opl.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpedicionCanales_Click(sender As Object, e As EventArgs) Handles BExpedicionCanales.Click
        Try
            ' The empty string is the only argument passed to the carcass expedition screen.
            _core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales("")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpedicionPorId_Click(sender As Object, e As EventArgs) Handles BExpedicionPorId.Click
        Try
            _core.Empresa.Docs.AlbV.WinPantallaExpedicionPorId()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpedicionPesaje_Click(sender As Object, e As EventArgs) Handles BExpedicionPesaje.Click
        Try
            ' Every argument is empty or False, so the weighing expedition starts with no preset
            ' values.
            StrT.Datos.Produccion.ExpedicionPesaje("", False, "", "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BExpMedianteEtiPedido_Click(sender As Object, e As EventArgs) Handles BExpMedianteEtiPedido.Click
        Try
            StrT.Doc.AlbV.Expediciones.MedianteEtiquetasDePedido(Nothing)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BTab_Click(sender As Object, e As EventArgs) Handles BTab.Click
        XtraTabC.Focus()
        MandarTab()
    End Sub

    ''' <summary>
    ''' The operators chosen share the productivity records (see __Productividad.Registrar);
    ''' choosing none goes back to the logged-in user.
    ''' </summary>
    Private Sub BGrupoOperarios_Click(sender As Object, e As EventArgs) Handles BGrupoOperarios.Click
        Try
            Dim sel As String = _core.Empresa.Personal.WinPantallaSeleccionarOperario(Nothing, True)
            ' The selection is split on ";", each part is trimmed and empty parts are dropped. For
            ' example, " 12; ;34;" becomes {"12","34"}. If the selection screen returns Nothing,
            ' Split throws and the Catch shows the error.
            Dim ops As String() = sel.Split(";"c).Select(Function(x) x.Trim).Where(Function(x) x <> "").ToArray
            _core.Empresa.Produccion.Productividad.Operarios = ops
            ' Gives OperariosPerfiles one empty string per operator, so the two arrays keep the
            ' same length and index order.
            _core.Empresa.Produccion.Productividad.OperariosPerfiles = ops.Select(Function(x) "").ToArray
            ColocaGrupoOperarios()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Seguimiento: the production chart, as FMain's CYE - Gráfico opens it.</summary>
    Private Sub BCyeSeguimiento_Click(sender As Object, e As EventArgs) Handles BCyeSeguimiento.Click
        Dim F As New StrProduccion.FGraficoProduccion(_Sesion.Db)
        ' In a single-line If, every statement after Else joined by ":" belongs to the Else
        ' branch. With an MDI parent the chart opens as a non-modal child, and without one it
        ' opens modally.
        If MdiParent Is Nothing Then F.ShowDialog() Else F.MdiParent = MdiParent : F.Show()
    End Sub

    ''' <summary>Etiquetas de seguimiento en la línea ("ristras ... equivalente a los precintos"): the generic label run.</summary>
    Private Sub BMatVEti_Click(sender As Object, e As EventArgs) Handles BMatVEti.Click
        _ST.Core.Empresa.Etiquetas.SacarRistraGenerica()
    End Sub
#End Region
#Region "OPCIONES DE VISUALIZACION"
    ''' <summary>
    ''' All five livestock checks rerun MostrarDatosSac, which recomputes every dependent tab, panel
    ''' and button at once rather than only the one that changed.
    ''' </summary>
    Private Sub ChSac_CheckedChanged(sender As Object, e As EventArgs) Handles ChSacVacuno.CheckedChanged, ChSacVacunoClasificacion.CheckedChanged, ChSacVacunoCrotales.CheckedChanged, ChSacVacunoDespojos.CheckedChanged, ChSacPorcino.CheckedChanged
        MostrarDatosSac()
    End Sub

    ''' <summary>
    ''' Each check of the cutting options shows or hides its own panel or button in the cutting tab.
    ''' </summary>
    Private Sub ChDes_CheckedChanged(sender As Object, e As EventArgs) Handles ChDesProcesosPrevios.CheckedChanged, ChDesMP.CheckedChanged, ChDesPZ.CheckedChanged, ChDesPT.CheckedChanged, ChDesMP_Parcial.CheckedChanged, ChDesMP_Completo.CheckedChanged, ChDesMP_Palets.CheckedChanged, ChDesMpAsignarOperario.CheckedChanged, ChDesPT_PaletMonolote.CheckedChanged, ChDesPT_PaletMultilote.CheckedChanged, ChFoss.CheckedChanged, ChDesClasificador.CheckedChanged
        ' The sender is cast to a CheckEdit. The target control is chosen by the check's Name
        ' string, so if a check is renamed without updating its Case, destino stays Nothing and
        ' the click changes nothing.
        Dim ch As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        Dim destino As Control = Nothing
        Select Case ch.Name
            Case "ChDesProcesosPrevios" : destino = PanelDespiecePocesosPrevios
            Case "ChDesMP" : destino = PanelDespieceMP
            Case "ChDesPZ" : destino = PanelDespiecePZ
            Case "ChDesPT" : destino = PanelDespiecePT
            Case "ChDesMP_Parcial" : destino = BMP_Parcial
            Case "ChDesMP_Completo" : destino = BMP_Completo
            Case "ChDesMP_Palets" : destino = BMP_Palets
            Case "ChDesMpAsignarOperario" : destino = BDesMpAsignarOperario
            Case "ChDesPT_PaletMonolote" : destino = BPT_PaletMonolote
            Case "ChDesPT_PaletMultilote" : destino = BPT_PaletMultilote
            Case "ChFoss" : destino = BFoss
            Case "ChDesClasificador" : destino = BDesClasificador
        End Select
        If destino IsNot Nothing Then destino.Visible = ch.Checked
    End Sub

    Private Sub ChDesTrazaPorAnimal_CheckedChanged(sender As Object, e As EventArgs) Handles ChDesTrazaPorAnimal.CheckedChanged
        ' The four box-grouping and weight-assignment controls all follow this one check together.
        For Each c As Control In {LDespieceAgruparEnCajas, BDespieceAgruparEnCajas, LDespieceAsignarPeso, BDespieceAsignarPeso}
            c.Visible = ChDesTrazaPorAnimal.Checked
        Next
    End Sub

    Private Sub TDesNombre_EditValueChanged(sender As Object, e As EventArgs) Handles TDesNombre.EditValueChanged
        ' An empty name keeps the previous tab caption. Clearing TDesNombre therefore leaves the
        ' last non-empty text on the cutting tab.
        If TDesNombre.Text <> "" Then XtraTabPageDespiece.Text = TDesNombre.Text
    End Sub
#End Region
End Class
End Namespace
