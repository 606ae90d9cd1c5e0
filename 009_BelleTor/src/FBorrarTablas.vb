''' <summary>
''' Empties the tables ticked in the list (DELETE FROM each) of the connection
''' z_DB, after the user confirms.
''' </summary>
Public Class FBorrarTablas

    Public z_DB As SW.__DB

    Private Sub FBorrarTablas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If z_DB Is Nothing Then
                LInfo.Text = "Sin conexión: seleccione una base de datos"
                BBorrar.Enabled = False
                Exit Sub
            End If
            Dim dt As DataTable = z_DB.Info.Tablas()
            If dt IsNot Nothing Then
                For Each r As DataRow In dt.Select("", "TABLE_NAME")
                    LTablas.Items.Add(r("TABLE_NAME").ToString)
                Next
            End If
            LInfo.Text = LTablas.Items.Count & " tablas"
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ChTodas_CheckedChanged(sender As Object, e As EventArgs) Handles ChTodas.CheckedChanged
        For i As Integer = 0 To LTablas.Items.Count - 1
            LTablas.SetItemChecked(i, ChTodas.Checked)
        Next
    End Sub

    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        Try
            Dim tablas = LTablas.CheckedItems.Cast(Of String).ToList
            If tablas.Count = 0 Then
                SW.Util.DarMensaje("No hay tablas marcadas")
                Exit Sub
            End If
            If MsgBox("¿Desea borrar el contenido de " & tablas.Count & " tablas?" & vbCrLf & String.Join(", ", tablas),
                      MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) <> MsgBoxResult.Yes Then Exit Sub
            LInfo.Text = BorrarTablas(z_DB, tablas) & " registros borrados"
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Deletes every row of the tables and returns the rows deleted (a table that fails shows its error and counts 0).</summary>
    Public Shared Function BorrarTablas(db As SW.__DB, tablas As IEnumerable(Of String)) As Integer
        Dim total As Integer = 0
        For Each t In tablas
            total += db.EjecutarSql("DELETE FROM " & t)
        Next
        Return total
    End Function

End Class
