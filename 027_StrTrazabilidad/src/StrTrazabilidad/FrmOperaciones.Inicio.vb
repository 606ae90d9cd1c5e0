' Startup and general behaviour of the operations form. On load it checks that the shared core
' object exists, decorates the buttons and fills the default combos. It then restores the saved
' window position and makes sure a production process is chosen. Finally it shapes the visible
' controls from that process, from configuration parameters, from activated modules and from the
' user's profile. The order in the load handler matters because ActivaControles reads
' _core.Proceso, which may only get set by the selection prompt just before it. Hover handlers for
' a fixed set of buttons are attached through GenerarEventosVisualizacionInfo, a timer keeps the
' date label current, and keyboard shortcuts move between tab pages or close the form.
Option Strict On

Imports NorsaNia
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports CalriRia
Imports CalriRia.Extensiones
Imports StrExtensiones.Extensiones
Imports SL
Imports StrControles

Namespace StrTrazabilidad
Partial Public Class FrmOperaciones
    Inherits XtraForm

    ' Inicialización
    Private Sub FrmOperaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Without the core object nothing below can run, so the form is cancelled and closed
            ' at once; Exit Try skips the rest of the setup.
            If _core Is Nothing Then
                MsgBox("Objetos de StrTrazabilidad no inicializados")
                DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Try
            End If

            ' Each button gets an SVG image placed above its caption; both barcode buttons share
            ' the same image key.
            _core.Conexion.Imagenes.ColocarImagenSvg(BCerrar, SW.__Imagenes.ClavesSvgStr.cerrar, ImageLocation.TopCenter, Nothing)
            _core.Conexion.Imagenes.ColocarImagenSvg(BTabAnterior, SW.__Imagenes.ClavesSvgStr.flecha_izquierda_circulo, ImageLocation.TopCenter, Nothing)
            _core.Conexion.Imagenes.ColocarImagenSvg(BTabSiguiente, SW.__Imagenes.ClavesSvgStr.flecha_derecha_circulo, ImageLocation.TopCenter, Nothing)
            _core.Conexion.Imagenes.ColocarImagenSvg(BExpedicionesLector, SW.__Imagenes.ClavesSvgStr.leer_codigo_barras, ImageLocation.TopCenter, Nothing)
            _core.Conexion.Imagenes.ColocarImagenSvg(BExpComprobarCodigos, SW.__Imagenes.ClavesSvgStr.leer_codigo_barras, ImageLocation.TopCenter, Nothing)
            ' The last string in each list is also the preselected value, so these combos start on
            ' "Cuartos (Id parcial)" and "Pesaje defecto". The "AUX" entry exists so that
            ' ActivaControles can force it for auxiliary transformations.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoDesMpDefecto, {"Cuartos (Id parcial)", "Id completo", "Palets (picadas//HAM)", "AUX"}, False, "Cuartos (Id parcial)", True, True, False)
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoDesPzDefecto, {"Pesaje defecto", "Encolado vta. externa"}, False, "Pesaje defecto", True, True, False)

            ' Restores the window placement saved under the key "OP".
            SW.Form.Posicion.Recuperar(Me, "OP", True)

            ' This must happen before ActivaControles, which builds the process labels and buttons
            ' from _core.Proceso. If the user still picks nothing, the empty-process branch there
            ' hides CYE and marks the transformation checkbox.
            If _core.Proceso = "" Then
                _core.Proceso = _core.Empresa.Produccion.Procesos.SeleccionarProceso()
            End If

            If _core.Empresa.UsarPartesProduccion Then
                BDespiecePlanificacion.Text = "Planificación DESPIECE - Partes de producción"
            End If

            ' Passing False attaches the hover handlers. AddHandler does not check for duplicates,
            ' so a second call with False would make each handler fire twice until a matching call
            ' with True.
            GenerarEventosVisualizacionInfo(False)
            ActivaControles()

            'El panel inicial depende de la empresa
            Dim tipoPanel As String = _ST.Core.ParametroConfiguracion("OpPanelInicial")
            ' A value not listed here, including an empty parameter, leaves whichever tab page the
            ' designer selected. TRANSFORMACION and PROCESOS both open the despiece page.
            Select Case tipoPanel
                Case "SACRIFICIO" : XtraTabC.SelectedTabPage = XtraTabPageSacrificio
                Case "RECEPCION" : XtraTabC.SelectedTabPage = XtraTabPageRecepcion
                Case "ALMACEN" : XtraTabC.SelectedTabPage = XtraTabPageAlmacen
                Case "CYE" : XtraTabC.SelectedTabPage = XtraTabPageCYE
                Case "TRANSFORMACION", "PROCESOS" : XtraTabC.SelectedTabPage = XtraTabPageDespiece
                Case "EXPEDICION" : XtraTabC.SelectedTabPage = XtraTabPageExpediciones
            End Select

            RellenaPie()
            ColocaGrupoOperarios()

            ChDesTrazaPorAnimal.Checked = _ST.Core.ParametroConfiguracion("OpTrazaPorAnimal").A_Boolean
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Joins the non-empty operator codes, each preceded by a dash. For example, operators "A", ""
    ''' and "B" give "-A-B", and a missing list gives an empty label. On an exception the error is
    ''' shown and the function returns the default False.
    ''' </summary>
    Private Function ColocaGrupoOperarios() As Boolean
        Try
            Dim RESULTADO As String = ""
            If _ST.Core.Empresa.Produccion.Productividad.Operarios IsNot Nothing Then
                For Each op As String In _ST.Core.Empresa.Produccion.Productividad.Operarios
                    If op <> "" Then RESULTADO &= "-" & op
                Next
            End If
            LGrupoOperarios.Text = RESULTADO
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ' Funcionalidades
    Private Function GenerarEventosVisualizacionInfo(ByVal remove As Boolean) As Boolean
        ' The same fourteen hover-handler pairs are added or removed, so both branches must list
        ' the same buttons for a later removal to detach everything that was attached. Any
        ' exception is swallowed and reported only through the False result.
        Try
            If remove Then
                RemoveHandler BPantallaGeneralExpediciones.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BPantallaGeneralExpediciones.MouseLeave, AddressOf B_MouseLeave
                RemoveHandler BExpedicionesLector.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BExpedicionesLector.MouseLeave, AddressOf B_MouseLeave
                RemoveHandler BExpedicionPesaje.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BExpedicionPesaje.MouseLeave, AddressOf B_MouseLeave
                RemoveHandler BExpedicionCanales.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BExpedicionCanales.MouseLeave, AddressOf B_MouseLeave
                RemoveHandler BExpedicionPorId.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BExpedicionPorId.MouseLeave, AddressOf B_MouseLeave
                RemoveHandler BExpMedianteEtiPedido.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BExpMedianteEtiPedido.MouseLeave, AddressOf B_MouseLeave
                RemoveHandler BRecepcionarDevolucionCliente.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BRecepcionarDevolucionCliente.MouseLeave, AddressOf B_MouseLeave

                RemoveHandler BMatVCrotales.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BMatVCrotales.MouseLeave, AddressOf B_MouseLeave

                RemoveHandler BMatVEti.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BMatVEti.MouseLeave, AddressOf B_MouseLeave

                RemoveHandler BMatVClasificacion.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BMatVClasificacion.MouseLeave, AddressOf B_MouseLeave

                RemoveHandler BDespojosEtiquetasIdentificacion.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BDespojosEtiquetasIdentificacion.MouseLeave, AddressOf B_MouseLeave

                RemoveHandler BDespojosPZ.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BDespojosPZ.MouseLeave, AddressOf B_MouseLeave

                RemoveHandler BDespojosPT.MouseEnter, AddressOf B_MouseEnter
                RemoveHandler BDespojosPT.MouseLeave, AddressOf B_MouseLeave

            Else
                AddHandler BPantallaGeneralExpediciones.MouseEnter, AddressOf B_MouseEnter
                AddHandler BPantallaGeneralExpediciones.MouseLeave, AddressOf B_MouseLeave
                AddHandler BExpedicionesLector.MouseEnter, AddressOf B_MouseEnter
                AddHandler BExpedicionesLector.MouseLeave, AddressOf B_MouseLeave
                AddHandler BExpedicionPesaje.MouseEnter, AddressOf B_MouseEnter
                AddHandler BExpedicionPesaje.MouseLeave, AddressOf B_MouseLeave
                AddHandler BExpedicionCanales.MouseEnter, AddressOf B_MouseEnter
                AddHandler BExpedicionCanales.MouseLeave, AddressOf B_MouseLeave
                AddHandler BExpedicionPorId.MouseEnter, AddressOf B_MouseEnter
                AddHandler BExpedicionPorId.MouseLeave, AddressOf B_MouseLeave
                AddHandler BExpMedianteEtiPedido.MouseEnter, AddressOf B_MouseEnter
                AddHandler BExpMedianteEtiPedido.MouseLeave, AddressOf B_MouseLeave
                AddHandler BRecepcionarDevolucionCliente.MouseEnter, AddressOf B_MouseEnter
                AddHandler BRecepcionarDevolucionCliente.MouseLeave, AddressOf B_MouseLeave

                AddHandler BMatVCrotales.MouseEnter, AddressOf B_MouseEnter
                AddHandler BMatVCrotales.MouseLeave, AddressOf B_MouseLeave

                AddHandler BMatVEti.MouseEnter, AddressOf B_MouseEnter
                AddHandler BMatVEti.MouseLeave, AddressOf B_MouseLeave

                AddHandler BMatVClasificacion.MouseEnter, AddressOf B_MouseEnter
                AddHandler BMatVClasificacion.MouseLeave, AddressOf B_MouseLeave

                AddHandler BDespojosEtiquetasIdentificacion.MouseEnter, AddressOf B_MouseEnter
                AddHandler BDespojosEtiquetasIdentificacion.MouseLeave, AddressOf B_MouseLeave

                AddHandler BDespojosPZ.MouseEnter, AddressOf B_MouseEnter
                AddHandler BDespojosPZ.MouseLeave, AddressOf B_MouseLeave

                AddHandler BDespojosPT.MouseEnter, AddressOf B_MouseEnter
                AddHandler BDespojosPT.MouseLeave, AddressOf B_MouseLeave
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows, hides, enables and checks controls in successive blocks: auxiliary transformation,
    ''' SGA type, modules, company code, process definition and finally user profile. A later block
    ''' can overwrite an earlier one. For example, ChDesMP_Palets.Enabled is set again from
    ''' EntradaTransfPalets after the AUX block, and BReetiquetadoCajasE2.Visible is set again from
    ''' ReetiquetarCajasE2 after the KJ case. The result is True when the profile block ran or was
    ''' skipped for system users, and False when the profile is unknown or an exception occurs.
    ''' </summary>
    Private Function ActivaControles() As Boolean
        Try
            'AUXILIARES
            If _core.TipoTransformacion = "AUX" Then
                ' For AUX transformations the planning panels and material-entry options are
                ' turned off and unchecked. The default material combo is locked to the "AUX"
                ' entry added at load.
                PanelPlanificacionMatV.Visible = False
                PanelPlanificacionDespiece.Visible = False
                PanelPlanificacionCYE.Visible = False
                BDesglosarRecepcion.Visible = False
                BRecReclasificar.Visible = False
                BRecepcion.Text = "&RECEPCIÓN de auxiliares"
                BRecepcionDeposito.Visible = False
                ChVerSacrificio.Checked = False
                ChVerSacrificio.Enabled = False
                ChDesProcesosPrevios.Checked = False
                ChDesProcesosPrevios.Enabled = False
                CoDesMpDefecto.EditValue = "AUX"
                CoDesMpDefecto.Enabled = False
                ChDesMP_Parcial.Checked = False
                ChDesMP_Parcial.Enabled = False
                ChDesMP_Completo.Checked = False
                ChDesMP_Completo.Enabled = False
                ChDesMP_Palets.Checked = False
                ChDesMP_Palets.Enabled = False
                ChDesMpAsignarOperario.Checked = False
                ChDesMpAsignarOperario.Enabled = False
                ChDesPZ.Checked = False
                ChDesPZ.Enabled = False
                ChDesPT.Checked = False
                ChDesPT.Enabled = False
            End If

            'DATOS SGA
            Select Case _ST.Core.ParametroConfiguracion("TipoSGA")
                ' KJ and ECM both show the SGA panel, but only KJ relabels it. Any other value,
                ' including empty, hides the panel.
                Case "KJ"
                    LSGA.Text = "ALMACEN KJ"
                    PanelSGA.Visible = True
                    BReetiquetadoCajasE2.Visible = False

                Case "ECM"
                    PanelSGA.Visible = True

                Case Else
                    PanelSGA.Visible = False
            End Select

            ' Módulos 
            BAlmacenAgruparPalets.Visible = _ST.Modulos.EstaActivado("Prod_Reagrupacion")
            ' The vacuum-slaughter permission is only queried when the Matanza_Vacuno module is
            ' active. Otherwise the checkbox is hidden, disabled and unchecked.
            Dim ActivarSacrificioVacuno As Boolean = If(_ST.Modulos.EstaActivado("Matanza_Vacuno"), _ST.Core.Permisos.TienePermisos("ACCESO_MATANZA_VACUNO", False), False)
            ChSacVacuno.Visible = ActivarSacrificioVacuno
            ChSacVacuno.Enabled = ActivarSacrificioVacuno
            If Not ActivarSacrificioVacuno Then ChSacVacuno.Checked = False

            ' With the Foss module inactive the checkbox is hidden and unchecked, but its Enabled
            ' state is left as it was.
            Dim ActivarFoss As Boolean = _ST.Modulos.EstaActivado("Prod_Foss")
            ChFoss.Visible = ActivarFoss
            If Not ActivarFoss Then ChFoss.Checked = False

            ChDesMP_Palets.Enabled = _ST.Core.ParametroConfiguracion("EntradaTransfPalets").A_Boolean
            BDespieceGenerarProductoDesdeEan13.Visible = _core.ParametroConfiguracion("OpGeneraPtDesdeEan13").A_Boolean
            BReetiquetadoCajasE2.Visible = _core.ParametroConfiguracion("ReetiquetarCajasE2").A_Boolean

            ' For these two company codes the CYE view option is unchecked and hidden regardless
            ' of the process.
            Select Case _ST.Core.Sistema.Empresa.Codigo
                Case "SUME", "ECM"
                    ChVerCYE.Checked = False
                    ChVerCYE.Visible = False
            End Select

            'PROCESOS/TRANSFORMACIONES/ETC...
            LTipoTr.Text = ""
            LProceso.Text = ""
            LNombreProceso.Text = ""
            Select Case _core.Proceso
                ' With no process there is nothing to transform, so CYE is turned off. The
                ' transformation checkbox gets a second caption line saying so.
                Case ""
                    ChVerCYE.Checked = False
                    ChVerCYE.Enabled = False
                    ChVerCYE.Visible = False
                    ChVerTransformacion.Text &= vbCrLf & "(No hay proceso)"
                Case Else
                    ' An unknown process code disables the MP and PT buttons and hides PZ. The
                    ' labels cleared above then stay empty.
                    Dim drProducto As DataRow = _core.Empresa.Produccion.Procesos.DataRow(_core.Proceso)
                    If drProducto Is Nothing Then
                        MsgBox("Proceso no definido: " & _core.Proceso)
                        BDespieceMP.Enabled = False
                        BDespiecePZ.Visible = False
                        BDespiecePT.Enabled = False
                    Else
                        LTipoTr.Text = drProducto("TipoTr").ToString
                        Dim NombreProceso As String = drProducto("Nombre").ToString
                        LProceso.Text = _core.Proceso
                        LNombreProceso.Text = NombreProceso
                        ' The name label is hidden when the name only repeats the code already
                        ' shown in LProceso.
                        If NombreProceso = _core.Proceso Then
                            LNombreProceso.Visible = False
                        End If
                        BDespieceMP.Enabled = True
                        BDespiecePT.Enabled = True

                        'PZ
                        Select Case drProducto("TipoRegUnidad").ToString
                            Case "BQ"
                                BDespiecePZ.Text = "Encolado de BARQUETAS"
                                BDespiecePZ.Visible = True
                                BDespiecePZ.Enabled = True
                            Case "PZ"
                                BDespiecePZ.Text = "Etiquetado de PIEZAS"
                                BDespiecePZ.Visible = True
                                BDespiecePZ.Enabled = True

                            Case Else
                                BDespiecePZ.Visible = False
                        End Select

                        'PT - Tipo Registro
                        Select Case drProducto("TipoRegProducto").ToString
                            Case "PZ" : BDespiecePT.Text = "Pesaje de PIEZAS"
                            Case "CJ" : BDespiecePT.Text = "Pesaje de CAJAS"
                            Case "PL" : BDespiecePT.Text = "Pesaje de PALETS"
                            Case Else : BDespiecePT.Text = "Pesaje de PRODUCTO"
                        End Select

                        'Entrada MP
                        Dim TipoEntrada As String = drProducto("TipoEntrada").ToString
                        LTipoMP.Text = TipoEntrada
                        ' An empty entry type disables the MP entry button. Only "Auxiliar"
                        ' changes its caption and stores the type in Tag. Other non-empty types
                        ' just enable it with its current caption and Tag.
                        Select Case TipoEntrada
                            Case ""
                                BCYE_MP.Enabled = False 'Deshabilita el botón de entradas MP
                            Case Else
                                BCYE_MP.Enabled = True
                                Select Case TipoEntrada
                                    Case "Auxiliar"
                                        BCYE_MP.Text = "Entrada de MATERIAL AUXILIAR"
                                        BCYE_MP.Tag = TipoEntrada
                                End Select
                        End Select

                        'Salida PT
                        LTipoPT.Text = drProducto("TipoSalida").ToString

                    End If
            End Select

            ' Perfil usuario
            If _core.Identificacion.Usuario.Codigo.ToUpper = "SYSTEM" OrElse _core.Identificacion.Usuario.Codigo = "STR" Then
                Return True
            End If

            Dim drPerfil As DataRow = _core.Sistema.Perfiles.DataRow(_core.Identificacion.Perfil)

            ' With no row for the user's profile nothing below is applied, and False is returned.
            If drPerfil Is Nothing Then
                Return False
            Else
                PanelPlanificacionCompras.Enabled = _core.dbComunes.A_Boolean(drPerfil("ACCESO_COMPRAS"))

                BAlbCLista.Enabled = _core.dbComunes.A_Boolean(drPerfil("ALBC_LISTA"))
                PanelRecepcion.Enabled = _core.dbComunes.A_Boolean(drPerfil("ACCESO_RECEPCION"))

                BAlmacenMov.Enabled = _core.dbComunes.A_Boolean(drPerfil("ALM_UBICACION"))
                ' Moving stock, grouping boxes and inventory are all driven by the same
                ' ALM_UBICACION flag. Grouping pallets then copies the grouping-boxes result, so
                ' it never differs from it.
                BAlmacenAgruparCajas.Enabled = _core.dbComunes.A_Boolean(drPerfil("ALM_UBICACION"))

                BConsultaStock.Enabled = _core.dbComunes.A_Boolean(drPerfil("ACCESO_ALMACEN"))
                BInventario.Enabled = _core.dbComunes.A_Boolean(drPerfil("ALM_UBICACION"))
                BAlmacenAgruparPalets.Enabled = BAlmacenAgruparCajas.Enabled
                ' The PZ and PT checkboxes are only ever turned off here, never turned on. This
                ' keeps the AUX block's restriction when the profile allows them.
                If Not _core.dbComunes.A_Boolean(drPerfil("DESP_PZ")) Then
                    ChDesPZ.Enabled = False
                    ChDesPZ.Checked = False
                End If

                If Not _core.dbComunes.A_Boolean(drPerfil("DESP_PT")) Then
                    ChDesPT.Enabled = False
                    ChDesPT.Checked = False
                End If
                ' The two role buttons follow whatever the escandallo button was given from
                ' ACCESO_TRANSFORMACION.
                BEscandallo.Enabled = _core.dbComunes.A_Boolean(drPerfil("ACCESO_TRANSFORMACION"))
                BRolMP.Enabled = BEscandallo.Enabled
                BRolPT.Enabled = BEscandallo.Enabled

                PanelVentas.Visible = _core.dbComunes.A_Boolean(drPerfil("ACCESO_VENTAS"))


                Dim ActivarExpediciones As Boolean = _core.dbComunes.A_Boolean(drPerfil("ACCESO_EXPEDICIONES"))
                ChVerExpediciones.Enabled = ActivarExpediciones
                ' When expeditions are denied, the list and sales-role buttons are not touched and
                ' keep their earlier Enabled state. The customer-return button, which is also in
                ' the hover set, is hidden.
                If Not ActivarExpediciones Then
                    ChVerExpediciones.Checked = False
                Else
                    BAlbVLista.Enabled = _core.dbComunes.A_Boolean(drPerfil("ALBV_LISTA"))
                    BRolVentas.Enabled = BAlbVLista.Enabled
                End If

                BRecepcionarDevolucionCliente.Visible = ActivarExpediciones

                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Cerrar()
    End Sub

    ''' <summary>
    ''' F1 and F2 step between pages, F3 sends the tab and F12 closes. Any exception from these
    ''' actions is silently ignored.
    ''' </summary>
    Private Sub FrmOperaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    PaginaAnterior()
                Case Keys.F2
                    PaginaSiguiente()
                Case Keys.F3
                    MandarTab()
                Case Keys.F12
                    Cerrar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Function Cerrar() As Boolean
        Try
            ' The Cancel result lets a caller that opened the form as a dialog tell a plain close
            ' from other outcomes.
            DialogResult = DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    Private Sub TimerHora_Tick(sender As Object, e As EventArgs) Handles TimerHora.Tick
        Try
            ' Only minutes are shown, which fits the one-minute interval set below.
            LFecha.Text = Format(Now, "dd/MM/yyyy HH:mm")
            LFecha.Refresh()
            ' The first tick runs at whatever interval the timer started with. From then on it
            ' fires every 60000 ms, one minute.
            If TimerHora.Interval <> 60000 Then TimerHora.Interval = 60000
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both the process code and the transformation-type labels open the selector. An empty choice
    ''' keeps the current process. This handler only changes _core.Proceso and does not rerun
    ''' ActivaControles.
    ''' </summary>
    Private Sub LProceso_Click(sender As Object, e As EventArgs) Handles LProceso.Click, LTipoTr.Click
        Try
            Dim RESULTADO As String = _core.Empresa.Produccion.Procesos.SeleccionarProceso()
            If RESULTADO <> "" Then
                _core.Proceso = RESULTADO
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


End Class
End Namespace
