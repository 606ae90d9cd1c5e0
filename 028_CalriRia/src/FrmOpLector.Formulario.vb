' Drives a shipping reader screen where typed or scanned codes are processed one at a time. On
' load it turns configuration parameters into check boxes, weight fields and visibility. It also
' feeds any multi-line initial reading through ProcesarId. The Enter key either queues the code in
' LBuffer or processes it at once. ProcesarUbicaciones handles location commands, and then assigns
' each later ID to the chosen location. It shares state with the rest of the form through
' _UbicacionActual, _CodPedidoActual and the LPalet text. NuevoPalet starts a fresh palet, and
' IncrementaUd bumps the unit counter.
Imports SL
Imports StrExtensiones
Imports SW

Partial Public Class FrmOpLector
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Formularios"


    ''' <summary>
    ''' If any step throws, the error is shown and the remaining setup is skipped. _formCargado is
    ''' set only after the initial readings are processed and focus is placed. Mini mode is handled
    ''' last, because it closes this form.
    ''' </summary>
    Private Sub FrmOpLector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _Eventos = New SW.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
            SW.Form.__Eventos.__KeyPress_CorrigeComa(Me, False)

            LFila.Text = ""
            LPosicion.Text = ""

            If _core.ParametroConfiguracion("CtrlExpUsarFechaEnv").A_Boolean Then
                ChComprobarFecha.Text = "Comprobar FECHA DE ENVASADO"
            End If

            CoTipo.Items.Add("ID")
            CoTipo.Items.Add("EAN13 (Importe)")
            CoTipo.Items.Add("Cod.Proveedor")
            CoTipo.SelectedIndex = 0

            BInventario.Visible = False

            ' When an SGI connection string is configured, the blocked-lot check is forced on and
            ' locked so the operator cannot turn it off.
            If _core.ParametroConfiguracion("SGI_CadenaConexion_B") <> "" Then
                GrBloqueoLotesSGI.Visible = True
                ChComprobarLotesBloqueadosSGI.Checked = True
                ChComprobarLotesBloqueadosSGI.Enabled = False
            End If

            ' The same lock applies to the STR blocked-lot check when ExpComprLotesBloq is true.
            If _core.ParametroConfiguracion("ExpComprLotesBloq").A_Boolean Then
                ChComprobarLotesBloqueadosSTR.Checked = True
                ChComprobarLotesBloqueadosSTR.Enabled = False
            End If

            ' The Datamatrix and EAN13 checks exist only for ECM companies; elsewhere they are
            ' hidden.
            If _core.Sistema.Empresa.EsECM Then
                ChComprobarDatamatrix.Visible = True
                ChComprobarDatamatrix.Checked = Extensiones.A_Boolean(_core.ParametroConfiguracion("ExpLectorComprDatamx"))
                ChComprobarEan13.Visible = True
                ChComprobarEan13.Checked = Extensiones.A_Boolean(_core.ParametroConfiguracion("ExpLectorComprEan13"))
            Else
                ChComprobarEan13.Visible = False
                ChComprobarDatamatrix.Visible = False
            End If

            ChPedirPesoBrutoPalet.Checked = Extensiones.A_Boolean(_core.ParametroConfiguracion("Palet_PedirPesoBruto"))

            ' This option is shown only when processed elements exist.
            ChEtiDatosProcesados.Visible = _core.Empresa.ProduccionElementos.ElementosProcesados.ExistenElementosProcesados()

            StrEtiquetado1.Iniciar(_core, __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet, "", 0)

            ' Any nonzero integer enables buffer mode. In that mode Enter only queues readings in
            ' LBuffer, and Timer1 is started with a 2000 ms interval. Without buffering, the list
            ' is hidden and its width is given to LId.
            _ExpLectorUsarBuffer = Extensiones.A_Integer(_core.ParametroConfiguracion("ExpLectorUsarBuffer")) <> 0
            If _ExpLectorUsarBuffer Then
                Timer1.Interval = 2000
                Timer1.Start()
            Else
                LBuffer.Visible = False
                LId.Width = LId.Width + LBuffer.Width
            End If

            ' Administrators see the labels that name the parameters behind each option.
            If _core.Sistema.EsAdministrador(True, "") Then
                L_ExpLectorComprPeso.Visible = True
                L_ExpLectorPesoMedio.Visible = True
                L_ExpLectorTolerancia.Visible = True
                L_ExpComprobarPesoMax.Visible = True
                L_Palet_PedirPesoBruto.Visible = True
            End If

            ChComprobarPedidoPreasignado.Checked = Extensiones.A_Boolean(_core.ParametroConfiguracion("ExpLectorComprPedido"))
            ChComprobarFecha.Checked = Extensiones.A_Boolean(_core.ParametroConfiguracion("ExpLectorComprFecha"))

            TDias.Text = Format(Extensiones.A_Integer(_core.ParametroConfiguracion("ExpLectorComprDias")))

            ' The weight fields are filled only when weight checking is enabled by configuration.
            If Extensiones.A_Boolean(_core.ParametroConfiguracion("ExpLectorComprPeso")) Then
                ChComprobarPesoMaximoArticulo.Checked = Extensiones.A_Boolean(_core.ParametroConfiguracion("ExpComprobarPesoMax"))


                ChComprobarPeso.Checked = True
                ' The parameter is stored with '.' as the decimal mark. It is converted to the
                ' system separator before parsing, so "1.5" becomes "1,5" on a comma locale. A
                ' value of zero or below means the article's own average weight is used, so the
                ' fixed-weight box stays empty.
                Dim devStr As String = _core.ParametroConfiguracion("ExpLectorPesoMedio")
                devStr = devStr.Replace(".", Sistema.SeparadorDecimal)
                Dim PM As Double = devStr.A_Double
                If PM <= 0 Then
                    ChPesoMedioArticulo.Checked = True
                Else
                    TPesoMedio.Text = Format(PM, _core.FormatoPeso)
                End If

                devStr = _core.ParametroConfiguracion("ExpLectorTolerancia")
                devStr = devStr.Replace(".", Sistema.SeparadorDecimal)
                Dim tol As Double = devStr.A_Double
                TTolerancia.Text = Format(tol, _core.FormatoPeso)

            End If

            ' _lecturaInicial may hold several codes, one per line. CRLF is normalized to LF
            ' before splitting on that single character. Blank lines are skipped, and each code
            ' goes through ProcesarId with the same arguments as a typed reading.
            If _lecturaInicial <> "" Then
                _lecturaInicial = _lecturaInicial.Replace(vbCrLf, vbLf)
                Dim s() As String = _lecturaInicial.Split(CType(vbLf, Char()))
                For Each sId As String In s
                    If Not String.IsNullOrWhiteSpace(sId) Then
                        ProcesarId(sId, False, 0, False, "")
                    End If
                Next

            End If

            If _core.ParametroConfiguracion("ExpLectorMini").A_Boolean Then
                _iniciarMini = True
            End If

            ' A bad colour name only shows an error; loading still continues.
            Dim f As String = _core.ParametroConfiguracion("FrmBackcolor")
            If f <> "" Then
                Try
                    Dim col = Dibujo.Colores.ColorPorNombre(f)
                    SW.Form.Control.CambiarColor(Me, Me.BackColor, col, SW.Form.Control.PropiedadColor.Fondo, False)
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End If

            TId.Focus()
            _formCargado = True

            ' The mini form receives this form and runs modally. When it closes, this form closes
            ' too.
            If _iniciarMini Then
                Using fl As New FrmOpLectorMini(Me)
                    fl.ShowDialog()
                End Using
                Close()
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try


    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the operator help listing the scan commands. Errors here are silently ignored.
    ''' </summary>
    Private Sub BInfo_Click(sender As Object, e As EventArgs) Handles BInfo.Click
        Try
            Dim l As New FListaMensajes
            l.NuevaLinea("PROCESO DE EXPEDICIÓN MERCANCIA ETIQUETA CON ID:")
            l.NuevaLinea("")
            l.NuevaLinea(" 1.- Escaneamos pedido")
            l.NuevaLinea(" 2.- Escaneamos el ID")
            l.NuevaLinea("")
            l.NuevaLinea("")
            l.NuevaLinea("PROCESO DE EXPEDICIÓN MERCANCIA COLGADA CON EAN128:")
            l.NuevaLinea("")
            l.NuevaLinea(" 1.- Escaneamos pedido")
            l.NuevaLinea(" 2.- Situamos pieza en báscula")
            l.NuevaLinea(" 3.- Escaneamos el EAN128 de la pieza")
            l.NuevaLinea("")
            l.NuevaLinea("")
            l.NuevaLinea("COMANDOS:")
            l.NuevaLinea("")
            l.NuevaLinea(" UB:xxx  55xxx  Asignar UBICACION xxx      (Luego escanear IDs)")
            l.NuevaLinea(" 57xxx  Desasignar de palé y asignar UBICACION xxx")
            l.NuevaLinea(" MAPA:Ubicación   Mapa de la ubicación indicada (en caso de que tengo posiciones)")
            l.NuevaLinea(" 66     Desasignar de entrada a transformación (retorno a almacén)")
            l.NuevaLinea(" 67     Desasignar de palé")
            l.NuevaLinea(" 68     Desasignar de pedido de venta")
            l.NuevaLinea(" 69     Desasignar de palé y de pedido de venta")
            l.NuevaLinea(" DP     Desasignar un palé completo")
            l.NuevaLinea("")
            l.NuevaLinea(" ML     Pegar multiples lecturas (multilinea)")
            l.NuevaLinea(" ED     Etiqueta de dirección")
            l.NuevaLinea(" EF     Cambiar estado a fresco")
            l.NuevaLinea(" EC     Cambiar estado a congelado")
            l.NuevaLinea(" EX     Empezar expedición (luego leer pedidos)")
            l.NuevaLinea(" FX     Finalizar expedición")
            l.NuevaLinea(" PT     Pesaje de producto terminado del pedido actual")
            l.NuevaLinea(" PA     Paletizado automático")
            l.NuevaLinea(" BI     Borrado de IDs")
            l.NuevaLinea(" LPxx   Línea de pedido xx")
            l.NuevaLinea(" ")
            l.NuevaLinea(" MC     Preguntar marca para cambiarla durante la agrupación en palés")
            l.NuevaLinea(" 7M     Generar nuevo palé y preguntar marca para asignar a cada lectura")
            l.NuevaLinea(" 73     Generar nuevo palé MULTILOTE escaneando EAN128:  (01)..ean..(10)..lote..(37)..uds..      73FMTformatoEti+Report")
            l.NuevaLinea(" 74     Generar nuevo palé MONOLOTE escaneando LOTE")
            l.NuevaLinea(" 75xxx  Generar nuevo palé asignando el artículo xxx")
            l.NuevaLinea(" 76     Leer código de palé")
            l.NuevaLinea(" 77     Generar nuevo palé       77c    Indicando columna")
            l.NuevaLinea(" 78     Generar nuevo palé y preguntar DESDE-HASTA")
            l.NuevaLinea(" 79     Preguntar DESDE-HASTA")
            l.NuevaLinea(" 87     Cerrar palé y etiquetar (quita el palé actual)      87FMTformatoEti+Report ")
            l.NuevaLinea(" 88     Cerrar palé y etiquetar (mantiene el palé actual)   88FMTformatoEti+Report ")
            l.NuevaLinea(" 89     Cerrar palés por artículos    89FMTformatoEti+Report ")
            l.NuevaLinea(" 90     Finalizar acción actual")
            l.NuevaLinea(" AC     Registrar IdAcceso del pedido de venta")
            l.NuevaLinea(" VP     Vista previa de informe de pedido de venta (parámetro: ExpLectorInformeVP) forzar formato: VP+Report")
            l.NuevaLinea(" 99     Cerrar pedido")
            l.NuevaLinea(" MN     Pantalla de pesaje mini")
            l.NuevaLinea("")
            l.ShowDialog()

            TId.Focus()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Only Enter with non-empty text acts. The return value of ProcesarId is ignored, and the box
    ''' is cleared and refocused either way.
    ''' </summary>
    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter

                    If TId.Text <> "" Then

                        If _ExpLectorUsarBuffer Then
                            LBuffer.Items.Add(TId.Text)
                        Else
                            If ProcesarId(TId.Text, False, 0, False, "") Then
                            End If
                        End If

                        TId.Text = ""
                        TId.Focus()
                    End If

            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the reading was used here, either as a location command or as an ID
    ''' assigned to the current location. False means the reading was not handled as a location
    ''' reading. Errors are shown and return False.
    ''' </summary>
    Private Function ProcesarUbicaciones(Id As String) As Boolean
        Try

            ' Requiring at least four characters keeps the Substring(0, 3) calls below from
            ' failing.
            If String.IsNullOrWhiteSpace(Id) OrElse Id.Length < 4 Then
                Return False
            End If


            ' A 15-character code starting with "55" that exists as an AlbV document is not
            ' treated as a location.
            If Id.Length = 15 AndAlso Id.Substring(0, 2) = "55" AndAlso _core.Empresa.Docs.AlbV.Existe(Id, False) Then
                Return False
            End If

            ' A "00" prefix counts as a location only when the code is shorter than
            ' PrefijoUbica00_Long. For example, with a value of 10, "00123" is a location, while a
            ' 12-character "00..." code is not.
            Dim lOrden As Integer = Extensiones.A_Integer(_core.ParametroConfiguracion("PrefijoUbica00_Long"))
            If Id.Substring(0, 3).ToUpper() = "UB:" OrElse Id.Substring(0, 2) = "55" OrElse Id.Substring(0, 2) = "57" OrElse (Id.Substring(0, 2) = "00" And Id.Length < lOrden) Then

                ' The current order is recalculated before the screen leaves it for location mode.
                If _CodPedidoActual <> "" Then
                    _core.Empresa.Docs.AlbV.Calcula(_CodPedidoActual, True, True)
                End If
                ' "57" sets LPalet to the marker "NULL", which later unassigns the palet from each
                ' ID read. "55" and "UB:" just clear the palet.
                If Id.Substring(0, 2) = "57" Then
                    LPalet.Text = "NULL"
                ElseIf Id.Substring(0, 2) = "55" Then
                    LPalet.Text = ""
                ElseIf Id.Substring(0, 3).ToUpper() = "UB:" Then
                    LPalet.Text = ""
                End If

                ' The location is whatever follows "UB:" or the two-digit prefix, in upper case.
                ' One leading colon is dropped, so "55:A1" gives "A1".
                If Id.Substring(0, 3).ToUpper() = "UB:" Then
                    _UbicacionActual = Id.Substring(3).ToUpper()
                Else
                    _UbicacionActual = Id.Substring(2).ToUpper()
                End If
                If _UbicacionActual.Substring(0, 1) = ":" Then
                    _UbicacionActual = _UbicacionActual.Substring(1)
                End If

                BInventario.Visible = True

                ' _UbicacionActual has just been cleared, so this path always returns True and the
                ' unknown location reading counts as consumed. The warning appears only if a name
                ' was given.
                If Not _core.Empresa.Ubicaciones.Existe(_UbicacionActual, False) Then
                    If _UbicacionActual <> "" Then _core.Utilidades.W_Ko("No existe la ubicación: " & _UbicacionActual, 0, False)
                    _UbicacionActual = ""
                    BInventario.Visible = True

                    LTipo.Text = ""
                    LPedido.Text = ""

                    If _UbicacionActual = "" Then
                        Return True
                    Else
                        Return False
                    End If

                End If

                'Comprobar si puesto admite la ubicación. Si la lista está vacía, admite todas
                Dim lUbiAdm As String = _core.Sistema.Puestos.ValorCampo_s(_core.Puesto, "UbicacionesAdmitidas", False)
                ' The post's admitted list uses SQL-style wildcards separated by ';'. These are
                ' turned into Like patterns, so "A%" admits "A12" and "B_" admits "B7". An empty
                ' list admits every location. On rejection, the patterns are listed one per line.
                If lUbiAdm <> "" Then
                    Dim Admitida As Boolean = False
                    For Each s As String In lUbiAdm.Split(";"c)
                        s = s.Replace("%", "*")
                        s = s.Replace("_", "?")
                        If _UbicacionActual Like s Then
                            Admitida = True
                            Exit For
                        End If
                    Next
                    If Not Admitida Then
                        lUbiAdm = lUbiAdm.Replace(";", vbCrLf)
                        _core.Utilidades.W_Ko("Ubicación no válida: " & _UbicacionActual & vbCrLf & "Admitidas: " & vbCrLf & lUbiAdm, 0, False)
                        _UbicacionActual = ""
                        Return False
                    End If
                End If

                ' Entering location mode drops the current order, and the row and position labels
                ' are hidden.
                LTipo.Text = "UBICA"
                LPedido.Text = _UbicacionActual

                _CodPedidoActual = ""
                _CodPedidoActualOri = ""
                DarInfo(True, "Ubicación: " & _UbicacionActual)
                LOperacion.Text = "Asignar ubicación " & _UbicacionActual
                LPosicion.Text = ""
                LPosicion.Visible = False
                LFila.Text = ""
                LFila.Visible = False

                Return True
            ElseIf _UbicacionActual <> "" Then
                Dim ev As String
                ' The "NULL" marker set by a "57" command unassigns the ID from its palet before
                ' it is placed.
                If LPalet.Text = "NULL" Then
                    ev = ""
                    _core.Empresa.ProduccionElementos.AsignarPalet(Id, "", ev, 0, "", False)
                End If

                ' Accepted ID shapes are exactly 4 characters, 13 to 20 characters, or all-numeric
                ' with at least 5 characters when UsarIdContainer is nonzero. Anything else
                ' returns False.
                Dim elUsarIdContainer As Boolean = Extensiones.A_Integer(_core.ParametroConfiguracion("UsarIdContainer")) <> 0
                If Id.Length = 4 Or (Id.Length >= 13 And Id.Length <= 20) Or (Id.Length >= 5 And IsNumeric(Id) And elUsarIdContainer) Then

                    Dim hayPos As Boolean = False
                    Dim UbPos As String = _UbicacionActual
                    ' When a row and position are shown, they are appended to the location. For
                    ' example, "A1" with row "03" and position "07" gives "A10307". The position
                    ' then advances to "08" for the next ID, even if the assignment failed.
                    If LFila.Visible AndAlso LFila.Text <> "" AndAlso LPosicion.Visible AndAlso LPosicion.Text <> "" Then
                        hayPos = True
                        UbPos = UbPos & LFila.Text & LPosicion.Text
                    End If

                    ev = ""
                    If _core.Empresa.ProduccionElementos.CambiarUbicacion(Id, UbPos, False, ev, "", "") Then
                        DarInfo(True, "Asignada ubicación " & UbPos & ":  " & Id)
                    Else
                        DarInfo(False, "Error asignando ubicación " & UbPos & ":  " & Id)
                    End If
                    If hayPos Then
                        LPosicion.Text = Format(CInt(LPosicion.Text) + 1, "00")
                    End If
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Asks DimeNuevoSSCC for a new palet code for the order, shows it in LPalet and also returns
    ''' it through RespCodPalet. The last read and last article are cleared, and the column and row
    ''' labels reset, so the next reading starts the new palet. Returns False only when an exception
    ''' is caught.
    ''' </summary>
    Private Function NuevoPalet(CodPedido As String, Optional ByRef RespCodPalet As String = "") As Boolean
        Try
            RespCodPalet = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False, CodPedido)

            LPalet.Text = RespCodPalet
            ' PasarIdALista is called once the new palet code is already in LPalet.
            PasarIdALista(False, "")
            _Ultimo = ""
            _UltimoArticulo = ""
            LPaletColumna.Text = ""
            LPaletFila.Text = ""

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds Numero to the count shown in LCont, re-read from the label text each time. For example,
    ''' "12" with the default of 1 becomes "13".
    ''' </summary>
    Private Function IncrementaUd(Optional Numero As Integer = 1) As Boolean
        Try
            LCont.Text = Format(Extensiones.A_Integer(LCont.Text) + Numero)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False

        End Try
    End Function

#End Region

End Class
