' Lists time-control records from the TbControlTiempos table (under the session's table prefix)
' and lets the user filter them, summarise their hours and edit, finish or annul them. DimeFiltro
' turns the form's combo box, radio buttons, text boxes and two date ranges into one WHERE
' condition, which both RellenaLV and ListadoResumen use, so the grid and the summaries always
' agree on their rows. Editing and finishing open FControlTiemposRegistro as a modal dialog for
' the Id selected in LV. Annulling writes an UPDATE directly. Loading the form sets the annulment
' combo, and that change fills the list for the first time.
Imports SW
Imports StrTrazabilidadConfiguracion
Namespace StrTrazabilidad
Public Class FControlTiempos

    Private Sub BCerrar_Click(sender As System.Object, e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BCopiar_Click(sender As System.Object, e As System.EventArgs) Handles BCopiar.Click
        Call SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub _BBuscar_0_Click(sender As System.Object, e As System.EventArgs) Handles BBuscar_0.Click
        Call SW.Form.Control.LV.BuscarTexto(LV, False, "")
    End Sub
    Private Sub _BBuscar_1_Click(sender As System.Object, e As System.EventArgs) Handles BBuscar_1.Click
        Call SW.Form.Control.LV.BuscarTexto(LV, True, "")
    End Sub
    ''' <summary>
    ''' Returns True once the query has run and the counter label is set; on an exception the error
    ''' is shown and the function keeps its default of False.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            Dim Campos As String = "Id,Grupo,Operario,Operacion,Horas,FechaInicio,FechaFin,Observacion" _
            & ",CreadoPor,CreadoFecha,CreadoPuesto,AnuladoPor,FechaAnulacion"
            ' The CT alias is needed because DimeFiltro's helper conditions are built against "CT"
            ' and "CT.FechaInicio"/"CT.FechaFin".
            Dim Sql As String = "SELECT " & Campos & " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " CT"
            Dim Filtro As String = DimeFiltro()
            ' DimeFiltro returns "" only when it fails, so in that case the query runs with no
            ' WHERE clause and lists every row.
            If Filtro <> "" Then Sql &= " WHERE " & Filtro
            Sql &= " ORDER BY Id"
            '-----------------------------------------------
            LInfo.Text = "Rellenando.." : LInfo.Refresh()
            ' The value returned by LV_Rellenar is shown as the record count; for example, a
            ' return of 42 gives "42 registros".
            LInfo.Text = Format(_Sesion.Db.LV_Rellenar(LV, Sql, Nothing, Nothing, True, 0, True, False), "") & " registros"
            RellenaLV = True
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Builds the WHERE text without the word WHERE, shared by the list and the summaries. Each
    ''' helper result is appended to the growing string, so the order of the steps only changes the
    ''' order of the conditions.
    ''' </summary>
    Private Function DimeFiltro() As String
        Try
            ' The always-true seed gives every later piece a condition to follow, so the result is
            ' never empty on success. For example, Válidos plus pending gives "ID IS NOT NULL AND
            ' FechaAnulacion IS NULL AND FechaFin IS NULL", followed by whatever the helpers add.
            Dim Resultado As String = "ID IS NOT NULL"
            ' Index 0 keeps rows without an annulment date and index 1 keeps rows with one. Any
            ' other index, such as -1 with nothing selected, adds no annulment condition.
            Select Case CoAnulacion.SelectedIndex
                Case 0 'Válidos
                    Resultado &= " AND FechaAnulacion IS NULL"
                Case 1 'Anulados
                    Resultado &= " AND FechaAnulacion IS NOT NULL"
            End Select
            ' Pending means no end date yet and finished means an end date is set. When neither of
            ' these is checked (the "Todas" option), the end date is not filtered.
            If Me.RaEstadoPte.Checked = True Then
                Resultado &= " AND FechaFin IS NULL"
            ElseIf Me.RaEstadoFin.Checked = True Then
                Resultado &= " AND FechaFin IS NOT NULL"
            End If
            ' Each text box is passed with ";" as the separator argument, and the column is
            ' qualified with the CT alias used in the FROM clause.
            Resultado &= _Sesion.Db.SQL.DimeFiltroSucesivo("CT", "CreadoPor", Me.TUsuario.Text, False, False, ";")
            Resultado &= _Sesion.Db.SQL.DimeFiltroSucesivo("CT", "CreadoPuesto", Me.TPuesto.Text, False, False, ";")
            Resultado &= _Sesion.Db.SQL.DimeFiltroSucesivo("CT", "Grupo", Me.TGrupo.Text, False, False, ";")
            Resultado &= _Sesion.Db.SQL.DimeFiltroSucesivo("CT", "Operario", Me.TOperario.Text, False, False, ";")
            Resultado &= _Sesion.Db.SQL.DimeFiltroSucesivo("CT", "Operacion", Me.TTarea.Text, False, False, ";")

            ' FechaInicio and FechaFin have their own independent from/to pairs. Both ranges are
            ' appended, so a row must satisfy every range that produces a condition.
            Resultado &= _Sesion.Db.SQL.CondicionFechas("CT.FechaInicio", Me.TFechaDesde.Text, Me.TFechaHasta.Text, True, False)
            Resultado &= _Sesion.Db.SQL.CondicionFechas("CT.FechaFin", Me.TFechaFinDesde.Text, Me.TFechaFinHasta.Text, True, False)

            Return Resultado

        Catch ex As Exception
            ' The error is reported here and the empty result tells the callers to add no WHERE
            ' clause.
            Call SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Sub BListar_Click(sender As System.Object, e As System.EventArgs) Handles BListar.Click
        Call RellenaLV()
    End Sub

    Private Sub TFechaDesde_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TFechaDesde.KeyDown, TFechaHasta.KeyDown, TFechaFinDesde.KeyDown, TFechaFinHasta.KeyDown
        ' One handler serves all four date boxes, and sender identifies which box received the
        ' key.
        Call SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, System.Windows.Forms.TextBox), e.KeyCode, "")
    End Sub

    Private Sub BFechaDesde_Click(sender As System.Object, e As System.EventArgs) Handles BFechaDesde.Click
        Call SW.Util.MostrarCalendario(Me.TFechaDesde, "")
    End Sub

    Private Sub BFechaHasta_Click(sender As System.Object, e As System.EventArgs) Handles BFechaHasta.Click
        Call SW.Util.MostrarCalendario(Me.TFechaHasta, "")
    End Sub

    Private Sub BFechaFinDesde_Click(sender As System.Object, e As System.EventArgs) Handles BFechaFinDesde.Click
        Call SW.Util.MostrarCalendario(Me.TFechaFinDesde, "")
    End Sub

    Private Sub BFechaFinHasta_Click(sender As System.Object, e As System.EventArgs) Handles BFechaFinHasta.Click
        Call SW.Util.MostrarCalendario(Me.TFechaFinHasta, "")
    End Sub

    Private Sub BUsuario_Click(sender As System.Object, e As System.EventArgs) Handles BUsuario.Click
        Call _ST.Seguridad.Usuario.Seleccionar(Me.TUsuario, False)
    End Sub
    Private Sub BOperario_Click(sender As System.Object, e As System.EventArgs) Handles BOperario.Click
        Call _ST.Core.Empresa.Personal.WinPantallaSeleccionarOperario(Me.TOperario, True)
    End Sub
    ' The workstation "..." of the filter, as FElementosLista's BPuesto picks it.
    Private Sub BPuesto_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Call _ST.Core.Sistema.Puestos.WinPantallaSeleccionar(Me.TPuesto, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub ImprimirListaActualMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirListaActualMenuItem.Click
        Call SW.Form.Control.LV.Imprimir(LV, "Listado de control de tiempos")
    End Sub
    Private Sub OperariosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OperariosToolStripMenuItem.Click
        Call _ST.Core.Empresa.Personal.WinPantallaMaestro(Me.ParentForm)
    End Sub
    '-------------------------------
    '________ NUEVO
    Private Sub BNuevo_Click(sender As System.Object, e As System.EventArgs) Handles BNuevo.Click
        Call ClControlTiempos.NuevoRegistro("")
    End Sub
    'Cerrar
    Private Sub FControlTiempos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' End stops the whole application, not just this form, when the global flag is set.
            ' The surrounding Try ignores any failure while reading the flag.
            If Gl_FinalizarAlCerrar = True Then End
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FControlTiempos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The items must exist before SelectedIndex is set, because index 0 is out of range on an
        ' empty list.
        Try
            CoAnulacion.Items.Add("Válidos")
            CoAnulacion.Items.Add("Anulados")
            ' Setting the index raises CoAnulacion_SelectedIndexChanged, which runs RellenaLV, so
            ' the form opens already listing the valid records.
            CoAnulacion.SelectedIndex = 0
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoAnulacion_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoAnulacion.SelectedIndexChanged
        ' Every change of the annulment choice re-queries at once, without waiting for BListar.
        Call RellenaLV()
    End Sub
    '-----------------------------------------------
    ' OperaciOnes

    Private Sub BTarea_Click(sender As System.Object, e As System.EventArgs) Handles BTarea.Click
        Try
            Dim Frm As New SW.FGrDatos
            ' The operation picker lists TbControlTiemposOperaciones by its Orden column.
            Call Frm.MostrarLista(_Sesion.Db, "SELECT Tarea,Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiemposOperaciones") & " ORDER BY Orden", "SELECCIONE TAREA", False, False, True, True, False, Nothing)
            ' A dialog closed with no selection leaves the current TTarea text unchanged.
            If Frm.Seleccion <> "" Then Me.TTarea.Text = Frm.Seleccion
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEditar_Click(sender As System.Object, e As System.EventArgs) Handles BEditar.Click
        Call EditarRegistro()
    End Sub

    Private Function EditarRegistro() As Boolean
        Try
            ' Nothing opens when no Id is selected; the Using block disposes the dialog after it
            ' closes.
            Dim Codigo As String = SW.Form.Control.LV.SeleccionId(LV, True)
            If Codigo <> "" Then
                Using F As New FControlTiemposRegistro
                    F.Codigo = Codigo
                    Call F.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ' Anular registro
    Private Function AnularRegistro(ByVal Codigo As String, ByVal DarMensaje As Boolean, ByVal RellenarLista As Boolean) As Boolean
        Try
            ' An empty Codigo means "use the Id selected in LV", which is how the menu item calls
            ' it. The selection loop passes each item's own Id instead.
            If Codigo = "" Then Codigo = SW.Form.Control.LV.SeleccionId(LV, True)
            If Codigo <> "" Then
                Dim Sql As String = "UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " SET "
                ' Single quotes in the user name are doubled before the name is embedded in the
                ' SQL literal, and the annulment time comes from Now when the statement is built.
                Sql &= "AnuladoPor='" & Replace(_ST.Usuario, "'", "''") & "',FechaAnulacion=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                ' The FechaAnulacion IS NULL guard stops an already annulled row from being
                ' stamped again. Repeating the call on such a row changes nothing, so it falls
                ' through and returns False.
                Sql &= " WHERE Id='" & Replace(Codigo, "'", "''") & "' AND FechaAnulacion IS NULL"
                ' A zero result from EjecutarSql is treated as "nothing annulled", so no message
                ' or refill happens and the function returns its default of False.
                If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
                    If DarMensaje = True Then Call SW.Util.DarMensaje("Anulado")
                    If RellenarLista = True Then Call RellenaLV()
                    Return True
                End If
            End If
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub RaEstadoTodas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RaEstadoTodas.CheckedChanged, RaEstadoFin.CheckedChanged, RaEstadoPte.CheckedChanged
        Call RellenaLV()
    End Sub
    '-----------------------------------------------
    ' Lista resumen por campo
    Private Function ListadoResumen(ByVal Campo As String) As Boolean
        Try
            ' Campo is placed into SELECT, GROUP BY and ORDER BY as written. The only callers here
            ' pass the fixed column names Grupo, Operario and Operacion.
            Dim Sql As String = "SELECT " & Campo & ",SUM(Horas) AS TotalHoras" _
            & " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " CT"
            ' The same filter as the grid is used here, so each group's total covers exactly the
            ' rows the list would show.
            Dim Filtro As String = DimeFiltro()
            If Filtro <> "" Then Sql &= " WHERE " & Filtro
            Sql &= " GROUP BY " & Campo
            Sql &= " ORDER BY " & Campo

            Dim Frm As New SW.FGrDatos
            ' One column-property entry formats column 1 as 0.0000. For example, a total of 2.5
            ' hours is shown as 2.5000.
            Dim Prop(0) As SW.Form.Control.LV.PropiedadesColumnas
            Prop(0).Columna = 1
            Prop(0).Formato = "0.0000"
            Frm.PropColumnas = Prop
            Call Frm.MostrarLista(_Sesion.Db, Sql, "Listado de control de tiempos", True, False, True, False, True, Nothing)
            Return True
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function
    '-----------------------------------------------
    ' Menu
    Private Sub BImprimirActual_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles BImprimirActual.MouseDown
        ' The InformesToolStripMenuItem menu pops up from this button at the pressed mouse
        ' position.
        Call SW.Form.Control.__Menu.__PopUp(BImprimirActual, Me.InformesToolStripMenuItem, e.X, e.Y)
    End Sub
    Private Sub RehacerListaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RehacerListaToolStripMenuItem.Click
        Call RellenaLV()
    End Sub
    Private Sub CopiarListaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopiarListaToolStripMenuItem.Click
        Call SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub
    Private Sub CerrarPantallaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CerrarPantallaToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub NuevoRegistroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NuevoRegistroToolStripMenuItem.Click
        Call ClControlTiempos.NuevoRegistro("")
    End Sub
    Private Sub EditarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditarToolStripMenuItem.Click
        Call EditarRegistro()
    End Sub
    Private Sub AnularToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnularToolStripMenuItem.Click
        Call AnularRegistro("", True, True)
    End Sub
    Private Sub FinalizarControlDeTiempoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FinalizarControlDeTiempoToolStripMenuItem.Click
        Try
            ' This works like EditarRegistro, except that FijarFechaFin is set before ShowDialog
            ' so the dialog opens in finishing mode.
            Dim Codigo As String = SW.Form.Control.LV.SeleccionId(LV, True)
            If Codigo <> "" Then
                Using F As New FControlTiemposRegistro
                    F.Codigo = Codigo
                    F.FijarFechaFin = True
                    Call F.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    'Anular seleccion
    Private Sub SelAnularMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelAnularMenuItem.Click
        Try
            Dim itm As ListViewItem
            Dim Cont As Integer
            ' Each call passes False, False, so there is no message or list refill per row. The
            ' list is rebuilt once after the loop, and each item's Text is taken as the record Id.
            For Each itm In LV.SelectedItems
                If AnularRegistro(itm.Text, False, False) = True Then
                    Cont += 1
                End If
            Next

            ' Cont counts only the rows whose UPDATE reported a change, so rows that were already
            ' annulled are left out of the reported total.
            Call SW.Util.DarMensaje(Cont & " anulados")
            Call RellenaLV()
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    'Recalcular seleccion
    Private Sub SelRecalcularMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SelRecalcularMenuItem.Click
        Try
            Dim itm As ListViewItem
            Dim Codigo As String
            ' CalcularHoras runs separately for each selected Id.
            For Each itm In LV.SelectedItems
                Codigo = itm.Text
                Call ClControlTiempos.CalcularHoras(Codigo)
            Next
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub InformesPersonalizadosMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InformesPersonalizadosMenuItem.Click
        MsgBox("No disponible")
    End Sub
    'Resumen por grupos
    Private Sub ResGruposMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResGruposMenuItem.Click
        Call ListadoResumen("Grupo")
    End Sub
    'Resumen por Operarios
    Private Sub ResOperarioMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResOperarioMenuItem.Click
        Call ListadoResumen("Operario")
    End Sub
    'Resumen por Tareas
    Private Sub ResTareasMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResTareasMenuItem.Click
        Call ListadoResumen("Operacion")
    End Sub
    ' Operaciones
    Private Sub OperacionesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OperacionesToolStripMenuItem.Click
        Try
            Dim Frm As New SW.FGrDatos
            ' This maintenance view shows every column of the operations table, ordered by TAREA.
            Call Frm.MostrarLista(_Sesion.Db, "SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiemposOperaciones") & " ORDER BY TAREA", "Definición de operaciones para control de tiempos", True, True, False, False, False, Nothing)
            Call Frm.Dispose()
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
