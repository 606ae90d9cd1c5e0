''' <summary>
''' Transfers the records of the chosen tables of the connection (StrDB) into the tables of the same
''' name and structure of a destination connection, optionally only those that meet a condition and
''' emptying the destination tables first. Each table's result goes to the list.
''' </summary>
Public Class FTraspasarTablas

    ''' <summary>
    ''' Stays Nothing until BDestino connects. A failed attempt sets it back to Nothing, which is
    ''' what BTraspasar checks before transferring anything.
    ''' </summary>
    Private DbDestino As SW.__DB

    Private Sub FTraspasarTablas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            For Each RowTabla As DataRow In StrDB.Info.Tablas(False).Rows
                LTablas.Items.Add(RowTabla("TABLE_NAME").ToString)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDestino_Click(sender As Object, e As EventArgs) Handles BDestino.Click
        Try
            Using NuevaConexion As New SW.FDbSeleccionarCnx
                If NuevaConexion.ShowDialog <> DialogResult.OK Then Exit Sub
                ' The new connection object is kept only if Conectar returns True. The remaining
                ' arguments are passed as they stand.
                DbDestino = New SW.__DB(NuevaConexion.z_TipoCnx, NuevaConexion.z_CadenaConexion, NuevaConexion.z_Nombre, Nothing, "", "", 45, "")
                If DbDestino.Conectar Then
                    LDestino.Text = NuevaConexion.z_Nombre & " " & NuevaConexion.z_CadenaConexion
                Else
                    DbDestino = Nothing
                    LDestino.Text = "Falló la conexión"
                End If
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BTraspasar_Click(sender As Object, e As EventArgs) Handles BTraspasar.Click
        Try
            If DbDestino Is Nothing Then
                MsgBox("Seleccione la conexión destino")
                Exit Sub
            End If
            If LTablas.CheckedItems.Count = 0 Then
                MsgBox("Marque las tablas a traspasar")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            LLog.Items.Clear()
            ' Tables are handled one after another in the order they are checked. A table missing
            ' in the destination is logged and skipped. An exception from any table ends the whole
            ' loop, and the tables already done stay transferred.
            For Each Tabla As String In LTablas.CheckedItems
                If Not DbDestino.Info.ExisteTabla("", "", Tabla) Then
                    LLog.Items.Add(Tabla & ": no existe en destino")
                    Continue For
                End If
                ' The delete runs on the destination connection before the copy, only when the box
                ' is checked; unchecked, the destination's existing rows are kept.
                If ChkBorrarDestino.Checked Then DbDestino.EjecutarSql("DELETE FROM " & Tabla)
                ' The same condition text is applied to every checked table, so it must be valid
                ' for each of them. The number logged is whatever TraspasarDatos returns for that
                ' table.
                LLog.Items.Add(Tabla & ": " & StrDB.TraspasarDatos("*", Tabla, TCondicion.Text.Trim, Tabla, False, "", DbDestino) & " registros")
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
