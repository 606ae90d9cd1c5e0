' A Windows form for reclassifying the received elements of one purchase order. The order code
' comes from the constructor, or from a lookup of recent open orders for the imported expedition's
' third party. Load counts the order's packing-list elements. The operator then scans or types an
' ID or channel number, which ProcesarId resolves and RellenaId displays. Confirmar marks the
' element TIPO_OR='RC', stores a classifier channel and prints a reception label. VaciarId resets
' the screen and refreshes the counter after each step; _esTecleado makes Confirmar reopen the
' input box when the previous entry was typed.
Imports SW.Util

Namespace StrTrazabilidad
Public Class FReclasificacion

    ''' <summary>
    ''' When no code is passed, DatosImportarExpedicion fills the reference, third-party, centre and
    ''' type codes, and a lookup runs only if it returns True. Zero matches show a message and leave
    ''' the code empty, one match is taken directly, and several open a selection window.
    ''' </summary>
    Sub New(codPedido_ As String)
        InitializeComponent()
        If codPedido_ = "" Then
            Dim codRef As String = ""
            Dim codTer As String = ""
            Dim codCen As String = ""
            Dim codTipTer As String = ""
            Dim descTer As String = ""
            If StrT.Doc.AlbC.DatosImportarExpedicion(codRef, codTer, codCen, codTipTer, descTer) Then
                Dim sql As String = "SELECT C.COD_PEDIDO,C.FECHA_ENTREGA,C.REF_TERCERO Referencia,C.COD_TERCERO"
                sql += ",T.NOMBRE FROM TB_ALBC_CAB C JOIN TB_TERCEROS T ON T.COD_TERCERO=C.COD_TERCERO"
                sql += " WHERE C.COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(codTer)
                ' Centre and type filters apply only when they have values, so an empty one widens
                ' the search rather than matching blanks.
                If codCen <> "" Then sql += " AND C.COD_CENTRO=" + _Sesion.Db.SQL.PonComillas(codCen)
                If codTipTer <> "" Then sql += " AND C.TIPO_TERCERO=" + _Sesion.Db.SQL.PonComillas(codTipTer)
                ' GETDATE()-4 subtracts four days, so only orders delivered within roughly the
                ' last four days or due later, and not yet closed, are offered.
                sql += " AND C.FECHA_ENTREGA>=GETDATE()-4 AND C.FECHA_CIERRE IS NULL"
                sql += " ORDER BY FECHA_ENTREGA"
                Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    MsgBox("NO HAY NINGUN PEDIDO IMPORTADO DEL PROVEEDOR " + codTer + " PENDIENTE DE RECLASIFICAR")
                ElseIf dt.Rows.Count = 1 Then
                    codPedido_ = dt.Rows(0).Item(0).ToString
                Else
                    ' The same SQL feeds the selection window, so its choices are exactly the rows
                    ' counted above; VCad turns a missing selection into an empty string.
                    codPedido_ = _ST.Core.Utilidades.W_Seleccion("AlbCSelPedido", "Reclasificacion", Nothing, sql, "", "Seleccione documento", False, Nothing, "")
                    codPedido_ = SL.Datos.VCad(codPedido_, "")
                End If
            End If
        End If
        ' An empty code here makes Load cancel and close the form.
        _codPedido = codPedido_
    End Sub

    Private _codPedido As String
    ''' <summary>
    ''' True when the current entry came from the BId input box; TId_KeyDown clears it after
    ''' Enter-driven processing.
    ''' </summary>
    Private _esTecleado As Boolean
    ''' <summary>
    ''' Both totals are set once in Load and used by VaciarId for the progress counter.
    ''' </summary>
    Private _nBultos As Integer
    Private _nIds As Integer
    ''' <summary>
    ''' Created in Load only after the packing-list check passes; Confirmar asks it for a channel
    ''' only when it reports Iniciado.
    ''' </summary>
    Private _ClasificadorModBusTCP As StrT.Utilidades.__ClasificadorModBus

    ''' <summary>
    ''' Keeps focus on TId whenever the form is activated, so scanner input lands there.
    ''' </summary>
    Private Sub FReclasificacion_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            TId.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FReclasificacion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' BConfirmar becomes visible only after RellenaId loads an element, so F3
                    ' cannot confirm an empty screen.
                    If BConfirmar.Visible Then Confirmar()
                Case Keys.F11 : Cerrar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FReclasificacion_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If _codPedido = "" Then
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            ' Loads the current scale into the weight controls before any element is shown.
            _ST.Core.Utilidades.Basculas.CargarBasculaActual(CoBasculas, CoTara, TPesoBruto, LPesoNeto, TUd, TimerPeso, LBruto, LPesoRecibido, LTara)
            LCodPedido.Text = _codPedido
            BId.Enabled = True
            ' COUNT(ID) gives the number of elements and SUM(NUM_BULTOS) the number of pieces for
            ' the order.
            Dim sql As String = "SELECT COUNT(ID),SUM(NUM_BULTOS) FROM ELEM_RECEPCION"
            sql += " WHERE CodPedidoCompra=" + _Sesion.Db.SQL.PonComillas(_codPedido)
            Dim row As DataRow = _Sesion.Db.DimeDataRow(sql)
            If row Is Nothing Then
                _nIds = 0 : _nBultos = 0
            Else
                _nIds = _Sesion.Db.A_Integer(row(0))
                _nBultos = _Sesion.Db.A_Integer(row(1))
            End If
            If _nIds = 0 Then
                MsgBox("El documento " + _codPedido + " NO tiene packing-list. Proceso cancelado.")
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            _ClasificadorModBusTCP = New StrT.Utilidades.__ClasificadorModBus()
            VaciarId()
        Catch ex As Exception
            MostrarError(ex, "")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    Private Function Cerrar() As Boolean
        Try
            If _codPedido <> "" Then
                ' The form closes whatever the answer; only a Yes closes the order.
                If MsgBox("¿Cierro el pedido?", vbYesNo) = vbYes Then
                    StrT.Doc.AlbC.Cerrar(_codPedido, False, False, False, "", "", 0, False)
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Counts the elements already marked 'RC' against _nIds. For example, 3 reclassified of 10
    ''' with 25 pieces shows "3 / 10 (25 PZ)"; the suffix is omitted when the pieces equal the
    ''' elements or are zero.
    ''' </summary>
    Private Function VaciarId() As Boolean
        Try
            LId.Text = "" : LNumeroSacrificio.Text = ""
            TArticulo.Text = "" : CoArticulo.Text = ""
            TPesoBruto.Text = "0.00"
            BConfirmar.Visible = False
            PanelPeso.Visible = False
            Dim sql As String = "SELECT COUNT(ID) FROM ELEM_RECEPCION"
            sql += " WHERE CodPedidoCompra=" + _Sesion.Db.SQL.PonComillas(_codPedido)
            sql += " AND TIPO_OR='RC'"
            Dim Data As DataRow = _Sesion.Db.DimeDataRow(sql)
            If Not Data Is Nothing Then
                LCont.Text = _Sesion.Db.A_Integer(Data(0)).ToString + " / " + _nIds.ToString
            Else
                LCont.Text = "? / " + _nIds.ToString
            End If
            If _nIds <> _nBultos AndAlso _nBultos > 0 Then
                LCont.Text += " (" + _nBultos.ToString + " PZ)"
            End If
            TId.Text = ""
            TId.Focus()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ProcesarId()
                ' Reset so a later scanned entry does not trigger the automatic reopening in
                ' Confirmar.
                _esTecleado = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An entry can match an element ID, an ID_INICIAL, or, when numeric and shorter than 8
    ''' characters, the ORDEN of an element not yet processed. For example, "123" matches any of the
    ''' three, while "12345678" matches only by ID or ID_INICIAL.
    ''' </summary>
    Private Function ProcesarId() As Boolean
        Try
            Dim Id As String = TId.Text.Trim
            If Id = "" Then Exit Function
            Dim IdStr As String = _Sesion.Db.SQL.PonComillas(Id)
            Dim sq As String = "SELECT E.ID,E.COD_ARTICULO,A.Nombre,(E.Peso_Bruto-E.Tara) Peso,E.Tipo_Or Procesado"
            sq += " FROM ELEM_RECEPCION E JOIN ARTICULOS A ON A.COD_ARTICULO=E.COD_ARTICULO"
            sq += " WHERE E.CodPedidoCompra=" + _Sesion.Db.SQL.PonComillas(_codPedido)
            Dim sqCan As String = ""
            If IsNumeric(Id) AndAlso Id.Length < 8 Then
                sqCan = " OR (E.ORDEN=" + _Sesion.Db.SQL.A_Numero(CInt(Id))
                sqCan += " AND TIPO_OR IS NULL)"
            End If
            ' The parentheses keep every OR alternative inside the order filter, so matches from
            ' other orders are excluded.
            sq += " AND (E.ID=" + IdStr + " OR E.ID_INICIAL=" + IdStr + sqCan + ")"
            Dim dt As DataTable = _Sesion.Db.DataTable(sq, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MsgBox("NO ENCONTRADO: " + IdStr)
                VaciarId()
                Exit Function
            End If
            Dim IdAProcesar As String = ""
            ' Several matches go to a grid where the operator picks one; cancelling or picking
            ' nothing resets the screen.
            If dt.Rows.Count > 1 Then
                Dim DtSel As DataTable = DorraLor.XtraGridManager.MostrarGrid_Seleccion("Seleccione ID", dt, "", False, "", "", False, Nothing)
                If Not DtSel Is Nothing AndAlso DtSel.Rows.Count > 0 Then
                    IdAProcesar = DtSel.Rows(0).Item(0).ToString
                End If
            Else
                IdAProcesar = dt.Rows(0).Item(0).ToString
            End If
            If IdAProcesar <> "" Then
                RellenaId(IdAProcesar)
            Else
                VaciarId()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Reloads the full row by the chosen ID and fills the article, sacrifice number, tare and
    ''' gross weight; it then shows the weight panel and the confirm button.
    ''' </summary>
    Private Function RellenaId(Id As String) As Boolean
        Try
            Dim sq As String = "SELECT * FROM ELEM_RECEPCION WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)
            Dim Row As DataRow = _Sesion.Db.DimeDataRow(sq)
            If Row Is Nothing Then
                MsgBox("NO ENCONTRADO " + Id)
                VaciarId()
                Exit Function
            End If
            LId.Text = Row("ID").ToString
            TArticulo.Text = Row("COD_ARTICULO").ToString
            CoArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(TArticulo.Text)
            LNumeroSacrificio.Text = Row("ORDEN").ToString
            CoTara.Text = Row("TARA").ToString
            TPesoBruto.Text = Row("PESO_BRUTO").ToString
            PanelPeso.Visible = True : BConfirmar.Visible = True
            ' Clears the input so the next scan starts from an empty box.
            TId.Text = ""
            PanelDatosId.Visible = True
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BConfirmar_Click(sender As Object, e As EventArgs) Handles BConfirmar.Click
        Confirmar()
    End Sub

    ''' <summary>
    ''' The channel defaults to 0 when the classifier is not started. Otherwise the article's
    ''' classification channel is passed through AsignarVia, and the result is stored with the 'RC'
    ''' mark before the label is printed.
    ''' </summary>
    Private Function Confirmar() As Boolean
        Try
            Dim canalClas As Integer = 0
            If _ClasificadorModBusTCP.Iniciado Then
                canalClas = Elemento.DimeViaClasificacionCanales(TArticulo.Text, "", 0)
                canalClas = _ClasificadorModBusTCP.AsignarVia(canalClas)
            End If
            Dim sql As String = "UPDATE ELEM_RECEPCION SET"
            sql += " TIPO_OR='RC'"
            sql += ",DestinoClasificador=" + canalClas.ToString
            sql += " WHERE ID=" + _Sesion.Db.SQL.PonComillas(LId.Text)
            _Sesion.Db.EjecutarSql(sql, False)
            Dim etiqueta As String = _ST.Core.Utilidades.Etiquetado.EtiquetaPorDefecto(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Recepcion, Nothing)
            _ST.Core.Empresa.ProduccionElementos.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Recepcion, LId.Text, etiqueta, "", Nothing)
            VaciarId()
            TId.Focus()
            ' After a typed entry, reopens the input box so the operator can key the next ID
            ' without touching the form.
            If _esTecleado Then BId_Click(Nothing, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Cerrar()
    End Sub

    Private Sub BId_Click(sender As Object, e As EventArgs) Handles BId.Click
        Try
            Dim val As String = ""
            ' When the box is accepted, val holds the entered text. It is processed at once and
            ' the entry is flagged as typed; cancelling just returns focus to TId.
            If StrInputBox("ID / Nº de canal", val, True, False, "", False, False, True, False) Then
                TId.Text = val : _esTecleado = True
                ProcesarId()
            Else
                TId.Focus()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
