' Wires a form's partner controls to handlers that look up the partner and its centre and fill the
' form. These controls are a type label with its search button, a partner code box, a centre code
' box, name labels, an IVA series combo and a block icon. AsignarEventos stores the controls in
' fields and attaches the handlers. Each search, exit or type change ends in ColocaTercero, which
' reads the three codes from the controls and hands them to PonTercero. PonTercero validates the
' partner, infers a missing type, enables or disables the centre controls, and leaves tariff,
' withholding, payment terms, IVA series and IVA flags in private fields. __TiposTercero supplies
' the type name, short type letter and per-type values used along that path.
Imports NorsaNia
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class __Core
    Partial Public Class __Empresa
#Region "Miembros clase"

        Partial Public Class __Terceros
            Inherits __Maestro
            Public Enum tiposBasicos
                Cliente
                Proveedor
                Todos
                ' Name 027 uses: no basic type.
                Ninguno = 3
            End Enum

            'Eventos
            Partial Public Class __EventosTercero
                ''' <summary>
                ''' Source of every lookup the handlers make: partners, partner types, centres,
                ''' permissions and IVA operation types.
                ''' </summary>
                Private _core As __Core
                ''' <summary>
                ''' Set in AsignarEventos and passed to ColocaTercero by every handler. It decides
                ''' whether purchase or sale columns are read and whether the centre search asks for
                ''' providers or clients.
                ''' </summary>
                Private _EsCompra As Boolean
                Private _LTipoTercero As Label
                Private _LTipoTerceroNombre As Label
                Private _TTercero As TextBox
                Private _LTerceroNombre As Label
                ''' <summary>
                ''' Either "P", "C" or empty. Besides filtering the searches, PonTercero compares it
                ''' with "P" and "C" to choose which looked-up value becomes the type and which
                ''' status message to show.
                ''' </summary>
                Private _TipoCorto As String
                Private _BCentro As Button
                Private _TCentro As TextBox
                Private _LCentroNombre As Label
                ''' <summary>
                ''' Optional. It is checked for Nothing, visibility and enabled state before focus
                ''' is moved to it.
                ''' </summary>
                Private _SiguienteControl As Control
                Private _TSL_Info As ToolStripLabel
                Private _ImBloqueo As PictureBox
                Private _CoTipoOperacion As ComboBox
                ''' <summary>
                ''' _RegIva, _Tarifa, mvarFormaPago and mvarDiaPago are outputs of PonTercero.
                ''' _Tarifa and _RegIva are cleared for an empty code, and all four are cleared when
                ''' the partner's fields cannot be read. Otherwise they keep the previous partner's
                ''' values until the fields are read again.
                ''' </summary>
                Private _RegIva As String
                ''' <summary>
                ''' Both flags are derived from _RegIva at the end of PonTercero through
                ''' TiposOperacion.LlevaIva. Both are forced to False when the partner name label
                ''' ends up empty.
                ''' </summary>
                Private mvarLlevaIva As Boolean
                Private mvarLlevaRecargo As Boolean
                Private _Tarifa As String
                Private mvarFormaPago As String
                Private mvarDiaPago As String
                ''' <summary>
                ''' Activa los eventos para mostrar el nombre del tercero y centro
                ''' </summary>
                ''' <param name="EsCompra">Indica si es compra o venta</param>
                ''' <param name="TipoCorto">Tipo de tercero C=Clientes, P=Proveedores, vacío=Todos</param>
                ''' <param name="BTipoTercero">Botón de busqueda de tipo de tercero</param>
                ''' <param name="LTipoTercero">Label donde se coloca el tipo de tercero</param>
                ''' <param name="BTercero">Botón de busqueda de tercero</param>
                ''' <param name="TTercero">Nombre del tercero</param>
                ''' <param name="BCentro">Botón de busqueda de centro</param>
                ''' <param name="Tcentro">Código de centro</param>
                ''' <param name="CoTipoOperacion">Combo donde se coloca la serie de iva usada en el tercero</param>
                ''' <param name="LTipoTerceroNombre">Label nombre del tipo de tercero que aparece en la ficha del mismo en el maestro de clientes.</param>
                ''' <param name="LTerceroNombre">Label donde se coloca nombre del tercero</param>
                ''' <param name="LCentroNombre">Label donde se coloca el nombre del centro</param>
                ''' <param name="SiguienteControl">TextBox o Button que Vcontrol que se enfoca cuando se manda un tab desde el último control del grupo</param>
                ''' <param name="TSL_Info">Mensajes de información general que se van sucendiendo en una barra inferior</param>
                ''' <param name="ImBloqueo">Icono que aparece cuando el tercero está bloqueado</param>
                ''' <returns>true o false</returns>
                Public Function AsignarEventos(EsCompra As Boolean, TipoCorto As String, BTipoTercero As Button, LTipoTercero As Label, BTercero As Button, TTercero As TextBox, BCentro As Button, TCentro As TextBox, CoTipoOperacion As ComboBox, Optional LTipoTerceroNombre As Label = Nothing, Optional LTerceroNombre As Label = Nothing, Optional LCentroNombre As Label = Nothing, Optional SiguienteControl As Control = Nothing, Optional TSL_Info As ToolStripLabel = Nothing, Optional ImBloqueo As PictureBox = Nothing) As Boolean
                    ' The fields are set before the Eventos* calls because the handlers those
                    ' calls attach read them. Each of the three calls reports its own errors and
                    ' returns a Boolean that is not checked here, so the result reflects only
                    ' errors raised directly in this block.
                    Try
                        _SiguienteControl = SiguienteControl
                        _TSL_Info = TSL_Info
                        _ImBloqueo = ImBloqueo
                        _EsCompra = EsCompra
                        _CoTipoOperacion = CoTipoOperacion
                        ' Call once per set of controls. AddHandler does not replace an existing
                        ' handler, so a second call would attach every handler again and run each
                        ' lookup twice.
                        EventosSeleccionarTipo(TipoCorto, BTipoTercero, LTipoTercero, LTipoTerceroNombre)
                        EventosSeleccionarTercero(BTercero, TTercero, LTerceroNombre)
                        EventosSeleccionarCentro(BCentro, TCentro, LCentroNombre)
                        ' The click is wired only when an icon is given. PonTercero shows the
                        ' icon; PulsarBloqueo or a later PonTercero call hides it.
                        If ImBloqueo IsNot Nothing Then
                            AddHandler ImBloqueo.Click, AddressOf ImBloqueo_Click
                        End If
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                Private Sub ImBloqueo_Click(sender As Object, e As EventArgs)
                    PulsarBloqueo()
                End Sub
                ''' <summary>
                ''' Re-checks the code currently in the partner box with EstaBloqueado and hides the
                ''' icon only when that check reports the partner is not blocked. It writes to
                ''' _ImBloqueo, so it needs an icon to have been passed to AsignarEventos. Being
                ''' public, a form can call it without the click.
                ''' </summary>
                Public Function PulsarBloqueo() As Boolean
                    Try
                        Dim TerceroCodigo As String = _TTercero.Text
                        If Not _core.Empresa.Terceros.EstaBloqueado(TerceroCodigo, False, False) Then
                            _ImBloqueo.Visible = False
                        End If
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Stores the code box and name label for ColocaTercero and PonTercero. It then
                ''' hooks the search button, leaving the code box, and double-clicking the name
                ''' label; the hand cursor marks that label as clickable.
                ''' </summary>
                Private Function EventosSeleccionarTercero(BTercero As Button, TTercero As TextBox, Optional LTerceroNombre As Label = Nothing) As Boolean
                    Try
                        _TTercero = TTercero
                        _LTerceroNombre = LTerceroNombre
                        AddHandler BTercero.Click, AddressOf BTercero_Click
                        If LTerceroNombre IsNot Nothing Then
                            AddHandler LTerceroNombre.DoubleClick, AddressOf LTerceroNombre_DoubleClick
                            LTerceroNombre.Cursor = Cursors.Hand
                        End If
                        AddHandler TTercero.Leave, AddressOf TTercero_Leave
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Same pattern for the centre: fields first, then the button and Leave handlers.
                ''' The centre name label gets its double-click handler only when it is given.
                ''' </summary>
                Private Function EventosSeleccionarCentro(BCentro As Button, TCentro As TextBox, Optional LCentroNombre As Label = Nothing) As Boolean
                    Try
                        _BCentro = BCentro
                        _TCentro = TCentro
                        _LCentroNombre = LCentroNombre
                        AddHandler BCentro.Click, AddressOf BCentro_Click
                        AddHandler TCentro.Leave, AddressOf TCentro_Leave
                        If LCentroNombre IsNot Nothing Then AddHandler LCentroNombre.DoubleClick, AddressOf LCentroNombre_DoubleClick
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' The TextChanged handler keeps the optional type-name label in step, whether the
                ''' type was chosen through the search or written into the label by PonTercero or
                ''' BCentro_Click.
                ''' </summary>
                Public Function EventosSeleccionarTipo(TipoCorto As String, BTipoTercero As Button, LTipoTercero As Label, Optional LTipoTerceroNombre As Label = Nothing) As Boolean
                    Try
                        _TipoCorto = TipoCorto
                        _LTipoTercero = LTipoTercero
                        _LTipoTerceroNombre = LTipoTerceroNombre
                        AddHandler BTipoTercero.Click, AddressOf BTipoTercero_Click
                        AddHandler LTipoTercero.TextChanged, AddressOf LTipoTercero_TextChanged
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                Private Sub BTipoTercero_Click(sender As Object, e As EventArgs)
                    Try
                        Dim Sel As String
                        ' The dialog writes the chosen code into _LTipoTercero, which fires
                        ' LTipoTercero_TextChanged, and returns it. An empty return means nothing
                        ' was chosen, and the partner is not reloaded.
                        Sel = _core.Empresa.TiposTercero.WinSeleccionarCodigo(_LTipoTercero, True, _TipoCorto, Nothing)
                        If Sel <> "" Then
                            ColocaTercero(_EsCompra)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                Private Sub LTipoTercero_TextChanged(sender As Object, e As EventArgs)
                    Try
                        If _LTipoTerceroNombre IsNot Nothing Then
                            ' An empty type clears the name without a database call. Any other
                            ' text is looked up with DimeNombre.
                            Select Case _LTipoTercero.Text
                                Case ""
                                    _LTipoTerceroNombre.Text = ""
                                Case Else
                                    _LTipoTerceroNombre.Text = _core.Empresa.TiposTercero.DimeNombre(_LTipoTercero.Text)
                            End Select
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                Private Sub BTercero_Click(sender As Object, e As EventArgs)
                    Try
                        Dim Sel As String
                        ' Searches partners seeded with the typed code and filtered by _TipoCorto
                        ' and the type label. The remaining fixed arguments are the same on every
                        ' call.
                        Sel = _core.Empresa.Terceros.SeleccionarPorTipo(_TTercero.Text, _TipoCorto, _LTipoTercero.Text, False, "", "", "", "", "", "", "A", "", "", "")
                        ' After a pick, focus moves to the centre box when PonTercero enabled it,
                        ' otherwise to the next control if it can take focus. A cancelled search
                        ' sends focus back to the code box.
                        If Sel <> "" Then
                            _TTercero.Text = Sel
                            ColocaTercero(_EsCompra)
                            If _TCentro.Enabled Then
                                _TCentro.Focus()
                            Else
                                If _SiguienteControl IsNot Nothing Then If _SiguienteControl.Visible And _SiguienteControl.Enabled Then _SiguienteControl.Focus()
                            End If
                        Else
                            _TTercero.Focus()
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                Private Sub LTerceroNombre_DoubleClick(sender As Object, e As EventArgs)
                    Try
                        ' Acts only when a name is shown. Users with TERCEROS_EDITAR get the edit
                        ' screen for the typed code; others see the label text, including any
                        ' razón social line, in a message box.
                        If _LTerceroNombre.Text <> "" Then
                            If _core.Permisos.TienePermisos("TERCEROS_EDITAR", False) Then
                                _core.Empresa.Terceros.WinPantallaEditar(_TTercero.Text, "")
                            Else
                                MsgBox(_LTerceroNombre.Text)
                            End If
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                Private Sub LCentroNombre_DoubleClick(sender As Object, e As EventArgs)
                    ' Shows the centre name in a message box. Unlike the partner label, there is
                    ' no edit screen and no error trap here.
                    If _LCentroNombre.Text <> "" Then MsgBox(_LCentroNombre.Text)
                End Sub
                Private Sub TTercero_Leave(sender As Object, e As EventArgs)
                    ' Runs the whole PonTercero path on every exit from the code box, even when
                    ' the text did not change. Failures are reported inside and the result is not
                    ' used.
                    ColocaTercero(_EsCompra)
                End Sub
                Private Sub TCentro_Leave(sender As Object, e As EventArgs)
                    Try
                        ' A simulated Tab is sent only when the partner and centre loaded
                        ' successfully.
                        If ColocaTercero(_EsCompra) Then SendKeys.Send("{TAB}")
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                ''' <summary>
                ''' Coloca el tercero y prepara las propiedades
                ''' Se usa en los eventos AlSalir de cada control, y tambien para que funcione al teclear intro en un control
                ''' </summary>
                ''' <returns></returns>
                Public Function ColocaTercero(EsCompra As Boolean) As Boolean
                    ' Reads the type, partner and centre codes from the controls at call time, so
                    ' it reflects whatever the user typed. The EsCompra argument, not _EsCompra,
                    ' picks purchase or sale columns, although every handler here passes
                    ' _EsCompra.
                    Try
                        Dim TipoCod As String = _LTipoTercero.Text
                        Dim TerceroCod As String = _TTercero.Text
                        Dim CentroCod As String = _TCentro.Text
                        If PonTercero(TipoCod, TerceroCod, CentroCod, _LTerceroNombre, _LCentroNombre, EsCompra) Then
                            Return True
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                Private Sub BCentro_Click(sender As Object, e As EventArgs)
                    Try
                        Dim TipoC As String = _LTipoTercero.Text
                        ' Purchases search provider centres and sales search client centres.
                        Dim TipoT As __Terceros.tiposBasicos
                        If _EsCompra Then
                            TipoT = __Terceros.tiposBasicos.Proveedor
                        Else
                            TipoT = __Terceros.tiposBasicos.Cliente
                        End If
                        ' The dialog gets the centre box, partner code, TipoC, the basic type and
                        ' the columns to list. A non-empty return means a centre was chosen.
                        If _core.Empresa.Centros.WinPantallaSeleccionarCentro(_TCentro, _TTercero.Text, TipoC, TipoT, True, False, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION") <> "" Then
                            ' TipoC is checked after the dialog. If the type label is empty and
                            ' TipoC holds "X", the label becomes "X", which fires the type-name
                            ' lookup, so PonTercero then has a type.
                            If _LTipoTercero.Text = "" And TipoC <> "" Then
                                _LTipoTercero.Text = TipoC
                            End If
                            ' On success, focus goes to the next control when it can take it,
                            ' otherwise a Tab is simulated. On failure or cancel, focus returns to
                            ' the centre box.
                            If ColocaTercero(_EsCompra) Then
                                If _SiguienteControl IsNot Nothing AndAlso (_SiguienteControl.Visible And _SiguienteControl.Enabled) Then
                                    _SiguienteControl.Focus()
                                Else
                                    SendKeys.Send("{TAB}")
                                End If
                            Else
                                _TCentro.Focus()
                            End If
                        Else
                            _TCentro.Focus()
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                ''' <summary>
                ''' Central lookup that returns True only when the partner name label ends up
                ''' non-empty. Both labels are written to directly, so callers must supply real
                ''' labels.
                ''' </summary>
                Private Function PonTercero(CodTipo As String, CodTercero As String, CodCentro As String, ByRef LNombreTercero As Label, ByRef LNombreCentro As Label, EsCompra As Boolean) As Boolean
                    Try
                        Dim TerceroNombre As String = ""
                        Dim TerceroRazonSocial As String = ""
                        Dim CentroCodigo As String = ""
                        Dim CentroNombre As String = ""
                        ' Clears the info bar first so only messages from this call remain.
                        If _TSL_Info IsNot Nothing Then _TSL_Info.Text = ""

                        ' For an empty code this clears the names, tariff, IVA series and
                        ' withholding and disables the centre controls. It still falls through to
                        ' the IVA step below, which sets both flags to False and returns False.
                        If CodTercero = "" Then
                            LNombreTercero.Text = ""
                            LNombreCentro.Text = ""
                            _Tarifa = ""
                            _RegIva = ""
                            _PorcIrpf = Nothing
                            _TCentro.Enabled = False
                            _BCentro.Enabled = False
                        Else
                            'Comprueba que el tercero existe
                            LNombreTercero.Text = "Buscando el tercero....."
                            Dim TerceroEstado As String = ""
                            ' The display name is returned, and the razón social, TerceroNombre,
                            ' CentroCodigo, state and block mark come back ByRef; TerceroNombre
                            ' and CentroCodigo are used below as type codes. An empty name means
                            ' the partner was not found. Any state other than "A", compared
                            ' case-insensitively, stops the call with a message.
                            LNombreTercero.Text = _core.Empresa.Terceros.DimeNombre_y_mas(CodTercero, TerceroRazonSocial, TerceroNombre, CentroCodigo, TerceroEstado, CentroNombre)
                            If LNombreTercero.Text = "" Then Return False
                            If TerceroEstado.ToUpper <> "A" Then
                                MsgBox("EL TERCERO NO ESTA ACTIVO")
                                Return False
                            End If

                            ' A non-empty CentroNombre from this lookup is taken as the blocked
                            ' mark. The warning and icon appear, but loading carries on. Further
                            ' down, once the type is known, the icon is hidden only for a partner
                            ' that is not blocked.
                            If CentroNombre <> "" Then
                                MsgBox("EL TERCERO ESTÁ BLOQUEADO")
                                If _ImBloqueo IsNot Nothing Then _ImBloqueo.Visible = True
                            End If

                            'Comprueba el tipo
                            Dim LTipoTerceroCod As String

                            ' If no CentroCodigo came back and TerceroNombre is a type whose short
                            ' letter is "P", that value is copied into CentroCodigo for the
                            ' provider branch. DimeTipoCorto has no error trap, so a failure here
                            ' lands in the catch below and blanks both labels.
                            If CentroCodigo = "" And TerceroNombre <> "" Then
                                LTipoTerceroCod = _core.Empresa.TiposTercero.DimeTipoCorto(TerceroNombre)
                                If LTipoTerceroCod.ToUpper = "P" Then
                                    'si es proveedor
                                    CentroCodigo = TerceroNombre
                                End If
                            End If

                            ' Fills only an empty type label, and only for the side in _TipoCorto.
                            ' For example, with _TipoCorto "P", an empty label and CentroCodigo
                            ' "X", the label and CodTipo become "X". With _TipoCorto empty,
                            ' neither branch runs and the type must be chosen by hand.
                            If CentroCodigo <> "" And _LTipoTercero.Text = "" And _TipoCorto = "P" Then 'si el centro es el proveedor actual
                                _LTipoTercero.Text = CentroCodigo
                                CodTipo = CentroCodigo
                            ElseIf TerceroNombre <> "" And _LTipoTercero.Text = "" And _TipoCorto = "C" Then 'si el tercero es el cliente actual
                                _LTipoTercero.Text = TerceroNombre
                                CodTipo = TerceroNombre
                            End If

                            'Coloca razón social si la hubiera
                            If TerceroRazonSocial <> "" Then LNombreTercero.Text = _LTerceroNombre.Text & vbNewLine & TerceroRazonSocial

                            'Ocupa los campos que haya en terceros
                            If _core.Empresa.Terceros.TieneCentros(CodTercero, CodTipo, 0) Then
                                _TCentro.Enabled = True
                                _BCentro.Enabled = True
                            Else
                                _TCentro.Enabled = False
                                _BCentro.Enabled = False
                            End If

                            ' Without a type nothing more can be read. The name turns red, the
                            ' info bar asks for the type matching _TipoCorto, and the call returns
                            ' False before the IVA step, so _RegIva and the flags keep their
                            ' previous values.
                            If CodTipo = "" Then
                                LNombreTercero.ForeColor = Color.Red
                                If _TSL_Info IsNot Nothing Then
                                    If _TipoCorto = "P" Then
                                        _TSL_Info.Text = "Indique tipo de proveedor"
                                    ElseIf _TipoCorto = "C" Then
                                        _TSL_Info.Text = "Indique tipo de cliente"
                                    Else
                                        _TSL_Info.Text = "Indique tipo de tercero"
                                    End If
                                End If
                                Return False
                            End If

                            ' Reached only with a known type. With no block mark, the icon is
                            ' hidden, which clears an icon left over from a previously loaded
                            ' blocked partner.
                            If _ImBloqueo IsNot Nothing AndAlso CentroNombre = "" Then _ImBloqueo.Visible = False

                            Dim iTer As String = ""
                            Dim iCen As String = ""
                            Dim Campos() As Object
                            Dim Campos2() As Object
                            Dim camposEvdebex As String
                            Dim sCentro As String
                            ' Both lists hold the same six positions: IVA series, tariff,
                            ' withholding, payment method, payment day and name, with the name at
                            ' index 5. The partner table has separate purchase and sale columns
                            ' for these values.
                            If EsCompra Then
                                camposEvdebex = "RegIvaCompra,TARIFA_PRO,PORC_RETENCION,FORMA_PAGO_PRO,DIA_PAGO_PRO,NOMBRE"
                            Else
                                camposEvdebex = "RegIvaVenta,TARIFA,PORC_RETENCION_CLI,FORMA_PAGO,DIA_PAGO,NOMBRE"
                            End If
                            LNombreCentro.Text = "Buscando el tercero y centro....."
                            LNombreTercero.Refresh()
                            ' Reads the partner's six values. Nothing means they could not be
                            ' read.
                            Campos = _core.Empresa.Terceros.ValorCampos(CodTercero, camposEvdebex, False)

                            ' For centres, only the IVA series column differs between purchase and
                            ' sale.
                            If EsCompra Then
                                camposEvdebex = "RegIvaCompra,TARIFA,PORC_RETENCION,FORMA_PAGO,DIA_PAGO,NOMBRE"
                            Else
                                camposEvdebex = "RegIvaVenta,TARIFA,PORC_RETENCION,FORMA_PAGO,DIA_PAGO,NOMBRE"
                            End If
                            ' The centre key is built from type, partner and centre codes. Centre
                            ' values are read only when a centre code was typed; otherwise Campos2
                            ' stays Nothing.
                            sCentro = _core.Empresa.Centros.DimeCodigoCentro(CodTipo, CodTercero, CodCentro)
                            Campos2 = Nothing
                            If CodCentro <> "" Then
                                Campos2 = _core.Empresa.Centros.ValorCampos(sCentro, camposEvdebex, False)
                            End If

                            ' When no partner fields come back, every output is cleared and the
                            ' centre controls are disabled. The empty name label then makes the
                            ' call return False.
                            If Campos Is Nothing Then
                                LNombreTercero.Text = ""
                                LNombreCentro.Text = ""
                                _RegIva = ""
                                _Tarifa = ""
                                mvarFormaPago = ""
                                mvarDiaPago = ""
                                _PorcIrpf = Nothing
                                _TCentro.Enabled = False
                                _BCentro.Enabled = False
                            Else
                                iTer = Campos(5).ToString
                                If Campos2 IsNot Nothing Then iCen = Campos2(5).ToString

                                LNombreTercero.ForeColor = Color.DarkBlue

                                ' With no centre, the name stays dark blue only when the type
                                ' equals the one inferred for the current side. For example,
                                ' _TipoCorto "C", TerceroNombre "X" and a hand-chosen type "Y"
                                ' paint it red, yet loading still succeeds.
                                If CodCentro = "" Then
                                    LNombreCentro.Text = ""
                                    If (CodTipo = CentroCodigo And _TipoCorto = "P") Or (CodTipo = TerceroNombre And _TipoCorto = "C") Then
                                        'el centro es el proveedor actual, esta en terceros y no tiene centro, esta bien
                                        'o es el cliente, lo mismo

                                    Else
                                        LNombreTercero.ForeColor = Color.Red
                                    End If
                                End If

                                'Siempre que hay centro y no tiene cuentas se le da un error
                                If CodCentro <> "" And iCen = "" Then 'hay codigo de centro pero no encuentra ninguno en la tabla  de centros
                                    SW.Util.DarMensaje("CENTRO NO ENCONTRADO")
                                    LNombreCentro.Text = ""
                                    LNombreTercero.ForeColor = Color.Red
                                Else
                                    LNombreCentro.Text = iCen
                                    ' Partner values are the base, and any non-empty centre value
                                    ' overrides them. For example, partner tariff "T1" with an
                                    ' empty centre tariff keeps "T1", while a centre tariff "T2"
                                    ' gives "T2". Withholding goes through dbE.A_Double in both
                                    ' cases.
                                    _Tarifa = Campos(1).ToString
                                    _PorcIrpf = _core.dbE.A_Double(Campos(2))
                                    mvarFormaPago = Campos(3).ToString
                                    mvarDiaPago = Campos(4).ToString

                                    If Campos2 IsNot Nothing Then
                                        If Campos2(1).ToString <> "" Then
                                            _Tarifa = Campos2(1).ToString
                                        End If
                                        If Campos2(2).ToString <> "" Then
                                            _PorcIrpf = _core.dbE.A_Double(Campos2(2))
                                        End If
                                        If Campos2(3).ToString <> "" Then
                                            mvarFormaPago = Campos2(3).ToString
                                        End If
                                        If Campos2(4).ToString <> "" Then
                                            mvarDiaPago = Campos2(4).ToString
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Runs on every path that gets this far, including an empty partner code.
                        ' The combo is then positioned on the resulting series.
                        _RegIva = _core.Empresa.Terceros.DimeRegIva(EsCompra, CodTercero, CodCentro, CodTipo)
                        If _CoTipoOperacion IsNot Nothing Then SW.Form.Control.Combo.Situar(_CoTipoOperacion, _RegIva)
                        ' With a name shown, an empty series only triggers a warning, and LlevaIva
                        ' still runs with it; mvarLlevaRecargo is handed to LlevaIva alongside the
                        ' series.
                        If LNombreTercero.Text = "" Then
                            mvarLlevaIva = False
                            mvarLlevaRecargo = False
                        Else
                            If _RegIva = "" Then MsgBox("No se ha indicado la serie de iva")
                            mvarLlevaIva = _core.Sistema.TiposOperacion.LlevaIva(_RegIva, mvarLlevaRecargo)
                        End If

                        If LNombreTercero.Text <> "" Then
                            Return True
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        ' Any exception blanks both labels, so the caller sees False. Output
                        ' fields keep whatever was set before the error.
                        LNombreTercero.Text = ""
                        LNombreCentro.Text = ""
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
            End Class
        End Class
#End Region
        Partial Public Class __TiposTercero
            Inherits __Maestro
            ''' <summary>
            ''' Binds the base class to TB_TIPOS_TERCERO through Crear_DD, with COD_TIPO_TERCERO and
            ''' DS_TIPO among the column names, on the Empresa database. It also sets the default
            ''' list columns.
            ''' </summary>
            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "TiposTercero", Crear_DD("TB_TIPOS_TERCERO", "TT", "", "COD_TIPO_TERCERO", "DS_TIPO", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 2), "", 300, __Conexion.BasesDeDatos.Empresa)
                _core = core_
                MyBase.CamposListaDefectoEvdebexMaestro = "COD_TIPO_TERCERO,DS_TIPO,TIPO,CLASIFICACION"
            End Sub
            Private _core As __Core
            Public Overloads Function WinRellenaCombo(Combo As ComboBox, ByVal TipoCorto As String) As Boolean

                ' Starts from the {OmitirAnulados} placeholder and appends a TIPO condition from
                ' DimeFiltroSucesivo for TipoCorto, with ";" as its last argument. The base
                ' overload then fills the combo.
                Dim Filtro As String = "{OmitirAnulados}"
                Filtro &= _core.dbE.SQL.DimeFiltroSucesivo("", "TIPO", TipoCorto, False, False, ";")
                Return MyBase.WinRellenaCombo(Combo, False, Filtro, "{CampoCodigo}", False, True, "", True, "")
            End Function
            Public Overloads Function WinSeleccionar(ByVal CasillaTexto As Control, Optional ByVal Multiseleccion As Boolean = False, Optional ByVal TipoCorto As String = "", Optional ByRef seleccion As DataTable = Nothing, Optional ByVal LDescripcion As Control = Nothing) As DialogResult
                Try
                    Dim Filtro As String
                    ' Here the filter is built by hand: TipoCorto is quoted with PonComillas and
                    ' joined by AND to the placeholder. Errors return Cancel.
                    If TipoCorto <> "" Then
                        Filtro = "TIPO=" & _DB.SQL.PonComillas(TipoCorto) & " AND " & "{OmitirAnulados}"
                    Else
                        Filtro = "{OmitirAnulados}"
                    End If
                    Return MyBase.WinPantallaSeleccionar(CasillaTexto, "{Codigo},{Nombre}", "", Multiseleccion, Filtro, "{CampoCodigo}", False, seleccion, "")
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return DialogResult.Cancel
                End Try
            End Function
            Public Function WinSeleccionarCodigo(ByVal CasillaTexto As Control, Optional ByVal MultiSeleccion As Boolean = False, Optional ByVal TipoCorto As String = "", Optional ByVal LDescripcion As Control = Nothing) As String
                Try
                    Dim Filtro As String = ""
                    ' Unlike the two methods above, this uses no {OmitirAnulados} placeholder and
                    ' sends raw SQL to W_Seleccion. Every " AND " is stripped from the TIPO
                    ' fragment before it follows WHERE. An empty TipoCorto lists every type,
                    ' ordered by code.
                    If TipoCorto <> "" Then
                        Filtro &= _core.dbE.SQL.DimeFiltroSucesivo("", "TIPO", TipoCorto, False, False, ";")
                        Filtro = Filtro.Replace(" AND ", "")
                    End If
                    Dim sql As String = "SELECT COD_TIPO_TERCERO Tipo,DS_TIPO Descripcion,TIPO T FROM TB_TIPOS_TERCERO"
                    If Filtro <> "" Then
                        sql &= " WHERE " & Filtro
                    End If
                    sql &= " ORDER BY COD_TIPO_TERCERO"
                    Dim CampoBusqueda As String = "TIPO LIKE '@@V@@' OR Descripcion LIKE '@@V@@'"
                    Dim CampoDefecto As String = ""
                    If CasillaTexto IsNot Nothing Then
                    End If
                    ' The selection result is returned as is. Errors return "", which
                    ' BTipoTercero_Click treats as no selection.
                    Return _core.Utilidades.W_Seleccion("StrT_Sel_TipoTercero", TipoCorto, CasillaTexto, sql, CampoDefecto, "Tipo de tercero", MultiSeleccion, LDescripcion, "")
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' The four Dime* readers below share one shape: they read one column of the type row
            ''' through ValorCampo, return it as text, and return "" after a reported error.
            ''' </summary>
            Public Function DimePlantillaCodigos(ByVal TipoTercero As String) As String
                Try
                    Return MyBase.ValorCampo(TipoTercero, "PLANTILLA_COD", False).ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            Public Function DimeTipoFactura(ByVal TipoTercero As String) As String
                Try
                    Return MyBase.ValorCampo(TipoTercero, "TIPO_FRA", False).ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            Public Function DimeEmpresaNexus(ByVal TipoTercero As String) As String
                Try
                    Return MyBase.ValorCampo(TipoTercero, "EMPRESA_NEXUS", False).ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            Public Function DimeCentroCoste(TipoTercero As String) As String
                Try
                    Return MyBase.ValorCampo(TipoTercero, "CENTRO_COSTE", False).ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Unlike its neighbours, this has no Try block, so a failed read reaches the caller;
            ''' in PonTercero, that caller's own handler catches it.
            ''' </summary>
            Public Function DimeTipoCorto(ByVal TipoTercero As String) As String
                Return MyBase.ValorCampo(TipoTercero, "TIPO", False).ToString
            End Function
            ''' <summary>
            ''' The account outputs are reset to "" first, then filled by position from a single
            ''' read of eight columns, in the order listed. Returns False when the type row gives
            ''' nothing back.
            ''' </summary>
            Public Function DimeCuentasProveedor(TipoTercero As String, ByRef CtaProveedor As String, ByRef CtaCompras As String, ByRef CtaAbonos As String, ByRef CtaEfectos As String, ByRef CtaAnticipos As String, ByRef CtaIrpf As String, ByRef CtaIrpfAlquiler As String, ByRef PrefijoCont As String) As Boolean
                Try
                    CtaProveedor = ""
                    CtaCompras = ""
                    CtaAbonos = ""
                    CtaEfectos = ""
                    CtaAnticipos = ""
                    CtaIrpf = ""
                    CtaIrpfAlquiler = ""
                    Dim Campos As String = "CUENTA_PROVEEDOR,CUENTA_COMPRAS,CPRO_ABONOS"
                    Campos = Campos & ",CPRO_EFECTOS_PAGAR,CPRO_ANTICIPOS"
                    Campos = Campos & ",CPRO_IRPF,CPRO_IRPF_ALQUILER,PREFIJO_CONT"
                    Dim ValorCampos() As Object
                    ValorCampos = MyBase.ValorCampos(TipoTercero, Campos, False)
                    If ValorCampos IsNot Nothing Then
                        CtaProveedor = ValorCampos(0).ToString
                        CtaCompras = ValorCampos(1).ToString
                        CtaAbonos = ValorCampos(2).ToString
                        CtaEfectos = ValorCampos(3).ToString
                        CtaAnticipos = ValorCampos(4).ToString
                        CtaIrpf = ValorCampos(5).ToString
                        CtaIrpfAlquiler = ValorCampos(6).ToString
                        PrefijoCont = ValorCampos(7).ToString
                        Return True
                    End If
                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
        End Class
    End Class
End Class
