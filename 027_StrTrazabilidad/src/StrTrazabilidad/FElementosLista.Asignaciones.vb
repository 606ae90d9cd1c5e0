' Bulk actions for the FElementosLista form, run on the rows returned by Seleccion(), whose column
' 0 holds each element ID. Most bulk handlers follow one pattern: ask for confirmation or a target
' value, loop over the selected rows, call one business operation per ID, count successes and
' failures, then report the counts. A per-ID call that returns False is only counted and does not
' stop the loop. An exception ends the whole batch, and most handlers pass it to
' SW.Util.MostrarError. The other handlers open selectors for text boxes and keep the table-source
' controls in step with the combo box.
Imports CalriRia.__Core
Imports StrTrazabilidadConfiguracion.__Seguridad
Imports CalriRia.__Core.__Sistema
Imports CalriRia.__Core.__Empresa
Imports CalriRia.__Core.__Empresa.__ProduccionElementos
Imports CalriRia.__Core.__Empresa.__Docs
Imports NorsaNia
Imports StrExtensiones


Namespace StrTrazabilidad
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run before the two helper calls that receive Me, so the form's
    ''' controls already exist when they run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
        SW.Form.AmpliarSystemMenu(Me)
    End Sub

    Private Sub PasarADepositoMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionPasarADepositoMenuItem.Click
        Try
            ' InputBox returns an empty string on Cancel, so a cancelled prompt goes through the
            ' same Existe check as a typed code.
            Dim Dep As String = InputBox("Código de depósito")
            If Not _Sesion.Depositos.DepCli.Existe(Dep, False) Then
                MsgBox("Código de depósito incorrecto " & Dep)
                Exit Sub
            End If
            Dim ML As New SW.FListaMensajes
            Dim CProc As Integer = 0
            Dim CErr As Integer = 0

            ' Rows with a blank ID are skipped and not counted as either success or failure.
            For Each Dr As DataRow In Seleccion.Rows
                Dim Id0 As String = Dr(0).ToString
                If Id0 <> "" Then
                    Dim Elem As New Elemento
                    ' An element must load before it can be moved. A load failure is counted as an
                    ' error and its ID is written to ML, because PasarADeposito never runs for it.
                    If Elem.CargarDatos(Id0, "") Then
                        If Elem.PasarADeposito(Dep, ML) Then CProc += 1 Else CErr += 1
                    Else
                        CErr += 1
                        ML.NuevaLinea("Error cargando ID " & Id0)
                    End If
                End If
            Next
            ' The summary lines go after the per-element messages, so the dialog shows details
            ' first and totals last.
            ML.NuevaLinea(CProc & " elementos incorporados")
            If CErr > 0 Then ML.NuevaLinea(CErr & " fallos  **********")
            ML.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DesasignarDeAlbaranVentaMenuItem_Click(sender As Object, e As EventArgs) Handles DesasignarDeAlbaranVentaMenuItem.Click
        Try
            ' The second line of the prompt warns that the delivery notes of the selected IDs will
            ' change, because each DesasignarId call edits the order the ID currently belongs to.
            If MsgBox("¿Está seguro de que desea DESASIGNAR los elementos seleccionados de su albarán de venta?" & vbCrLf &
                      "SE MODIFICARÁN LOS ALBARANES CORRESPONDIENTES", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim ML As New SW.FListaMensajes
                Dim NOK As Integer
                Dim NErr As Integer
                For Each Dr As DataRow In Seleccion.Rows
                    Dim Id0 As String = Dr(0).ToString
                    If Id0 <> "" Then
                        If _ST.Core.Empresa.Docs.AlbV.DesasignarId(Id0, 0, 0, False, ML) Then
                            NOK += 1
                        Else
                            NErr += 1
                        End If
                    End If
                Next
                ML.NuevaLinea(NOK & " ID DESASIGNADOS")
                If NErr > 0 Then ML.NuevaLinea(NErr & " FALLOS AL DESASIGNAR")
                ML.ShowDialog()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DesasignarDelPaletMenuItem_Click(sender As Object, e As EventArgs) Handles DesasignarDelPaletMenuItem.Click
        Try
            If MsgBox("¿Está seguro de que desea desasignar el palet de la selección?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim ML As New SW.FListaMensajes
                Dim NOK As Integer
                Dim NErr As Integer
                For Each Dr As DataRow In Seleccion.Rows
                    Dim Id0 As String = Dr(0).ToString
                    If Id0 <> "" Then
                        ' AsignarAPalet is called with an empty first argument against
                        ' ELEM_RECEPCION, and this handler counts each True as the ID being
                        ' removed from its pallet.
                        If Elemento.AsignarAPalet("", Id0, "ELEM_RECEPCION", "", 0, True, "", 0, "") Then
                            NOK += 1
                        Else
                            NErr += 1
                        End If
                    End If
                Next
                ML.NuevaLinea(NOK & " ID DESASIGNADOS")
                If NErr > 0 Then ML.NuevaLinea(NErr & " FALLOS AL DESASIGNAR")
                ML.ShowDialog()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DesasignarTransformacionMenuItem_Click(sender As Object, e As EventArgs) Handles DesasignarTransformacionMenuItem.Click
        Try
            ' Administrators always pass this check. Anyone else passes only when the
            ' configuration parameter ElemDesasignarTransf reads as True; otherwise the handler
            ' stops before asking for confirmation.
            If Not _ST.Core.Sistema.EsAdministrador(True, "") Then
                If _ST.Core.ParametroConfiguracion("ElemDesasignarTransf").A_Boolean Then
                Else
                    MsgBox("Sólo el usuario STR puede hacer esta operación", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            ' Both the permission check and this confirmation happen before the wait cursor is
            ' set, so an early Exit Sub leaves the cursor untouched.
            If MsgBox("Se va a desasignar de la producción, y volverá al almacén.¿Está seguro?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                SW.Util.DarMensaje("Operación cancelada")
                Exit Sub
            End If
            Dim C1 As Integer = 0
            Dim Cminus As Integer = 0
            Dim ML As New SW.FListaMensajes
            Cursor.Current = Cursors.WaitCursor
            For Each DR As DataRow In Seleccion.Rows
                Dim Id As String = DR(0).ToString
                If Id <> "" Then
                    If _ST.Core.Empresa.ProduccionElementos.DesasignarEntradaTransformacion(Id, "") Then
                        C1 += 1
                    Else
                        Cminus += 1
                    End If
                End If
            Next
            ML.NuevaLinea(C1 & " elementos asignados")
            If Cminus > 0 Then ML.NuevaLinea(Cminus & " fallos *******************")
            ML.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            ' Resetting the cursor in Finally restores it even when
            ' DesasignarEntradaTransformacion throws partway through the selection.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub TMatVId_TextChanged(sender As Object, e As EventArgs) Handles TMatVId.TextChanged
        Try
            ' The line-number label and box are shown only while TMatVId contains non-blank text.
            ' For example, "  " counts as empty after Trim.
            If TMatVId.Text.Trim <> "" Then
                TMatVLinea.Visible = True
                LMatVLinea.Visible = True
            Else
                TMatVLinea.Visible = False
                LMatVLinea.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BloquearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BloquearToolStripMenuItem.Click
        Try
            ' Unlike the other bulk handlers, blocking does not skip blank IDs. Every row is
            ' passed to SH_Bloquear, and only True results are counted.
            If Seleccion() IsNot Nothing Then
                Dim C As Integer = 0
                For Each fila As DataRow In Seleccion.Rows
                    If Elemento.SH_Bloquear(fila(0).ToString, "") Then
                        C = C + 1
                    End If
                Next
                SW.Util.DarMensaje(C.ToString & " bloqueados")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DesbloquearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesbloquearToolStripMenuItem.Click
        Try
            ' Mirrors the blocking handler: SH_Desbloquear is called for every row, and only its
            ' True results are added to C.
            If Seleccion() IsNot Nothing Then
                Dim C As Integer = 0
                For Each fila As DataRow In Seleccion.Rows
                    If Elemento.SH_Desbloquear(fila(0).ToString, "") Then
                        C = C + 1
                    End If
                Next
                SW.Util.DarMensaje(C.ToString & " desbloqueados")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCodArticuloCaja_Click(sender As Object, e As EventArgs) Handles BCodArticuloCaja.Click
        ' Both article selectors use the same column lists and key field, and differ only in the
        ' target text box (box or pallet article).
        StrT.Datos.Articulos.Seleccionar(TCodArticuloCaja, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BCodArticuloPalet_Click(sender As Object, e As EventArgs) Handles BCodArticuloPalet.Click
        StrT.Datos.Articulos.Seleccionar(TCodArticuloPalet, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub MoverDeAlbVMenuItem_Click(sender As Object, e As EventArgs) Handles MoverDeAlbVMenuItem.Click
        Try
            Dim PediD As String = InputBox("Código del pedido destino:")
            ' The order code is normalised before any check. It is trimmed and uppercased, then
            ' every S becomes 5 and every C becomes 0, so an input of " s12c " ends up as "5120".
            PediD = PediD.Trim.ToUpper
            If PediD = "" Then Exit Sub
            PediD = PediD.Replace("S", "5")
            PediD = PediD.Replace("C", "0")
            ' A closed or annulled destination ends the handler before the confirmation prompt, so
            ' no ID is removed from its current order.
            If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(PediD, Nothing, False, False, "", "", "", "") Then
                MsgBox("El pedido " & PediD & " ya está cerrado.")
                Exit Sub
            End If
            If StrT.Doc.AlbV.EstaAnulado(PediD, Nothing) Then
                MsgBox("El pedido " & PediD & " está anulado.")
                Exit Sub
            End If
            If MsgBox("¿Está seguro de que desea MOVER los elementos seleccionados al pedido '" & PediD & "' y DESASIGNARLOS de su actual pedido?" & vbCrLf &
                            "SE MODIFICARÁN LOS ALBARANES CORRESPONDIENTES", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim ML As New SW.FListaMensajes
                Dim NOK As Integer
                Dim NErr As Integer
                For Each Dr As DataRow In Seleccion.Rows
                    Dim Id0 As String = Dr(0).ToString
                    If Id0 <> "" Then
                        ' An ID counts as moved once it has been taken off its current order and
                        ' added to PediD. The expedition onto PediD happens only after the removal
                        ' succeeds, so a failed removal never duplicates the ID on the new order.
                        If _ST.Core.Empresa.Docs.AlbV.DesasignarId(Id0, 0, 0, False, ML) Then
                            ' Only the destination order PediD and the ID vary between calls;
                            ' every other argument is the same for each element.
                            If _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(PediD, 0, Id0, True, "NL", "", "", 0, 0, 0, 0, False, 0, False, False, False, 0, 0, False, 0, 0, 0, "") Then
                                NOK += 1
                            Else
                                ML.NuevaLinea("** Fallo al añadir al pedido " & PediD & ": " & Id0)
                                NErr += 1
                            End If
                        Else
                            ML.NuevaLinea("** Fallo " & Id0)
                            NErr += 1
                        End If
                    End If
                Next
                ML.NuevaLinea(NOK & " ID MOVIDOS CORRECTAMENTE")
                If NErr > 0 Then ML.NuevaLinea(NErr & " FALLOS AL MOVER")
                ' The destination order is recalculated once after the loop, not once per ID, and
                ' this also happens when every move failed.
                _ST.Core.Empresa.Docs.AlbV.Calcula(PediD, False, False)
                ML.ShowDialog()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSC_TablaDatos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TSC_TablaDatos.SelectedIndexChanged
        Try
            ' The table text box is locked by default. Only index 9 unlocks it and clears it so a
            ' custom table name can be typed; index 0 clears it without unlocking.
            TST_Tabla.Enabled = False
            Select Case TSC_TablaDatos.SelectedIndex
                Case 0 : TST_Tabla.Text = ""
                ' The ".." form is the SQL Server three-part name with the schema left out, so the
                ' table is ELEM_RECEPCION in the backup database's default schema.
                Case 1 : TST_Tabla.Text = _ST.Core.Sistema.Empresa.BaseDatosBak & "..ELEM_RECEPCION"
                Case 2 : TST_Tabla.Text = "ElemAlm"
                Case 3 : TST_Tabla.Text = "ElemAlmMP"
                Case 4 : TST_Tabla.Text = "ElemAlmPT"
                Case 5 : TST_Tabla.Text = "ElemMP"
                Case 6 : TST_Tabla.Text = "ElemPT"
                Case 7 : TST_Tabla.Text = "ElemRec"
                Case 8 : TST_Tabla.Text = "ElemExpe"
                Case 9 : TST_Tabla.Enabled = True : TST_Tabla.Text = ""
                Case 10 : TST_Tabla.Text = "ELEM_AUX"
                Case 11 : TST_Tabla.Text = "ElemProc"
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSL_Tabla_DoubleClick(sender As Object, e As EventArgs) Handles TSL_Tabla.DoubleClick
        ' Double-clicking the label shows the full table name, which may be too long to read in
        ' the toolbar text box.
        MsgBox(TST_Tabla.Text)
    End Sub

    Private Sub SelCambiarValorDeCampoProcesadosMenuItem_Click(sender As Object, e As EventArgs) Handles SelCambiarValorDeCampoProcesadosMenuItem.Click
        Try
            Dim Campo As String = ""
            ' StrInputBox returns False when the user cancels, and in that case nothing is created
            ' or changed.
            If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", Campo, False, False, "", False, False, False, False) Then
                For Each Dr As DataRow In Seleccion.Rows
                    Dim Id As String = Dr(0).ToString
                    ' An ELEM_PROC row is created for each selected ID before the bulk change, so
                    ' CambiarSeleccion has a record keyed by ID to update for every element.
                    _ST.Core.Empresa.ProduccionElementos.ElementosProcesados.CrearRegistroElemProc(Id)
                Next
                If StrT.Datos.CambiarSeleccion(Seleccion, "ELEM_PROC", Campo, "", True, "", "", "ID", LInfo) > 0 Then
                End If
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ModificarTablaDatosProcesadosMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarTablaDatosProcesadosMenuItem.Click
        Try
            Dim Sql As String = ""
            ' The loop builds an OR filter and also ensures each ID has an ELEM_PROC row. For IDs
            ' A1 and B'2 the result is "( ID='A1' OR ID='B''2')", because single quotes are
            ' doubled so they stay inside the SQL literal.
            For Each DR As DataRow In Seleccion.Rows
                Dim Id As String = DR(0).ToString
                If Id <> "" Then
                    _ST.Core.Empresa.ProduccionElementos.ElementosProcesados.CrearRegistroElemProc(Id)
                    If Sql <> "" Then Sql &= " OR"
                    Sql &= " ID='" & Id.Replace("'", "''") & "'"
                End If
            Next
            ' An empty filter means no non-blank ID was selected, so the editor is not opened with
            ' a filter that would match nothing.
            If Sql <> "" Then
                Sql = "(" & Sql & ")"
                _ST.Core.Empresa.ProduccionElementos.WinPantallaEditarRegistros(Sql, "*", "ELEM_PROC")

            Else
                MsgBox("Seleccione antes los elementos")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub SacarEtiCajaMenuItem_Click(sender As Object, e As EventArgs) Handles SacarEtiCajaMenuItem.Click
        ' SacarEtiquetasAgrupacion takes True for box labels and False for pallet labels.
        SacarEtiquetasAgrupacion(True)
    End Sub
    Private Sub SacarEtiPaletMenuItem_Click(sender As Object, e As EventArgs) Handles SacarEtiPaletMenuItem.Click
        SacarEtiquetasAgrupacion(False)
    End Sub

    Private Sub SeleccionPaletsAsignarPedidoCompraMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionPaletsAsignarPedidoCompraMenuItem.Click
        Try
            Dim C1 As String = ""
            If SW.Util.StrInputBox("Serie-Numero de pedido", C1, False, False, "", False, False, False, False) Then
                ' The input must contain a dash. The series part is taken with SL.Datos.VCad and
                ' trimmed, and any failed check ends with the same "Cancelado" message.
                If InStr(C1, "-") > 0 Then
                    Dim Se1 As String = SL.Datos.VCad(C1, "-").Trim
                    Dim Nu1 As Integer
                    If Se1 <> "" AndAlso IsNumeric(C1) Then
                        Nu1 = CInt(C1)
                        If Nu1 > 0 Then
                            ' When PedCUbicaDetalle is empty, the pallets are only linked to the
                            ' order and their location stays unchanged.
                            Dim LocalDestino As String = _ST.Core.ParametroConfiguracion("PedCUbicaDetalle")
                            Dim CProc As Integer = 0
                            Dim CErr As Integer = 0
                            For Each Dr As DataRow In Seleccion.Rows
                                Dim Id As String = Dr(0).ToString
                                If Id <> "" Then
                                    ' The INSERT starts with empty column and value lists, and
                                    ' each ColocarCampoINSERT call adds one field (CodPedido,
                                    ' Tipo, Elemento) to both lists.
                                    Dim Sql As String = "INSERT INTO TB_ALBC_DET() VALUES ()"
                                    ' The order key joins company, delegation, the current year,
                                    ' the series and the number padded to five digits, separated
                                    ' by "~". For series A and number 42 the key ends in
                                    ' "~A~00042".
                                    C1 = _ST.Core.Sistema.Empresa.Codigo & "~" & _ST.Core.Sistema.Empresa.Delegacion & "~" & Format(Now, "yyyy") & "~" & Se1 & "~" & Format(Nu1, "00000")
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodPedido", C1, True)
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Tipo", "P", True)
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Elemento", Id, True)
                                    ' A non-zero result from EjecutarSql counts as a successful
                                    ' insert, and only then is the location changed. A failed
                                    ' insert leaves the pallet where it was.
                                    If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
                                        If LocalDestino <> "" Then
                                            _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Id, LocalDestino, False, "", "", "")
                                        End If
                                        CProc += 1
                                    Else
                                        CErr += 1
                                    End If
                                End If
                            Next
                            MsgBox(CProc & " PALETS ASIGNADOS" & vbCrLf & CErr & " ERRORES")
                        Else
                            SW.Util.DarMensaje("Cancelado")
                        End If
                    Else
                        SW.Util.DarMensaje("Cancelado")
                    End If
                Else
                    SW.Util.DarMensaje("Cancelado")
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BUsuario_Click(sender As Object, e As EventArgs) Handles BUsuario.Click
        _ST.Seguridad.Usuario.Seleccionar(TUsuario, True)
    End Sub

    Private Sub BPuesto_Click(sender As Object, e As EventArgs) Handles BPuesto.Click
        _ST.Core.Sistema.Puestos.WinPantallaSeleccionar(TPuesto, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub SeleccionAsignarATransformacionMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionAsignarATransformacionMenuItem.Click
        Try
            Dim DT As DataTable = Seleccion()
            ' Seleccion() is stored once in DT, and both the empty check and the loop below use
            ' that same table.
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                MsgBox("Seleccione antes los elementos que entran a transformar")
                Exit Sub
            End If
            ' The date starts as today's short-date string. The user can edit it, and CDate parses
            ' it later inside the loop.
            Dim F As String = Format(Now, "d")
            If SW.Util.StrInputBox("Fecha de entrada a transformación", F, False, True, "", False, False, False, False) Then
                Dim LoteR As String = ""
                Dim Arti As String = ""
                Dim Uni = ""
                Dim Aux As String = ""
                Dim Dep As String = ""
                Dim Lote As Long
                ' The lot picker fills Lote, LoteR, Arti, Uni, Dep and Aux by reference. If it is
                ' cancelled, no element enters transformation.
                If _ST.Core.Empresa.Operaciones.ET.WinPantallaSeleccionarLoteET(Lote, LoteR, "", Arti, True, False, Uni, Dep, Aux) Then
                    ' FHora is taken once, so every element in this batch is recorded with the
                    ' same timestamp.
                    Dim FHora As Date = Now
                    Dim Ok1 As Integer = 0
                    Dim Nok As Integer = 0
                    For Each Dr As DataRow In DT.Rows
                        Dim Id As String = Dr(0).ToString
                        ' The numeric lot is passed twice, once as a Long and once as its string
                        ' form.
                        If _ST.Core.Empresa.ProduccionElementos.EntradaEnTransformacion(Id, CDate(F), Lote, LoteR, Lote.ToString, Arti, Uni, "", "", FHora, "", "", 0, "", True, Dep, 0, 0, "", "", "", False) Then
                            Ok1 += 1
                        Else
                            Nok += 1
                        End If
                    Next
                    Dim Msg As String = Ok1 & " registros que han entrado a transformar correctamente"
                    ' The failure count is added to the message only when at least one entry
                    ' failed, so a fully successful batch shows a single line.
                    If Nok > 0 Then Msg &= vbCrLf & " **  " & Nok.ToString & " FALLOS  **"
                    MsgBox(Msg)
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
