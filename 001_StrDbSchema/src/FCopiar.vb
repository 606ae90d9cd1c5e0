''' <summary>
''' Copies the records of a table of the connection (StrDB) into another one, field by field: the
''' n-th origin field goes into the n-th destination field (the same names when no destination
''' fields are given, every field when none are given at all), for the rows that meet the condition.
''' </summary>
Public Class FCopiar

    Private Sub FCopiar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            StrDB.Info.RellenaTablas(CoOrigen)
            StrDB.Info.RellenaTablas(CoDestino)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCamposOrigen_Click(sender As Object, e As EventArgs) Handles BCamposOrigen.Click
        ElegirCampos(CoOrigen, TCamposOrigen)
    End Sub

    Private Sub BCamposDestino_Click(sender As Object, e As EventArgs) Handles BCamposDestino.Click
        ElegirCampos(CoDestino, TCamposDestino)
    End Sub

    Private Sub ElegirCampos(Tabla As ComboBox, Campos As TextBox)
        Try
            If Tabla.Text = "" Then Exit Sub
            Using F As New SW.FTablasYCampos(StrDB, SW.FTablasYCampos.tiposSeleccion.campos, True, Tabla.Text)
                If F.ShowDialog() = DialogResult.OK Then Campos.Text = F.Seleccion
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        Try
            Dim Origen As String = CoOrigen.Text.Trim, Destino As String = CoDestino.Text.Trim
            Dim CamposOrigen As String = TCamposOrigen.Text.Trim, CamposDestino As String = TCamposDestino.Text.Trim
            If Origen = "" OrElse Destino = "" Then
                MsgBox("Indique la tabla origen y la tabla destino")
                Exit Sub
            End If
            If CamposOrigen = "" Then CamposOrigen = "*"
            If CamposDestino = "" AndAlso CamposOrigen <> "*" Then CamposDestino = CamposOrigen
            If CamposDestino <> "" AndAlso CamposOrigen.Split(","c).Length <> CamposDestino.Split(","c).Length Then
                MsgBox("El número de campos de origen y de destino no coincide")
                Exit Sub
            End If
            Dim Sql As String = "SELECT " & CamposOrigen & " FROM " & Origen
            If TCondicion.Text.Trim <> "" Then Sql &= " WHERE " & TCondicion.Text.Trim
            Cursor.Current = Cursors.WaitCursor
            LResultado.Text = StrDB.CopiarRegistros(Sql, Destino, CamposDestino) & " registros copiados"
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
