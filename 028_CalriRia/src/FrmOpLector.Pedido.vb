' Drives the order side of the reader screen: choosing an order loads its lines and totals, shows
' its count of elements bound for dispatch, and finishes the previous order first. Scanned codes
' queued in LBuffer are drained one at a time by a timer into ProcesarId, and the checker dialog
' feeds the same path. Results go into LId as a newest-first log, where any entry containing
' "ERROR" is drawn in red. The rest are option toggles, brand selection, blocked-lot lookups and
' an inventory action that moves every element under the current location to an "INV" location.
' State is shared through _core and the form's _Cod…Actual, _Ubicacion and flag fields.
Imports SW
Imports DorraLor
Imports StrExtensiones

Partial Public Class FrmOpLector
    Inherits DevExpress.XtraEditors.XtraForm

    Private _ultimoTexto As String

    ''' <summary>
    ''' When the dialog returns OK, each row text of its LV is sent to ProcesarId in list order,
    ''' with the same arguments the timer uses. An exception at any row stops the remaining rows and
    ''' is shown to the user.
    ''' </summary>
    Private Sub BComprobarArticulos_Click(sender As Object, e As EventArgs) Handles BComprobarArticulos.Click
        Try
            Using Opl As CalriRia.FrmOpLectorExpComprArticulos = New FrmOpLectorExpComprArticulos(_core)

                Dim Resp As DialogResult = Opl.ShowDialog()
                If Resp = Windows.Forms.DialogResult.OK Then
                    Dim nIds As Integer = Opl.LV.Items.Count
                    For i As Integer = 0 To nIds - 1
                        Dim iId As String = Opl.LV.Items(i).Text
                        ProcesarId(iId, False, 0, False, "")

                    Next
                End If
            End Using

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Focuses the scan box with its text selected, so the next read replaces it. Errors are
    ''' ignored.
    ''' </summary>
    Private Sub Image1_Click(sender As Object, e As EventArgs) Handles Image1.Click
        Try
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

#Region "PEDIDO"
    ''' <summary>
    ''' Shows the article name looked up from DimeArtFactForzado, and only when the label has text.
    ''' </summary>
    Private Sub LArtFacturacion_Click(sender As Object, e As EventArgs) Handles LArtFacturacion.Click
        If Me.LArtFacturacion.Text <> "" Then
            MsgBox(_core.Empresa.Articulos.DimeNombre(DimeArtFactForzado()))
        End If
    End Sub
    ''' <summary>
    ''' Returns the label text whole, colon part included, when the label is visible, and ""
    ''' otherwise or on error. RespLinea is written only when the text contains ":"; without one it
    ''' keeps the caller's value, or 0 when omitted.
    ''' </summary>
    Private Function DimeArtFactForzado(Optional ByRef RespLinea As Integer = 0) As String
        Try
            If LArtFacturacion.Visible = True Then
                Dim ArtFact As String = LArtFacturacion.Text
                If InStr(ArtFact, ":") > 0 Then
                    RespLinea = SL.Datos.VCad(ArtFact, ":").A_Integer
                End If
                Return ArtFact
            Else
                Return ""
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Any column change restarts the row count at "1".
    ''' </summary>
    Private Sub LPaletColumna_TextChanged(sender As Object, e As EventArgs) Handles LPaletColumna.TextChanged
        LPaletFila.Text = "1"
    End Sub

    ''' <summary>
    ''' Only reloads the line list; unlike TextChanged it neither finishes nor switches the current
    ''' order.
    ''' </summary>
    Private Sub LPedido_Click(sender As Object, e As EventArgs) Handles LPedido.Click
        RellenaPTPedido(Me.LPedido.Text)
    End Sub

    ''' <summary>
    ''' The order of steps matters: the previous order is finished before the new one loads, and the
    ''' current-order fields change only if the load succeeds. If the load fails, for example on an
    ''' empty code, FinalizarPedido has still run and _CodPedidoActual keeps its old value. FrTipo
    ''' is shown in every case that gets this far.
    ''' </summary>
    Private Sub LPedido_TextChanged(sender As Object, e As EventArgs) Handles LPedido.TextChanged
        Try
            LIdCorto.Text = ""
            LLineaPedido.Text = ""
            If _CodPedidoActual <> "" Then
                FinalizarPedido()
            End If
            If RellenaPTPedido(LPedido.Text) Then
                _CodPedidoActual = LPedido.Text
                _CodTerceroActual = _core.Empresa.Docs.AlbV.DimeTercero(_CodPedidoActual, "", "", "", "")
                _CodPedidoActualOri = _core.Empresa.Docs.AlbV.ValorCampo_s(_CodPedidoActual, "COD_PEDIDO_ORI", False)
                _core.Empresa.Docs.AlbV.AlarmaInicioExpedicion(_CodPedidoActual)

                ' Counts the elements already marked for dispatch on this order. Any failure is
                ' ignored and leaves LCont with its previous text.
                Try
                    Dim sSql As String = "SELECT COUNT(ID) FROM ELEM_RECEPCION WHERE Destino='Expedicion' AND COD_PEDIDO_VENTA=" & _core.dbE.SQL.PonComillas(_CodPedidoActual)
                    Dim Cont As Integer = _core.dbE.DimeValorCampo(sSql).A_Integer
                    LCont.Text = Cont.ToString
                Catch ex As Exception
                End Try
            End If

            FrTipo.Visible = True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The list is cleared before anything else, so an empty code leaves it empty and returns
    ''' False. A delivery date before 1980 is treated as unset and replaced by now. Lines come from
    ''' the header and line tables joined on COD_PEDIDO, in line-number order. Subitems 3 and 5 are
    ''' then summed; in the SELECT's column order these are UD_REAL and KG_REAL. For example, lines
    ''' with 10 and 5.5 real units give LUds 15.5. Returns False only on an empty code or an
    ''' exception.
    ''' </summary>
    Private Function RellenaPTPedido(ByVal CodPedido As String) As Boolean
        Try
            LVP.Items.Clear()
            If CodPedido = "" Then Return False
            _PedidoFechaEntrega = _core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)
            If _PedidoFechaEntrega.Year < 1980 Then
                _PedidoFechaEntrega = Now
            End If

            Dim sSql As String = "SELECT L.COD_ARTICULO,L.CONCEPTO,L.UDS,L.UD_REAL,L.PESO,L.KG_REAL "
            sSql += " FROM " & _core.Empresa.Docs.TablaAlbVCab & " AS C," & _core.Empresa.Docs.TablaAlbVLin & " AS L "
            sSql += " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
            sSql += " AND C.COD_PEDIDO=" & CodPedido.SQL_EntreComillas()
            sSql += " ORDER BY L.SIGES_NMLINEA"


            _core.dbE.LV_Rellenar(LVP, sSql, Nothing, Nothing, True, 0, False, False)
            Dim nUds As Double
            Dim nKg As Double
            Dim i As Integer
            For i = 0 To LVP.Items.Count - 1
                Dim Uds As Double = LVP.Items(i).SubItems(3).Text().A_Double
                nUds += Uds
                Dim Kg As Double = LVP.Items(i).SubItems(5).Text().A_Double
                nKg += Kg
            Next i
            Me.LUds.Text = Format(nUds, "")
            Me.LKgs.Text = Format(nKg, _core.FormatoPeso)
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Manual order entry. A cancelled or empty input does nothing, and errors are swallowed.
    ''' </summary>
    Private Sub LTipo_Click(sender As Object, e As EventArgs) Handles LTipo.Click
        Try
            Dim sLectura As String = InputBox("Pedido:")
            If sLectura <> "" Then
                InterpretarCodigoPedido(sLectura)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the code and writes it back through ByRef: upper case, then C→0 and S→5, so
    ''' "c12s" becomes "0125". In EXPEDICION the order is recalculated before FECHA_EXPEDICION is
    ''' set to now. A successful update adds one unit and logs TId; a failed one logs an error
    ''' entry. True is returned either way. Other operations pass the code to ProcesarPedido.
    ''' </summary>
    Private Function InterpretarCodigoPedido(ByRef CodPedido As String) As Boolean
        Try
            CodPedido = CodPedido.ToUpper()
            CodPedido = CodPedido.Replace("C", "0")
            CodPedido = CodPedido.Replace("S", "5")
            Select Case LOperacion.Text
                Case "EXPEDICION"
                    Dim Sql As String = "UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET FECHA_EXPEDICION=" & _core.dbE.SQL.A_Fecha(Now, True) & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(CodPedido)
                    _core.Empresa.Docs.AlbV.Calcula(CodPedido, False, False)

                    If _core.dbE.EjecutarSql(Sql, False) Then
                        IncrementaUd(1)
                        PasarIdALista(False)
                    Else
                        Lista_NuevoElemento("Error expedición " & CodPedido, True)
                    End If

                    Return True

                Case Else
                    Return ProcesarPedido(CodPedido)
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Owner-draw for the log: entries containing "ERROR", which includes those prefixed by
    ''' Lista_NuevoElemento, get red text on salmon, and all others black on green. Drawing errors
    ''' are swallowed, such as an index outside the list.
    ''' </summary>
    Private Sub LId_DrawItem(sender As Object, e As DrawItemEventArgs) Handles LId.DrawItem
        Try
            e.DrawBackground()
            Dim brush As System.Drawing.Brush
            If InStr(LId.Items(e.Index).ToString(), "ERROR") > 0 Then
                e.Graphics.FillRectangle(System.Drawing.Brushes.LightSalmon, e.Bounds)
                brush = System.Drawing.Brushes.Red
            Else
                e.Graphics.FillRectangle(System.Drawing.Brushes.LightGreen, e.Bounds)
                brush = System.Drawing.Brushes.Black
            End If
            e.Graphics.DrawString(LId.Items(e.Index).ToString(), e.Font, brush, New System.Drawing.PointF(e.Bounds.X, e.Bounds.Y))
            e.DrawFocusRectangle()

        Catch
        End Try
    End Sub










    ''' <summary>
    ''' Signature of the ListaNuevoElemento event raised by Lista_NuevoElemento.
    ''' </summary>
    Public Delegate Sub ListaNuevoElementoEventHandler(texto As String)

    ''' <summary>
    ''' The "**ERROR** " prefix is what LId_DrawItem keys on for red drawing. Insertion at index 0
    ''' keeps the newest entry on top and selected. Listeners receive the text with the prefix.
    ''' </summary>
    Private Function Lista_NuevoElemento(ByVal texto As String, ByVal esError As Boolean) As Boolean
        Try
            If esError Then
                texto = "**ERROR** " & texto
            End If
            LId.Items.Insert(0, texto)
            LId.SelectedIndex = 0
            RaiseEvent ListaNuevoElemento(texto)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the entry from TId, a space and the extra text, so an empty extra leaves a trailing
    ''' space.
    ''' </summary>
    Private Function PasarIdALista(esError As Boolean, Optional ByVal TextoAdicional As String = "") As Boolean
        Try
            Dim texto As String = TId.Text & " " & TextoAdicional
            Return Lista_NuevoElemento(texto, esError)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Re-entrancy guard for Timer1_Tick. Its DoEvents call can let another tick fire while one is
    ''' still draining.
    ''' </summary>
    Private enTimer As Boolean

    ''' <summary>
    ''' Drains LBuffer first-in first-out. It stops while TId is non-empty, meaning the current read
    ''' is not yet processed, and resumes on a later tick. An item is removed only after ProcesarId
    ''' returns, so an exception leaves it at the head to be retried. The catch also clears enTimer
    ''' so later ticks are not blocked.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If enTimer Then Exit Sub

            enTimer = True
            While LBuffer.Items.Count > 0
                If TId.Text <> "" Then
                    'Aún no se ha procesado la lectura actual. Volberá a intentarlo aquí en la siguiente iteración del timer
                    Exit While
                End If
                Application.DoEvents()
                Dim Lectura As String = LBuffer.Items(0).ToString()
                ProcesarId(Lectura, False, 0, False, "")
                LBuffer.Items.RemoveAt(0)
            End While

            enTimer = False

        Catch ex As Exception
            Util.MostrarError(ex)
            enTimer = False
        End Try

    End Sub

    Private Sub RaExpeNuevaLineaArticulo_CheckedChanged(sender As Object, e As EventArgs) Handles RaExpeNuevaLineaArticulo.CheckedChanged
        Try
            TExpeNuevaLineaArticulo.Visible = RaExpeNuevaLineaArticulo.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChComprobarCaducidad_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprobarCaducidad.CheckedChanged
        Me.GrComprobarCaducidad.Visible = ChComprobarCaducidad.Checked
    End Sub

    Private Sub LNCajasPalet_Click(sender As Object, e As EventArgs) Handles LNCajasPalet.Click
        Try

            ' The count and its caption become visible even if the prompt is then cancelled.
            LNCajasPalet.Visible = True
            LLNCajasPalet.Visible = True

            Dim mCod As String = ""

            ' The prompt repeats until mCod converts to a non-zero integer or the prompt is
            ' cancelled. Each pass starts from the label's current text.
            While mCod.A_Integer = 0

                mCod = LNCajasPalet.Text
                Dim Solicitar As Boolean

                Solicitar = Util.StrInputBox("Nº de cajas por cada palé, para lecturas DESDE-HASTA", mCod, True, False, "", False, False, True, False)

                ' An accepted value is stored even when it is zero; the next pass rereads the
                ' label and prompts again.
                If Solicitar Then
                    LNCajasPalet.Text = mCod
                Else
                    Exit While
                End If
            End While

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub ChComprobarPeso_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprobarPeso.CheckedChanged
        Me.GrComprobarPeso.Visible = Me.ChComprobarPeso.Checked
    End Sub

    ''' <summary>
    ''' While the article's own average weight is used, the manual average weight is disabled.
    ''' </summary>
    Private Sub ChPesoMedioArticulo_CheckedChanged(sender As Object, e As EventArgs) Handles ChPesoMedioArticulo.CheckedChanged
        TPesoMedio.Enabled = Not ChPesoMedioArticulo.Checked
    End Sub

    Private Sub ChComprobarFecha_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprobarFecha.CheckedChanged
        Me.GrComprobarFechaProd.Visible = Me.ChComprobarFecha.Checked
    End Sub

    ''' <summary>
    ''' Both the brand field and its caption open the brand picker.
    ''' </summary>
    Private Sub LMarca_Click(sender As Object, e As EventArgs) Handles TMarca.Click, LMarca.Click
        PreguntarMarca()
    End Sub

    ''' <summary>
    ''' A selection sets and shows the brand. An empty result hides and clears it, which turns
    ''' AsignarMarca into a no-op. Returns False only on an exception.
    ''' </summary>
    Private Function PreguntarMarca() As Boolean
        Try

            Dim sel As String = _core.Empresa.Marcas.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")
            If sel <> "" Then
                TMarca.Text = SL.Datos.VCad(sel, "")
                LMarca.Visible = True
                TMarca.Visible = True
            Else
                TMarca.Text = ""
                LMarca.Visible = False
                TMarca.Visible = False
            End If

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates the element's brand only when a brand is visible and set; otherwise it returns True,
    ''' so callers see success. Any exception returns False without a message.
    ''' </summary>
    Private Function AsignarMarca(ByVal Id As String) As Boolean
        Try
            If Me.TMarca.Visible AndAlso Me.TMarca.Text <> "" Then
                Return _core.Empresa.ProduccionElementos.ActualizarMarca(Id, Me.TMarca.Text)
            End If

            Return True

        Catch
            Return False
        End Try
    End Function

#Region "SGI"

    ''' <summary>
    ''' Prompts for a lot and checks it against _core.SGI. A message appears only for a lot that is
    ''' not blocked, and a cancelled prompt does nothing.
    ''' </summary>
    Private Sub BComprobarLoteBloqueadoSGI_Click(sender As Object, e As EventArgs) Handles BComprobarLoteBloqueadoSGI.Click
        Try

            Dim Lote As String = ""
            Dim sel As Boolean = Util.StrInputBox("Lote a verificar:", Lote)
            If sel Then
                Dim LoteBloqueado As Boolean = _core.SGI.LoteBloqueado(Lote)
                If LoteBloqueado Then
                Else
                    MsgBox("El lote " & Lote & " NO está bloqueado")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

#End Region


    Private Sub FrmOpLector_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' Set on every activation of the form.
            _formActivado = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Logs and announces changes only once _formCargado is set, so setting the box during loading
    ''' is not recorded. The text is lower-cased into the message, for example "Se ha desactiv. la
    ''' comprobación".
    ''' </summary>
    Private Sub ChComprobarLotesBloqueadosSGI_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprobarLotesBloqueadosSGI.CheckedChanged
        Try
            If _formCargado Then
                Dim s As String
                If ChComprobarLotesBloqueadosSGI.Checked Then
                    s = "Activado"
                Else
                    s = "Desactiv."

                End If
                Dim msg As String = "Se ha " & s.ToLower & " la comprobación"
                _core.Conexion.Log.Registrar("Expedicion", "CheckLotes", s, _core.Identificacion.Usuario.Codigo, msg)
                Util.DarMensaje(msg)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Clicking the operation caption hides the inventory button.
    ''' </summary>
    Private Sub LOperacion_Click(sender As Object, e As EventArgs) Handles LOperacion.Click
        Me.BInventario.Visible = False
    End Sub

    ''' <summary>
    ''' Requires a current location. The table comes from the TablaId setting and falls back to
    ''' ELEM_RECEPCION. Every 'Almacen' element whose location starts with the current one is
    ''' selected.
    ''' </summary>
    Private Sub BInventario_Click(sender As Object, e As EventArgs) Handles BInventario.Click
        Try

            If _UbicacionActual <> "" Then
                If MsgBox("¿Está seguro de que desea inventariar la ubicación " & _UbicacionActual & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    Dim Tabla As String = _core.ParametroConfiguracion("TablaId")
                    If Tabla = "" Then
                        Tabla = "ELEM_RECEPCION"
                    End If


                    Dim sSql As String = "SELECT ID,COD_UBICACION FROM " & Tabla & " " & " WHERE DESTINO='Almacen' AND COD_UBICACION LIKE " & _core.dbE.SQL.PonComillas(_UbicacionActual & "%")
                    Dim dt As DataTable = _core.dbE.DataTable(sSql, Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Util.DarMensaje("No había nada en la ubicación " & _UbicacionActual)
                    Else
                        Util.DarMensaje("Actualizando " & dt.Rows.Count & " elementos")

                        Dim V As Integer
                        Dim pb As DorraLor.XF_BarraProgreso = New XF_BarraProgreso("Moviendo elementos a INVENTARIO", "", dt.Rows.Count, 75)
                        pb.Show()
                        Try
                            For Each row As DataRow In dt.Rows
                                ' V counts rows visited, not successful moves, and the closing
                                ' message reports that count.
                                V += 1
                                pb.Valor(V, V.ToString)
                                Dim Id As String = row.Item(0).ToString()
                                ' New location: a leading "C" is dropped, then "INV" is prepended.
                                ' So "C0102" gives "INV0102", "A0102" gives "INVA0102" and an
                                ' empty location gives "INV".
                                Dim Ubicacion As String = row.Item(1).ToString.ToUpper
                                If Ubicacion <> "" Then
                                    If Ubicacion.Substring(0, 1) = "C" Then
                                        Ubicacion = Ubicacion.Substring(1)
                                    End If
                                End If
                                Ubicacion = "INV" & Ubicacion
                                If _core.Empresa.ProduccionElementos.CambiarUbicacion(Id, Ubicacion, False, "", "", "") Then

                                End If
                            Next
                        Finally
                            ' The progress bar closes even when a move throws.
                            pb.Close()
                        End Try
                        _core.Utilidades.W_Ok(V & " elementos actualizados." & vbCrLf & "ESCANEE LOS ELEMENTOS DE " & _UbicacionActual, 0)
                    End If

                Else
                    'No desea inventariar esa ubicación. Indique cuál.
                    Util.DarMensaje("Cancelado")
                End If
            Else
                _core.Utilidades.W_Ko("Indique antes la ubicación a inventariar", 0, False)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' An accepted entry is converted with CInt and padded to two digits, so "7" becomes "07". A
    ''' non-numeric entry throws, the catch reports it, and the label is unchanged.
    ''' </summary>
    Private Sub LPosicion_Click(sender As Object, e As EventArgs) Handles LPosicion.Click
        Try

            Dim mCod As String = LPosicion.Text
            Dim Solicitar As Boolean

            Solicitar = Util.StrInputBox("Posición:", mCod, True, False, "", False, False, True, False)
            If Solicitar Then
                LPosicion.Text = Format(CInt(mCod), "00")
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A new pallet value clears _noIncrementarPalet.
    ''' </summary>
    Private Sub LPalet_TextChanged(sender As Object, e As EventArgs) Handles LPalet.TextChanged
        _noIncrementarPalet = False
    End Sub


    ''' <summary>
    ''' Asks for a lot and then an article code, defaulting to "*". Both are checked with
    ''' DateTime.MinValue and "" as the remaining arguments. Only the not-blocked case shows a
    ''' message, and cancelling either prompt ends silently.
    ''' </summary>
    Private Sub BComprobarLoteBloqueadoSTR_Click(sender As Object, e As EventArgs) Handles BComprobarLoteBloqueadoSTR.Click
        Try


            Dim Lote As String = ""
            Dim sel As Boolean = Util.StrInputBox("Lote a verificar:", Lote)
            If sel Then
                Dim CodArticulo As String = "*"
                If Util.StrInputBox("Código de artículo:", CodArticulo) Then
                    If _core.Empresa.Produccion.LotesBloqueados.EstaLoteBloqueado(Lote, CodArticulo, DateTime.MinValue, "") Then
                    Else
                        MsgBox("El lote " & Lote & " NO está bloqueado")
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try
    End Sub

End Class
