' Event handlers for the form that edits a single partida, identified by z_Id. Context-menu
' actions act on the rows selected in LV, reading each row's line number from its first column.
' The handlers change data through StrT.Doc.MatV.Partidas or direct SQL, and report results in a
' message box or an FListaMensajes dialog. Liquidation state, shown by LFechaLiquidacion and
' ChLiquidado, decides which buttons are enabled or visible. The remaining handlers normalise
' decimal key presses and refresh the tooltip for the invoiced third party.
Imports SW
Imports StrExtensiones
Imports CalriRia.__Core

Namespace StrTrazabilidad
Partial Public Class FMatVPartida
    Inherits System.Windows.Forms.Form

#Region "**********************    DECLARACIONES   **********************"
    ''' <summary>
    ''' Each item's Text is read as the partida line number by the context-menu handlers below.
    ''' </summary>
    Public WithEvents LV As ListView
    Public WithEvents LFechaLiquidacion As System.Windows.Forms.Label
    Public WithEvents TTerceroFact As System.Windows.Forms.TextBox
    Public WithEvents LTerceroFact As System.Windows.Forms.Label
#End Region


#Region "Menu Contextual LV"
    Private Sub TSB_PrecioSeleccion_Click(sender As System.Object, e As System.EventArgs) Handles TSB_PrecioSeleccion.Click
        Try
            ' Prices can only be changed while the partida state is "P"; any other state stops
            ' here before the user is asked for a value.
            If StrT.Doc.MatV.Partidas.DimeValorCampo(z_Id, "Estado") <> "P" Then
                MsgBox("La partida no está en provisional")
                Exit Sub
            End If


            Dim ValorS As String = ""
            If Not Util.StrInputBox("Precio de compra", ValorS, True) Then Exit Sub
            ' The string is converted implicitly, so non-numeric input throws and is reported by
            ' the Catch below; zero is treated as nothing to do.
            Dim Valor As Double = ValorS
            If Valor = 0 Then Exit Sub

            Dim NReg As Integer = 0
            Dim NoRegs As Integer = 0
            ' Formatted once for SQL and reused for every selected line.
            ValorS = _Sesion.Db.SQL.A_Numero(Valor)
            For Each Dr As ListViewItem In LV.SelectedItems
                Dim Linea As Integer = Dr.Text.A_Integer
                '----------------------------------------
                Dim Sql As String = "UPDATE MV_PARTIDASLIN SET"
                Sql &= " PrecioCompra=" & ValorS
                Sql &= " WHERE Id=" & Me.z_Id.ToString
                Sql &= " AND Linea=" & Linea.ToString
                ' Lines flagged as precio alzado are excluded, with NULL counted as 0, so they
                ' keep their price.
                Sql &= " AND COALESCE(EsPrecioAlzado,0)=0"
                ' Counts depend only on what EjecutarSql returns; for example, 3 selected rows
                ' with one failure report 2 updated and 1 failure.
                If _Sesion.Db.EjecutarSql(Sql) Then NReg += 1 Else NoRegs += 1
                '----------------------------------------
            Next

            Dim Msg As String = NReg & " REGISTROS ACTUALIZADOS"
            If NoRegs > 0 Then
                Msg &= vbCrLf & NoRegs & " FALLOS **********"
                Msg &= " (Puede que los fallos se deban a que pueden ir por precio alzado)"

            End If
            MsgBox(Msg)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub MoverAOtraPartidaMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MoverAOtraPartidaMenuItem.Click
        Try

            Dim ListaMsg As New FListaMensajes

            Dim Msg As String = ""
            ' The checks run in order: a liquidated origin blocks the move first, then an annulled
            ' origin, and only otherwise is the destination requested.
            If _ST.Core.Empresa.MatV.Partidas.EstaLiquidadaMatanza(Me.z_Id, Msg) Then
                '-------------------------------------------------------------------------
                ListaMsg.NuevaLinea("La partida origen está liquidada y no puede ser modificada")
            ElseIf StrT.Doc.MatV.Partidas.EstaAnulada(Me.z_Id) Then
                ListaMsg.NuevaLinea("La partida origen está anulada. ID=" & Me.z_Id.ToString)
            Else
                Dim sPartidaDestino As String = ""
                If Util.StrInputBox("ID de la partida destino:" & vbCrLf & _
                     "( 'N' para crear una nueva partida )", sPartidaDestino) Then
                    '--------------------------------------------------
                    Dim PartidaDestino As Integer
                    ' "n" or "N" opens the new-partida screen, which receives PartidaDestino;
                    ' other text is used only if numeric.
                    If sPartidaDestino.ToUpper = "N" Then
                        StrT.Doc.MatV.Partidas.PantallaNuevaPartida(PartidaDestino)
                    Else
                        If IsNumeric(sPartidaDestino) Then PartidaDestino = sPartidaDestino
                    End If
                    ' If PartidaDestino is still 0, for example after non-numeric input, nothing
                    ' is moved and no summary line is added.
                    If PartidaDestino > 0 Then
                        If StrT.Doc.MatV.Partidas.EstaAnulada(PartidaDestino) Then
                            ListaMsg.NuevaLinea("La partida destino está anulada. ID=" & PartidaDestino.ToString)
                        Else
                            Dim Correcto As Integer = 0
                            Dim Fallos As Integer = 0
                            For Each Dr As ListViewItem In LV.SelectedItems
                                Dim dbLinea As Integer = Dr.Text.A_Integer
                                ' Rows whose first column does not give a non-zero line number are
                                ' skipped and counted neither as moved nor as failed.
                                If dbLinea <> 0 Then
                                    ' MoverDePartida receives ListaMsg so it can add its own
                                    ' detail lines next to the summary.
                                    If StrT.Doc.MatV.Partidas.Linea.MoverDePartida(Me.z_Id, dbLinea, PartidaDestino, ListaMsg) Then Correcto += 1 Else Fallos += 1
                                End If
                            Next
                            ListaMsg.NuevaLinea(Correcto & " líneas movidas a la partida ID=" & PartidaDestino.ToString)
                            If Fallos <> 0 Then ListaMsg.NuevaLinea("**** " & Fallos & " FALLOS")
                        End If
                    End If
                Else
                    ListaMsg.NuevaLinea("Cancelado")
                End If
            End If

            ' The dialog is shown on every path, including errors added above and cancellation.
            ListaMsg.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub LFechaLiquidacion_TextChanged(sender As System.Object, e As System.EventArgs)
        Try
            ' Starts disabled so that the branches below only need to switch buttons on.
            Me.TSB_LiquidarMaquila.Enabled = False
            ' An empty liquidation date means the partida is not liquidated; liquidation also
            ' requires the state "Definitiva", while price editing does not.
            If LFechaLiquidacion.Text = "" Then
                If Me.CoEstado.Text = "Definitiva" Then Me.TSB_LiquidarMaquila.Enabled = True
                Me.TSB_Precios.Enabled = True
            Else
                Me.TSB_LiquidarMaquila.Enabled = False
                Me.TSB_Precios.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TSB_LiquidarMaquila_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim ListaMsg As New FListaMensajes
            ' "M" selects the liquidation type passed to GenerarLiquidacion; the success line is
            ' added only when it returns True.
            If StrT.Doc.MatV.Partidas.GenerarLiquidacion("M", Me.z_Id, ListaMsg) Then
                ListaMsg.NuevaLinea("Liquidación generada")
            End If
            ListaMsg.ShowDialog()

            ' The partida is reloaded after the dialog closes, so the form shows the state after
            ' liquidation.
            Me.RellenaPartida()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BImprimirLiqPrevista_Click(sender As System.Object, e As System.EventArgs) Handles BImprimirLiqPrevista.Click
        Try
            ' Checked before saving so the saved record is marked as liquidated; this also shows
            ' BImprimirTalon through ChLiquidado_CheckedChanged.
            ChLiquidado.Checked = True
            ' If saving fails, nothing is printed.
            If Not Me.PulsarGrabar() Then Exit Sub

            If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                StrT.Doc.MatV.Partidas.ImprimirLiqPrevistaDX(z_Id)
            Else
                '--------------
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

#End Region

    Private Sub TExplotacionComisionista_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Try
            Select Case e.KeyCode
                Case Keys.Return
                    ' Only Return triggers the search; other keys are ignored and errors are
                    ' swallowed.
                    BuscarComisionista()
            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPesoVivo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' The decimal-entry fields below all share this comma-correcting handler.
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TImporteDtoAnimal_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TImporteDto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TPorcProntoPago_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub TPorcRetencion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub ChLiquidado_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChLiquidado.CheckedChanged
        ' The talón can be printed only while the partida is marked as liquidated.
        Me.BImprimirTalon.Visible = Me.ChLiquidado.Checked
    End Sub

    Private Sub BImprimirTalon_Click(sender As System.Object, e As System.EventArgs) Handles BImprimirTalon.Click
        If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
            Dim Conf As New DrameZa.ControlImpresion.ConfiguracionImpresion
            ' The report layout comes from the "MatVFmtLiqTalon" configuration parameter rather
            ' than from the default used by BImprimirLiqPrevista.
            Conf.Formato = _ST.Core.ParametroConfiguracion("MatVFmtLiqTalon")
            StrT.Doc.MatV.Partidas.ImprimirLiqPrevistaDX(z_Id, Conf, False)
        Else
            '-------------
        End If
    End Sub

    Private Sub TTerceroFact_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The name is looked up on every keystroke and set on both the text box and its label,
            ' so hovering either one shows it.
            Dim Txt As String = _ST.Core.Empresa.Terceros.DimeNombre(Me.TTerceroFact.Text)
            Me.ToolTip1.SetToolTip(Me.TTerceroFact, Txt)
            Me.ToolTip1.SetToolTip(Me.LTerceroFact, Txt)
        Catch ex As Exception
        End Try
    End Sub


End Class
End Namespace
