Imports CalriRia.__Core.__Utilidades.__Etiquetado

Namespace StrTrazabilidad

    ' The handlers of FMatVClasificacion: the half carcasses' nets, the
    ' incidences of the animal in view, the toolbar (set aside, undo, find by number, weight),
    ' intervention, record editing and the carcass label.
    Partial Public Class FMatVClasificacion

        ''' <summary>Each half's net is its gross less its tare; the total adds both. The halves show while Pesar MEDIAS CANALES is checked.</summary>
        Private Sub TBruto1_TextChanged(sender As Object, e As EventArgs) Handles TBruto1.TextChanged, TBruto2.TextChanged, CoTara1.TextChanged, CoTara2.TextChanged, ChMediasCanales.CheckedChanged
            GrMediasCanales.Visible = ChMediasCanales.Checked
            Dim n1 As Double = TBruto1.Text.A_Double - CoTara1.Text.A_Double
            Dim n2 As Double = If(ChMediasCanales.Checked, TBruto2.Text.A_Double - CoTara2.Text.A_Double, 0)
            LNeto1.Text = Format(n1, _ST.Core.FormatoPeso)
            LNeto2.Text = Format(n2, _ST.Core.FormatoPeso)
            LNetoT.Text = Format(n1 + n2, _ST.Core.FormatoPeso)
        End Sub

        ''' <summary>The halves' weights, the price and the amount take the decimal key as the scale's weight boxes do.</summary>
        Private Sub TBruto1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TBruto1.KeyPress, TBruto2.KeyPress, CoTara1.KeyPress, CoTara2.KeyPress, TPrecio.KeyPress, TImporte.KeyPress
            SW.Form.__Eventos.KeyPress_CorrigeComa(e)
        End Sub

        ''' <summary>€: the purchase price of the animal in view from its supplier's slaughter tariff, with the grade shown, on the lot's date (as the romaneo's Analizar precio).</summary>
        Private Sub BAplicarPrecio_Click(sender As Object, e As EventArgs) Handles BAplicarPrecio.Click
            If LId.Text = "" Then Return
            Try
                Dim lineas = _ST.Core.Empresa.MatV.Partidas.Lineas
                Dim dr As DataRow = lineas.DataRow(LId.Text & "," & LLinea.Text)
                dr("Clasificacion") = TClasificacion.Text
                Dim la As New SW.FListaMensajes
                Dim precio As Decimal
                lineas.ActualizarPrecio(dr, _ST.Core.Empresa.MatV.Partidas.DimeFechaPartida(LId.Text.A_Integer), precio, la, True)
                If precio <> 0 Then TPrecio.Text = precio.ToString Else la.ShowDialog()
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        Private Sub TSB_IncLista_Click(sender As Object, e As EventArgs) Handles TSB_IncLista.Click
            StrT.Doc.MatV.Incidencias.RellenaLvInc(LvInc, LId.Text.A_Integer, LLinea.Text.A_Integer)
        End Sub

        Private Sub TSB_IncNuevo_Click(sender As Object, e As EventArgs) Handles TSB_IncNuevo.Click
            If LId.Text = "" Then Return
            If StrT.Doc.MatV.Incidencias.PantallaNuevaIncidencia(StrT.Doc.MatV.Procesos.Clasificacion, LId.Text.A_Integer, LLinea.Text.A_Integer) Then TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        Private Sub TSB_IncEditar_Click(sender As Object, e As EventArgs) Handles TSB_IncEditar.Click
            If LvInc.SelectedItems.Count = 0 Then Return
            If StrT.Doc.MatV.Incidencias.PantallaEditarIncidencia(StrT.Doc.MatV.Procesos.Clasificacion, LId.Text.A_Integer, LLinea.Text.A_Integer, LvInc.SelectedItems(0).Text) Then TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        Private Sub TSB_IncBorrar_Click(sender As Object, e As EventArgs) Handles TSB_IncBorrar.Click
            If LvInc.SelectedItems.Count = 0 Then Return
            If StrT.Doc.MatV.Incidencias.BorrarIncidencia(LId.Text.A_Integer, LLinea.Text.A_Integer, LvInc.SelectedItems(0).Text) Then TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        ''' <summary>Apartar de la línea: the animal in view is set aside and the next one comes up.</summary>
        Private Sub TSB_Apartar_Click(sender As Object, e As EventArgs) Handles TSB_Apartar.Click
            If LId.Text = "" Then Return
            EjecutarParam(_Sesion.Db, "UPDATE MV_PartidasLin SET FechaApartado=@p2 WHERE Id=@p0 AND Linea=@p1", LId.Text.A_Integer, LLinea.Text.A_Integer, Now)
            ColocaSiguiente()
        End Sub

        Private Sub TSB_VerApartados_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_VerApartados.CheckedChanged
            ColocaSiguiente()
        End Sub

        ''' <summary>Deshacer: the last classified animal is graded again.</summary>
        Private Sub TSB_Deshacer_Click(sender As Object, e As EventArgs) Handles TSB_Deshacer.Click
            If StrT.Doc.MatV.Partidas.AnularClasificacion() Then ColocaSiguiente()
        End Sub

        ''' <summary>Buscar por Nº / Seleccionar animal: the animal of a slaughter number, graded or not.</summary>
        Private Sub TSB_TasarDeNuevo_Click(sender As Object, e As EventArgs) Handles TSB_TasarDeNuevo.Click, TSB_SeleccionarAnimal.Click
            Dim n As String = ""
            Dim id, linea As Integer
            If SW.Util.StrInputBox("Nº de matanza:", n, True) AndAlso StrT.Doc.MatV.Partidas.Linea.DimeId(n.A_Integer, id, linea) Then ColocaSiguiente(id, linea, True)
        End Sub

        Private Sub TSB_ModificarPesoCanal_Click(sender As Object, e As EventArgs) Handles TSB_ModificarPesoCanal.Click
            If LId.Text <> "" Then StrT.Doc.MatV.Partidas.PantallaModificarPeso(LId.Text.A_Integer, LLinea.Text.A_Integer)
        End Sub

        Private Sub EditarRegistroMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistroMenuItem.Click
            If LId.Text = "" Then Return
            Call New SW.FEdRegistro().EditarRegistro(_Sesion.Db, "SELECT * FROM MV_PartidasLin WHERE Id=" & LId.Text.A_Integer & " AND Linea=" & LLinea.Text.A_Integer, "Editar registro")
        End Sub

        ''' <summary>Intervenir canal: the carcass is held with its reason, date and user.</summary>
        Private Sub BIntervenir_Click(sender As Object, e As EventArgs) Handles BIntervenir.Click
            If LId.Text = "" Then Return
            EjecutarParam(_Sesion.Db, "UPDATE MV_PartidasLin SET Intervenida=1,FechaIntervencion=@p2,UsuarioIntervencion=@p3,MotivoIntervencion=@p4 WHERE Id=@p0 AND Linea=@p1",
                          LId.Text.A_Integer, LLinea.Text.A_Integer, Now, _ST.Usuario, TMotivoIntervencion.Text)
            TFechaIntervencion.Text = Format(Now, "G") : LUsuarioIntervencion.Text = _ST.Usuario
        End Sub

        ''' <summary>Etiquetas genéricas: the generic labels' run, as FMain's Ristra de etiquetas genéricas prints it.</summary>
        Private Sub EtiqToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EtiqToolStripMenuItem.Click
            _ST.Core.Empresa.Etiquetas.SacarRistraGenerica()
        End Sub

        Private Sub RepetirEtiquetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RepetirEtiquetasToolStripMenuItem.Click, BRepetirEtiquetas.Click
            Dim id, linea As Integer
            If _UltimoId <> "" AndAlso StrT.Doc.MatV.Partidas.Linea.DimeId(_UltimoOrden, id, linea) Then SacarEtiqueta(id, linea)
        End Sub

        ''' <summary>
        ''' The carcass label: the label chosen in the label box (defined in the labels master), its
        ''' {MatV:Campo} fields from the animal's line and lot, the article's and general ones, sent
        ''' to the workstation's label printer.
        ''' </summary>
        Private Function SacarEtiqueta(Id As Integer, Linea As Integer) As Boolean
            Dim formato As String = _panelEtiquetado?.FormatoEti
            If formato = "" Then Return False
            Dim dt As DataTable = _Sesion.Db.DataTable("SELECT C.CodTercero,C.Guia,C.Serie,C.Numero,L.*,L.PesoBruto-L.Tara AS Neto FROM MV_Partidas C JOIN MV_PartidasLin L ON L.Id=C.Id WHERE L.Id=" & Id & " AND L.Linea=" & Linea, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
            Dim et = _ST.Core.Utilidades.Etiquetado
            formato = et.ReemplazarVariablesDataRow(formato, "MatV", dt.Rows(0))
            formato = et.ReemplazarVariablesArticulo(formato, dt.Rows(0)("CodArticulo").ToString)
            Return et.ImprimeEtiqueta(TiposEtiqueta.Generica, et.ReemplazarVariablesGenerales(formato))
        End Function

    End Class

End Namespace
