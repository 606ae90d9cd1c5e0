' ProcesarId takes one scanned or typed code and decides what it means from its prefix and length.
' It then either changes the reader form's working mode, acts on the current order or palet, or
' hands the code to order, palet and element services. Mode is shared between calls through label
' texts (LOperacion, LPedido, LPalet, LTipo) and fields such as _CodPedidoActual, _UltimoPalet and
' _CodArticuloPalet. A mode code (for example "EC" or "68") sets LOperacion, and later 13- or
' 18-character reads are matched against that exact text. Many branches rewrite the code and call
' ProcesarId again, passing "origin->" in infoLecturaInicial so messages show the code first read.
Imports SW

Partial Public Class FrmOpLector
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Procesa 1 identificador
    ''' </summary>
    Public Overloads Function ProcesarId(ByVal Id As String, Optional ByVal ForzarUds As Boolean = False, Optional ByVal UdsForzadas As Integer = 0, Optional ByVal NoBloquearSiEstaVendido As Boolean = False, Optional ByVal infoLecturaInicial As String = "") As Boolean
        ' procesIni is True only in the call that made the "executing" label visible. Recursive
        ' calls find it already visible and leave it alone, so only the outermost call hides it in
        ' the Finally block.
        Dim procesIni As Boolean = False
        If LEjecutando.Visible = False Then
            LEjecutando.Visible = True
            ' The label is repainted at once so it shows before the work below runs on the UI
            ' thread.
            Refresh()
            procesIni = True
        End If

        Try
            Static _IdAntesEanSSCC As String = ""
            Dim idTmp As String
            Dim palet As String

            ' The short-code label is cleared on every read. It is filled again only when a
            ' 4-character short code resolves and its full id processes successfully.
            LIdCorto.Text = ""

            'UBICACION MODO FECHA DE CAD (MAPA LECTOR)
            If Id.Length > 5 AndAlso Id.Substring(0, 5).ToUpper = "MAPA:" Then
                ' Everything after the 5-character "MAPA:" prefix, trimmed, is the location shown
                ' on the map screen. For example, "MAPA: A12 " opens the map for "A12". This path
                ' touches no other reader state.
                Dim Ubicacion As String = Id.Substring(5).Trim
                _core.empresa.Ubicaciones.WinPantallaMapa(Ubicacion)
                Return True
            End If


            'MODO FILAS
            If _UbicacionActual <> "" Then
                ' With a location active, one non-digit character is a row letter. For example,
                ' "b" shows row "b" at position "01" and stores "B" in _Ultimo. A single digit is
                ' rejected as a bad row. A single space skips this block and fails the length
                ' check below.
                If Id.Length = 1 AndAlso Id.Trim <> "" Then
                    If IsNumeric(Id) Then
                        _core.Utilidades.W_Ko("Fila incorrecta:" & Id)
                        Return False
                    Else
                        LFila.Visible = True
                        LFila.Text = Id
                        LPosicion.Text = "01"
                        LPosicion.Visible = True
                        _Ultimo = Id.ToUpper
                        DarInfo(True, "UBICACION: " & _UbicacionActual & "    FILA: " & Id)
                        Return True
                    End If
                End If
            End If

            'LECTURAS NO VALIDAS
            If Id.Length < 2 Then Return False

            'ESTA REPETIDO ?
            If _IdAntesEanSSCC = Id Then
                ' The repeated read is reported only in LInfo and returns False without further
                ' processing.
                LInfo.Text = "El código " & Id & " ya lo había leído"
                Return False
            End If

            'COMPROBAR SI ES COD CORTO
            If (LPedido.Text <> "" Or LOperacion.Text <> "") AndAlso Id.Length = 4 Then
                ' A 4-character read is looked up as a short code only while an order or operation
                ' is shown. If the resolved id processes successfully the method stops here.
                ' Otherwise processing goes on with the original 4-character code.
                idTmp = _core.empresa.ProduccionElementos.IdDadoIdCorto(Id)
                If idTmp <> "" Then
                    DarInfo(True, Id & " --> " & idTmp)
                    'RECURSIVIDAD
                    If ProcesarId(idTmp, ForzarUds, UdsForzadas, NoBloquearSiEstaVendido, Id & "->") Then
                        LIdCorto.Text = Id
                        Return True
                    End If
                Else
                    ' An unresolved 4-character code is still allowed on when it starts with "55"
                    ' or "LP", so those command prefixes are not rejected as unknown short codes.
                    Select Case Id.Substring(0, 2).ToUpper
                        Case "55", "LP"
                        Case Else
                            DarInfo(False, infoLecturaInicial & Id & "  no encontrado")
                            Return False
                    End Select
                End If
            End If

            'VERIFICAR SI ES PALET
            palet = _core.SGI.LeerPalet(Id)
            ' The palet lookup returns the same code when nothing needs to change. A different
            ' value is processed in its place, with forced units reset. An empty result means the
            ' palet could not be created and the read fails.
            If palet <> Id Then
                If palet = "" Then
                    DarInfo(False, "Error creando palet: " & Id)
                    Return False
                Else
                    'LLAMADA RECURSIVA
                    Return ProcesarId(palet, False, 0, NoBloquearSiEstaVendido, Id & "->")
                End If
            End If

            'UBICACIONES
            If ProcesarUbicaciones(Id) Then
                ' A location read finishes here only when no palet is shown. A code starting with
                ' "55" resets the counter to 0, and any other code adds one unit. With a palet
                ' shown, the same code goes on to the checks below.
                If LPalet.Text = "" Then
                    If Id <> "" AndAlso Id.Length >= 2 AndAlso Id.Substring(0, 2) = "55" Then
                        LCont.Text = "0"
                    Else
                        IncrementaUd(1)
                    End If

                    Return True
                End If
            End If

            'RECORTAR SSCC 00175641...
            If _core.ParametroConfiguracion("ExpedicSSCCRecortar").A_Integer <> 0 AndAlso Id <> "" AndAlso Id.Length > 20 Then
                ' This only applies when ExpedicSSCCRecortar is non-zero and the read is longer
                ' than 20 characters. An "00"-prefixed read keeps its first 20 characters; for
                ' example, a 26-character read becomes 20 and reaches the 20-character branch. The
                ' recursive call drops infoLecturaInicial and sets NoBloquearSiEstaVendido to
                ' False.
                If Id.Substring(0, 2) = "00" Then Id = Id.Substring(0, 20) : Return ProcesarId(Id, ForzarUds, UdsForzadas, False)
                If Id.Substring(0, 2) = "10" Then
                    ' For a "10" prefix, the 2-character prefix and a lot of the configured width
                    ' are dropped. The width defaults to 6 when the parameter is 0, and a negative
                    ' value counts as positive. For example, with width 6 the code restarts at
                    ' character 8.
                    Dim anchoLoteIa10 As Integer = Math.Abs(_core.ParametroConfiguracion("Ean128_Long_IA10").A_Integer)
                    If anchoLoteIa10 = 0 Then anchoLoteIa10 = 6
                    Id = Id.Substring(2 + anchoLoteIa10)
                    Return ProcesarId(Id, ForzarUds, UdsForzadas, False)
                End If
            End If

            'INTERPRETAR CODIGOS PALET MECANICOS
            Dim idUd As String = ""
            ' Id has at least two characters here because shorter reads already returned False.
            Select Case Id.Substring(0, 2)
                Case "LP" 'LINEA DE PEDIDO
                    Dim txtLin As String = Id.Substring(2)
                    ' "LP12" shows line "12" and ends the read. A non-numeric remainder clears the
                    ' line label and continues. For example, plain "LP" later ends as not
                    ' processed.
                    If IsNumeric(txtLin) Then LLineaPedido.Text = txtLin : Return True
                    LLineaPedido.Text = ""
                ' "VP" followed by text keeps that text in idUd, which the "VP" command below uses
                ' as the report name. Id is reduced to "VP" so the 2-character branch handles it.
                Case "VP" : idUd = Id.Substring(2) : Id = Id.Substring(0, 2)
            End Select

            'VERIFICAR CODIGOS DE PALET
            Dim eanCodigo As String = "" : Dim eanFmt As String = "" : Dim fmt As String = ""
            ' The container check may rewrite Id, and every step below works on its result.
            Id = _core.empresa.ProduccionElementos.ComprobarIdContainer(Id)

            'VERIFICAR SI SE LEE EL ID DE TIPO EANCONTAINER O EANUCC
            If Id.Length > 5 AndAlso (Id.Substring(0, 5).ToUpper = "87FMT" Or Id.Substring(0, 5).ToUpper = "88FMT" Or Id.Substring(0, 5).ToUpper = "89FMT" Or Id.Substring(0, 5).ToUpper = "73FMT" Or Id.Substring(0, 5).ToUpper = "74FMT") Then
                ' For example, "87FMTETIQ" gives eanCodigo "ETIQ" and fmt "FMTETIQ", and Id
                ' becomes "87" so the close-palet command runs with that label format. When the
                ' text holds "+", the full text is kept in eanFmt and eanCodigo is passed through
                ' SL.Datos.VCad with "+".
                eanCodigo = Id.Substring(5)
                fmt = "FMT" & eanCodigo
                If InStr(eanCodigo, "+") > 0 Then
                    eanFmt = eanCodigo
                    eanCodigo = SL.Datos.VCad(eanFmt, "+")
                End If
                Id = Id.Substring(0, 2)
            End If

            'CARGAR EANFMT POR DEFECTO
            If eanCodigo = "" Then
                ' When the read carried no label format, the code configured in StrEtiquetado1 is
                ' used.
                eanCodigo = StrEtiquetado1.CodigoEtiqueta
                eanCodigo = SL.Datos.VCad(eanCodigo, "")
            End If

            'EN EL LECTOR LOS IDS DE ARTICULOS SON "75" + CODIGO DEL ARTICULO (6 cars)
            If Id.Length < 10 AndAlso Id.Length > 2 AndAlso Id.Substring(0, 2) = "75" Then
                ' "75" plus an article code of up to seven characters sets the article for the
                ' next palet. For example, "75123456" sets "123456". An article without a name is
                ' rejected and cleared. Id then becomes "75", which opens a new palet while
                ' keeping the article, because only "77" clears it.
                _CodArticuloPalet = Id.Substring(2).Trim
                If _core.empresa.Articulos.DimeNombre(_CodArticuloPalet) = "" Then
                    _core.Utilidades.W_Ko("NO EXISTE EL ARTICULO '" & _CodArticuloPalet & "'")
                    _CodArticuloPalet = ""
                    Return False
                End If
                Id = "75"
            End If

            'PROCESO DE ETIQUETAS DE CONTENEDOR
            Dim longitud As Integer = Id.Length
            ' Length decides the branch. Any read that no branch returns from reaches the "NO
            ' PROCESADO" message at the end and returns False.
            Select Case longitud
                'CODIGOS DE 2 LETRAS
                Case 2
                    Select Case Id.ToUpper
                        Case "BI" 'BORRAR IDS SHIFT
                            LEjecutando.Text = "Borrando IDs"
                            ' After elements are deleted, the palet element count is reloaded when
                            ' a palet is shown, so the display matches the stored data.
                            _core.empresa.ProduccionElementos.WinPantallaBorrarElementos() : If LPalet.Text <> "" Then LContPalet.Text = _core.empresa.ProduccionAgrupaciones.NumeroElementos(LPalet.Text).ToString
                            LEjecutando.Text = ""
                            Return True

                        Case "PA" 'PALETIZADO AUTOMATICO
                            LEjecutando.Text = "Paletizado automático"
                            ' Focus goes back to the id box with its text selected, so the next
                            ' scan replaces it.
                            Dim fpal As New FrmOpLectorPaletizadoAutomatico(_core, Me)
                            fpal.ShowDialog()
                            TId.Focus() : TId.SelectAll()
                            LEjecutando.Text = ""
                            Return True

                        Case "MN" 'FORMULARIO DE ENTRADA MANUAL DE IDS
                            ' This branch has no Return, so after the manual-entry dialog closes
                            ' the read ends as not processed.
                            Using flec As New FrmOpLectorMini(Me)
                                flec.ShowDialog()
                            End Using

                        Case "ML" 'ENTRADA MOLECULAR
                            Dim cjt As String = ""
                            ' Pasted text is normalised to LF line breaks and split. Each
                            ' non-empty line is processed as its own read with default options.
                            ' The result is True only when no line failed; for example, 5 OK and 1
                            ' error returns False. A cancelled or empty paste falls through to not
                            ' processed.
                            If SW.Util.StrInputBox("Pegue los datos", cjt, False) Then
                                If cjt <> "" Then
                                    cjt = cjt.Replace(vbCrLf, vbLf)
                                    Dim ifilas() As String = cjt.Split(New String() {vbLf}, StringSplitOptions.None)
                                    Dim nOK As Integer = 0 : Dim nError As Integer = 0
                                    For Each ifila In ifilas
                                        If ifila <> "" Then
                                            If Me.ProcesarId(ifila) Then nOK += 1 Else nError += 1
                                        End If
                                    Next
                                    MsgBox(nOK.ToString & " registros procesados OK" & vbCrLf & nError.ToString & " errores")
                                    If nError = 0 Then
                                        Return True
                                    Else
                                        Return False
                                    End If
                                End If
                            End If

                        Case "EC" 'ESTADO CONGELADO
                            ' This text is compared exactly in the 13- and 18-character branches,
                            ' so changing it here breaks the state change there. Order, palet and
                            ' counters are cleared so the next ids are not expedited or grouped.
                            LOperacion.Text = "CAMBIO ESTADO: CONGELADO"
                            LPedido.Text = "" : LCont.Text = "0" : LContPalet.Text = "" : LPalet.Text = "" : LPaletColumna.Text = "" : LPaletFila.Text = ""
                            DarInfo(True, "CAMBIO DE ESTADO A CONGELADO")
                            Return True

                        Case "AC" 'CIERRE DE PEDIDO EN CURSO
                            If _CodPedidoActual <> "" Then
                                ' This needs a current order; without one the read fails with a
                                ' message.
                                _core.empresa.Docs.AlbV.RegistrarAcceso(_CodPedidoActual)
                                Return True
                            Else
                                _core.Utilidades.W_Ko("No hay código de pedido") : Return False
                            End If

                        Case "VP" 'IMPRIMIR ALBARAN DE VENTA
                            If _CodPedidoActual <> "" Then
                                ' The report name comes from the text after "VP", or from
                                ' ExpLectorInformeVP when no text was scanned.
                                Dim nomInf As String = idUd
                                If nomInf = "" Then nomInf = _core.ParametroConfiguracion("ExpLectorInformeVP")
                                _core.empresa.Docs.AlbV.ImprimirAlbaran(_CodPedidoActual, True, nomInf) : Return True
                            Else
                                _core.Utilidades.W_Ko("No hay código de pedido") : Return False
                            End If

                        Case "EF" 'ESTADO FRESCO
                            ' This mirrors "EC" with the fresh state. The text must match the
                            ' comparison in the 13- and 18-character branches.
                            LOperacion.Text = "CAMBIO ESTADO: FRESCO"
                            LPedido.Text = "" : LCont.Text = "0" : LContPalet.Text = "" : LPalet.Text = "" : LPaletColumna.Text = "" : LPaletFila.Text = ""
                            DarInfo(True, "CAMBIO DE ESTADO A FRESCO")
                            Return True

                        Case "ED" 'ETIQUETA DATOS CLIENTE
                            If _CodPedidoActual = "" Then
                                SW.Util.DarMensaje("¿Pedido?") : Return False
                            Else
                                ' The result of printing the customer label becomes the result of
                                ' the read.
                                Return _core.empresa.Docs.AlbV.SacarEtiquetaCliente(_CodPedidoActual)
                            End If

                        Case "PT" 'PT LEIDO POR LECTOR FIJO ¿PARA QUE?
                            ' This only shows a message and, having no Return, ends as not
                            ' processed.
                            MsgBox("PT no disponible desde esta pantalla")

                        Case "EX" 'EXPEDICION
                            ' "EXPEDICION" is shown both as the operation and in the order label.
                            ' A non-empty order label also enables the short-code lookup above.
                            LOperacion.Text = "EXPEDICION"
                            LPedido.Text = "EXPEDICION"
                            LCont.Text = "0" : LContPalet.Text = "" : LPalet.Text = "" : LPaletColumna.Text = "" : LPaletFila.Text = ""
                            DarInfo(True, "REALIZANDO EXPEDICION")
                            Return True

                        Case "FX" 'NO EXPEDICION
                            ' Clearing both labels turns off the short-code lookup above until a
                            ' new order or operation is set.
                            LPedido.Text = ""
                            LOperacion.Text = ""
                            DarInfo(True, "EXPEDICION FINALIZADA")
                            Return True

                        Case "66" 'DESASIGNAR ENTRADA DE TRANSFORMACION
                            ' Codes "66" to "69" and "DP" do no unassigning themselves. They set
                            ' LOperacion, and the following 13- or 18-character reads are
                            ' unassigned according to that text.
                            LPedido.Text = "" : LPalet.Text = ""
                            DarInfo(True, "DESASIGNAR ENTRADA TRANSFORMACION")
                            LOperacion.Text = "DESASIGNAR ENTRADA TRANSFORMACION"
                            Return True

                        Case "67" 'DESASIGNAR DE PALET
                            LPedido.Text = "" : LPalet.Text = ""
                            DarInfo(True, "DESASIGNAR DE PALET")
                            LOperacion.Text = "DESASIGNAR DE PALET"
                            Return True

                        Case "DP" 'DESASIGNAR PALET
                            LPedido.Text = "" : LPalet.Text = ""
                            DarInfo(True, "DESASIGNAR PALET")
                            LOperacion.Text = "DESASIGNAR PALET"
                            Return True

                        Case "68" 'DESASIGNAR DE PEDIDO
                            LPedido.Text = "" : LPalet.Text = ""
                            DarInfo(True, "DESASIGNAR DE PEDIDO")
                            LOperacion.Text = "DESASIGNAR DE PEDIDO"
                            Return True

                        Case "69" 'DESASIGNAR DE PEDIDO Y DE PALET
                            LPedido.Text = "" : LPalet.Text = ""
                            DarInfo(True, "DESASIGNAR DE PALET Y DE PEDIDO")
                            LOperacion.Text = "DESASIGNAR DE PALET Y DE PEDIDO"
                            Return True

                        Case "76" 'LEER PALET COMPLETO
                            ' In location mode with an order shown, "55" is processed first to
                            ' close the provisional order. The palet is then cleared so the next
                            ' 18-character read picks the palet through CambiarPalet.
                            If LTipo.Text = "UBICA" And LPedido.Text <> "" Then ProcesarId("55")
                            LPalet.Text = ""
                            DarInfo(True, "LEER CODIGO DE PALET")
                            LOperacion.Text = "LEER CODIGO DE PALET"
                            _CodArticuloPalet = ""
                            Return True

                        Case "MC" 'MARCA CALIDAD
                            PreguntarMarca()

                        Case "73", "74"
                            'LEER CONTENEDOR DECLARADO POR PALET MONOLOTE
                            If LTipo.Text = "UBICA" And LPedido.Text <> "" Then ProcesarId("55") 'SI VENIAMOS DE UN PEDIDO PROVISIONAL SE CIERRA
                            ' "73" asks for a new multi-lot palet and "74" for a single-lot one.
                            ' When the new palet becomes current it is closed at once through "87"
                            ' plus the label format read with the code; with no format the call is
                            ' plain "87".
                            Dim npal As String
                            If Id = "73" Then
                                npal = _core.empresa.ProduccionAgrupaciones.WinPantallaNuevoPaletMultilote()
                            Else
                                npal = _core.empresa.ProduccionAgrupaciones.WinPantallaNuevoPaletMonolote()
                            End If

                            If npal <> "" Then
                                DarInfo(True, "NUEVO PALET CREADO")
                                If CambiarPalet(npal) Then
                                    Return ProcesarId("87" & fmt)
                                Else
                                    Return True
                                End If
                            Else
                                DarInfo(False, "NUEVO PALET CANCELADO")
                                Return False
                            End If

                        Case "77", "7M", "75"
                            If LTipo.Text = "UBICA" And LPedido.Text <> "" Then ProcesarId("55") 'SI VENIAMOS DE UN PEDIDO PROVISIONAL SE CIERRA
                            'NUEVO PALET
                            If Id = "7M" Then PreguntarMarca() : Id = "77"
                            If Id = "77" Then _CodArticuloPalet = ""
                            NuevoPalet(_CodPedidoActual, "")
                            ' Without a current order, unit count and both lists are reset. With
                            ' an order they are kept, and only the palet count restarts at 0.
                            If _CodPedidoActual = "" Then LCont.Text = "0" : LId.Items.Clear() : LVP.Items.Clear()
                            LContPalet.Text = "0"
                            DarInfo(True, "NUEVO PALET") : If _CodPedidoActual <> "" Then LOperacion.Text = "Expedición de pedido + Agrupación en palet" Else LOperacion.Text = "Agrupación en palet"
                            Return True

                        Case "78" 'DESASIGNO PALET Y ASIGNO A PEDIDO EN CURSO
                            ' A new palet is opened first and its result is ignored. The read's
                            ' result is that of the range question.
                            ProcesarId("77")
                            Return ProcesarId("79")

                        Case "79" 'DESASIGNAR DE PEDIDOS AL LEER UN RANGO
                            Return PreguntarDesdeHasta()

                        Case "87", "88" 'CERRAR PALET
                            ' The palet to close is the one shown, or else the last 18-character
                            ' palet read.
                            Dim palCerrar As String = LPalet.Text
                            If palCerrar = "" Then palCerrar = _UltimoPalet

                            'VARIABLE ANTENADO DE NUEVO PALET. EVITA VOLVER A CREAR PALET AL CERRAR ADEMAS DE AGRUPAR CONTENEDORES DENTRO DE OTROS
                            Dim nuevoPalAntes As Boolean = False
                            ' With NuevoPaleAntesCerrar set, a new palet is opened before closing.
                            ' For "87" this keeps the new palet shown instead of clearing it. "88"
                            ' never clears the shown palet.
                            If _core.ParametroConfiguracion("NuevoPaleAntesCerrar").A_Boolean Then nuevoPalAntes = ProcesarId("77")

                            If palCerrar = "" Then Return False

                            If Id = "87" And nuevoPalAntes = False Then LPalet.Text = ""
                            CerrarPalet(palCerrar, LPedido.Text, ChEtiDatosProcesados.Checked, eanCodigo, eanFmt)
                            'ASIGNAR UBICACIÓN SI TRAE PARAMERO
                            Dim ubic As String = _core.ParametroConfiguracion("NuevoPaleUbicacion")
                            If ubic <> "" Then
                                If _core.empresa.ProduccionElementos.CambiarUbicacion(palCerrar, ubic, False, "") Then
                                    DarInfo(True, "Asignada ubicación " & ubic & ":  " & palCerrar)
                                Else
                                    DarInfo(False, "Error asignando ubicación " & ubic & ":  " & palCerrar)
                                End If
                            End If
                            ' The trailing Else belongs to the inner If, so the operation text
                            ' changes only when no palet was opened before closing.
                            DarInfo(True, "PALET CERRADO " & palCerrar) : If nuevoPalAntes = False Then If _CodPedidoActual <> "" Then LOperacion.Text = "Expedición de pedido" Else LOperacion.Text = ""
                            If _core.ParametroConfiguracion("NuevoPaleTrasCerrar").A_Boolean Then Return ProcesarId("77")
                            Return True

                        Case "89" 'CERRAR PALET EN CADA MULTILOTE
                            Dim palCerrar As String = LPalet.Text
                            If palCerrar = "" Then palCerrar = _UltimoPalet
                            ' The palet is split into one palet per article and lot, and each is
                            ' closed with the same label format. A Nothing result closes nothing
                            ' but still returns True.
                            Dim lpals() As String = _core.empresa.ProduccionAgrupaciones.GenerarPaletsPorArticuloLote(palCerrar, "")
                            If Not lpals Is Nothing Then
                                For ipal As Integer = 0 To lpals.GetUpperBound(0)
                                    CerrarPalet(lpals(ipal), LPedido.Text, ChEtiDatosProcesados.Checked, eanCodigo, eanFmt)
                                    DarInfo(True, "PALET CERRADO " & lpals(ipal))
                                Next
                            End If
                            If _CodPedidoActual <> "" Then LOperacion.Text = "Expedición de pedido" Else LOperacion.Text = ""
                            Return True

                        Case "90" 'FINALIZAR OPERACIÓN
                            ' A provisional location order is closed through "55" before all
                            ' order, customer and palet state is cleared.
                            If LTipo.Text = "UBICA" And LPedido.Text <> "" Then ProcesarId("55")
                            _CodPedidoActual = "" : _CodPedidoActualOri = "" : _CodTerceroActual = ""
                            LPedido.Text = "" : LPalet.Text = "" : _Ultimo = "" : LOperacion.Text = ""
                            LContPalet.Text = "" : LPalet.Text = "" : LPaletColumna.Text = "" : LPaletFila.Text = ""
                            DarInfo(True, "OPERACION FINALIZADA")
                            Return True

                        Case "99" 'CERRAR PEDIDO EN CURSO
                            ' The order state is cleared only when the order actually closes.
                            ' Without a current order the read ends as not processed.
                            If _CodPedidoActual <> "" Then
                                If _core.empresa.Docs.AlbV.Cerrar(_CodPedidoActual) Then
                                    _CodPedidoActual = "" : _CodPedidoActualOri = "" : _CodTerceroActual = ""
                                    LPedido.Text = "" : LPalet.Text = "" : _Ultimo = "" : LOperacion.Text = ""
                                    DarInfo(True, "PEDIDO CERRADO") : Return True
                                Else
                                    DarInfo(False, "PEDIDO NO CERRADO") : Return False
                                End If

                            End If

                    End Select

                Case 3
                    Select Case Id.Substring(0, 2)
                        Case "77"
                            ' "77" plus one character sets the palet column. For example, "77A"
                            ' sets column "A" and clears _UltimoArticulo. Other 3-character reads
                            ' end as not processed.
                            LPaletColumna.Text = Id.Substring(2)
                            _UltimoArticulo = ""
                            DarInfo(True, "COLUMNA " & Id.Substring(2))
                            Return True
                    End Select


                Case 4
                    'PODRIA SER UN CODIGO CORTO VISIBLE
                    idTmp = _core.empresa.ProduccionElementos.IdDadoIdCorto(Id)

                    ' Every 4-character read that got this far is looked up as a short code. This
                    ' covers reads with no order or operation shown, and reads whose earlier
                    ' resolution did not succeed.
                    If idTmp <> "" Then
                        'RECURSIVIDAD
                        Return ProcesarId(idTmp, , , , Id & "->")
                    Else
                        DarInfo(False, "NO ENCONTRADO ID: " & Id)
                        Return False
                    End If

                Case 12 'SSCC
                    ' This needs a current order. Only the first 11 characters are used. For
                    ' example, "12345601250X" gives weight "01250"/100 = 12.5 and article
                    ' "123456". With LongCodArticulo set to 4 the article becomes "3456". A zero
                    ' parameter means 6, and a negative one skips the block. One box is added to
                    ' the order line and to the on-screen line.
                    If _CodPedidoActual <> "" Then
                        Id = Id.Substring(0, 11)
                        Dim anchoCodArticulo As Integer = _core.ParametroConfiguracion("LongCodArticulo").A_Integer
                        If anchoCodArticulo = 0 Then anchoCodArticulo = 6
                        If anchoCodArticulo > 0 Then
                            Dim PesoTotal As Decimal = Id.Substring(Id.Length - 5).A_Decimal / 100
                            Dim CodigoComp As String = Id.Substring(0, 6)
                            If anchoCodArticulo < 6 Then CodigoComp = CodigoComp.Substring(6 - anchoCodArticulo)
                            Dim cajas As Integer = 1
                            Dim logist As __Logistica = __Logistica.__NuevaLogistica_CT(_core, CodigoComp, 0, PesoTotal, cajas)
                            If _core.empresa.Docs.AlbV.Lineas.Incrementar(_CodPedidoActual, CodigoComp, logist, , cajas, cajas) Then
                                IncrementaLinea(CodigoComp, cajas, PesoTotal)
                                Return True
                            Else
                                LInfo.Text = _CodPedidoActual & " FALLO"
                            End If
                        End If
                    End If

                Case 13
                    ' Finished-product ids use the configured PT table, while other ids use
                    ' ELEM_RECEPCION and get the quality mark. The order of checks matters: a
                    ' shown palet without an order comes first, then the current order, then the
                    ' operation text.
                    Dim esPT As Boolean = _core.empresa.ProduccionElementos.esPT(Id)
                    Dim tablaId As String = "ELEM_RECEPCION"
                    If esPT Then tablaId = _core.empresa.TablaPT Else AsignarMarca(Id)

                    If _CodPedidoActual = "" And LPalet.Text <> "" Then
                        Return AsignarAPalet(Id, tablaId, , _CodArticuloPalet)

                    ElseIf _CodPedidoActual <> "" Then
                        Return ExpedicionId(Id, tablaId, ForzarUds, UdsForzadas, NoBloquearSiEstaVendido, infoLecturaInicial)

                    ElseIf LOperacion.Text = "CAMBIO ESTADO: CONGELADO" Then
                        If _core.empresa.ProduccionElementos.CambiarEstado(Id, "C") Then
                            ' A state change lowers the unit counter by one on success. When the
                            ' change fails, the read ends as not processed.
                            DarInfo(True, "OK-" & infoLecturaInicial & Id) : IncrementaUd(-1) : Return True
                        End If

                    ElseIf LOperacion.Text = "CAMBIO ESTADO: FRESCO" Then
                        If _core.empresa.ProduccionElementos.CambiarEstado(Id, "F") Then
                            DarInfo(True, "OK-" & infoLecturaInicial & Id) : IncrementaUd(-1) : Return True
                        End If

                    ElseIf LOperacion.Text = "DESASIGNAR DE PALET" Then
                        If _core.empresa.ProduccionElementos.AsignarPalet(Id, "") Then
                            DarInfo(True, "Desasigna palet OK-" & infoLecturaInicial & Id) : Return True
                        End If

                    ElseIf LOperacion.Text = "DESASIGNAR ENTRADA TRANSFORMACION" Then
                        If _core.empresa.ProduccionElementos.DesasignarEntradaTransformacion(Id, "") Then
                            DarInfo(True, "Desasigna e.t. OK-" & infoLecturaInicial & Id) : Return True
                        End If

                    ElseIf LOperacion.Text = "DESASIGNAR DE PEDIDO" Then
                        Return DesasignarDePedido(Id)

                    ElseIf LOperacion.Text = "DESASIGNAR DE PALET Y DE PEDIDO" Then
                        ' The palet unassignment result is ignored. Units start at zero unless
                        ' forced. After the id leaves the order, the counter and the article line
                        ' are lowered by the negated units and kilos.
                        _core.empresa.ProduccionElementos.AsignarPalet(Id, "")
                        Dim numUDS As Decimal = 0 : Dim numKG As Decimal = 0
                        If ForzarUds Then numUDS = UdsForzadas
                        If _core.empresa.Docs.AlbV.DesasignarId(Id, numUDS, numKG, esPT) Then
                            DarInfo(True, "OK-Desasignado: " & infoLecturaInicial & Id)
                            IncrementaUd(-1)
                            Dim cproAsig As String = _core.empresa.ProduccionElementos.DimeCodArticulo(Id)
                            IncrementaLinea(cproAsig, Convert.ToDouble(-numUDS), -numKG)
                            Return True
                        End If

                    ElseIf LPalet.Text = "" Then
                        ' With a palet shown and no other case matched, no message is given here
                        ' and the read ends as not processed.
                        DarInfo(False, "NO HAY PEDIDO. ID NO PROCESADO: " & infoLecturaInicial & Id)
                    End If

                Case 15
                    If InterpretarCodigoPedido(Id) Then Return True

                Case 18
                    ' Every 18-character read becomes the palet that the close commands fall back
                    ' on when no palet is shown.
                    _UltimoPalet = Id

                    If LOperacion.Text = "LEER CODIGO DE PALET" Then
                        Return CambiarPalet(Id)

                    ElseIf LOperacion.Text = "DESASIGNAR DE PEDIDO" Then
                        Return DesasignarDePedido(Id)

                    ElseIf LOperacion.Text = "DESASIGNAR PALET" Then
                        If _core.empresa.ProduccionAgrupaciones.DesasignarAgrupacion(Id, __Core.__Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet) Then
                            DarInfo(True, "Desasignado el palet OK-" & infoLecturaInicial & Id) : Return True
                        End If

                    ElseIf _CodPedidoActual <> "" Then
                        If ExpedicionPalet(Id) Then Return True

                    Else
                        'LEER PALET SI CAJAS SIN PALET
                        Dim sql As String = "SELECT ID FROM ELEM_RECEPCION WHERE CODCAJA=" & _core.dbE.SQL.PonComillas(Id)
                        ' The code is first looked for as a box code. Each element found is
                        ' processed as its own read, which assigns the box contents instead of the
                        ' box.
                        Dim dtid As DataTable = _core.dbE.DataTable(sql)

                        'NO SE ENCUENTRA PALET POR CAJAS. VERIFICAMOS POR CAMBIO DE ESTADO
                        If dtid Is Nothing OrElse dtid.Rows.Count = 0 Then
                            ' During a state change, each element whose palet code matches is
                            ' processed in turn. The read returns True even when no element
                            ' matched.
                            If LOperacion.Text = "CAMBIO ESTADO: CONGELADO" Or LOperacion.Text = "CAMBIO ESTADO: FRESCO" Then
                                sql = "SELECT ID FROM ELEM_RECEPCION WHERE COD_PALET=" & _core.dbE.SQL.PonComillas(Id)
                                dtid = _core.dbE.DataTable(sql)
                                If Not dtid Is Nothing Then For Each d As DataRow In dtid.Rows : ProcesarId(d(0).ToString) : Next : DarInfo(True, "ASIGNADO:" & infoLecturaInicial & Id)
                                Return True
                            End If

                            'LECTURA DE PALET SIN CAJAS SHIFT
                            sql = "SELECT ID,TipoRegistro FROM ELEM_RECEPCION WHERE COD_PALET=" & _core.dbE.SQL.PonComillas(Id)
                            ' With no element on the palet, or with several, the read just changes
                            ' the current palet. Exactly one row of type "PL" asks for the gross
                            ' weight and then closes it through "87FMT" with FmtEtiPaletLote, or
                            ' "PAL_PROD" when that is empty. The prefix branch above parses that
                            ' format.
                            Dim dtidp As DataTable = _core.dbE.DataTable(sql)
                            If dtidp Is Nothing OrElse dtidp.Rows.Count = 0 Then
                                Return CambiarPalet(Id)
                            ElseIf dtidp.Rows.Count = 1 AndAlso dtidp.Rows(0)(1).ToString = "PL" Then
                                'ULTIMO PALETIZADO 55->VP->PALET COMPLETO FMT+ProcesarId(NPAL) metemos FMT en Id (ExpedicionPalet() no mantiene Id inicial al leer palet)
                                If _core.empresa.ProduccionAgrupaciones.WinPantallaPreguntarPesoBruto(Id) Then
                                    Dim fmtPal As String = _core.ParametroConfiguracion("FmtEtiPaletLote") : If fmtPal = "" Then fmtPal = "PAL_PROD"
                                    Return ProcesarId("87FMT" & fmtPal)
                                Else
                                    Return True
                                End If
                            Else
                                Return CambiarPalet(Id)
                            End If

                        Else
                            For Each d As DataRow In dtid.Rows : ProcesarId(d(0).ToString) : Next
                            DarInfo(True, "ASIGNADO:" & infoLecturaInicial & Id)
                            Return True
                        End If
                    End If

                Case 20
                    ' A 20-character read starting with "00" loses that prefix and keeps an
                    ' 18-character palet code. With AlbVExpCajasSSCCEnId set, five more characters
                    ' are dropped, so 18 becomes 13 and the element branch handles it. Other
                    ' 20-character reads end as not processed.
                    If Id.Substring(0, 2) = "00" Then
                        Id = Id.Substring(2)
                        If LOperacion.Text = "LEER CODIGO DE PALET" Then
                            Return CambiarPalet(Id)
                        ElseIf LOperacion.Text = "DESASIGNAR PALET" Then
                            Return ProcesarId(Id)
                        Else
                            If _core.ParametroConfiguracion("AlbVExpCajasSSCCEnId").A_Integer <> 0 Then
                                Return ProcesarId(Id.Substring(5))
                            Else
                                Return ProcesarId(Id)
                            End If
                        End If
                    End If

                Case Is > 20
                    ' Reads longer than 20 characters are treated as EAN128. They are refused when
                    ' LectorIgnorarEan128 is set, or in palet grouping unless Ean128AgrupaPalet
                    ' allows them.
                    If _core.ParametroConfiguracion("LectorIgnorarEan128").A_Boolean Then
                        DarInfo(False, "Error EAN128 bloqueados: " & Id)
                        Return False
                    End If

                    If InStr(LOperacion.Text, "Agrupación en palet") > 0 Then
                        If _core.ParametroConfiguracion("Ean128AgrupaPalet").A_Boolean Then
                        Else
                            DarInfo(False, "Error EAN128 bloqueados: " & Id)
                            Return False
                        End If
                    End If

                    ' The dialog splits the read into its fields using the current customer. An id
                    ' is handled only when the article, id and lot all come back; when the id
                    ' already exists it is processed by recursion.
                    Dim f As New FrmLeerEan128(_core)
                    f.z_CodTercero = _CodTerceroActual
                    f.z_Lectura = Id
                    If f.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        If f.z_Ean128CodArticulo <> "" And f.z_Ean128Id <> "" And f.z_Ean128Lote <> "" Then
                            'comprobar que no exista el id
                            If f.z_Ean128Fecha = "" Then f.z_Ean128Fecha = _core.Fecha.ToString("d")
                            ' Today's date fills a missing production date before the existence
                            ' check.
                            If _core.empresa.ProduccionElementos.Existe(f.z_Ean128Id, , , , , True) Then
                                Id = f.z_Ean128Id
                                Return ProcesarId(Id)
                            Else
                                ' New records are created only with CrearIdConEan128 set. The
                                ' production date comes from the read when it is a valid date,
                                ' otherwise from the current date.
                                If _core.ParametroConfiguracion("CrearIdConEan128").A_Boolean Then
                                    Dim dfecha As DateTime = _core.Fecha
                                    If IsDate(f.z_Ean128Fecha) Then dfecha = CDate(f.z_Ean128Fecha)

                                    ' A numeric lot is converted to a number. When it overflows an
                                    ' Integer, its first 8 characters are used if it is longer
                                    ' than 8. A non-numeric lot leaves 0.
                                    Dim anchoLote As Integer
                                    If IsNumeric(f.z_Ean128Lote) Then
                                        Try
                                            anchoLote = CInt(f.z_Ean128Lote)
                                        Catch ex As Exception
                                            If f.z_Ean128Lote.Length > 8 Then anchoLote = CInt(f.z_Ean128Lote.Substring(0, 8))
                                        End Try
                                    End If

                                    'OBTENER CAJAS
                                    If f.z_Ean128Uds = 0 Then
                                        ' Zero units becomes 1. When the article's
                                        ' CH_EAN128_CALC_CAJAS is non-zero, units are turned into
                                        ' boxes using UDS_CAJA. For example, 24 units at 6 per box
                                        ' gives 4.
                                        f.z_Ean128Uds = 1
                                    Else
                                        If Math.Abs(SL.__DB.__A_Integer(_core.empresa.Articulos.ValorCampoCalculado(f.z_Ean128CodArticulo, "CAST(CH_EAN128_CALC_CAJAS AS INTEGER)"))) <> 0 Then
                                            Dim ucaja As Integer = SL.__DB.__A_Integer(_core.empresa.Articulos.ValorCampo(f.z_Ean128CodArticulo, "UDS_CAJA"))
                                            If ucaja > 0 Then f.z_Ean128Uds = CInt(f.z_Ean128Uds / ucaja)
                                        End If
                                    End If

                                    Dim logist As __Logistica = __Logistica.__NuevaLogistica(_core, __Core.__Empresa.__ProduccionElementos.tiposOrigen.Producto, f.z_Ean128CodArticulo, 0, f.z_Ean128Peso, f.z_Ean128Uds)
                                    Dim camsAct() As String = Nothing
                                    Dim valsAct() As Object = Nothing
                                    ' The SSCC is stored as the palet code for PT, ER and PL
                                    ' record types, and as the box code for any other type.
                                    If f.z_Ean128SSCC <> "" Then
                                        Select Case logist.TipoRegistro
                                            Case __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PT, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ER, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL
                                                _core.dbE.CV_Incrementar(camsAct, valsAct, "COD_PALET", f.z_Ean128SSCC)
                                            Case Else
                                                _core.dbE.CV_Incrementar(camsAct, valsAct, "CODCAJA", f.z_Ean128SSCC)
                                        End Select
                                    End If
                                    ' Nuevo_PT returns the new id, or an empty string when saving
                                    ' failed.
                                    Id = _core.empresa.ProduccionElementos.Nuevo_PT(logist, dfecha, dfecha, anchoLote, f.z_Ean128Lote, , , f.z_Ean128Id, camsAct, valsAct)
                                    If Id <> "" Then
                                        ' A valid expiry date from the read is stored as it is.
                                        ' Otherwise the expiry is calculated for the new id.
                                        If IsDate(f.z_Ean128FechaCad) Then
                                            _core.empresa.ProduccionElementos.Actualizar(Id, New String() {"FECHA_CAD"}, New Object() {CDate(f.z_Ean128FechaCad)})
                                        Else
                                            _core.empresa.ProduccionElementos.CalcularFechaCaducidad(Id)
                                        End If
                                        LInfo.Text = "Grabado PT con ID=" & Id
                                    Else
                                        LInfo.Text = "Error grabando PT"
                                    End If

                                    ' The new id is processed as a normal read, but its result is
                                    ' ignored. The branch returns True once the dialog was
                                    ' accepted, whether or not all fields came back.
                                    If Id <> "" Then ProcesarId(Id)
                                Else
                                    _core.Utilidades.W_Ko("No se pueden crear registros desde un EAN128 (parametro: CrearIdConEan128<>1)") : Return False
                                End If
                            End If
                        End If
                        Return True
                    Else
                        Return False
                    End If

            End Select

            'LLEGADO AQUI NO HEMOS PROCESADO NADA
            DarInfo(False, "NO PROCESADO: " & infoLecturaInicial & Id)
            ' Reaching this point means no branch handled the read, so it is reported with its
            ' origin and fails.
            Return False

        Catch ex As Exception
            ' Any exception is shown to the user and the read fails. The Finally block still hides
            ' the executing label when this call showed it.
            SW.Util.MostrarError(ex)
            Return False
        Finally
            If procesIni Then
                LEjecutando.Visible = False : LEjecutando.Refresh()
                procesIni = False
            End If
        End Try

    End Function

End Class
