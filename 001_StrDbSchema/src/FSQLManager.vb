''' <summary>
''' Runs SQL on the connection (StrDB): the selected text, or the whole text when none is selected.
''' A query's rows go to the grid; any other statement shows the rows it changed.
''' </summary>
Public Class FSQLManager

    Private Sub FSQLManager_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then Ejecutar()
    End Sub

    Private Sub TSB_Ejecutar_Click(sender As Object, e As EventArgs) Handles TSB_Ejecutar.Click
        Ejecutar()
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Function Ejecutar() As Boolean
        Try
            Dim Sql As String = If(TSql.SelectionLength > 0, TSql.SelectedText, TSql.Text).Trim
            If Sql = "" Then Return False
            Cursor.Current = Cursors.WaitCursor
            Dim Palabra As String = Sql.Split({" "c, vbCr, vbLf, vbTab}, StringSplitOptions.RemoveEmptyEntries)(0).ToUpper
            If Palabra = "SELECT" OrElse Palabra = "WITH" Then
                Dim DT As DataTable = StrDB.DataTable(Sql)
                Grid.DataSource = DT
                LResultado.Text = If(DT Is Nothing, "Error en la consulta", DT.Rows.Count & " filas")
                Return DT IsNot Nothing
            End If
            Grid.DataSource = Nothing
            LResultado.Text = StrDB.EjecutarSql(Sql) & " filas afectadas"
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

End Class
