' Windows Forms dialog that creates or edits one row of the TbControlTiempos time-tracking table.
' On load it fills the task and operator combos. It then either prepares a new entry starting now,
' optionally locking a preset task, or loads the row named by Codigo through RellenarDatos. Accept
' calls GrabarRegistro, which builds an INSERT or UPDATE, runs it, and has
' ClControlTiempos.CalcularHoras recompute hours for that Id. Codigo, OperacionPredefinida and
' FijarFechaFin must be set before the form loads, because Load reads them.
Imports SW
Imports SL

Namespace StrTrazabilidad
Public Class FControlTiemposRegistro
    Public Codigo As String ' Si recibe código es que es edicción, sino iniciar con fecha desde
    ''' <summary>
    ''' Task code to preselect on a new record; if the combo contains it, the task combo and its
    ''' picker are disabled so it cannot be changed.
    ''' </summary>
    Public OperacionPredefinida As String
    ''' <summary>
    ''' When True while editing, the form only closes an open entry: every field but the end date is
    ''' locked and the end date is stamped with the current time.
    ''' </summary>
    Public FijarFechaFin As Boolean

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click, LCancelar.Click
        Me.Close()
    End Sub

    Private Sub FControlTiemposRegistro_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Try
            ' Tasks are listed by Orden then Tarea, and only staff with CH_OPERARIO=1 appear as
            ' operators.
            _Sesion.Db.Combo_Rellenar("SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiemposOperaciones") & " ORDER BY Orden,Tarea", CoOperacion, 15)
            _Sesion.Db.Combo_Rellenar("SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("PERSONAL") & " WHERE CH_OPERARIO=1 ORDER BY COD_PERSONAL", CoOperario, 15)

            ' Defaults the start to the current time in general date format; for an edit,
            ' RellenarDatos overwrites it with the stored value.
            Me.TDesde.Text = Format(Now, "G")

            If Me.Codigo = "" Then
                ' A new record has no end date or creation data to show, so these are hidden;
                ' GrabarRegistro writes FechaFin only if THasta holds a valid date.
                Me.THasta.Visible = False
                Me.LHasta.Visible = False
                Me.GrCreado.Visible = False

                If Me.OperacionPredefinida <> "" Then
                    ' Situar reports whether the code was found, and the task is locked only then,
                    ' so an unknown preset leaves the choice open.
                    If Form.Control.Combo.Situar(Me.CoOperacion, Me.OperacionPredefinida) Then
                        Me.CoOperacion.Enabled = False
                        Me.BTarea.Enabled = False
                    End If
                End If
            Else
                Me.GrCreado.Visible = True
                Me.RellenarDatos()
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the Codigo row into the controls; it is called from Load for edits and again after the
    ''' raw row editor saves in LAdmin_Click.
    ''' </summary>
    Private Function RellenarDatos() As Boolean

        Try
            Dim Sql As String

            Sql = "SELECT Grupo,Operario,Operacion,Observacion"
            Sql += ",FechaInicio,FechaFin"
            Sql += ",CreadoPor,CreadoFecha,CreadoPuesto"
            Sql += ",AnuladoPor,FechaAnulacion"
            Sql += " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos")
            Sql += " WHERE Id=" & _Sesion.Db.SQL.PonComillas(Me.Codigo)

            ' DimeValorCampos returns the columns in SELECT order, so the Matriz indexes below
            ' must stay in step with the column list above.
            Dim Matriz() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If Matriz Is Nothing Then
                MsgBox("No se pudo recuperar el registro " & Me.Codigo)
            Else
                Me.LId.Text = Me.Codigo

                Form.Control.Combo.Situar(Me.CoOperacion, Matriz(2).ToString)
                Form.Control.Combo.Situar(Me.CoOperario, Matriz(1).ToString)
                Form.Control.Combo.Situar(Me.CoGrupo, Matriz(0).ToString)

                Me.TObservaciones.Text = Matriz(3).ToString

                Me.TDesde.Text = Matriz(4).ToString
                Me.THasta.Text = Matriz(5).ToString

                Me.LCreadoPor.Text = Matriz(6).ToString
                Me.LCreadoFecha.Text = Matriz(7).ToString
                Me.LCreadoPuesto.Text = Matriz(8).ToString

                Me.LAnuladoPor.Text = Matriz(9).ToString
                Me.LFechaAnulacion.Text = Matriz(10).ToString
            End If

            If Me.FijarFechaFin Then
                Me.CoOperacion.Enabled = False
                Me.BTarea.Enabled = False
                Me.CoOperario.Enabled = False
                Me.BOperario.Enabled = False
                Me.CoGrupo.Enabled = False
                Me.BGrupo.Enabled = False
                Me.TDesde.Enabled = False

                ' Example: if FechaFin was already stored, THasta is non-empty, so the user is
                ' told and the form closes unsaved; otherwise THasta gets the current time for
                ' Accept to store.
                If Me.FijarFechaFin And Me.THasta.Text <> "" Then
                    MsgBox("Ya tenía fecha de finalización")
                    Me.Close()
                Else
                    Me.THasta.Text = Format(Now, "G")
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            ' The dialog closes only when GrabarRegistro returns True; validation messages and
            ' errors leave it open.
            If Me.GrabarRegistro() Then Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Function GrabarRegistro() As Boolean
        Try
            ' The task must be a selected list code, whereas operator and group are taken from the
            ' combo text after Datos.VCad.
            Dim Operacion As String = Form.Control.Combo.CodigoSeleccionado(Me.CoOperacion)
            If Operacion = "" Then
                Me.LInfo.Text = "Debe indicar la tarea"
                Exit Function
            End If

            Dim Id As String
            Dim Sql As String
            Dim Operario As String = Me.CoOperario.Text
            Operario = Datos.VCad(Operario)
            Dim Grupo As String = Me.CoGrupo.Text
            Grupo = Datos.VCad(Grupo)

            ' At least one of operator or group is required; either alone is enough.
            If Operario = "" And Grupo = "" Then
                MsgBox("DEBE INDICAR EL OPERARIO")
                Exit Function
            End If

            If Me.Codigo = "" Then
                ' The empty "() VALUES ()" template is filled one column at a time by
                ' ColocarCampoINSERT; text values are passed with True and A_Fecha date
                ' expressions with False.
                Id = DimeNuevoId("TbControlTiempos", "Id")
                Sql = "INSERT INTO " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " () VALUES ()"

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Id", Id, True)

                ' An empty group or operator is left out of the INSERT rather than written as
                ' empty text.
                If Grupo <> "" Then
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Grupo", Grupo, True)
                End If

                If Operario <> "" Then
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Operario", Operario, True)
                End If

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Operacion", Operacion, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Observacion", Me.TObservaciones.Text, True)
                ' CDate throws on an invalid start date; the Catch below shows the error through
                ' MostrarError and nothing is saved.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaInicio", _Sesion.Db.SQL.A_Fecha(CDate(Me.TDesde.Text), True), False)
                If IsDate(Me.THasta.Text) Then
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaFin", _Sesion.Db.SQL.A_Fecha(CDate(Me.THasta.Text), True), False)
                End If
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CreadoPor", _ST.Usuario, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CreadoFecha", _Sesion.Db.SQL.A_Fecha(Now, True), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CreadoPuesto", _ST.Core.Puesto, True)
            Else
                ' Grupo and Operario are always written, so clearing one clears it in the row.
                ' Dates are written only when their boxes are non-empty, so an empty end box keeps
                ' the stored FechaFin.
                Sql = "UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " SET "

                Sql += "Grupo=" & _Sesion.Db.SQL.PonComillas(Grupo)
                Sql += ",Operario=" & _Sesion.Db.SQL.PonComillas(Operario)
                Sql += ",Operacion=" & _Sesion.Db.SQL.PonComillas(Operacion)
                Sql += ",Observacion=" & _Sesion.Db.SQL.PonComillas(Me.TObservaciones.Text)

                If Me.TDesde.Text <> "" Then Sql += ",FechaInicio=" & _Sesion.Db.SQL.A_Fecha(CDate(Me.TDesde.Text), True)
                If Me.THasta.Text <> "" Then Sql += ",FechaFin=" & _Sesion.Db.SQL.A_Fecha(CDate(Me.THasta.Text), True)
                Sql += " WHERE Id=" & _Sesion.Db.SQL.PonComillas(Me.Codigo)
            End If

            If Sql <> "" Then
                Dim NumFilas As Integer = _Sesion.Db.EjecutarSql(Sql)

                ' A non-zero affected-row count counts as success and triggers the hours
                ' recalculation, using the new Id or the edited Codigo; zero rows shows the SQL
                ' that failed.
                If NumFilas Then
                    ClControlTiempos.CalcularHoras(If(Me.Codigo = "", Id, Me.Codigo))
                    Return True
                Else
                    MsgBox("ERROR GRABANDO REGISTRO" & vbNewLine & Sql)
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    Private Sub CoOperacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoOperacion.SelectedIndexChanged
        Me.LInfo.Text = ""
    End Sub

    ''' <summary>
    ''' F2 opens the task list only while its button is enabled, so a locked task stays locked; F3
    ''' always opens the operator list, and any error here is ignored.
    ''' </summary>
    Private Sub FControlTiemposRegistro_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F2
                    If Me.BTarea.Enabled Then Call BTarea_Click(Nothing, Nothing)
                Case Keys.F3
                    Call BOperario_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTarea_Click(sender As Object, e As EventArgs) Handles BTarea.Click
        Try
            Dim Gr As New FGrDatos
            ' Seleccion holds the chosen task code, which positions the combo; an empty value
            ' means nothing was picked and the current choice stays.
            Gr.MostrarLista(_Sesion.Db, "SELECT Tarea,Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiemposOperaciones") & " ORDER BY Orden", "SELECCIONE TAREA", False, False)
            If Gr.Seleccion <> "" Then
                Form.Control.Combo.Situar(Me.CoOperacion, Gr.Seleccion)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BOperario_Click(sender As Object, e As EventArgs) Handles BOperario.Click
        Try
            Dim Gr As New FGrDatos
            Gr.MostrarLista(_Sesion.Db, "SELECT Cod_Personal,Nombre,Apellidos FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("PERSONAL") & " WHERE CH_OPERARIO=1 ORDER BY COD_PERSONAL", "SELECCIONE OPERARIO", False, False)
            If Gr.Seleccion <> "" Then
                Form.Control.Combo.Situar(Me.CoOperario, Gr.Seleccion)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Opens the generic row editor on the raw TbControlTiempos row, but only with registry access
    ''' and a loaded record. LId is set only by RellenarDatos, and after a saved edit the form
    ''' reloads the row.
    ''' </summary>
    Private Sub LAdmin_Click(sender As Object, e As EventArgs) Handles LAdmin.Click
        If TengoAccesoRegistros() Then
            If Me.LId.Text <> "" Then
                Dim FER As New FEdRegistro
                If FER.EditarRegistro(_Sesion.Db, "SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbControlTiempos") & " WHERE Id=" & _Sesion.Db.SQL.PonComillas(Me.LId.Text)) Then
                    Call Me.RellenarDatos()
                End If
            Else
                Me.LInfo.Text = "No existe ID para editar el registro"
            End If
        Else
            ' Without access, the label's tooltip names the parameter that must be enabled.
            Me.ToolTip1.SetToolTip(Me.LAdmin, "Parámetro: 'AccesoEditarRegistro' no activado")
        End If
    End Sub

    Private Sub FControlTiemposRegistro_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' When the form is closing an entry, focus goes to Accept so the stamped end time can
            ' be confirmed immediately.
            If Me.FijarFechaFin Then
                Me.BAceptar.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
