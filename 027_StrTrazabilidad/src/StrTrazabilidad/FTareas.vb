' Shows the task rows of TbTareas in a list, filtered by date ranges, by deleted, started and
' finished state, and by the "De" and "Para" user boxes. DimeFiltro turns those controls into a
' WHERE fragment, and RellenaLV wraps it in a SELECT and fills the list. The first query waits for
' the first activation, via PantallaCargada. Menu and button handlers create, edit, soft-delete or
' date-stamp tasks with direct SQL, then refresh the list or drop the row. The report printer
' reuses the same filter.
Namespace StrTrazabilidad
Friend Class FTareas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set on first activation and cleared on Closed. While False, RellenaLV does nothing, so
    ''' setting the combo defaults in Load (which raises SelectedIndexChanged) sends no query before
    ''' the form is shown.
    ''' </summary>
    Dim PantallaCargada As Boolean
    ''' <summary>
    ''' Text of the most recent SELECT built by RellenaLV.
    ''' </summary>
    Dim UltimaSql As String
    Public Sub New()

        MyBase.New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click
        Close()
    End Sub

    Private Sub BCopiar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCopiar.Click, MenuCopiarLista.Click
        SW.Form.Control.LV.Copiar(LV, True)
    End Sub

    Private Sub BEditar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BEditar.Click
        Try
            Dim IdTarea As String
            ' An empty Id opens no editor.
            IdTarea = SW.Form.Control.LV.SeleccionId(LV, True)
            If IdTarea <> "" Then
                Dim F As New FTarea
                F.IdTarea = IdTarea
                F.ShowDialog()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BListar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BListar.Click
        RellenaLV()
    End Sub

    Private Sub BNuevo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BNuevo.Click
        NuevaTarea()
    End Sub
    ''' <summary>
    ''' An empty IdTarea opens the editor for a new task. After the modal dialog closes, the list is
    ''' queried again so the new row shows up. On an exception the error is shown and the function
    ''' returns the default False.
    ''' </summary>
    Private Function NuevaTarea() As Boolean
        Try
            Dim F As New FTarea
            F.IdTarea = ""
            F.ShowDialog()
            RellenaLV()
            Return True
        Catch Ex As Exception
            SW.Util.MostrarError(Ex)
        End Try
    End Function

    Private Sub FTareas_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Only the first activation after Load, or after a close and reopen, fills the list; later
        ' activations keep the rows as they are.
        If PantallaCargada = False Then
            PantallaCargada = True
            RellenaLV()
        End If
    End Sub

    Private Sub FTareas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' End stops the whole application when the global flag is set. The empty Catch
            ' swallows any exception on that path, so the close itself is never interrupted.
            If Gl_FinalizarAlCerrar Then End
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub FTareas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' Presets the "Para" box to the current user, so the first list is already filtered by
            ' that user in the Para column.
            TUsuPara.Text = _ST.Usuario

            ' DimeFiltro reads these combos by SelectedIndex, so item order matters: 0, 1 and 2
            ' must stay valid, deleted and all. The defaults are valid tasks, any start state, and
            ' unfinished only.
            CoBorrado.Items.Add("Válidas")
            CoBorrado.Items.Add("Borradas")
            CoBorrado.Items.Add("Todas")
            CoBorrado.SelectedIndex = 0

            CoComienzo.Items.Add("Sin comenzar")
            CoComienzo.Items.Add("Comenzadas")
            CoComienzo.Items.Add("Todas")
            CoComienzo.SelectedIndex = 2

            CoFinalizacion.Items.Add("Sin finalizar")
            CoFinalizacion.Items.Add("Finalizadas")
            CoFinalizacion.Items.Add("Todas")
            CoFinalizacion.SelectedIndex = 0
        Catch Ex As Exception
            SW.Util.MostrarError(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each condition is appended as a fragment starting with " AND". The first AND is cut off at
    ''' the end so the text can follow WHERE directly. The CondicionFechas and DimeFiltroSucesivo
    ''' results are concatenated unchanged. An empty result means no filter.
    ''' </summary>
    Private Function DimeFiltro() As String
        Try
            Dim Filtro As String = ""
            ' "Desde" filters the planned start column and "Hasta" the planned end column. The Fin
            ' pair filters the actual start and actual end columns. Each non-empty box adds one
            ' condition built by CondicionFechas from the box text.
            If TFechaDesde.Text <> "" Then
                Filtro += _Sesion.Db.SQL.CondicionFechas("T.FechaPrevIni", TFechaDesde.Text)
            End If
            If TFechaHasta.Text <> "" Then
                Filtro += _Sesion.Db.SQL.CondicionFechas("T.FechaPrevFin", TFechaHasta.Text)
            End If

            If TFechaFinDesde.Text <> "" Then
                Filtro += _Sesion.Db.SQL.CondicionFechas("T.FechaRealIni", TFechaFinDesde.Text)
            End If
            If TFechaFinHasta.Text <> "" Then
                Filtro += _Sesion.Db.SQL.CondicionFechas("T.FechaRealFin", TFechaFinHasta.Text)
            End If

            ' Index 2 ("Todas") adds nothing, and so does -1 when nothing is selected. Deleted
            ' means FechaAnulacion is set, which is the column BorrarTarea fills.
            Select Case CoBorrado.SelectedIndex
                Case 0 : Filtro += " AND T.FechaAnulacion IS NULL"
                Case 1 : Filtro += " AND T.FechaAnulacion IS NOT NULL"
            End Select
            ' Started and finished are judged by FechaRealIni and FechaRealFin, the two columns
            ' that MarcarTarea stamps.
            Select Case CoComienzo.SelectedIndex
                Case 0 : Filtro += " AND T.FechaRealIni IS NULL"
                Case 1 : Filtro += " AND T.FechaRealIni IS NOT NULL"
                Case 2
            End Select
            Select Case CoFinalizacion.SelectedIndex
                Case 0 : Filtro += " AND T.FechaRealFin IS NULL"
                Case 1 : Filtro += " AND T.FechaRealFin IS NOT NULL"
                Case 2
            End Select

            Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo("T", "De", TUsuDe.Text, False, False)
            Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo("T", "Para", TUsuPara.Text, False, False)

            ' Example: with only the default combos and empty boxes, the text is " AND
            ' T.FechaAnulacion IS NULL AND T.FechaRealFin IS NULL". Substring(4) turns it into "
            ' T.FechaAnulacion IS NULL AND T.FechaRealFin IS NULL".
            If Filtro <> "" Then
                If Filtro.Substring(0, 4) = " AND" Then Filtro = Filtro.Substring(4)
            End If

            Return Filtro
        Catch e As Exception
            ' After an error the empty return makes RellenaLV run the query without a WHERE
            ' clause.
            SW.Util.MostrarError(e)
            Return ""
        End Try
    End Function
    Function RellenaLV() As Boolean
        Try
            If PantallaCargada Then
                Dim SQL As String
                ' The alias T must match the "T." column references that DimeFiltro produces.
                SQL = "SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas") & " T"
                Dim Filtro As String = DimeFiltro()
                If Filtro <> "" Then
                    SQL &= " WHERE " + Filtro
                End If
                SQL += " ORDER BY T.FechaPrevIni"
                UltimaSql = SQL
                ' The string returned by LV_Rellenar is shown as the info text under the list.
                LInfo.Text = _Sesion.Db.LV_Rellenar(LV, SQL)
                Return True
            End If
        Catch e As Exception
            SW.Util.MostrarError(e)
        End Try
    End Function

    Private Sub FTareas_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Clearing the flag makes a reopened form query again on its first activation.
        PantallaCargada = False
    End Sub


    Private Sub _BBuscar_0_Click(sender As System.Object, e As System.EventArgs) Handles _BBuscar_0.Click
        SW.Form.Control.LV.BuscarTexto(LV, False)
    End Sub
    Private Sub _BBuscar_1_Click(sender As System.Object, e As System.EventArgs) Handles _BBuscar_1.Click
        SW.Form.Control.LV.BuscarTexto(LV, True)
    End Sub

    Private Sub MenuActualBorrar_Click(sender As System.Object, e As System.EventArgs) Handles MenuActualBorrar.Click
        Try
            Dim Id As String
            Id = SW.Form.Control.LV.SeleccionId(LV, False)
            BorrarTarea(Id, True)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete: the row stays in the table with Estado 'B', the current user in AnuladoPor and
    ''' the current date in FechaAnulacion, which is why the "Borradas" filter can still show it.
    ''' Single quotes are doubled to fit inside the SQL literals. When PreguntarSiBorro is False, no
    ''' question is asked. When the UPDATE affects a row, the first selected list item is removed
    ''' instead of re-querying.
    ''' </summary>
    Private Function BorrarTarea(ByVal IdTarea As String, Optional ByVal PreguntarSiBorro As Boolean = False) As Boolean
        Try
            Dim Borro As Boolean

            If IdTarea <> "" Then
                If PreguntarSiBorro Then
                    If MsgBox("¿Desea borrar la tarea seleccionada: " & IdTarea & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Borro = True
                    End If
                Else
                    Borro = True
                End If
                If Borro Then
                    Dim SQL As String
                    SQL = "UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas") & " SET Estado='B',AnuladoPor='" & Replace(_ST.Usuario, "'", "''") & "',FechaAnulacion=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha, True) & " WHERE Id='" & Replace(IdTarea, "'", "''") & "'"
                    If _Sesion.Db.EjecutarSql(SQL) > 0 Then
                        LV.SelectedItems(0).Remove()
                        SW.Util.DarMensaje("Borrado " & IdTarea)
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub MenuNuevaTarea_Click(sender As System.Object, e As System.EventArgs) Handles MenuNuevaTarea.Click
        NuevaTarea()
    End Sub

    Private Sub BUsuDe_Click(sender As System.Object, e As System.EventArgs) Handles BUsuDe.Click
        ' Seleccionar receives the text box itself and writes the chosen user into it.
        _ST.Seguridad.Usuario.Seleccionar(TUsuDe)
    End Sub

    Private Sub BUsuPara_Click(sender As System.Object, e As System.EventArgs) Handles BUsuPara.Click
        _ST.Seguridad.Usuario.Seleccionar(TUsuPara)
    End Sub

    ' The date filters' calendars, each into the box beside it (BFechaDesde → TFechaDesde, …).
    Private Sub BFecha_Click(sender As System.Object, e As System.EventArgs) Handles BFechaDesde.Click, BFechaHasta.Click, BFechaFinDesde.Click, BFechaFinHasta.Click
        ' Example: BFechaHasta gives "FechaHasta" after Substring(1), then "TFechaHasta".
        ' Controls.Find searches nested controls too (True), and (0) takes the first match.
        Call SW.Util.MostrarCalendario(Controls.Find("T" & CType(sender, Control).Name.Substring(1), True)(0), "")
    End Sub

    Private Sub CoBorrado_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoBorrado.SelectedIndexChanged
        ' Each change of any of the three state combos re-queries the list at once.
        RellenaLV()
    End Sub

    Private Sub CoComienzo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoComienzo.SelectedIndexChanged
        RellenaLV()
    End Sub

    Private Sub CoFinalizacion_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoFinalizacion.SelectedIndexChanged
        RellenaLV()
    End Sub

    Private Sub MenuSeleccionBorrar_Click(sender As System.Object, e As System.EventArgs) Handles MenuSeleccionBorrar.Click
        Try
            ' Confirmation is asked once for the whole selection. BorrarTarea is then called
            ' without its own question, taking each row's Text as the task Id.
            If MsgBox("¿Borro las tareas seleccionadas?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For Each IT As ListViewItem In LV.SelectedItems
                    BorrarTarea(IT.Text)
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MenuActualEmpezada_Click(sender As System.Object, e As System.EventArgs) Handles MenuActualEmpezada.Click
        Try
            Dim Id As String
            Id = SW.Form.Control.LV.SeleccionId(LV, True)
            If Id <> "" Then
                MarcarTarea(Id, "FechaRealIni", True)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the current value of Campo first. If it already has a value, the task is left as it is
    ''' and, with DarMensajes, the existing value is shown. Otherwise the column is stamped with the
    ''' current date and the list is refreshed after each successful update. Campo is placed into
    ''' the SQL as it is, so callers pass only column names.
    ''' </summary>
    Private Function MarcarTarea(Id As String, Campo As String, Optional DarMensajes As Boolean = False) As Boolean
        Try
            Dim Valor As String = _Sesion.Db.DimeValorCampo("SELECT " & Campo & " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas") & " WHERE Id='" & Replace(Id, "'", "''") & "'")
            If Valor <> "" Then
                If DarMensajes Then MsgBox("La tareas ya tenía " & Campo & "=" & Valor)
            Else
                Dim SQL As String = "UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas") & " SET " & Campo & "=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha, False) & " WHERE Id='" & Replace(Id, "'", "''") & "'"
                If _Sesion.Db.EjecutarSql(SQL) > 0 Then
                    SW.Util.DarMensaje("OK")
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub MenuSeleccionEmpezar_Click(sender As System.Object, e As System.EventArgs) Handles MenuSeleccionEmpezar.Click
        Try
            For Each IT As ListViewItem In LV.SelectedItems
                MarcarTarea(IT.Text, "FechaRealIni")
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MenuSeleccionTerminar_Click(sender As System.Object, e As System.EventArgs) Handles MenuSeleccionTerminar.Click
        Try
            For Each IT As ListViewItem In LV.SelectedItems
                ' Ending a task first stamps its start, which does nothing if a start is already
                ' set, so a finished task always has a start date too.
                MarcarTarea(IT.Text, "FechaRealIni")
                MarcarTarea(IT.Text, "FechaRealFin")
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MenuActualTerminada_Click(sender As System.Object, e As System.EventArgs) Handles MenuActualTerminada.Click
        Try
            Dim Id As String
            Id = SW.Form.Control.LV.SeleccionId(LV, True)
            If Id <> "" Then
                MarcarTarea(Id, "FechaRealIni")
                ' Only the end stamp is asked to report an existing value; the start stamp runs
                ' silently.
                MarcarTarea(Id, "FechaRealFin", True)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MenuCerrar_Click(sender As System.Object, e As System.EventArgs) Handles MenuCerrar.Click
        Close()
    End Sub

    Private Sub MenuCopiarSeleccion_Click(sender As System.Object, e As System.EventArgs) Handles MenuCopiarSeleccion.Click
        SW.Form.Control.LV.Copiar(LV, True)
    End Sub

    Private Sub MenuSeleccionarTodo_Click(sender As System.Object, e As System.EventArgs) Handles MenuSeleccionarTodo.Click
        SW.Form.Control.LV.SeleccionarTodo(LV)
    End Sub

    Private Sub MenuImprimirLista_Click(sender As System.Object, e As System.EventArgs) Handles MenuImprimirLista.Click
        Try
            SW.Form.Control.LV.Imprimir(LV, "Lista de tareas", "", "", Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BImprimirActual_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles BImprimirActual.MouseDown
        ' Opens the print menu at the mouse position relative to the button.
        SW.Form.Control.__Menu.__PopUp(BImprimirActual, MenuImprimir, e.X, e.Y)
    End Sub

    Private Sub MenuImprimirStrReports_Click(sender As System.Object, e As System.EventArgs) Handles MenuImprimirStrReports.Click
        Try
            ' The report gets the same fragment as the list, without the WHERE keyword, so it
            ' reflects the current filter controls.
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("TR", DimeFiltro)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
