' Shows deposit tariffs for one third-party type in a list view, optionally narrowed by third
' party and centre, and lets the user reload, sort, copy, print, add, edit and delete them.
' RellenaLV joins TB_DEPO_TARIFA with TB_DEPO_CONC_EVDEBEX and fills the list. It is the single
' refresh path: F5, the rebuild button, column clicks, edits, inserts and successful deletes all
' end by calling it. Load puts in a default type and builds the column headers. _Orden carries the
' last clicked column into the next query's ORDER BY.
Namespace StrTrazabilidad
Public Class FDepoTarifas

#Region "Declaraciones"
    ''' <summary>
    ''' Zero-based index of the last clicked column, written by LV_ColumnClick and read by
    ''' RellenaLV. It starts at 0, so the first load uses the default type, tercero and centro
    ''' order.
    ''' </summary>
    Private _Orden As Integer
#End Region

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub BTipoTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoTercero.Click
        StrTrazabilidad.StrT.Doc.Depo.SeleccionarTipoTercero(Me.TTipoTercero, True)
    End Sub

    Private Sub BTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTercero.Click
        ' The third-party picker receives the current type text, so choosing a type first narrows
        ' this selection.
        StrTrazabilidad.StrT.Doc.Depo.SeleccionarTercero(Me.TTercero, Me.TTipoTercero.Text, True)
    End Sub

    Private Sub BCentro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCentro.Click
        ' The centre picker receives both the type and the tercero texts from the boxes above.
        StrTrazabilidad.StrT.Doc.Depo.SeleccionarCentro(Me.TCentro, Me.TTipoTercero.Text, Me.TTercero.Text, False)
    End Sub

    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        SW.Form.Control.LV.Copiar(Me.LV, True, False)
    End Sub

    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click
        SW.Form.Control.LV.Imprimir(Me.LV, "Lista de tarifas de depósito", "", "", Nothing)
    End Sub

    Private Sub FDepoTarifas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Me.RellenaLV()
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FDepoTarifas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A default is filled in only when the box is empty, so a type set before the form
            ' loads is kept.
            If Me.TTipoTercero.Text = "" Then Me.TTipoTercero.Text = StrT.Doc.Depo.DimeTipoTerceroDefecto()
            Me.EncabezamientosLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Function RellenaLV() As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Rows are cleared before the type check, so a missing type leaves an empty list
            ' rather than stale rows.
            Me.LV.Items.Clear()
            If Me.TTipoTercero.Text = "" Then
                MsgBox("DEBE INDICAR EL TIPO DE TERCERO")
                Return False
            End If
            Dim Sql As String = "SELECT T.TIPO_TERCERO,T.COD_TERCERO,T.COD_CENTRO,T.CODIGO,C.CONCEPTO,T.PRECIO_KG,T.PRECIO_PALET,T.PORC_VALOR,T.DIVISA,T.USUARIO,T.FECHA_CREA "
            Sql = Sql & " FROM TB_DEPO_TARIFA T, TB_DEPO_CONC_EVDEBEX C "
            Sql = Sql & " WHERE T.CODIGO=C.CODIGO "
            ' Doubling single quotes keeps the text inside the SQL literal. For example, A'B
            ' becomes 'A''B'.
            Sql = Sql & " AND T.TIPO_TERCERO='" & Replace(Me.TTipoTercero.Text, "'", "''") & "' "
            ' Optional filters on tercero and centre are built by the session's SQL helper from
            ' the box texts and appended after the type condition.
            Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo("T", "COD_TERCERO", Me.TTercero.Text, False, False, ";")
            Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo("T", "COD_CENTRO", Me.TCentro.Text, False, False, ";")
            ' Column indexes follow the header order in EncabezamientosLV. Clicking Codigo (3) or
            ' Concepto (4) sorts by code. Columns 5, 6 and 7 sort by price per kg, price per
            ' pallet and percent of value. Any other column falls back to type, tercero, centre.
            ' For example, clicking "Precio/PT" stores 6 and orders by PRECIO_PALET.
            Select Case _Orden
                Case 3, 4
                    Sql = Sql & " ORDER BY T.CODIGO"
                Case 5
                    Sql = Sql & " ORDER BY T.PRECIO_KG"
                Case 6
                    Sql = Sql & " ORDER BY T.PRECIO_PALET"
                Case 7
                    Sql = Sql & " ORDER BY T.PORC_VALOR"
                Case Else
                    Sql = Sql & " ORDER BY T.TIPO_TERCERO,T.COD_TERCERO,T.COD_CENTRO"
            End Select
            _Sesion.Db.LV_Rellenar(Me.LV, Sql, Nothing, Nothing, True, 0, True, False)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            ' Runs on every exit, including the early Return False, so the wait cursor never stays
            ' on.
            Cursor.Current = Cursors.Default
        End Try
    End Function

    Private Function EncabezamientosLV() As Boolean
        Try
            ' Header order must match the SELECT column order, because delete and edit read
            ' subitems 1–3 as tercero, centre and code.
            Me.LV.Columns.Clear()
            With Me.LV
                .Columns.Add("Tipo", 60, HorizontalAlignment.Left)
                .Columns.Add("Tercero", 80, HorizontalAlignment.Left)
                .Columns.Add("Centro", 60, HorizontalAlignment.Left)
                .Columns.Add("Codigo", 60, HorizontalAlignment.Left)
                .Columns.Add("Concepto", 120, HorizontalAlignment.Left)
                .Columns.Add("Precio/KG", 100, HorizontalAlignment.Right)
                .Columns.Add("Precio/PT", 100, HorizontalAlignment.Right)
                .Columns.Add("%/valor", 90, HorizontalAlignment.Right)
                .Columns.Add("Divisa", 70, HorizontalAlignment.Left)
                .Columns.Add("Ususario", 90, HorizontalAlignment.Left)
                .Columns.Add("Fecha crea", 130, HorizontalAlignment.Left)
            End With
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click
        Try
            ' The returned text serves as the tipo tercero, the first column of the selected row.
            ' An empty result means nothing was chosen, and the handler then does nothing.
            Dim IdTipoTercero As String = SW.Form.Control.LV.SeleccionId(Me.LV, True)
            If IdTipoTercero <> "" Then
                If MsgBox("¿BORRO LA LINEA SELECCIONADA?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Together with the type, these three subitems form the four-part key that
                    ' identifies a single tariff row.
                    Dim CodTercero As String = Me.LV.FocusedItem.SubItems(1).Text
                    Dim CodCentro As String = Me.LV.FocusedItem.SubItems(2).Text
                    Dim CodCodigo As String = Me.LV.FocusedItem.SubItems(3).Text
                    Dim Sql As String = "DELETE FROM TB_DEPO_TARIFA WHERE TIPO_TERCERO='" & Replace(IdTipoTercero, "'", "''") & "' AND COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND COD_CENTRO='" & Replace(CodCentro, "'", "''") & "' AND CODIGO='" & Replace(CodCodigo, "'", "''") & "'"
                    ' The list is reloaded only when the delete succeeds. On failure the old rows
                    ' stay visible and a message is shown.
                    If _Sesion.Db.EjecutarSql(Sql, False) Then
                        Me.RellenaLV()
                    Else
                        MsgBox("Error borrando")
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_RehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_RehacerLista.Click
        Me.RellenaLV()
    End Sub

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click
        Try
            Dim IdTipoTercero As String = SW.Form.Control.LV.SeleccionId(Me.LV, True)
            If IdTipoTercero <> "" Then
                Dim CodTercero As String = Me.LV.FocusedItem.SubItems(1).Text
                Dim CodCentro As String = Me.LV.FocusedItem.SubItems(2).Text
                Dim CodCodigo As String = Me.LV.FocusedItem.SubItems(3).Text

                ' This query includes USUARIO and FECHA_CREA, unlike the one for new records, so
                ' both fields appear in the editor.
                Dim Campos As String = "TIPO_TERCERO,COD_TERCERO,COD_CENTRO,CODIGO,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA,USUARIO,FECHA_CREA"
                Dim SqlEdicion As String = "SELECT " & Campos & " FROM TB_DEPO_TARIFA"
                SqlEdicion = SqlEdicion & " WHERE TIPO_TERCERO='" & Replace(IdTipoTercero, "'", "''") & "'"
                SqlEdicion = SqlEdicion & " AND COD_TERCERO='" & Replace(CodTercero, "'", "''") & "'"
                SqlEdicion = SqlEdicion & " AND COD_CENTRO='" & Replace(CodCentro, "'", "''") & "' AND CODIGO='" & Replace(CodCodigo, "'", "''") & "'"
                Dim Ed As New SW.FEdRegistro
                Ed.EditarRegistro(_Sesion.Db, SqlEdicion, "Edición de tarifa", Nothing)
                ' The list is reloaded unconditionally after the editor returns, whether or not
                ' anything changed.
                Me.RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Nuevo.Click
        Try
            ' USUARIO and FECHA_CREA are left out here, so a new row is saved with them empty and
            ' stamped by the update below.
            Dim Campos As String = "TIPO_TERCERO,COD_TERCERO,COD_CENTRO,CODIGO,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA"
            Dim SqlEdicion As String = "SELECT " & Campos & " FROM TB_DEPO_TARIFA"
            Dim Ed As New SW.FEdRegistro
            Ed.NuevoRegistro(_Sesion.Db, SqlEdicion, "Nueva tarifa", Nothing)
            ' Fills in the current user and the current time on every row whose USUARIO is still
            ' null. That includes the row just inserted.
            SqlEdicion = "UPDATE TB_DEPO_TARIFA SET USUARIO='" & Replace(_ST.Usuario, "'", "''") & "',FECHA_CREA=" & _Sesion.Db.SQL.A_Fecha(Now(), True) & " WHERE USUARIO IS NULL"
            _Sesion.Db.EjecutarSql(SqlEdicion, False)
            Me.RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LV_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV.ColumnClick
        Try
            ' The zero-based column index is stored and the list is requeried with the matching
            ' order, as described in RellenaLV.
            Me._Orden = e.Column
            Me.RellenaLV()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged

    End Sub
End Class
End Namespace
