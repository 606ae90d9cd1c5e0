' Shows and edits one production parte: a header row in TB_PARTES plus numbered raw-material lines
' in TB_PARTES_MP (list LV_0) and finished-product lines in TB_PARTES_PT (list LV_1), all keyed by
' the public Codigo field. When Codigo is empty at load, a chain of InputBox prompts builds and
' inserts a new header before anything is shown. The handlers that add, delete, reorder, edit or
' recompute lines write to the database and then call RellenaParte, which reloads the header
' labels and both lists. The text in LTipo, filled from the header's TIPO, decides the LV_1 column
' layout, which columns can be sorted and which prompts a new product line gets. Deleting and
' reordering renumber LINEA so it stays 1..n, which the new-line and reorder code rely on.
Imports SW.Form.Control
Imports SW.Util
Imports CalriRia
Imports DevExpress.XtraEditors.DXErrorProvider
Imports StrTrazabilidad.StrT
Imports DorraLor
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DropDownButtonControl.DropDownButtonComponent
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Public Class FParte


    ''' <summary>
    ''' Key of the parte shown. A caller sets it before the form loads to open an existing parte;
    ''' left empty, FParte_Load creates a new header and stores the generated code here. Every query
    ''' in this form filters on it, with apostrophes doubled.
    ''' </summary>
    Public Codigo As String

    ''' <summary>
    ''' Sort column per list, index 0 for LV_0 (MP) and 1 for LV_1 (PT). An empty entry means ORDER
    ''' BY LINEA. PulsarCabecera sets it, and it keeps its value across every later RellenaParte
    ''' call.
    ''' </summary>
    Dim Orden(1) As String

    ''' <summary>
    ''' Link menus for the article of the selected row, one per list. They are built once in
    ''' FParte_Load and reloaded by the SelectedIndexChanged handlers with the article code from
    ''' SubItems(1).
    ''' </summary>
    Dim _VinculosMP As __Vinculos
    Dim _VinculosPT As __Vinculos

    ''' <summary>
    ''' Builds the link helpers. When Codigo is empty it runs the creation dialogue and inserts a
    ''' TB_PARTES row, then shows the parte. Cancelling the name prompt, or a failed insert, closes
    ''' the form before RellenaParte runs. Any exception goes to MostrarError and leaves the form
    ''' open.
    ''' </summary>
    Private Sub FParte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The two helpers get the same arguments except the button each drives, so MP and PT
            ' rows open the same kind of link menu.
            _VinculosMP = New __Vinculos(_Sesion.Db, BVinculosMP, "M_Articulos", "", True, True, "UT_Vinculos", "{RutaVinculos}")
            _VinculosPT = New __Vinculos(_Sesion.Db, BVinculosPT, "M_Articulos", "", True, True, "UT_Vinculos", "{RutaVinculos}")
            ' The link buttons stay disabled until a row with a non-empty article code is
            ' selected.
            BVinculosMP.Enabled = False
            BVinculosPT.Enabled = False


            Dim Ahora As Date, sql As String, Op As String
            Dim Respuesta As String
            Ahora = Now

            Dim Tipo As String = ""

            ' Only a new parte goes through the prompts. With a Codigo supplied from outside,
            ' execution goes straight to RellenaParte.
            If Codigo = "" Then

                ' Repeats until F, D or P is typed, in either case because of UCase. Cancel
                ' returns an empty string and so asks again; there is no way out of this loop
                ' except a valid letter.
                Do
                    Tipo = UCase(InputBox("Tipo  D:Despiece   F:Fileteado P:Pulido"))
                Loop Until Tipo = "F" OrElse Tipo = "D" OrElse Tipo = "P"

                ' Op is the prefix handed to DimeNuevoCodigo later: F gives PF, P gives PU, and D,
                ' the only remaining case, gives PP.
                If Tipo = "F" Then
                    Op = "PF"
                ElseIf Tipo = "P" Then
                    Op = "PU"
                Else
                    Op = "PP"
                End If

                Respuesta = InputBox("Denominación del parte:")
                ' A blank name is the only cancel point in the dialogue. Every later prompt may be
                ' left empty, and the insert still happens.
                If Respuesta = "" Then
                    DarMensaje("Cancelado")
                    Close()
                    Exit Sub
                Else
                    ' The statement starts with empty column and value lists and each
                    ' ColocarCampoINSERT call adds one pair. Plain text is passed with the last
                    ' argument True; dates already passed through A_Fecha and numbers are passed
                    ' with False.
                    sql = "INSERT INTO TB_PARTES () VALUES ()"
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "NOMBRE", Respuesta, True)
                End If

                ' The suggested header date is today for fileteado and pulido and tomorrow for
                ' despiece. The user can overwrite it.
                If Tipo = "F" OrElse Tipo = "P" Then
                    Respuesta = InputBox("Fecha del parte:", , Format(Now, "d"))
                Else
                    Respuesta = InputBox("Fecha del parte:", , Format(Now.AddDays(1), "d"))
                End If

                ' A reply that is not a date leaves FECHA out of the insert, so the column gets
                ' whatever the table gives it. The same rule applies to every date prompt below.
                If IsDate(Respuesta) Then
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FECHA", _Sesion.Db.SQL.A_Fecha(CDate(Respuesta), False), False)
                End If

                Respuesta = InputBox("LOTE:")
                ' LOTE goes through A_Integer and is written unquoted, so a text reply such as
                ' "12A" is stored as whatever integer A_Integer produces.
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "LOTE", Format(Respuesta.A_Integer), False)

                Respuesta = InputBox("PARTIDA:")
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PARTIDA", Respuesta, True)


                If Tipo = "D" Then
                    Respuesta = InputBox("NUMERO DE ACTA:")
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "NUMERO_ACTA", Respuesta, True)
                ElseIf Tipo = "F" Then

                End If

                ' Series and family come from selection screens. Their result is inserted as text
                ' even when nothing was chosen.
                Dim sr As String = _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "SERIE", sr, True)

                Dim f As String = _ST.Core.Empresa.Familias.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FAMILIA", f, True)

                Respuesta = InputBox("Fecha sacrificio:")
                If IsDate(Respuesta) Then
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FECHA_SACRIFICIO", _Sesion.Db.SQL.A_Fecha(CDate(Respuesta), False), False)
                End If

                ' The despiece date defaults to Ahora, captured once at the start, and its reply
                ' stays in Respuesta for the fileteado block below.
                Respuesta = InputBox("Fecha despiece:", , Format(Ahora, "d"))
                If IsDate(Respuesta) Then
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FECHA_DESPIECE", _Sesion.Db.SQL.A_Fecha(CDate(Respuesta), False), False)
                End If


                ' Only fileteado partes get the two extra dates, chained from the despiece reply.
                ' Example: despiece 10/03 suggests fileteado 13/03 (+3 days), and that suggests
                ' caducidad 20/03 (+7 days). Each suggestion is based on what was actually typed
                ' in the previous prompt.
                If Tipo = "F" Then
                    ' This tests the despiece reply. If that was not a date, both the fileteado
                    ' and the caducidad prompts are skipped.
                    If IsDate(Respuesta) Then
                        Respuesta = InputBox("Fecha FILETEADO:", , Format(DateValue(Respuesta).AddDays(+3), "d"))
                        If IsDate(Respuesta) Then
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FECHA_FILETEADO", _Sesion.Db.SQL.A_Fecha(CDate(Respuesta), False), False)
                        End If
                        Respuesta = InputBox("Fecha CADUCIDAD:", , If(IsDate(Respuesta), Format(DateValue(Respuesta).AddDays(+7), "d"), ""))
                        If IsDate(Respuesta) Then
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FECHA_CADUCIDAD", _Sesion.Db.SQL.A_Fecha(CDate(Respuesta), False), False)
                        End If
                    End If
                End If


                ' The code is generated only after all prompts are answered. It is stored in
                ' Codigo before the insert, so a failed insert must reset it to empty, as done
                ' below.
                Codigo = StrT.Operaciones.Partes.DimeNuevoCodigo(Op)
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PARTE", Codigo, True)
                sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "TIPO", Tipo, True)

                ' Nothing is done on success. On failure the form closes without showing anything.
                If _Sesion.Db.EjecutarSql(sql, False) Then

                Else
                    MsgBox("NO SE GRABO EL REGISTRO")
                    Codigo = ""
                    Close()
                    Exit Sub
                End If
            End If

            ' Loads header and lines for Codigo, either the code just created or the one set by
            ' the caller.
            RellenaParte()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every selected line of one list after a single confirmation, counts the deletions
    ''' that report success, and reloads. Returns True when no exception occurs, even if nothing was
    ''' selected or the user answered No.
    ''' </summary>
    Private Function BorrarLineas(ByVal Lista As Integer) As Boolean
        Try

            Dim Pts As ListView, Borradas As Integer
            ' Lista 0 means the MP list. Any other value means the PT list, matching the table
            ' choice in BorrarLineaParte.
            If Lista = 0 Then Pts = LV_0 Else Pts = LV_1
            If Pts.SelectedItems.Count > 0 Then
                If MsgBox("¿Borro las líneas seleccionadas?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Lineas As New System.Collections.Generic.List(Of Integer)
                    For Each oListViewItem As ListViewItem In Pts.SelectedItems
                        Lineas.Add(oListViewItem.Text.A_Integer)
                    Next
                    ' Highest line first, so renumbering only moves lines already handled.
                    Lineas.Sort()
                    Lineas.Reverse()
                    For Each LineaBorrar As Integer In Lineas
                        If BorrarLineaParte(Lista, Codigo, LineaBorrar, False) Then
                            Borradas += 1
                        End If
                    Next

                    ' The count includes only the lines whose delete returned True. The lists are
                    ' reloaded only after the whole batch.
                    MsgBox(CStr(Borradas) & " líneas borradas")
                    RellenaParte()
                End If
            Else
                MsgBox("Seleccione las líneas a borrar", MsgBoxStyle.OkOnly)
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Deletes one line of a parte and closes the gap in LINEA. Returns True only when the DELETE
    ''' succeeds; a No at the optional prompt, a failed delete or an exception all return the
    ''' default False. Preguntar also controls the final "OK" message, so batch callers pass False.
    ''' </summary>
    Private Function BorrarLineaParte(ByVal Lista As Integer, ByVal Parte As String, ByVal Linea As Integer, ByVal Preguntar As Boolean) As Boolean
        Try
            Dim sql As String
            Dim Tabla As String = ""
            sql = ""
            If Preguntar Then
                If MsgBox("¿Borro la linea " & CStr(Linea) & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    DarMensaje("Cancelado")
                    Exit Function
                End If
            End If


            ' Lista 0 is TB_PARTES_MP and 1 is TB_PARTES_PT. Other values leave Tabla empty.
            Select Case Lista
                Case 0
                    Tabla = "TB_PARTES_MP"                  'MP
                Case 1
                    Tabla = "TB_PARTES_PT"
            End Select
            ' The DELETE runs inside the transaction started here. The shifting UPDATE below is
            ' issued after Transaccion("C") and its result is not checked, so the return value
            ' reflects the delete alone.
            _Sesion.Db.Transaccion("B")
            sql = "DELETE FROM " & Tabla & " WHERE PARTE='" & Replace(Parte, "'", "''") & "' AND LINEA=" & CStr(Linea)
            If _Sesion.Db.EjecutarSql(sql, False) Then
                _Sesion.Db.Transaccion("C")
                sql = "UPDATE " & Tabla & " SET LINEA=LINEA-1 WHERE PARTE='" & Replace(Parte, "'", "''") & "' AND LINEA>" & CStr(Linea)
                _Sesion.Db.EjecutarSql(sql, False)
                If Preguntar Then DarMensaje("OK")
                Return True
            Else
                _Sesion.Db.Transaccion("R")
                MsgBox("FALLO AL BORRAR")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Opens the MePt menu beside BCambiar through __Menu.__PopUp, passing -1,-1 instead of a
    ''' position.
    ''' </summary>
    Private Sub BCambiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCambiar.Click
        Try
            __Menu.__PopUp(BCambiar, MePt, -1, -1)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same menu on mouse down, this time passing the cursor position within the button.
    ''' </summary>
    Private Sub BCambiar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BCambiar.MouseDown
        Try
            __Menu.__PopUp(BCambiar, MePt, e.X, e.Y)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BBorrar_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar_0.Click
        BorrarLineas(0)
    End Sub

    Private Sub BBorrar_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar_1.Click
        BorrarLineas(1)
    End Sub

    ''' <summary>
    ''' Reloads everything shown: the header labels from TB_PARTES, the date colours, then both
    ''' lists with their current Orden. For fileteado it also fills the OK column of LV_1. Both
    ''' lists are cleared first, so a missing header still ends with empty lists plus a message.
    ''' </summary>
    Private Function RellenaParte() As Boolean
        Try

            Dim sql As String, CAD As Boolean, FIL As Boolean, DES As Boolean

            LV_0.Items.Clear()
            LV_1.Items.Clear()

            ' Only the first row is used; PARTE is expected to identify one header.
            sql = "SELECT * FROM TB_PARTES WHERE PARTE='" & Replace(Codigo, "'", "''") & "'"
            Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MsgBox("No encontrado " & Codigo)
            Else
                Dim row As DataRow = dt.Rows(0)
                LParte.Text = row("PARTE").ToString
                LNombre.Text = row("NOMBRE").ToString
                ' FECHA, FECHA_FILETEADO and FECHA_CADUCIDAD are written only when the stored
                ' value is a date, while the other labels are always overwritten with the field
                ' text.
                If IsDate(row("FECHA")) Then LFecha.Text = Format(row("FECHA"), "d")
                LLote.Text = row("LOTE").ToString
                LPartida.Text = row("PARTIDA").ToString
                LSerie.Text = row("SERIE").ToString
                LActa.Text = row("NUMERO_ACTA").ToString
                LFamilia.Text = row("FAMILIA").ToString
                LCliente.Text = row("COD_CLIENTE").ToString
                LProve.Text = row("COD_PROVEEDOR").ToString
                LFMatanza.Text = row("FECHA_SACRIFICIO").ToString
                LNrsMatanza.Text = row("NRS_MATADERO").ToString
                LFDespiece.Text = row("FECHA_DESPIECE").ToString
                LNrsDespiece.Text = row("NRS_SALA").ToString
                LPaisMatanza.Text = row("PAIS_MATANZA").ToString
                LPaisDespiece.Text = row("PAIS_DESPIECE").ToString
                LPaisOrigen.Text = row("PAIS_ORIGEN").ToString
                LPaisCria.Text = row("PAIS_CRIANZA").ToString
                LGanadero.Text = row("COD_GANADERO").ToString
                LPedido_1.Text = row("COD_PEDIDO").ToString
                LPedido_0.Text = row("COD_PEDIDO_COMPRA").ToString
                If IsDate(row("FECHA_FILETEADO")) Then LFFileteado.Text = Format(row("FECHA_FILETEADO"), "d")
                If IsDate(row("FECHA_CADUCIDAD")) Then LFCaducidad.Text = Format(row("FECHA_CADUCIDAD"), "d")
                ' Any TIPO other than F or P, including D or empty, shows as Despiece. Later code
                ' compares LTipo, not the row, so this label decides the layout.
                Select Case UCase(row("TIPO").ToString)
                    Case "F"
                        LTipo.Text = "Fileteado"
                    Case "P"
                        LTipo.Text = "Pulido"
                    Case Else
                        LTipo.Text = "Despiece"
                End Select
            End If

            ' Colour rule: all four date labels start black. When all four parse as dates they are
            ' checked together; fecha matanza stays blue, and each of the other three ends black
            ' or red depending on the result.
            LFCaducidad.ForeColor = Color.FromArgb(0, 0, 0)
            LFFileteado.ForeColor = Color.FromArgb(0, 0, 0)
            LFDespiece.ForeColor = Color.FromArgb(0, 0, 0)
            LFMatanza.ForeColor = Color.FromArgb(0, 0, 0)

            If IsDate(LFCaducidad.Text) And IsDate(LFFileteado.Text) And IsDate(LFDespiece.Text) And IsDate(LFMatanza.Text) Then
                LFCaducidad.ForeColor = Color.FromArgb(0, 0, 255)
                LFFileteado.ForeColor = Color.FromArgb(0, 0, 255)
                LFDespiece.ForeColor = Color.FromArgb(0, 0, 255)
                LFMatanza.ForeColor = Color.FromArgb(0, 0, 255)

                Dim caduc As Date = DateValue(LFCaducidad.Text)
                Dim desp As Date = DateValue(LFDespiece.Text)
                Dim filet As Date = DateValue(LFFileteado.Text)
                Dim matan As Date = DateValue(LFMatanza.Text)

                ' These three go back to black at once, so only LFMatanza keeps the blue set just
                ' above; the blue on these is overwritten at once.
                LFDespiece.ForeColor = Color.FromArgb(0, 0, 0)
                LFFileteado.ForeColor = Color.FromArgb(0, 0, 0)
                LFCaducidad.ForeColor = Color.FromArgb(0, 0, 0)
                ' The DES, FIL and CAD values read after the call pick which of despiece,
                ' fileteado and caducidad turn red; a True result leaves them black.
                If StrT.Operaciones.Partes.EstanFechasOK(matan, desp, filet, caduc, DES, FIL, CAD) Then
                Else
                    If DES Then LFDespiece.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    If FIL Then LFFileteado.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    If CAD Then LFCaducidad.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                End If
            End If

            ' Column headers are built only on the first load, when LV_0 has none. The LV_1 layout
            ' is therefore fixed by the LTipo value at that moment.
            If LV_0.Columns.Count = 0 Then EncabezamientosLV()

            sql = "SELECT LINEA,CODIGO,ARTICULO,UDS,PESO_NETO,OBSERVACION FROM TB_PARTES_MP WHERE PARTE='" & Replace(Codigo, "'", "''") & "'"
            ' Orden(0) comes from PulsarCabecera and is always one of CODIGO, ARTICULO or LINEA.
            If Orden(0) = "" Then
                sql = sql & " ORDER BY LINEA"
            Else
                sql = sql & " ORDER BY " & Orden(0)
            End If

            _Sesion.Db.LV_Rellenar(LV_0, sql, Nothing, Nothing, True, 0, True, False)

            ' The SELECT list must follow the LV_1 headers from EncabezamientosLV column for
            ' column, because rows are filled by position. Adding a field means adding it in the
            ' same place in both.
            Dim Columnas As String = "LINEA,COD_PIEZAS"
            Select Case UCase(LTipo.Text)
                Case "FILETEADO"
                    ' Fileteado positions: 8..11 are the slaughter, despiece, fileteado and
                    ' caducidad dates, 12 is the empty literal that gives the OK column a cell,
                    ' and 13 is LOTE2. The status loop below reads and writes these indexes
                    ' directly.
                    Columnas &= ",ARTICULO,N_CAJAS,UDS_CAJA,TARA_BQTA,ETI_PLU,PRECIO_PVP" &
                    ",FECHA_SACRIFICIO,FECHA_DESPIECE,FECHA_FILETEADO" &
                    ",FECHA_CADUCIDAD,'',LOTE2" &
                    ",CADF_DIAS,PAIS_ORIGEN,PAIS_CRIANZA,PAIS_MATANZA" &
                    ",NRS_MATADERO,PAIS_DESPIECE,NRS_SALA,ETI_EAN_TIPO" &
                    ",ETI_EAN_PRE_IMPORTE,ETI_EAN_PRE_PESO,EAN_FABRICANTE" &
                    ",PESO_FIJO,ETI_PARAMETRO"
                    For i = 1 To 20
                        Columnas &= ",ETI_TEXTO_" & CStr(i)
                    Next
                    Columnas &= ",OBSERVACION"
                Case Else
                    Columnas &= ",COD_CAJAS,ARTICULO" &
                    ",N_CAJAS,PIEZAS_CAJA,ESTADO" &
                    ",ENVASE,MAQUINA,TIPO_CAJA,TARA_CAJA" &
                    ",ETI_CAJA,ETI_PIEZA,ETI_HIJA,N_ETI_HIJA" &
                    ",DESTINO,OBSERVACION,LOTE,COD_CLIENTE" &
                    ",CH_SOLO_PIEZAS,PRECIO_PVP"
            End Select
            ' CLASEPESO closes the select list in both layouts, after OBSERVACION.
            Columnas &= ",CLASEPESO"

            sql = "SELECT " & Columnas & " FROM TB_PARTES_PT WHERE PARTE='" & Replace(Codigo, "'", "''") & "'"

            If Orden(1) = "" Then
                sql = sql & " ORDER BY LINEA"
            Else
                sql = sql & " ORDER BY " & Orden(1)
            End If

            _Sesion.Db.LV_Rellenar(LV_1, sql, Nothing, Nothing, True, 0, True, False)

            ' Per fileteado line, the OK column reads "OK" or "MAL" from EstanFechasOK on the
            ' line's own four dates. It reads "Mal: Faltan" when any of the four cells does not
            ' parse as a date. The flags are fresh locals, so results do not carry over between
            ' rows.
            If UCase(LTipo.Text) = "FILETEADO" Then
                For Each oItem As ListViewItem In LV_1.Items
                    Dim f8, f9, f10, f11 As String
                    f8 = oItem.SubItems(8).Text
                    f9 = oItem.SubItems(9).Text
                    f10 = oItem.SubItems(10).Text
                    f11 = oItem.SubItems(11).Text
                    If IsDate(f8) And IsDate(f9) And IsDate(f10) And IsDate(f11) Then
                        Dim matanza, despiece, fileteado, caducidad As Date
                        matanza = CDate(f8)
                        despiece = CDate(f9)
                        fileteado = CDate(f10)
                        caducidad = CDate(f11)

                        Dim CAD2 As Boolean = False
                        Dim FIL2 As Boolean = False
                        Dim DES2 As Boolean = False

                        If StrT.Operaciones.Partes.EstanFechasOK(matanza, despiece, fileteado, caducidad, DES2, FIL2, CAD2) Then
                            oItem.SubItems(12).Text = "OK"
                        Else
                            oItem.SubItems(12).Text = "MAL"
                        End If
                    Else
                        oItem.SubItems(12).Text = "Mal: Faltan"
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Rewrites LOTE2 on each selected LV_1 line as prefix/DDD/DDD, built from the line's slaughter
    ''' and despiece dates. The UPDATE targets one PARTE and LINEA pair per row. The lists are
    ''' reloaded whether the user confirmed or not.
    ''' </summary>
    Private Sub BLote2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLote2.Click
        Dim Prefijo As String, Linea As String, Condicion As String, Matan As String, Desp As String
        Dim FMatan As String, FDesp As String, Lote2 As String, sql As String
        Try
            Matan = LFMatanza.Text
            Desp = LFDespiece.Text
            Prefijo = "116"
            If MsgBox("SE VA A RECALCULAR EL LOTE2, DE MANERA:  116/F_MATANZA/F_DESPIECE" & vbCrLf & "SOLO en las líneas seleccionadas", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Prefijo = InputBox("PREFIJO:", , Prefijo)
                ' An empty prefix, including Cancel, stops before any row is touched.
                If Prefijo = "" Then
                    MsgBox("CANCELADO")
                    Exit Sub
                End If

                ' LINEA comes from the item text, the first column, and goes into the condition
                ' unquoted.
                For Each oListViewItem As ListViewItem In LV_1.SelectedItems
                    Linea = oListViewItem.Text

                    Condicion = "PARTE='" & Replace(Codigo, "'", "''") & "' AND LINEA=" & Linea
                    sql = "SELECT FECHA_SACRIFICIO,FECHA_DESPIECE FROM TB_PARTES_PT WHERE " & Condicion
                    Dim Fechas() As Object = _Sesion.Db.DimeValorCampos(sql)
                    If Fechas Is Nothing Then
                        MsgBox("no encontrado")
                    Else
                        ' A line without its own date falls back to the header date shown in the
                        ' label. If neither is a date, the line is skipped silently.
                        If IsDate(Fechas(0)) Then FMatan = Format(Fechas(0), "d") Else FMatan = Matan
                        If IsDate(Fechas(1)) Then FDesp = Format(Fechas(1), "d") Else FDesp = Desp
                        If IsDate(FMatan) And IsDate(FDesp) Then
                            ' Each date becomes its DiaJuliano value padded to three digits.
                            ' Example: prefix 116 with values 5 and 38 gives "116/005/038".
                            Lote2 = Prefijo & "/" & Format(SL.Datos.Fecha.DiaJuliano(DateValue(FMatan)), "000") & "/" & Format(SL.Datos.Fecha.DiaJuliano(DateValue(FDesp)), "000")
                            sql = "UPDATE TB_PARTES_PT SET LOTE2='" & Replace(Lote2, "'", "''") & "' WHERE " & Condicion
                            _Sesion.Db.EjecutarSql(sql, False)
                        End If
                    End If
                Next
            End If
            RellenaParte()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the headers for both lists. LV_1 gets the fileteado or the general layout according
    ''' to LTipo, in the same order as the column lists in RellenaParte. The three-argument Add
    ''' calls are right-aligned numeric columns.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        ' With On Error Resume Next, a failing Add is skipped and the remaining columns are still
        ' added, which would shift every later header against the data.
        On Error Resume Next
        LV_0.Columns.Clear()
        LV_0.Columns.Add("", "Linea", 70)
        LV_0.Columns.Add("", "Código", 120)
        LV_0.Columns.Add("", "Artículo", 200)
        LV_0.Columns.Add("Uds", 70, HorizontalAlignment.Right)
        LV_0.Columns.Add("Peso Neto", 100, HorizontalAlignment.Right)
        LV_0.Columns.Add("", "Observación", 200)

        LV_1.Columns.Clear()

        ' Fileteado has no box-code column, so ARTICULO is at index 2 there and at 3 in the
        ' general layout. PulsarCabecera maps clicks the same way.
        Select Case UCase(LTipo.Text)
            Case "FILETEADO"
                LV_1.Columns.Add("", "Linea", 70)
                LV_1.Columns.Add("", "Cód.art.piezas", 90)
                LV_1.Columns.Add("", "Artículo", 160)
                LV_1.Columns.Add("Nºcajas", 100, HorizontalAlignment.Right)
                LV_1.Columns.Add("Barquetas/caja", 100, HorizontalAlignment.Right)
                LV_1.Columns.Add("", "Tara bqta.", 80)
                LV_1.Columns.Add("", "PLU", 100)
                LV_1.Columns.Add("", "PVP", 100)
                LV_1.Columns.Add("", "F.Matanza", 120)
                LV_1.Columns.Add("", "F.Despiece", 120)
                LV_1.Columns.Add("", "F.Fileteado", 120)
                LV_1.Columns.Add("", "F.Caducidad", 120)
                LV_1.Columns.Add("", "OK", 60)
                LV_1.Columns.Add("", "Lote2", 110)

                LV_1.Columns.Add("", "DiasCaduc", 60)
                LV_1.Columns.Add("", "P.Origen", 90)
                LV_1.Columns.Add("", "P.Crianza", 90)
                LV_1.Columns.Add("", "P.Matanza", 90)
                LV_1.Columns.Add("", "NRS_Matanza", 90)
                LV_1.Columns.Add("", "P.Despiece", 90)
                LV_1.Columns.Add("", "NRS_Sala", 90)
                LV_1.Columns.Add("", "EanTipo", 80)
                LV_1.Columns.Add("", "EanPrecio", 100)
                LV_1.Columns.Add("", "EanPeso", 100)
                LV_1.Columns.Add("", "EanFabricante", 100)
                LV_1.Columns.Add("", "Peso fijo", 100)
                LV_1.Columns.Add("Etiqueta", 100, HorizontalAlignment.Right)

                For i As Short = 1 To 20
                    LV_1.Columns.Add("", "Texto" & CStr(i), 100)
                Next
                LV_1.Columns.Add("", "Observación", 100)
            Case Else
                LV_1.Columns.Add("", "Linea", 70)
                LV_1.Columns.Add("", "Cód.art.piezas", 90)
                LV_1.Columns.Add("", "Cód.art.cajas", 90)
                LV_1.Columns.Add("", "Artículo", 160)
                LV_1.Columns.Add("Nºcajas", 100, HorizontalAlignment.Right)
                LV_1.Columns.Add("Piezas/caja", 100, HorizontalAlignment.Right)
                LV_1.Columns.Add("", "Estado", 100)
                LV_1.Columns.Add("", "Envase", 100)
                LV_1.Columns.Add("", "Máquina", 100)
                LV_1.Columns.Add("", "Tipo caja", 100)
                LV_1.Columns.Add("Tara caja", 100, HorizontalAlignment.Right)
                LV_1.Columns.Add("", "Eti caja", 100)
                LV_1.Columns.Add("", "Eti piezas", 100)
                LV_1.Columns.Add("", "Eti hija", 100)
                LV_1.Columns.Add("", "Nºhijas/caja", 100)
                LV_1.Columns.Add("", "Ubicación", 100)
                LV_1.Columns.Add("", "Observación", 100)
                LV_1.Columns.Add("", "Lote", 60)
                LV_1.Columns.Add("", "Cod.cliente", 100)
                LV_1.Columns.Add("Sólo piezas", 80, HorizontalAlignment.Right)
                LV_1.Columns.Add("PVP", 80, HorizontalAlignment.Right)
        End Select

    End Function

    ''' <summary>
    ''' A calculator only; nothing is saved. It works back from a typed caducidad: fileteado 7 days
    ''' earlier, matanza 7 days before that, despiece 3 days after matanza. Example: caducidad 20/03
    ''' gives fileteado 13/03, matanza 06/03, despiece 09/03. Errors and non-date input are ignored.
    ''' </summary>
    Private Sub LFCaducidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LFCaducidad.Click
        Try
            Dim caducidad As Date, matanza As Date, fileteado As Date
            Dim s As String = "", cadena As String

            cadena = InputBox("Fecha de caducidad:")
            If IsDate(cadena) Then
                caducidad = DateValue(cadena)
                fileteado = DateAdd(DateInterval.Day, -7, caducidad)
                matanza = DateAdd(DateInterval.Day, -7, fileteado)
                s = s & vbCrLf & "Fecha matanza  :" & Format(matanza, "d")
                s = s & vbCrLf & "Fecha despiece :" & Format(DateAdd(DateInterval.Day, 3, matanza), "d")
                s = s & vbCrLf & "Fecha fileteado:" & Format(fileteado, "d")
                s = s & vbCrLf & "Fecha caducidad:" & Format(caducidad, "d")
                MsgBox(s)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Moves one line to a new position with three UPDATEs that leave LINEA numbered 1..n. Index 0
    ''' targets the MP list and table, any other value the PT ones. The statements run one by one
    ''' without a transaction, and their results are not checked.
    ''' </summary>
    Private Function PulsarOrden(ByVal Index As Integer) As Boolean
        Try
            Dim s As String, linea As String, Tabla As String
            Dim Comienzo As Integer, Nueva As Integer
            Dim Pts As ListView
            If Index = 0 Then
                Pts = LV_0
            Else
                Pts = LV_1
            End If
            s = LV.SeleccionId(Pts, True)
            If s <> "" Then
                Comienzo = s.A_Integer
                linea = InputBox("Nuevo orden:", , s)
                Nueva = linea.A_Integer
                ' A target outside 1..Items.Count, or equal to the current line, cancels. The
                ' upper bound assumes the list count matches the highest LINEA.
                If Nueva >= 1 And Nueva <> Comienzo And Nueva <= Pts.Items.Count Then

                    If Index = 0 Then
                        Tabla = "TB_PARTES_MP"
                    Else
                        Tabla = "TB_PARTES_PT"
                    End If

                    Dim Parte As String = Replace(Codigo, "'", "''")
                    If Nueva > Comienzo Then
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET LINEA=LINEA+1 WHERE PARTE ='" & Parte & "' AND LINEA>" & CStr(Nueva), False)
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET LINEA=" & CStr(Nueva + 1) & " WHERE PARTE ='" & Parte & "' AND  LINEA=" & CStr(Comienzo), False)
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET LINEA=LINEA-1 WHERE PARTE ='" & Parte & "' AND  LINEA>" & CStr(Comienzo), False)
                    Else
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET LINEA=LINEA+1 WHERE PARTE ='" & Parte & "' AND LINEA>=" & CStr(Nueva), False)
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET LINEA=" & CStr(Nueva) & " WHERE PARTE ='" & Parte & "' AND  LINEA=" & CStr(Comienzo + 1), False)
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET LINEA=LINEA-1 WHERE PARTE ='" & Parte & "' AND  LINEA>" & CStr(Comienzo), False)
                    End If
                Else
                    DarMensaje("Cancelado")
                End If
                RellenaParte()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BOrden_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOrden_0.Click
        PulsarOrden(0)
    End Sub

    Private Sub BOrden_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOrden_1.Click
        PulsarOrden(1)
    End Sub

#Region "ORDENAR POR CABECERA"
    ''' <summary>
    ''' Turns a header click into the ORDER BY column for that list, then reloads. Only the code and
    ''' article columns sort; any other column, including LINEA itself, resets to LINEA. Exceptions
    ''' are swallowed silently.
    ''' </summary>
    Private Function PulsarCabecera(ByVal Index As Integer, ByVal Columna As Integer) As Boolean
        Try
            If Index = 0 Then                               'MATERIAS PRIMAS
                Select Case Columna
                    Case 1 : Orden(Index) = "CODIGO"
                    Case 2 : Orden(Index) = "ARTICULO"
                    Case Else : Orden(Index) = "LINEA"
                End Select
            ElseIf UCase(LTipo.Text) = "FILETEADO" Then     'PRODUCTO TERMINADO, fileteado layout (no box code column)
                Select Case Columna
                    Case 1 : Orden(Index) = "COD_PIEZAS"
                    Case 2 : Orden(Index) = "ARTICULO"
                    Case Else : Orden(Index) = "LINEA"
                End Select
            Else                                            'PRODUCTO TERMINADO
                Select Case Columna
                    Case 1 : Orden(Index) = "COD_PIEZAS"
                    Case 2 : Orden(Index) = "COD_CAJAS"
                    Case 3 : Orden(Index) = "ARTICULO"
                    Case Else : Orden(Index) = "LINEA"
                End Select
            End If
            RellenaParte()
        Catch ex As Exception
        End Try
    End Function

    Private Sub LV_0_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_0.ColumnClick
        PulsarCabecera(0, e.Column)
    End Sub
    Private Sub LV_1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_1.ColumnClick
        PulsarCabecera(1, e.Column)
    End Sub
#End Region

    ''' <summary>
    ''' Opens SW.FEdRegistro on the full row of one line, index 0 for MP and 1 for PT, then reloads.
    ''' A line number of 0 or less, as when nothing is selected, does nothing. Exceptions are
    ''' swallowed.
    ''' </summary>
    Private Function EditarLinea(ByVal Index As Integer, ByVal Linea As Integer) As Boolean
        Try
            If Linea > 0 Then
                Dim E As New SW.FEdRegistro
                Dim sql As String = ""
                Select Case Index
                    Case 0 : sql = "SELECT * FROM TB_PARTES_MP WHERE PARTE='" & Replace(Codigo, "'", "''") & "' AND LINEA=" & CStr(Linea)
                    Case 1 : sql = "SELECT * FROM TB_PARTES_PT WHERE PARTE='" & Replace(Codigo, "'", "''") & "' AND LINEA=" & CStr(Linea)
                End Select

                ' An Index other than 0 or 1 would pass an empty query.
                E.EditarRegistro(_Sesion.Db, sql, "", Nothing)

                RellenaParte()
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub BEditar_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar_0.Click
        Try
            EditarLinea(0, LV.SeleccionId(LV_0, True).A_Integer)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEditar_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar_1.Click
        Try
            EditarLinea(1, LV.SeleccionId(LV_1, True).A_Integer)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


#Region "PASAR NOMBRE AL LABEL"
    ''' <summary>
    ''' Header fields are edited by StrT.Operaciones.Partes.EditarCabecera, and the labels are then
    ''' reloaded from the database.
    ''' </summary>
    Private Sub BGen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BGen.Click
        StrT.Operaciones.Partes.EditarCabecera(Codigo)
        RellenaParte()
    End Sub
#End Region

    ''' <summary>
    ''' Applies several fields at once to the selected LV_1 lines. Each ticked box in
    ''' FParteCambiarCampo sends its text through CambiarCampo without a prompt. An empty box writes
    ''' an empty string, and typing NULL writes a SQL NULL. Errors are swallowed, and the lists are
    ''' not reloaded here.
    ''' </summary>
    Private Sub MeCambiarFicha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MeCambiarFicha.Click
        Try
            Dim F As New FParteCambiarCampo, s As String

            F.ShowDialog()

            If F.Cancelado = False Then
                If F.ChPaisOri.Checked Then s = "PAIS_ORIGEN" : CambiarCampo(s, F.TPaisOri.Text, False)
                If F.ChPaisCri.Checked Then s = "PAIS_CRIANZA" : CambiarCampo(s, F.TPaisCri.Text, False)
                If F.ChPaisDes.Checked Then s = "PAIS_DESPIECE" : CambiarCampo(s, F.TPaisDes.Text, False)
                If F.ChPaisMat.Checked Then s = "PAIS_MATANZA" : CambiarCampo(s, F.TPaisMat.Text, False)
                If F.ChNrsDes.Checked Then s = "NRS_SALA" : CambiarCampo(s, F.TNrsDes.Text, False)
                If F.ChNrsMat.Checked Then s = "NRS_MATADERO" : CambiarCampo(s, F.TNrsMat.Text, False)
                If F.ChLote2.Checked Then s = "LOTE2" : CambiarCampo(s, F.TLote2.Text, False)
            End If
            F.Close()
            F.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets one TB_PARTES_PT column on every selected LV_1 line. Campo is ByRef so the name typed
    ''' at the prompt replaces an empty one, and Valor comes back in its SQL form. Returns the
    ''' default False in every path, so callers ignore the result.
    ''' </summary>
    Private Function CambiarCampo(ByRef Campo As String, ByRef Valor As String, ByVal ConfirmarValor As Boolean) As Boolean
        Try
            If Campo = "" Then
                Campo = InputBox("Campo:")
                If Campo = "" Then
                    Exit Function
                End If
            End If
            ' A query that returns no rows gives the table's columns, so the name is checked
            ' against the real schema before it is concatenated into the UPDATE.
            Dim ColumnasPT As DataTable = _Sesion.Db.DataTable("SELECT * FROM TB_PARTES_PT WHERE 1=0", Nothing, "Table", False)
            If ColumnasPT Is Nothing OrElse Not ColumnasPT.Columns.Contains(Campo) Then
                MsgBox("CAMPO NO ENCONTRADO: " & Campo)
                Exit Function
            End If
            If ConfirmarValor Then
                Valor = InputBox("VALOR DEL CAMPO " & Campo & "(NULL para asignar un valor nulo)")
                If Valor = "" Then
                    DarMensaje("Cancelado")
                    Exit Function
                End If
            End If

            ' Value rules: NULL in any case becomes SQL NULL. LOTE and TARA_BQTA become numbers
            ' through A_Double and A_Numero. Anything else is quoted with apostrophes doubled, so
            ' O'Neil is stored from 'O''Neil'.
            Select Case UCase(Valor)
                Case "NULL" : Valor = "NULL"
                Case Else
                    If Campo <> "LOTE" And Campo <> "TARA_BQTA" Then
                        Valor = "'" & Replace(Valor, "'", "''") & "'"
                    Else
                        Valor = _Sesion.Db.SQL.A_Numero(Valor.A_Double)
                    End If
            End Select
            Dim Clave, Sql As String
            ' One UPDATE per selected row, keyed by the item text as LINEA. A failing row shows
            ' its statement and the loop carries on.
            For Each oListViewItem As ListViewItem In LV_1.SelectedItems
                Clave = oListViewItem.Text
                Sql = "UPDATE TB_PARTES_PT SET " & Campo & "=" & Valor & " WHERE PARTE='" & Replace(Codigo, "'", "''") & "' AND LINEA=" & Clave
                If _Sesion.Db.EjecutarSql(Sql, False) Then

                Else
                    MsgBox("FALLO AL EJECUTAR:" & Sql)
                End If
            Next


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' These menu entries fix the column and force the value prompt. MePtCambiar_9 passes an empty
    ''' name, so the user also types the column.
    ''' </summary>
    Private Sub MePtCambiar_0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_0.Click
        Dim C = "PAIS_ORIGEN", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_1.Click
        Dim C = "PAIS_CRIANZA", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_7.Click
        Dim C = "LOTE2", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_2.Click
        Dim C = "PAIS_DESPIECE", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_3.Click
        Dim C = "NRS_SALA", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_4.Click
        Dim C = "PAIS_MATANZA", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_5.Click
        Dim C = "NRS_MATADERO", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_6.Click
        Dim C = "LOTE", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_8.Click
        Dim C = "TARA_BQTA", V As String = ""
        CambiarCampo(C, V, True)
    End Sub

    Private Sub MePtCambiar_9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MePtCambiar_9.Click
        Dim C = "", V As String = ""
        CambiarCampo(C, V, True)
    End Sub


    ''' <summary>
    ''' Multiplies UDS of every MP line and N_CAJAS of every PT line of this parte by one factor.
    ''' The factor is typed in the local number format and sent to SQL with a dot. A zero factor
    ''' needs an extra confirmation.
    ''' </summary>
    Private Sub BCantidad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCantidad.Click

        Try
            Dim sql As String, n As Integer, FactorTxt As String, s As String

            Dim Separador As String = _ST.Core.SeparadorDecimal
            s = InputBox("Multiplicar volumen actual por: ", , "1")
            ' In a comma locale, a reply such as "1.5" with no comma has its dot turned into the
            ' separator, so it parses as 1,5 rather than being misread.
            If Separador <> "." Then
                If InStr(s, Separador) = 0 Then
                    s = s.Replace(".", Separador)
                End If
            End If
            If s = "" Then
                DarMensaje("Cancelado")
            Else
                ' The parsed factor is formatted back as text in the local format, and that text
                ' is what the zero check and the SQL conversion use.
                FactorTxt = Format(s.A_Double, "")
                If CDbl(FactorTxt) = 0 Then
                    If MsgBox("¿Desea multiplicar todo por cero?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                End If

                ' For SQL, dots, which are group marks in a comma locale, are removed, then the
                ' local separator becomes a dot. Example: "1,5" becomes "1.5", giving UDS=UDS*1.5.
                s = Format(FactorTxt, "")
                If Separador <> "." Then
                    s = s.Replace(".", "")
                    s = s.Replace(Separador, ".")
                End If

                sql = "UPDATE TB_PARTES_MP SET UDS=UDS*" & s & " WHERE PARTE='" & Replace(Codigo, "'", "''") & "'"
                n = _Sesion.Db.EjecutarSql(sql, False)
                DarMensaje(CStr(n) & " MP")

                sql = "UPDATE TB_PARTES_PT SET N_CAJAS=N_CAJAS*" & s & " WHERE PARTE='" & Replace(Codigo, "'", "''") & "'"
                n = _Sesion.Db.EjecutarSql(sql, False)
                DarMensaje(CStr(n) & " PT")

                RellenaParte()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Adds a line at the end of the MP list (Index 0) or the PT list (otherwise). The article is
    ''' chosen, the remaining values are collected through prompts, the row is inserted with LINEA =
    ''' list count + 1, and the lists are reloaded. Fileteado product lines skip the packaging
    ''' prompts and, once inserted, go through ImportarDatosArticulo.
    ''' </summary>
    Private Function PulsarNuevaLinea(ByVal Index As Integer) As Boolean
        Try


            Dim nombre As String, sql As String, Uds As Integer, s As String = ""
            Dim peso As Double, codArticulo As String, Obs As String
            Dim Filtro As String = ""


            ' The article picker is limited to the parte's family, when one is set, and for
            ' fileteado also to CH_ETI_CONTINUO=1 articles. MP picks from CH_RECEPCION=1 articles
            ' and PT from CH_PRODUCTO_TERMINADO=1 ones.
            If LFamilia.Text <> "" Then Filtro = " AND FAMILIA ='" & Replace(LFamilia.Text, "'", "''") & "'"
            If UCase(LTipo.Text) = "FILETEADO" Then Filtro &= " AND CH_ETI_CONTINUO=1 "
            nombre = ""
            If Index = 0 Then 'MP
                codArticulo = StrT.Datos.Articulos.Seleccionar(Nothing, False, "CH_RECEPCION=1" & Filtro, nombre, False, "COD_ARTICULO,NOMBRE,COD_EAN", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
            Else
                codArticulo = StrT.Datos.Articulos.Seleccionar(Nothing, False, "CH_PRODUCTO_TERMINADO=1" & Filtro, nombre, False, "COD_ARTICULO,NOMBRE,COD_EAN", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
            End If

            ' When the picker gives nothing, a typed code is accepted only if DimeNombre finds a
            ' name for it; otherwise the method exits without inserting or reloading.
            If codArticulo = "" Then
                codArticulo = InputBox("Código artículo")
                nombre = _ST.Core.Empresa.Articulos.DimeNombre(codArticulo)
                If nombre <> "" Then
                Else
                    DarMensaje("INCORRECTO")
                    Exit Function
                End If
            End If

            Select Case Index
                Case 0 'MP
                    If codArticulo <> "" Then
                        Uds = 0
                        ' The units prompt repeats until a positive integer is given. Cancel keeps
                        ' asking, as with the box and piece prompts below.
                        Do While Uds <= 0
                            Uds = InputBox("UDS:").A_Integer
                        Loop

                        sql = "INSERT INTO TB_PARTES_MP () VALUES ()"
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PARTE", Codigo, True)
                        ' The new number assumes LV_0 shows every line of this parte numbered
                        ' 1..n, so Count+1 is the next free LINEA.
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "LINEA", Format(LV_0.Items.Count + 1, ""), False)
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "CODIGO", codArticulo, True)
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "ARTICULO", nombre, True)
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "UDS", Format(Uds, ""), False)
                        s = InputBox("Observación")
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "OBSERVACION", s, True)
                        If _Sesion.Db.EjecutarSql(sql, False) Then
                            DarMensaje("OK")
                        Else
                            MsgBox("ERROR AL GRABAR")
                        End If
                    Else
                        DarMensaje("CANCELADO")
                    End If

                Case 1 'PT
                    If codArticulo <> "" Then

                        ' A missing EAN only warns; the line is still inserted.
                        Dim EAN As String = _ST.Core.Empresa.Articulos.ValorCampo(codArticulo, "COD_EAN", False).ToString

                        If EAN = "" Then
                            MsgBox("El EAN del artículo " & codArticulo & " es nulo!!!")
                        End If

                        sql = "INSERT INTO TB_PARTES_PT () VALUES ()"
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PARTE", Codigo, True)
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "LINEA", Format(LV_1.Items.Count + 1, ""), False)

                        ' A new product line uses the same article as both the piece code and the
                        ' box code.
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "COD_CAJAS", codArticulo, True)
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "COD_PIEZAS", codArticulo, True)

                        ' The article's TARA becomes the default offered at the box tare prompt;
                        ' the fileteado path does not use it.
                        Dim TaraArticulo As String = _ST.Core.Empresa.Articulos.ValorCampo(codArticulo, "TARA", False).ToString

                        peso = TaraArticulo.A_Double

                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "ARTICULO", nombre, True)

                        Uds = 0
                        Do While Uds <= 0
                            Uds = InputBox("Nº CAJAS:").A_Integer
                        Loop
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "N_CAJAS", Format(Uds, ""), False)


                        ' Only non-fileteado lines get pieces per box, state, packaging, machine,
                        ' box type, box tare, labels and destination. Fileteado lines get their
                        ' extra fields from ImportarDatosArticulo after the insert.
                        If UCase(LTipo.Text) <> "FILETEADO" Then
                            Uds = 0
                            Do While Uds <= 0
                                Uds = InputBox("Nº PIEZAS POR CADA CAJA:").A_Integer
                            Loop
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PIEZAS_CAJA", Format(Uds, ""), False)

                            ' State must be C or F and is stored as Congelado or Fresco. Any other
                            ' reply, including Cancel, asks again.
                            Do
                                s = InputBox("Estado" & vbLf & " C: CONGELADO" & vbLf & " F:FRESCO")
                                Select Case UCase(s)
                                    Case "C"
                                        s = "Congelado"
                                        Exit Do
                                    Case "F"
                                        s = "Fresco"
                                        Exit Do
                                End Select
                            Loop
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "ESTADO", s, True)

                            ' 0 and 1 map to Vacio and Film. Any other reply is stored exactly as
                            ' typed, and the machine prompt below works the same way.
                            s = InputBox("Envase" & vbLf & " 0: Vacio" & vbLf & " 1:Film")
                            Select Case UCase(s)
                                Case "0" : s = "Vacio"
                                Case "1" : s = "Film"
                            End Select
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "ENVASE", s, True)

                            s = InputBox("Máquina" & vbLf & " 0: Bolsa" & vbLf & " 1:Termo")
                            Select Case UCase(s)
                                Case "0" : s = "Bolsa"
                                Case "1" : s = "Termo"
                            End Select
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "MAQUINA", s, True)

                            Dim tp As String = _ST.Core.Empresa.ProduccionTiposCaja.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "TIPO_CAJA", tp, True)

                            ' A non-numeric reply gives whatever A_Double returns. The value is
                            ' written unquoted through A_Numero.
                            peso = InputBox("Tara de caja:", , Format(peso, "")).A_Double
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "TARA_CAJA", _Sesion.Db.SQL.A_Numero(peso), False)

                            s = _ST.Core.Utilidades.Seleccionar(Nothing, "*", "TB_ETIQUETAS", "", "CH_PROD_TERMINADO=1", "", "Etiqueta de la caja", False, Nothing, "")
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "ETI_CAJA", s, True)

                            s = ""
                            s = _ST.Core.Utilidades.Seleccionar(Nothing, "*", "TB_ETIQUETAS", "", "CH_PIEZAS=1", "", "Etiquetas de las piezas", False, Nothing, "")
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "ETI_PIEZA", s, True)

                            Dim Where As String = "FechaAnulacion IS NULL and CH_Producto=1"
                            s = _ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", "", False, Where, "{CampoCodigo}", False, Nothing, "")
                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "DESTINO", s, True)

                            sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "CH_SOLO_PIEZAS", "0", False)
                        End If

                        Obs = InputBox("Observación")
                        sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "OBSERVACION", Obs, True)

                        If _Sesion.Db.EjecutarSql(sql, False) Then
                            DarMensaje("OK")
                            ' Runs only after a successful insert, so the line with this LINEA
                            ' already exists for ImportarDatosArticulo to complete.
                            If UCase(LTipo.Text) = "FILETEADO" Then
                                StrT.Operaciones.Partes.ImportarDatosArticulo(Me.Codigo, codArticulo)
                            End If
                        Else
                            MsgBox("ERROR AL GRABAR")
                        End If
                    Else
                        DarMensaje("CANCELADO")
                    End If
            End Select

            RellenaParte()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BNuevo_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo_0.Click
        PulsarNuevaLinea(0)
    End Sub

    Private Sub BNuevo_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo_1.Click
        PulsarNuevaLinea(1)
    End Sub

    ''' <summary>
    ''' Opens FParteTrazabilidadId for this parte and reloads after it closes, since that form may
    ''' change the lines.
    ''' </summary>
    Private Sub LeerTrazabilidadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LeerTrazabilidadToolStripMenuItem.Click
        Try
            Dim F As New FParteTrazabilidadId
            F.z_Parte = Me.Codigo
            F.ShowDialog()
            RellenaParte()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the MP link button in step with the selection. Only the first selected row counts, and
    ''' its CODIGO column (SubItems(1)) must be non-empty for the menu to load and the button to be
    ''' enabled.
    ''' </summary>
    Private Sub LV_0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_0.SelectedIndexChanged
        Try
            If Me.LV_0.SelectedItems.Count = 0 Then
                BVinculosMP.Enabled = False
            Else
                Dim itm As ListViewItem
                itm = Me.LV_0.SelectedItems.Item(0)
                Dim CodigoArt As String = itm.SubItems(1).Text

                If CodigoArt <> "" Then
                    _VinculosMP.CargarMenu(CodigoArt)
                    BVinculosMP.Enabled = True
                Else
                    BVinculosMP.Enabled = False
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same for PT. In both LV_1 layouts, column 1 is COD_PIEZAS, so the piece article drives the
    ''' link menu.
    ''' </summary>
    Private Sub LV_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LV_1.SelectedIndexChanged
        Try
            If Me.LV_1.SelectedItems.Count = 0 Then
                BVinculosPT.Enabled = False
            Else
                Dim itm As ListViewItem
                itm = Me.LV_1.SelectedItems.Item(0)
                Dim CodigoArt As String = itm.SubItems(1).Text

                If CodigoArt <> "" Then
                    _VinculosPT.CargarMenu(CodigoArt)
                    BVinculosPT.Enabled = True
                Else
                    BVinculosPT.Enabled = False
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
