' Reads weights from a configured scale and connects a form's weighing controls to it. The
' constructor fixes the display format and a divisor from configuration. AsignaEventosBasculas
' must then run to attach the handlers. After that, a timer tick, a click on the gross or net
' label, or a direct LeerPeso call requests a reading. LeerPeso chooses a transport from the
' request string or the scale type (a display device over the network, TCP, a file exchange, a
' demo value, a manual prompt or a serial port), cleans the reply with ArreglarRespuestaPeso,
' divides it by the coefficient and writes it to the gross-weight control. Changes to that
' control, like changes to the tare control, recompute the net weight label, and the last raw
' reply is kept in the Tag of the received-weight label.
Imports System.Drawing
Imports System.Windows.Forms

Imports SL

Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports SW

Imports StrExtensiones.Extensiones
Imports StrDibal
Partial Public Class __Core
    Partial Public Class __Utilidades


        Partial Public Class __BasculaActual

            ''' <summary>
            ''' Kept between readings. It is rebuilt only by the PROTCOM branch of LeerPeso, when it
            ''' is missing or when the configured address no longer matches its IP.
            ''' </summary>
            Private dv As StrDibal.VisorDibal

            ''' <summary>
            ''' Derives, from configuration, the display format and the divisor that every later
            ''' reading in LeerPeso uses.
            ''' </summary>
            Public Sub New(core_ As __Core, ByVal datosBascula_ As __Core.__Utilidades.__Basculas.EstructuraBascula)
                _core = core_
                _DatosBascula = datosBascula_
                ' The format falls back from the scale-specific setting to the core weight format
                ' and finally to "0.00".
                _formatoPeso = _core.ParametroConfiguracion("FormatoPesoBascula")
                If _formatoPeso = "" Then _formatoPeso = _core.FormatoPeso
                If _formatoPeso = "" Then _formatoPeso = "0.00"
                Dim dCoeficiente As Double
                Dim sCoDividirPeso As String = _core.ParametroConfiguracion("BascCoefDividirPeso")
                ' An empty setting, "0" or "1" all mean the raw reading is shown undivided.
                If sCoDividirPeso = "0" OrElse sCoDividirPeso = "" OrElse sCoDividirPeso = "1" Then
                    dCoeficiente = 1
                Else
                    Dim sSepDecimal As String = SL.Sistema.SeparadorDecimal
                    ' The conversion to Double follows the current culture, so a setting written
                    ' with a dot is adapted first. For example, "0.1" under a comma separator
                    ' becomes "0,1".
                    If sSepDecimal <> "" And sSepDecimal <> "." Then sCoDividirPeso = sCoDividirPeso.Replace(".", sSepDecimal)
                    If IsNumeric(sCoDividirPeso) Then
                        ' Implicit string-to-Double conversion. With "0,1" the coefficient is 0.1,
                        ' so a raw reading of 125 is later shown as 1250.00.
                        dCoeficiente = sCoDividirPeso
                    Else
                        dCoeficiente = 1
                    End If
                End If
                ' Numeric text such as "0.00" passes IsNumeric yet yields 0. Forcing 1 keeps the
                ' later division by this coefficient from dividing by zero.
                If dCoeficiente = 0 Then dCoeficiente = 1
                ' Used when a reading is displayed. A coefficient of 1000 turns a raw 12500 into
                ' "12.50" with format "0.00".
                _coeficienteDividirPeso = dCoeficiente
            End Sub

            ''' <summary>
            ''' Attaches the handlers to the controls held in the Bascula_ fields, so it must run
            ''' after those fields are set. Calling it twice would attach every handler twice. TUd,
            ''' LTara, LBruto, LPesoNeto and TimerPeso are skipped when Nothing. If one of the other
            ''' controls is missing, the exception is reported and False is returned, and any
            ''' handlers attached before it stay attached.
            ''' </summary>
            Public Function AsignaEventosBasculas() As Boolean

                Try
                    If Bascula_TUd IsNot Nothing Then
                        AddHandler Bascula_TUd.Enter, AddressOf TUd_Enter

                        AddHandler Bascula_TUd.Click, AddressOf TUd_Click
                        AddHandler Bascula_TUd.DoubleClick, AddressOf TUd_DblClick
                    End If
                    AddHandler Bascula_TPesoBruto.TextChanged, AddressOf TPesoBruto_TextChanged
                    AddHandler Bascula_TPesoBruto.KeyDown, AddressOf TPesoBruto_KeyDown
                    AddHandler Bascula_TPesoBruto.Enter, AddressOf TPesoBruto_Enter
                    AddHandler Bascula_TPesoBruto.Click, AddressOf TPesoBruto_Click
                    If Bascula_LTara IsNot Nothing Then AddHandler Bascula_LTara.Click, AddressOf LTara_Click
                    AddHandler Bascula_CoTara.Enter, AddressOf CoTara_Enter
                    AddHandler Bascula_CoTara.KeyDown, AddressOf CoTara_KeyDown
                    ' Tare edits reuse the gross-weight handler, so the net label follows
                    ' whichever of the two values changes.
                    AddHandler Bascula_CoTara.TextChanged, AddressOf TPesoBruto_TextChanged
                    AddHandler Bascula_CoBasculas.SelectedIndexChanged, AddressOf CoBasculas_SelectedIndexChanged
                    If Bascula_LBruto IsNot Nothing Then AddHandler Bascula_LBruto.Click, AddressOf LBruto_Click
                    ' Clicking the net label requests a new reading, exactly like clicking the
                    ' gross label.
                    If Bascula_LPesoNeto IsNot Nothing Then AddHandler Bascula_LPesoNeto.Click, AddressOf LBruto_Click
                    If Bascula_TimerPeso IsNot Nothing Then AddHandler Bascula_TimerPeso.Tick, AddressOf TimerPeso_Tick
                    AddHandler Bascula_LPesoRecibido.Click, AddressOf LPesoRecibido_Click

                    Return True
                Catch ex As System.Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Private Sub TUd_Enter(ByVal sender As Object, e As EventArgs)
                Try
                    Bascula_TUd.SelectAll()
                Catch ex As System.Exception
                End Try
            End Sub

            ''' <summary>
            ''' The prompt starts empty, and the units text is replaced only when the prompt returns
            ''' True.
            ''' </summary>
            Private Sub TUd_DblClick(ByVal Sender As Object, e As EventArgs)
                Try
                    Dim sUds As String = ""
                    If StrInputBox("Uds:", sUds, True, False, "", False, False, True, False) Then
                        Bascula_TUd.Text = sUds
                    End If
                Catch ex As System.Exception
                End Try
            End Sub

            Private Sub TUd_Click(ByVal sender As Object, ByVal e As EventArgs)

                Try
                    Bascula_TUd.Focus()
                    Bascula_TUd.SelectAll()
                Catch ex As System.Exception

                End Try

            End Sub

            ''' <summary>
            ''' Net equals gross minus tare, both parsed from the control texts. For example, gross
            ''' "12.50" and tare "0.30" show "12.20" with format "0.00". Any exception leaves the
            ''' net label as it was.
            ''' </summary>
            Private Sub TPesoBruto_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
                Try
                    Dim dTara As Double = Bascula_CoTara.Text.A_Double
                    Dim dBruto As Double = Bascula_TPesoBruto.Text.A_Double
                    Dim dNeto As Double
                    dNeto = dBruto - dTara
                    If Bascula_LPesoNeto IsNot Nothing Then
                        Bascula_LPesoNeto.Text = Format(dNeto, _formatoPeso)
                        Bascula_LPesoNeto.Refresh()
                    End If
                Catch ex As System.Exception

                End Try
            End Sub

            ''' <summary>
            ''' Diagnostic view. It shows the current scale number, adds the connection details only
            ''' for a number above 0, then appends the raw text of the last reply from the label's
            ''' Tag and passes that same text to InterpretarDatosRecibidos.
            ''' </summary>
            Private Sub LPesoRecibido_Click(ByVal sender As Object, ByVal e As EventArgs)
                Try
                    Dim sMensaje As String
                    sMensaje = "Bascula actual: " & _DatosBascula.NumeroBascula.ToString & vbNewLine
                    If _DatosBascula.NumeroBascula > 0 Then
                        sMensaje &= "Tipo: " & _DatosBascula.TipoBascula & vbNewLine
                        sMensaje &= "Nombre: " & _DatosBascula.NombreBascula & vbNewLine
                        sMensaje &= "Puerto: " & _DatosBascula.NumeroPuerto & vbNewLine
                        sMensaje &= "Configuración: " & _DatosBascula.ConfiguracionPuerto & vbNewLine
                        sMensaje &= "Cadena solicitud: " & _DatosBascula.CadenaSolicitudPeso & vbNewLine
                        sMensaje &= "Seg. espera inestable: " & _DatosBascula.SegundosEsperaPesoInestable & vbNewLine
                    End If
                    If Bascula_LPesoRecibido.Tag Is Nothing Then
                        MsgBox(sMensaje & "No he recibido nada de la báscula")
                    Else
                        MsgBox(sMensaje & Bascula_LPesoRecibido.Tag.ToString)
                        InterpretarDatosRecibidos(Bascula_LPesoRecibido.Tag.ToString)
                    End If
                Catch ex As System.Exception
                    MostrarError(ex, "")
                End Try
            End Sub

            ''' <summary>
            ''' Each tick runs a full reading on the UI thread, including any wait for a stable
            ''' weight. No TUd is passed, so focus handling stays on the gross field.
            ''' </summary>
            Private Sub TimerPeso_Tick(ByVal sender As Object, ByVal e As EventArgs)
                LeerPeso(Bascula_TPesoBruto, Bascula_LPesoRecibido)

            End Sub

            Private Sub LBruto_Click(ByVal sender As Object, ByVal e As EventArgs)

                LeerPeso(Bascula_TPesoBruto, Bascula_LPesoRecibido)

            End Sub

            ''' <summary>
            ''' Enter in the gross field moves to the units field when one exists; otherwise focus
            ''' stays put.
            ''' </summary>
            Private Sub TPesoBruto_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
                Try
                    Select Case e.KeyCode
                        Case Keys.Enter
                            If Bascula_TUd IsNot Nothing Then
                                Bascula_TUd.Focus()
                                Bascula_TUd.SelectAll()
                            End If
                    End Select
                Catch ex As System.Exception
                    MostrarError(ex, "")
                End Try
            End Sub

            Private Sub TPesoBruto_Enter(ByVal sender As Object, ByVal e As EventArgs)
                Bascula_TPesoBruto.SelectAll()

            End Sub

            ''' <summary>
            ''' The tare is replaced only when the touch tare screen returns True. It is formatted
            ''' like every other weight, and the tare TextChanged handler then recomputes the net.
            ''' </summary>
            Private Sub LTara_Click(ByVal sender As Object, ByVal e As EventArgs)

                Try
                    Dim dTaraSeleccionada As Double
                    If MostrarPantallaTarasTactil(dTaraSeleccionada) Then Bascula_CoTara.Text = Format(dTaraSeleccionada, _formatoPeso)
                Catch ex As System.Exception

                End Try

            End Sub

            Private Sub TPesoBruto_Click(ByVal sender As Object, ByVal e As EventArgs)
                Try
                    Bascula_TPesoBruto.Focus()
                    Bascula_TPesoBruto.SelectAll()
                Catch ex As System.Exception

                End Try
            End Sub

            ''' <summary>
            ''' The tare control may be a ComboBox or a TextBox; any other control type gets no
            ''' selection.
            ''' </summary>
            Private Sub CoTara_Enter(ByVal sender As Object, e As EventArgs)
                Try

                    If TypeOf Bascula_CoTara Is ComboBox Then
                        CType(Bascula_CoTara, ComboBox).SelectAll()
                    ElseIf TypeOf Bascula_CoTara Is TextBox Then
                        CType(Bascula_CoTara, TextBox).SelectAll()
                    End If
                Catch ex As System.Exception

                End Try
            End Sub

            Private Sub CoTara_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
                Try
                    If e.KeyCode = Keys.Enter Then Bascula_TPesoBruto.Focus()
                Catch ex As System.Exception
                End Try

            End Sub

            ''' <summary>
            ''' Passes the scale combo and the timer to the shared scale utilities, which handle the
            ''' change of scale.
            ''' </summary>
            Private Sub CoBasculas_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

                Try
                    _core.Utilidades.Basculas.SeleccionaBascula(Bascula_CoBasculas, Bascula_TimerPeso)
                Catch ex As System.Exception
                    MostrarError(ex, "")
                End Try
            End Sub

            ''' <summary>
            ''' Enter is turned into a Tab keystroke, moving focus to the next control in tab order.
            ''' </summary>
            Private Sub TUd_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
                Try
                    Select Case e.KeyCode
                        Case Keys.Enter
                            SendKeys.Send("{TAB}")
                    End Select
                Catch ex As System.Exception
                    MostrarError(ex, "")
                End Try
            End Sub

            ''' <summary>
            ''' Convenience overload that reads into the form's own gross field and reply label. Any
            ''' exception gives 0.
            ''' </summary>
            Public Function LeerPeso() As Double
                Try
                    Return LeerPeso(Bascula_TPesoBruto, Bascula_LPesoRecibido)
                Catch ex As Exception
                    Return 0
                End Try
            End Function

            ''' <summary>
            ''' Reads one weight and, on success, shows it in TPesoBruto. Return Nothing in a
            ''' Decimal function yields 0, which is what comes back when no scale is selected, a
            ''' reading fails or an exception occurs. The ok argument is only ever set to True here,
            ''' so a caller must pass False to learn whether this call succeeded. LRespuesta turns
            ''' cyan while reading, green on success, red on a bad or failed reply, and yellow when
            ''' no scale is selected.
            ''' </summary>
            Public Function LeerPeso(ByVal TPesoBruto As Control, Optional LRespuesta As Label = Nothing, Optional ByVal DarMensajeError As Boolean = False, Optional ByVal LInfoCom As Label = Nothing, Optional ByRef TUd As System.Windows.Forms.TextBox = Nothing, Optional ByRef ok As Boolean = False) As Decimal
                Dim dPeso As Decimal
                Try
                    If LRespuesta IsNot Nothing Then
                        LRespuesta.BackColor = Color.Cyan
                        LRespuesta.Refresh()
                    End If
                    If _DatosBascula.NumeroBascula > 0 Then
                        With _DatosBascula
                            Dim sCadenaSolicitud As String = .CadenaSolicitudPeso
                            ' {NOW} becomes the current minute and second as a number: at 34:56
                            ' past the hour, "3456" divided by 100 gives 34.56, written with the
                            ' culture's decimal mark.
                            sCadenaSolicitud = sCadenaSolicitud.Replace("{NOW}", Format(Format(Now, "mmss") / 100, "0.00"))
                            ' ============================================================================================
                            '   Espera a que el peso se estabilice
                            ' ============================================================================================
                            Dim iSegundos As Integer = .SegundosEsperaPesoInestable
                            Dim dtUltimaLectura As DateTime = Now
                            ' The deadline is fixed before the first attempt, so time spent
                            ' waiting for slow replies counts against the same window.
                            Dim dtFinEspera As DateTime = DateAdd(DateInterval.Second, iSegundos, dtUltimaLectura)
                            Dim hubo_error As Boolean = False
                            ' Each pass tries one reading. PROTCOM, BIZERBA-NT and PREG always leave
                            ' after one pass, and TCP or serial leave once the reply is numeric.
                            ' Every other pass repeats until dtFinEspera, so with
                            ' SegundosEsperaPesoInestable at 0 there is normally a single pass.
                            Do While True
                                ' The request string is checked before the scale type, so
                                ' "PROTCOM" uses the device object whatever TipoBascula holds.
                                Select Case .CadenaSolicitudPeso
                                    Case "PROTCOM"
                                        If dv Is Nothing OrElse .ConfiguracionPuerto <> dv.IP Then
                                            Dim ip_ As String = .ConfiguracionPuerto
                                            Dim puerto_ As Integer = .NumeroPuerto
                                            ' A port of 0 falls back to 1024.
                                            If puerto_ = 0 Then puerto_ = 1024
                                            dv = New StrDibal.VisorDibal(ip_, puerto_)
                                            ' A newly built device gets one request whose result
                                            ' is dropped; the weight used comes from the next
                                            ' request.
                                            dv.SolicitarPeso()
                                        End If
                                        Dim pesaje As StrDibal.VisorDibal.EvdebexPeso = dv.SolicitarPeso()
                                        dPeso = pesaje.Valor
                                        ' A zero weight with an empty reply leaves ok unchanged.
                                        ' hubo_error stays False here, so that 0 is still written
                                        ' to the gross field.
                                        If dPeso <> 0 OrElse pesaje.Respuesta <> "" Then
                                            ok = True
                                        End If
                                        If LRespuesta IsNot Nothing Then LRespuesta.Tag = pesaje.Respuesta
                                        Exit Do
                                    Case Else
                                        Select Case .TipoBascula
                                            ' All ten TCP type names share the same exchange.
                                            Case "TCP", "TCP1", "TCP2", "TCP3", "TCP4", "TCP5", "TCP6", "TCP7", "TCP8", "TCP9"
                                                Dim Respuesta As String = ""
                                                Dim IP_Puerto As String = .ConfiguracionPuerto
                                                ' Port takes what VCad returns for ':' from the
                                                ' setting. The send happens only when Port is not
                                                ' empty and IP_Puerto is numeric after that call.
                                                ' Otherwise this pass sends nothing and hubo_error
                                                ' is set.
                                                Dim Port As String = SL.Datos.VCad(IP_Puerto, ":")
                                                If IP_Puerto = "" Then IP_Puerto = Format(.NumeroPuerto, "")
                                                If IP_Puerto = "0" Then
                                                    ' When neither the address setting nor NumeroPuerto
                                                    ' gives a port, 5031 is used.
                                                    IP_Puerto = "5031"
                                                End If
                                                ' Set before the attempt, so every pass that does
                                                ' not end with a numeric reply makes the check after
                                                ' the loop return 0.
                                                hubo_error = True
                                                If Port <> "" AndAlso IsNumeric(IP_Puerto) Then
                                                    Dim IPpuerto As Integer = IP_Puerto.A_Integer
                                                    ' A default request is used when the scale has no
                                                    ' request string configured.
                                                    If sCadenaSolicitud = "" Then sCadenaSolicitud = Chr(1) & "q" & "%" & vbCr & vbLf
                                                    If StrL.Utils.TcpIp.ClienteTcp.sh_EnviarDatos("BIZERBA", Port, IPpuerto, sCadenaSolicitud, 1, "@<", ">", Respuesta, "", "", False) Then
                                                        ' The raw reply is stored before cleaning, so the
                                                        ' received-weight label click shows exactly what
                                                        ' arrived.
                                                        If LRespuesta IsNot Nothing Then LRespuesta.Tag = Respuesta
                                                        Respuesta = ArreglarRespuestaPeso(Respuesta, .CaracteresAnular)
                                                        ' A non-numeric reply turns the label red, and the
                                                        ' pass repeats until the deadline.
                                                        If IsNumeric(Respuesta) Then
                                                            dPeso = Respuesta
                                                            ok = True
                                                            hubo_error = False
                                                            Exit Do
                                                        Else
                                                            If LRespuesta IsNot Nothing Then
                                                                LRespuesta.BackColor = Color.Red
                                                                LRespuesta.Refresh()
                                                            End If
                                                            hubo_error = True
                                                        End If
                                                    End If
                                                End If
                                            Case "BIZERBA-NT"
                                                Dim ArchivoSolicitud_nt As String = _core.ParametroConfiguracion("NT_ArchSolicitudIni")
                                                ' Default request built from the scale number padded
                                                ' to two digits; scale 3 gives "I!RX03" followed by
                                                ' a newline. When NT_ArchSolicitudIni is set, that
                                                ' file's full contents replace it.
                                                Dim CadenaSolicitud As String = "I!" & "RX" & Format(.NumeroBascula, "00") & vbNewLine
                                                If ArchivoSolicitud_nt <> "" Then
                                                    CadenaSolicitud = System.IO.File.ReadAllText(ArchivoSolicitud_nt)
                                                End If

                                                ' From here on the same variable holds the path of
                                                ' the request file, not the request source.
                                                ArchivoSolicitud_nt = _core.ParametroConfiguracion("NT_ArchivoSolicitud")
                                                Dim ArchivoRespuesta = _core.ParametroConfiguracion("NT_ArchivoRespuesta")

                                                If ArchivoSolicitud_nt = "" Then
                                                    MsgBox("Debe indicar la ruta del archivo solicitud y de respuesta" & vbNewLine & "NT_ArchivoSolicitud" & vbNewLine & "NT_ArchivoRespuesta")
                                                    hubo_error = True
                                                    Exit Do
                                                End If

                                                ' Both files are removed before writing, so a reply
                                                ' left over from an earlier reading cannot be taken
                                                ' as the answer to this one.
                                                If System.IO.File.Exists(ArchivoSolicitud_nt) Then
                                                    System.IO.File.Delete(ArchivoSolicitud_nt)
                                                End If
                                                If System.IO.File.Exists(ArchivoRespuesta) Then
                                                    System.IO.File.Delete(ArchivoRespuesta)
                                                End If

                                                If SL.Sistema.Archivo.GrabarTexto(ArchivoSolicitud_nt, CadenaSolicitud, False, Nothing) Then
                                                    Dim horacomienzo As DateTime = Now
                                                    Dim respuesta As String
                                                    Dim sid As String
                                                    Dim speso As String
                                                    Dim hay_correcto As Boolean = False
                                                    ' Polls for up to ten seconds after the request is
                                                    ' written. The first time the reply file exists, it
                                                    ' is read once and the wait ends, whether or not its
                                                    ' text parses.
                                                    Do While True
                                                        If Now > DateAdd(DateInterval.Second, 10, horacomienzo) Then
                                                            Exit Do
                                                        End If
                                                        If System.IO.File.Exists(ArchivoRespuesta) Then
                                                            hay_correcto = True
                                                            respuesta = System.IO.File.ReadAllText(ArchivoRespuesta)
                                                            If respuesta <> "" Then
                                                                ' The first two VCad results are discarded; the
                                                                ' third is taken as sid and the fourth as speso.
                                                                SL.Datos.VCad(respuesta, vbLf)
                                                                SL.Datos.VCad(respuesta, ";")
                                                                sid = SL.Datos.VCad(respuesta, ";")
                                                                speso = SL.Datos.VCad(respuesta, "|")
                                                                If IsNumeric(sid) And IsNumeric(speso) Then
                                                                    ' The weight is speso times ten to the power sid.
                                                                    ' For example, speso "1250" and sid "-2" give 12.5.
                                                                    ' ok is set only when both parts are numeric.
                                                                    dPeso = CDec(speso) * (10 ^ (CInt(sid)))
                                                                    ok = True
                                                                End If
                                                            End If
                                                            Exit Do
                                                        End If
                                                    Loop
                                                    If hay_correcto = False Then
                                                        DarMensaje("No hay respuesta")
                                                    End If
                                                Else
                                                    DarMensaje("Fallo grabando solicitud")
                                                End If
                                                ' hubo_error stays False on this path, so even
                                                ' without a reply, dPeso (0 unless parsed) is
                                                ' displayed.
                                                Exit Do
                                            Case "DEMO"
                                                ' Demo weight from the current minute and second: at
                                                ' 07:45 past the hour it is 7.45. There is no Exit
                                                ' Do, so readings repeat until the deadline and the
                                                ' last one wins.
                                                dPeso = CDec(Format(CDec(Format(Now, "mmss")) / 100, "0.00"))
                                                ok = True
                                            Case "PREG", "PREGUNTAR"
                                                Dim sPesoBruto As String = ""
                                                ' Cancelling gives 0 and leaves ok as passed. This
                                                ' case leaves the loop after one prompt.
                                                If StrInputBox("PESO BRUTO:", sPesoBruto, True, False, "", False, False, True, False) Then
                                                    ok = True
                                                    dPeso = sPesoBruto.A_Decimal
                                                Else
                                                    dPeso = 0
                                                End If
                                                Exit Do
                                            Case Else

                                                Dim sRespuesta As String = ""
                                                Try
                                                    ' The logging flag is reread on every pass.
                                                    Dim GrabarLogRS232 As Boolean = _core.ParametroConfiguracion("GrabarLogRs232").A_Boolean
                                                    ' The reply comes back through sRespuesta. LInfoCom
                                                    ' is handed to the serial helper along with the port
                                                    ' number and configuration.
                                                    If _core.Herramientas.PuertoSerie.Enviar(.NumeroPuerto, .ConfiguracionPuerto, sCadenaSolicitud, True, sRespuesta, GrabarLogRS232, LInfoCom) Then
                                                        If LRespuesta IsNot Nothing Then
                                                            LRespuesta.BackColor = Color.Green
                                                            If sRespuesta <> "" Then LRespuesta.Tag = sRespuesta
                                                        End If
                                                    Else
                                                        If LRespuesta IsNot Nothing Then LRespuesta.BackColor = Color.Red
                                                        ' A failed send returns 0 at once, without waiting
                                                        ' for the deadline and without touching TPesoBruto,
                                                        ' and the label stays red.
                                                        Return Nothing
                                                    End If

                                                Catch ex As System.Exception
                                                    If DarMensajeError Then MostrarError(ex, "")
                                                End Try
                                                sRespuesta = ArreglarRespuestaPeso(sRespuesta, .CaracteresAnular)
                                                If IsNumeric(sRespuesta) Then
                                                    dPeso = sRespuesta
                                                    hubo_error = False
                                                    ok = True
                                                    Exit Do
                                                Else
                                                    If LRespuesta IsNot Nothing Then
                                                        LRespuesta.BackColor = Color.Red
                                                        LRespuesta.Refresh()
                                                    End If
                                                    hubo_error = True
                                                End If
                                        End Select
                                End Select
                                ' Reached only by passes that did not leave the loop early.
                                If Now > dtFinEspera Then Exit Do
                            Loop
                            ' On failure the gross-weight control keeps its previous text.
                            If hubo_error Then Return Nothing

                            ' Example: with coefficient 1000 and format "0.00", a raw 12500
                            ' becomes "12.50".
                            Dim peso_mostrar_cadena As String = Format(dPeso / _coeficienteDividirPeso, _formatoPeso)

                            If TPesoBruto IsNot Nothing Then
                                TPesoBruto.Text = peso_mostrar_cadena
                                ' Focus moves to the units field only for a nonzero weight and a
                                ' visible, enabled TUd. Otherwise the gross text is selected, so
                                ' typing replaces it.
                                If TUd IsNot Nothing AndAlso dPeso <> 0 AndAlso (TUd.Visible And TUd.Enabled) Then
                                    TUd.Focus()
                                    TUd.SelectAll()
                                Else
                                    If TypeOf TPesoBruto Is TextBox Then
                                        If TPesoBruto.Visible And TPesoBruto.Enabled Then TPesoBruto.Focus()
                                        CType(TPesoBruto, TextBox).SelectAll()
                                    End If
                                End If
                                TPesoBruto.Refresh()
                            End If
                            If LRespuesta IsNot Nothing Then
                                LRespuesta.BackColor = Color.Green
                                LRespuesta.Refresh()
                            End If
                            ' The string converts to Decimal on return, so the caller gets the
                            ' divided, rounded value, for example 12.50 rather than 12500.
                            Return peso_mostrar_cadena

                        End With
                    Else
                        ' A scale number of 0 or less means no scale is selected: the label turns
                        ' yellow and the result is 0.
                        If LRespuesta IsNot Nothing Then LRespuesta.BackColor = Color.Yellow
                        Return Nothing
                    End If
                Catch ex As System.Exception
                    ' Unlike exceptions from the serial send, this catch reports the error
                    ' whatever DarMensajeError says.
                    MostrarError(ex, "")
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Turns a raw reply into text for IsNumeric and the Decimal conversion. Nothing
            ''' becomes "".
            ''' </summary>
            Private Function ArreglarRespuestaPeso(ByVal sPeso As String, ByVal CaracteresAnular As String) As String
                If sPeso Is Nothing Then Return ""
                ' When PesoReemplazarChr is set, the unit, marker, space and control characters
                ' are stripped, and dots become the system decimal separator.
                If _core.ParametroConfiguracion("PesoReemplazarChr").A_Boolean = True Then
                    sPeso = sPeso.Replace("kg", "")
                    sPeso = sPeso.Replace("!", "")
                    sPeso = sPeso.Replace(")", "")
                    sPeso = sPeso.Replace("+", "")
                    sPeso = sPeso.Replace(" ", "")
                    sPeso = sPeso.Replace(Chr(1), "")
                    sPeso = sPeso.Replace(Chr(2), "")
                    sPeso = sPeso.Replace(Chr(3), "")
                    sPeso = sPeso.Replace(Chr(13), "")
                    sPeso = sPeso.Replace(Chr(10), "")

                    sPeso = sPeso.Replace(".", SL.Sistema.SeparadorDecimal)
                End If

                Dim sCaracteresAnular As String = CaracteresAnular
                ' CaracteresAnular is a ";"-separated list, and each item is removed from the
                ' reply. The loop runs until sCaracteresAnular is empty, and only VCad changes it.
                Do While sCaracteresAnular <> ""
                    Dim sCaracterAnular As String = SL.Datos.VCad(sCaracteresAnular, ";")
                    sPeso = sPeso.Replace(sCaracterAnular, "")
                Loop
                Dim sSepDecimal As String = SL.Sistema.SeparadorDecimal
                ' Dots and commas are mapped to the local separator only when the reply does not
                ' already contain it. Under a comma separator, "12.50" becomes "12,50", while
                ' "1,234.5" is left unchanged.
                If sSepDecimal <> "." Then
                    If InStr(sPeso, sSepDecimal) = 0 Then sPeso = sPeso.Replace(".", sSepDecimal)
                End If
                If sSepDecimal <> "," Then
                    If InStr(sPeso, sSepDecimal) = 0 Then sPeso = sPeso.Replace(",", sSepDecimal)
                End If
                ' Outer spaces are trimmed last, after any characters listed in CaracteresAnular
                ' have been removed.
                Return Trim(sPeso)
            End Function

        End Class

    End Class

End Class
