Namespace StrTrazabilidad

    Partial Public Class FMatVPartida

        ''' <summary>
        ''' The lot card's start and buttons: a lot given in z_Id is read in with its
        ''' animals, a new one starts on today's date; Grabar makes the header of a new lot
        ''' (numbered in its series), saves the card and reads it back, and the card stays open for its animals;
        ''' Nuevo adds an animal line to the saved lot; Cancelar closes, OK once a lot is saved.
        ''' </summary>
        Private Sub FMatVPartida_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' The purchase's third party, the broker and the carrier: type, code and centre pickers with their names.
            _ClEvT = New CalriRia.__Core.__Empresa.__Terceros.__EventosTercero(_ST.Core)
            _ClEvT.AsignarEventos(True, "P", BTipoTercero, LTipoTercero, BTercero, TTercero, BCentro, TCentro, Nothing, LTipoTerceroNombre, LTercero, LCentro)
            _ClEvEntrador = New CalriRia.__Core.__Empresa.__Terceros.__EventosTercero(_ST.Core)
            _ClEvEntrador.AsignarEventos(True, "P", BEntradorTipo, LEntradorTipo, BEntradorTercero, TEntradorTercero, BEntradorCentro, TEntradorCentro, Nothing, LEntradorTipoNombre, LEntradorTerceroNombre, LEntradorCentroNombre)
            _ClEvTTte = New CalriRia.__Core.__Empresa.__Terceros.__EventosTercero(_ST.Core)
            _ClEvTTte.AsignarEventos(True, "P", BTteTipo, LTteTipo, BTteCodigo, TTteCodigo, BTteCentro, TTteCentro, Nothing, LTteTipoNombre, LTteCodigoNombre, LTteCentroNombre)
            ' The lot's states P, E and D (Doc.Partidas.CambiarEstado), in that order.
            CoEstado.Items.AddRange({"Provisional", "En matanza", "Definitiva"})
            If z_Id <> 0 Then
                RellenaPartida()
                StrT.Doc.MatV.Partidas.ListaElementos(z_Id, LV)
            ElseIf Not IsDate(TFecha.Text) Then
                TFecha.Text = Format(Today, "d")
            End If
        End Sub

        ''' <summary>F3 saves, as "(F3) Grabar" does.</summary>
        Private Sub FMatVPartida_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
            If e.KeyCode = Keys.F3 Then TSB_Grabar.PerformClick()
        End Sub

        Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
            Try
                If z_Id = 0 Then
                    If Not IsDate(TFecha.Text) Then MsgBox("Fecha incorrecta") : Return
                    z_Id = CalriRia.__Core.__Empresa.__MatV.__Partidas.__GrabarNuevaCabecera(_ST.Core, TGuia.Text, CDate(TFecha.Text), TExplotacion.Text, LTipoTercero.Text, TTercero.Text, TCentro.Text, TObservacion.Text, If(TSerie.Text = "", "MV", TSerie.Text), 0, TMatadero.Text)
                    If z_Id = 0 Then Return
                    TId.Text = z_Id.ToString
                End If
                If PulsarGrabar() Then RellenaPartida()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
            If z_Id = 0 Then MsgBox("Grabe antes la partida") : Return
            StrT.Doc.MatV.Partidas.PantallaNuevaLinea(z_Id)
            StrT.Doc.MatV.Partidas.ListaElementos(z_Id, LV)
        End Sub

        Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click, BFechaCierre.Click
            MostrarCalendario(If(sender Is BFecha, TFecha, TFechaCierre))
        End Sub

        ''' <summary>Generar liquidación de compra: the lot's purchase settlement, as the hidden maquila button generates its own.</summary>
        Private Sub TSB_LiquidarCompra_Click(sender As Object, e As EventArgs) Handles TSB_LiquidarCompra.Click
            Dim ListaMsg As New SW.FListaMensajes
            If StrT.Doc.MatV.Partidas.GenerarLiquidacion("C", z_Id, ListaMsg) Then ListaMsg.NuevaLinea("Liquidación generada")
            ListaMsg.ShowDialog()
            RellenaPartida()
        End Sub

        ''' <summary>Recalcular pesos: each animal's net weights and the lot's totals rebuilt from the gross weights.</summary>
        Private Sub TSB_Pesos_Click(sender As Object, e As EventArgs) Handles TSB_Pesos.Click
            For Each r As DataRow In ConsultaDT(_Sesion.Db, "SELECT Linea FROM MV_PartidasLin WHERE Id=@p0", z_Id).Rows
                StrT.Doc.MatV.Partidas.ColocarPesos(z_Id, CInt(r(0)))
            Next
        End Sub

        ''' <summary>The lot's animals in the lines list (Rehacer lista), copied, the one chosen edited or its incidents shown.</summary>
        Private Sub TSB_Lista_Click(sender As Object, e As EventArgs) Handles TSB_Lista.Click
            StrT.Doc.MatV.Partidas.ListaElementos(z_Id, LV)
        End Sub

        Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
            SW.Form.Control.LV.Copiar(LV, True, False)
        End Sub

        Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click
            If LV.SelectedItems.Count = 0 Then Return
            StrT.Doc.MatV.Partidas.PantallaEditarLinea(z_Id, CInt(LV.SelectedItems(0).Text))
            StrT.Doc.MatV.Partidas.ListaElementos(z_Id, LV)
        End Sub

        ''' <summary>Borrar: the animal chosen in the lines list, with its incidences, taken out of the lot once confirmed; the lot's totals follow.</summary>
        Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
            If LV.SelectedItems.Count = 0 OrElse Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return
            Dim linea As Integer = CInt(LV.SelectedItems(0).Text)
            If MsgBox("¿Desea borrar el animal " & linea & " de la partida?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
            StrT.Doc.MatV.Partidas.BorrarLinea(z_Id, linea)
            StrT.Doc.MatV.Partidas.ColocarPesos(z_Id)
            StrT.Doc.MatV.Partidas.ListaElementos(z_Id, LV)
        End Sub

        Private Sub TSB_Incidencias_Click(sender As Object, e As EventArgs) Handles TSB_Incidencias.Click
            If LV.SelectedItems.Count > 0 Then StrT.Doc.MatV.Partidas.Linea.MostrarIncidencias(z_Id, CInt(LV.SelectedItems(0).Text))
        End Sub

        ''' <summary>Edición de precios / Precios: the lot's prices and livers, as the purchase settlement edits them.</summary>
        Private Sub TSB_Precios_Click(sender As Object, e As EventArgs) Handles TSB_Precios.Click, BPrecios.Click
            StrT.Doc.MatV.Partidas.EditarPreciosEHigados(z_Id)
        End Sub

        Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
            DialogResult = If(z_Id <> 0, DialogResult.OK, DialogResult.Cancel)
            Close()
        End Sub

    End Class

End Namespace
