' Edits one task row of the TbTareas table. On load, it fills the fields from the row whose ID
' equals IdTarea. When IdTarea is empty, the fields stay blank except the sender, which gets the
' current user. Accepting calls GrabarTarea, which inserts a new row with the next sequential ID
' when IdTarea is empty and otherwise updates the existing row. The form closes only when that
' save succeeds. The caller must set IdTarea before the form loads for an existing task to be
' shown. Date boxes get arrow-key handling and calendar buttons, and the recipient is chosen
' through the user selector.
Option Explicit On


Namespace StrTrazabilidad
Friend Class FTarea
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Empty means a new task. GrabarTarea overwrites it with the generated ID before inserting, so
    ''' after a successful insert it holds the new task's ID.
    ''' </summary>
    Public IdTarea As String

#Region "Eventos"


    ''' <summary>
    ''' The form closes only when GrabarTarea returns True; otherwise it stays open with IdTarea
    ''' restored so the save can be retried. Any error has already been shown by its catch block.
    ''' </summary>
    Private Sub BAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BAceptar.Click
        Dim idAnterior As String = IdTarea
        If GrabarTarea() Then
            Me.Close()
        Else
            ' GrabarTarea has already replaced IdTarea with the generated ID. Keeping that value
            ' after a failed insert would send the next attempt down the UPDATE path against a row
            ' that was never created.
            IdTarea = idAnterior
        End If
    End Sub

    Private Sub BCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub


    Private Sub FTarea_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaDesde)
        SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaHasta)
        SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaRealDesde)
        SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaRealHasta)

        ' This is only the default for new tasks. When a stored row is found, RellenaTarea
        ' overwrites it with the saved DE value.
        TDe.Text = ModGlobal._ST.Usuario
        RellenaTarea()
    End Sub

#End Region

    ''' <summary>
    ''' Maps the result strictly by position in the SELECT list, so adding or reordering a column
    ''' means shifting the indexes below. If no row matches, the fields keep their current contents.
    ''' Any exception is shown and not rethrown.
    ''' </summary>
    Private Function RellenaTarea() As Boolean
        Dim valores As Object()
        Try
            If IdTarea <> "" Then
                valores = ModGlobal._Sesion.Db.DimeValorCampos($"SELECT FECHA,TAREA,DESCRIPCION,DE,PARA,ESTADO,FECHAPREViNI,FECHAPREVFIN,FECHAREALINI,FECHAREALFIN,OBSERVACION FROM {ModGlobal._Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas")} WHERE ID={ModGlobal._Sesion.Db.SQL.PonComillas(IdTarea)}")
                If Not valores Is Nothing Then
                    LFecha.Text = ModGlobal._Sesion.Db.A_Texto(valores(0), "G")
                    TTarea.Text = ModGlobal._Sesion.Db.A_Texto(valores(1), "")
                    TDescripcion.Text = ModGlobal._Sesion.Db.A_Texto(valores(2), "")
                    TDe.Text = ModGlobal._Sesion.Db.A_Texto(valores(3), "")
                    TPara.Text = ModGlobal._Sesion.Db.A_Texto(valores(4), "")
                    LEstado.Text = ModGlobal._Sesion.Db.A_Texto(valores(5), "")
                    TFechaDesde.Text = ModGlobal._Sesion.Db.A_Texto(valores(6), "")
                    TFechaHasta.Text = ModGlobal._Sesion.Db.A_Texto(valores(7), "")
                    TFechaRealDesde.Text = ModGlobal._Sesion.Db.A_Texto(valores(8), "")
                    TFechaRealHasta.Text = ModGlobal._Sesion.Db.A_Texto(valores(9), "")
                    TObservacion.Text = ModGlobal._Sesion.Db.A_Texto(valores(10), "")
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub BPara_Click(sender As Object, e As EventArgs) Handles BPara.Click
        ModGlobal._ST.Seguridad.Usuario.Seleccionar(TPara, False)
    End Sub
    ''' <summary>
    ''' Returns True only when NuevoRegistro or EjecutarSql reports success. A failed call, or an
    ''' exception shown by the catch block, ends the function without a Return, which yields False.
    ''' </summary>
    Private Function GrabarTarea() As Boolean
        Dim sentencia As String
        Try
            If IdTarea = "" Then
                ' Ordering by Id descending makes the first returned value the highest existing
                ' ID.
                IdTarea = ModGlobal._Sesion.Db.DimeValorCampo($"SELECT ID FROM {ModGlobal._Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas")} ORDER BY Id DESC")
                ' The highest ID is converted to an integer, incremented and zero-padded to seven
                ' digits. For example, "0000041" becomes 41, then 42, then "0000042".
                IdTarea = Format(ModGlobal._Sesion.Db.A_Integer(IdTarea) + 1, "0000000")

                ' The insert is described as alternating column names and already quoted or
                ' formatted values, all separated by tabs. FECHA is stamped with the current date
                ' and time and is never edited afterwards.
                sentencia = "ID" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(IdTarea) & vbTab & "FECHA" & vbTab & ModGlobal._Sesion.Db.SQL.A_Fecha(Now, True)
                sentencia = sentencia & vbTab & "TAREA" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(TTarea.Text)
                sentencia = sentencia & vbTab & "DESCRIPCION" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(TDescripcion.Text)
                sentencia = sentencia & vbTab & "DE" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(TDe.Text)
                sentencia = sentencia & vbTab & "PARA" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(TPara.Text)
                sentencia = sentencia & vbTab & "ESTADO" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(LEstado.Text)
                ' A date column is added only when its text parses as a date. Blank or unparsable
                ' text simply leaves that column out of the insert.
                If IsDate(TFechaDesde.Text) Then
                    sentencia = sentencia & vbTab & "FECHAPREVINI" & vbTab & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaDesde.Text), False)
                End If
                If IsDate(TFechaHasta.Text) Then
                    sentencia = sentencia & vbTab & "FECHAPREVFIN" & vbTab & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaHasta.Text), False)
                End If
                If IsDate(TFechaRealDesde.Text) Then
                    sentencia = sentencia & vbTab & "FECHAREALINI" & vbTab & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaRealDesde.Text), False)
                End If
                If IsDate(TFechaRealHasta.Text) Then
                    sentencia = sentencia & vbTab & "FECHAREALFIN" & vbTab & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaRealHasta.Text), False)
                End If
                sentencia = sentencia & vbTab & "OBSERVACION" & vbTab & ModGlobal._Sesion.Db.SQL.PonComillas(TObservacion.Text)

                If ModGlobal._Sesion.Db.NuevoRegistro("TbTareas", sentencia, False, "") Then
                    Return True
                End If
            Else
                ' The update rewrites every editable column of the task but leaves ID and FECHA as
                ' they were created.
                sentencia = "UPDATE " & ModGlobal._Sesion.Db.SQL.ColocarPrefijoTabla("TbTareas") & " SET "
                sentencia = sentencia & "TAREA=" & ModGlobal._Sesion.Db.SQL.PonComillas(TTarea.Text)
                sentencia = sentencia & ",DESCRIPCION=" & ModGlobal._Sesion.Db.SQL.PonComillas(TDescripcion.Text)
                sentencia = sentencia & ",DE=" & ModGlobal._Sesion.Db.SQL.PonComillas(TDe.Text)
                sentencia = sentencia & ",PARA=" & ModGlobal._Sesion.Db.SQL.PonComillas(TPara.Text)
                sentencia = sentencia & ",ESTADO=" & ModGlobal._Sesion.Db.SQL.PonComillas(LEstado.Text)
                ' Unlike the insert, blank or unparsable date text here writes NULL. Clearing a
                ' date box therefore erases the stored date.
                If IsDate(TFechaDesde.Text) Then
                    sentencia = sentencia & ",FECHAPREVINI=" & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaDesde.Text), False)
                Else
                    sentencia = sentencia & ",FECHApREVINI=NULL"
                End If
                If IsDate(TFechaHasta.Text) Then
                    sentencia = sentencia & ",FECHAPREVFIN=" & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaHasta.Text), False)
                Else
                    sentencia = sentencia & ",FECHAPREVFIN=NULL"
                End If
                If IsDate(TFechaRealDesde.Text) Then
                    sentencia = sentencia & ",FECHAREALINI=" & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaRealDesde.Text), False)
                Else
                    sentencia = sentencia & ",FECHAREALINI=NULL"
                End If
                If IsDate(TFechaRealHasta.Text) Then
                    sentencia = sentencia & ",FECHAREALFIN=" & ModGlobal._Sesion.Db.SQL.A_Fecha(CDate(TFechaRealHasta.Text), False)
                Else
                    sentencia = sentencia & ",FECHAREALFIN=NULL"
                End If
                sentencia = sentencia & ",OBSERVACION=" & ModGlobal._Sesion.Db.SQL.PonComillas(TObservacion.Text)

                ' Filtering on the quoted IdTarea limits the change to the task this form was
                ' opened for.
                sentencia = sentencia & " WHERE ID=" & ModGlobal._Sesion.Db.SQL.PonComillas(IdTarea)
                If ModGlobal._Sesion.Db.EjecutarSql(sentencia, False) Then Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Each calendar button is bound to its own date box, and MostrarCalendario receives that box
    ''' as its target.
    ''' </summary>
    Private Sub BFechaDesde_Click(sender As Object, e As EventArgs) Handles BFechaDesde.Click
        SW.Util.MostrarCalendario(TFechaDesde, "")
    End Sub
    Private Sub BFechaHasta_Click(sender As Object, e As EventArgs) Handles BFechaHasta.Click
        SW.Util.MostrarCalendario(TFechaHasta, "")
    End Sub
    Private Sub BFechaRealDesde_Click(sender As Object, e As EventArgs) Handles BFechaRealDesde.Click
        SW.Util.MostrarCalendario(TFechaRealDesde, "")
    End Sub
    Private Sub BFechaRealHasta_Click(sender As Object, e As EventArgs) Handles BFechaRealHasta.Click
        SW.Util.MostrarCalendario(TFechaRealHasta, "")
    End Sub
End Class
End Namespace
