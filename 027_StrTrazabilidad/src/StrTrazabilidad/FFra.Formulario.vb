' Drives entry of one purchase or sale invoice header, with EsCompra choosing the table names,
' series, labels, default party type and post-save steps throughout. Load wires key handling,
' fills the operation and invoice-type lookups and runs IniciarFactura once, and only then
' attaches the lookups' TextChanged handlers. Leaving the party or site fields goes through
' PonTercero, which fills and colours the name labels and sets the operation type. Saving writes
' the observation fields, recalculates, optionally prints or makes a purchase invoice definitive,
' and closes the form, which updates pending collections for the code in LCodigo.
Imports SW.Util
Imports SW.Form
Imports ST = CalriRia.__Core
Imports ST2 = StrTrazabilidad.StrT
Imports STBD = StrMaestroDB.StrMaestro
Imports StrControles.StrTrasladoDatos
Imports CalriRia
Imports DorraLor
Imports SW.SWEXDevExpress
Imports DorraLor.StrSearchLookupEdit
Imports StrMaestroDB
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FFra
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "

#End Region

    ''' <summary>
    ''' Runs on every close, whether from saving or not; the error is only shown and e.Cancel is
    ''' never set, so a failure here does not keep the form open.
    ''' </summary>
    Private Sub FFra_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ST2.Doc.Fra.ActualizarCobrosPtes(EsCompra, LCodigo.Text, True)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The TextChanged handlers are attached after IniciarFactura, so values set while initialising
    ''' do not raise SL_TextChanged.
    ''' </summary>
    Private Sub FFra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(Me.TFecha)
            __Eventos.ColocarEventosSeleccionarF12(TFecha)
            __Eventos.ColocarEventosSeleccionarF12(TTercero)
            __Eventos.ColocarEventosSeleccionarF12(TCentro)

            'Combos-------------------
            _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(EsCompra, SL_TipoOperacion)
            _ST.Core.Sistema.TiposFactura.WinRellenaCombo(EsCompra, SL_TipoFactura)

            ' The F12 helpers above are called on the type itself, while Enter_SelectAll and the
            ' Enter-as-Tab handling need this instance.
            _Eventos = New __Eventos
            _Eventos.Enter_SelectAll(Me)

            _Eventos.KeyDown_TabConEnter(StrPanelCabecera)

            IniciarFactura()
            AddHandler SL_TipoFactura.TextChanged, AddressOf SL_TextChanged
            AddHandler SL_TipoOperacion.TextChanged, AddressOf SL_TextChanged
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set only after IniciarFactura completes, so later calls return at once without resetting
    ''' fields; if initialisation throws, it stays False and the next call retries.
    ''' </summary>
    Dim bk As Boolean

    ''' <summary>
    ''' Returns True when initialised now or earlier; on an exception it shows the error and returns
    ''' the Boolean default, False.
    ''' </summary>
    Public Function IniciarFactura() As Boolean
        Dim CodTarifa As String
        Dim CodTerceroDefecto As String
        Try
            If bk Then Return True

            LInfo.Text = ""

            'Datos por defecto
            CodTerceroDefecto = "" : CodTarifa = ""
            ' "d" formats the date with the current culture's short-date pattern.
            TFecha.Text = Format(_ST.Core.DimeFecha(False), "d")
            If TipoDoc = "" Then TipoDoc = "F"
            LDoc.Text = TipoDoc
            LDivisa.Text = _ST.Core.Empresa.Moneda

            _ST.Core.Sistema.Monedas.DimeCambioPTS(_ST.Core.Empresa.Moneda, 0, FMTMoneda)
            ' Falls back to two decimals when no format was obtained for the company currency.
            If FMTMoneda = "" Then FMTMoneda = "0.00"

            ' Only the purchase branch reads FraCDefinitivaDirect, so in sale mode it keeps
            ' whatever value it already held.
            If EsCompra Then
                LLTercero.Text = "F2-Proveedor"
                ToolTip1.SetToolTip(BNuevoTercero, "Nuevo proveedor")
                CodTerceroDefecto = _ST.Empresa.TipoProveedorDefecto
                TablaCab = TablaFraCCab
                TablaLin = TablaFraCLin
                TablaRes = TablaFraCRes
                TablaDet = TablaFraCObs
                CodTarifa = _ST.Core.ParametroConfiguracion("FraComprasSerie")
                FraCDefinitivaDirect = _ST.Core.ParametroConfiguracion("FraCDefinitivaDirect").A_Integer()
                ' Unconfigured series default to "FC" for purchases and "FV" for sales.
                If CodTarifa = "" Then CodTarifa = "FC"
            Else
                ChBloquearPago.Text = "Bloquear cobro"
                LLTercero.Text = "F2-Cliente"
                ToolTip1.SetToolTip(BNuevoTercero, "Nuevo cliente")
                CodTerceroDefecto = _ST.Empresa.TipoClienteDefecto
                TablaCab = TablaFraVCab
                TablaLin = TablaFraVLin
                TablaRes = TablaFraVRes
                TablaDet = TablaFraVObs
                CodTarifa = _ST.Core.ParametroConfiguracion("FraVentasSerie")
                If CodTarifa = "" Then CodTarifa = "FV"
            End If
            LCaja.Text = _ST.Core.ParametroConfiguracion("FraVCodigoCaja")

            ' Because LTipo is pre-filled here, TTercero_Leave derives a type from the party only
            ' when this yields an empty string.
            LTipo.Text = SL.Datos.VCad(CodTerceroDefecto, ";")

            ' An empty CodFra marks a new invoice: series and branch inputs are shown, the series
            ' is preset from the branch above, and the branch combo is filled for the current
            ' company and set to its branch.
            If CodFra = "" Then
                LSerie.Visible = True : TSerie.Visible = True : TSerie.Text = CodTarifa
                LDelegacion.Visible = True : CoDelegacion.Visible = True
                _ST.Core.Empresa.Delegaciones.WinRellenaCombo(CoDelegacion, _ST.Core.Sistema.Empresa.Codigo)
                CoDelegacion.Text = _ST.Core.Sistema.Empresa.Delegacion
            End If

            LTipoRet.Text = "0"
            ' Runs last, after the table names, series and defaults above have been assigned.
            Me.RellenaFRA()

            bk = True
            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub BGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabar.Click
        Try
            Dim Campos() As String = {"OBSERVACION", "OBS_CAB", "OBS_PIE", "OBS_CONSIGNATARIO"}
            Dim Datos() As Object = {TObservaciones.Text, TObsCab.Text, TObsPie.Text, TObsConsignatario.Text}

            ' Invoice type and operation type are written only when editing is allowed and their
            ' fore colour carries the colorCambio marker; both go through the same Campos and
            ' Datos arrays that Actualizar receives next.
            If _Editable Then
                If SL_TipoFactura.ForeColor = colorCambio Then
                    _ST.Core.dbE.CV_Incrementar(Campos, Datos, "TIPO_FRA", SL_TipoFactura.Text, -1, Nothing, False)
                End If
                If SL_TipoOperacion.ForeColor = colorCambio Then
                    _ST.Core.dbE.CV_Incrementar(Campos, Datos, "RegIva", SL_TipoOperacion.Text, -1, Nothing, False)
                End If
            End If

            ST2.Doc.Fra.Actualizar(CodFra, EsCompra, Campos, Datos)
            ST2.Doc.Fra.Calcular(EsCompra, LCodigo.Text, True)
            ' With no invoice code the prompts are skipped and the form just closes.
            If LCodigo.Text <> "" Then
                ' Applies only to sales when the parameter converts to a nonzero integer;
                ' answering No leaves the form open even though Actualizar and Calcular have
                ' already run.
                If CBool(_Sesion.Db.A_Integer(_ST.Core.ParametroConfiguracion("FraVRegistrarCobro"))) And Not EsCompra Then
                    If MsgBox("¿Es correcto el importe y todos los datos de la factura?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                    MsgBox("--FALTA--")
                End If
                If Not EsCompra Then
                    'Cobros de la Fr VENTA
                    If MsgBox("Imprimo la fra?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ST2.Doc.Fra.Imprimir(False, LCodigo.Text, False)
                    End If
                End If
                ' FraCDefinitivaDirect is an integer read as a Boolean, so any nonzero value
                ' enables the step; failures are listed in the dialog, and the form still closes
                ' afterwards.
                If EsCompra And FraCDefinitivaDirect Then
                    Dim ListaError As SW.FListaMensajes = New SW.FListaMensajes
                    If Not ST2.Doc.Fra.PasarADefinitiva(EsCompra, TablaFraCCab, LCodigo.Text, Nothing, ListaError) Then
                        ListaError.NuevaLinea("Hubo errores pasando la factura a definitiva")
                        ListaError.ShowDialog()
                    End If
                End If
            End If
            Me.Close()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BNuevoTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevoTercero.Click
        Try
            ' Only moves focus to the site field when a party name is shown; exceptions are
            ' ignored.
            If LTercero.Text <> "" Then TCentro.Focus()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Defaults the type picker to "P" for purchases or "C" for sales; on OK it re-runs
    ''' TTercero_Leave so the labels and colours reflect the new type.
    ''' </summary>
    Private Sub BTipoTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoTercero.Click
        Try
            Dim CodTipoDefecto As String = ""
            If EsCompra Then
                CodTipoDefecto = "P"
            Else
                CodTipoDefecto = "C"
            End If

            If _ST.Core.Empresa.TiposTercero.WinSeleccionar(LTipo, False, CodTipoDefecto) = Windows.Forms.DialogResult.OK Then
                TTercero_Leave(TTercero, New EventArgs)
                TTercero.Focus()
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TTercero_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TTercero.Leave
        Try
            Dim _Observaciones As String = ""

            ' The type is derived from party and site only when none is set yet.
            If LTipo.Text = "" Then LTipo.Text = ST2.Datos.Terceros.DimeTipoTercero(EsCompra, TTercero.Text, TCentro.Text)

            PonTercero(LTipo.Text, TTercero.Text, TCentro.Text, LTercero, LCentro)

            If LTercero.Text <> "" Then
                ' Tarifa and the payment-terms label come from the party here; TCentro_Leave later
                ' replaces each one when the site has its own non-empty value.
                ModFunciones.DimeDatosTercero(EsCompra, TTercero.Text, , , , Tarifa, , _Observaciones)
                Me.LFormaPago.Text = _Observaciones

                ' When the lines button is visible, an already typed site is revalidated; focus
                ' ends on TCentro either way, because the next Focus call runs regardless.
                If BLineas.Visible Then
                    If TCentro.Text <> "" Then TCentro_Leave(TCentro, New EventArgs)
                    If LTercero.Text <> "" Then TCentro.Focus()
                End If
                TCentro.Focus()
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the party label ends non-empty, and False on an exception. Example:
    ''' CodTipo "C", party type "C", no site gives a blue name and True; a party of type "P" gives a
    ''' red name but still True; a site that is not found clears the party name and returns False.
    ''' </summary>
    Public Function PonTercero(ByRef CodTipo As String, ByRef CodTercero As String, ByRef CodCentro As String _
                               , ByRef LNombreTercero As System.Windows.Forms.Label, ByRef LNombreCentro As System.Windows.Forms.Label) As Boolean
        Dim APoT As String = ""
        Dim Ajuste As String = ""
        Dim CodTipoT As String = ""
        Dim CodTipoProveedor As String = ""
        Try
            LNombreTercero.Text = "" : LNombreCentro.Text = ""
            LNombreCentro.ForeColor = Color.Blue
            If CodTercero <> "" Then
                LNombreTercero.Text = "Buscando el cliente....."
                ModFunciones.DimeDatosTercero(EsCompra, CodTercero, APoT, Ajuste, , , , , CodTipoT,
                    , , , , , , , , , ,
                    , , , , , , , , , ,
                    , , , , , , CodTipoProveedor)
                LNombreTercero.Text = APoT
                ' Callers pass LTercero, so the adjustment text goes on a second line under the
                ' party name.
                If Ajuste <> "" Then LNombreTercero.Text = Me.LTercero.Text & vbCrLf & Ajuste
                ' For purchases a supplier-specific type, when present, replaces the general party
                ' type before comparison.
                If EsCompra Then
                    If CodTipoProveedor <> "" Then
                        CodTipoT = CodTipoProveedor
                    End If
                End If
                If CodTipoT = CodTipo And CodTipo <> "" Then
                    LNombreTercero.ForeColor = Color.Blue
                Else
                    LNombreTercero.ForeColor = Color.Red
                End If
                If CodCentro <> "" Then
                    LNombreCentro.Text = "Buscando el centro....."
                    LNombreCentro.Text = ST2.Datos.Terceros.Centros.DimeDatos(CodTercero, CodCentro, CodTipo)
                    If LNombreCentro.Text <> "" And CodTipo <> "" Then
                        ' A site found with a known type turns the party name navy, overriding the
                        ' blue or red set above.
                        LNombreTercero.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 128))
                    Else
                        LNombreCentro.ForeColor = Color.Red : LNombreCentro.Text = " -- CENTRO NO ENCONTRADO -- " : LNombreTercero.Text = ""
                    End If
                End If
            End If
            If LNombreTercero.Text <> "" Then
                ' The lookup is refilled if empty before its text is set to the party's VAT
                ' regime; once Load has attached the handler, this raises SL_TextChanged.
                If SL_TipoOperacion.dt Is Nothing OrElse SL_TipoOperacion.dt.Rows.Count = 0 Then _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(EsCompra, SL_TipoOperacion)
                SL_TipoOperacion.Text = _ST.Core.Empresa.Terceros.DimeRegIva(EsCompra, CodTercero, CodCentro, CodTipo)
                Return True
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            ' Clearing both labels makes callers treat the lookup as failed.
            LNombreTercero.Text = "" : LNombreCentro.Text = ""
        End Try
    End Function

    Private Sub TCentro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCentro.Leave
        Try
            Dim _Observaciones As String = ""
            Dim TarifaCentro As String = ""

            PonTercero(LTipo.Text, TTercero.Text, TCentro.Text, LTercero, LCentro)

            ' An empty site label, or a party label cleared by a site not found, means the lookup
            ' failed, so the typed site code is cleared rather than kept.
            If LCentro.Text <> "" And LTercero.Text <> "" Then
                ' Site-level observations and tariff override the party ones only when non-empty.
                ST2.Datos.Terceros.Centros.DimeDatos(TTercero.Text, TCentro.Text, LTipo.Text, , , _Observaciones, , , , , TarifaCentro)
                If BLineas.Visible Then
                    BLineas.Focus()
                Else
                    BNuevaLinea.Focus()
                End If
                If _Observaciones <> "" Then Me.LFormaPago.Text = _Observaciones
                If TarifaCentro <> "" Then Tarifa = TarifaCentro
            Else
                TCentro.Text = ""
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#Region "Fecha"

    ''' <summary>
    ''' Enter in the date field acts as Tab.
    ''' </summary>
    Private Sub TFecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFecha.KeyDown
        If e.KeyCode = Keys.Enter Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub

    Private Sub BFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha.Click
        Try
            ' A chosen date moves on to the party field; a cancelled calendar returns focus to the
            ' date.
            If SW.Util.MostrarCalendario(TFecha) Then
                TTercero.Focus()
            Else
                TFecha.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub BCentro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCentro.Click
        Try
            Dim CentroSeleccionado As String
            Dim Tipos As CalriRia.__Core.__Empresa.__Terceros.tiposBasicos
            If EsCompra Then
                Tipos = CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Proveedor
            Else
                Tipos = CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Cliente
            End If

            ' The selection screen filters by party and type and shows the listed columns; the
            ' chosen code is returned and written into TCentro.
            CentroSeleccionado = _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(Me.TCentro, Me.TTercero.Text, Me.LTipo.Text, Tipos, True, False, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
            If CentroSeleccionado <> "" Then
                ' The selection is validated through TCentro_Leave, then a Tab moves focus on from
                ' wherever that handler placed it.
                TCentro_Leave(TCentro, New EventArgs)
                System.Windows.Forms.SendKeys.Send("{TAB}")
            Else
                If LTercero.Text <> "" Then
                    If BLineas.Visible Then BLineas.Focus()
                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the form to line editing: LCodigo receives CodFra, which saving and closing then
    ''' use; the header is locked; and hiding BLineas sends TTercero_Leave and TCentro_Leave down
    ''' their other focus branches. Returns True, or False on an exception.
    ''' </summary>
    Private Function VerLineas() As Boolean
        Try
            LCodigo.Text = CodFra
            BNuevoTercero.Visible = False
            StrPanelCabecera.Enabled = False
            XtraTabC.Visible = True
            BLineas.Visible = False
            TabControlPie.Visible = True
            Return True
        Catch ex As Exception

        End Try
    End Function

End Class
End Namespace
