' A dialog that runs a database structure check in two stages on its accept action. The first
' accept hides cancel, relabels the accept button and passes the shared connection and this form
' to the check. It saves the current version only when the check returns True. The next accept
' closes the form with OK.
Namespace StrTrazabilidad
Public Class FComprobarBBDD

    Private Sub FComprobarBBDD_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FComprobarBBDD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
        Catch ex As Exception

        End Try
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            ' The visibility of BCancelar is the state flag: while it is visible, the check has
            ' not run yet.
            If BCancelar.Visible Then
                BCancelar.Visible = False
                BAceptar.Text = "(F3) Cerrar pantalla"
                If StrTrazabilidadConfiguracion.__ComprobarEstructura(ModGlobal._ST.Core.Conexion, Me) Then
                    ModGlobal._ST.Core.Sistema.Version.GrabarVersionActual()
                End If
            Else
                DialogResult = DialogResult.OK
                Close()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Try
            DialogResult = DialogResult.Cancel
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub
    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
    End Sub

    Private Sub Label2_DoubleClick(sender As Object, e As EventArgs) Handles Label2.DoubleClick
        Try
            ' The loop walks backwards so that RemoveAt does not shift the indices still to visit.
            ' Each line is upper-cased before the comparison. Only lines longer than the
            ' four-character prefix can be removed, so an entry that is exactly "· OK" stays.
            For i As Integer = ListaLog.Items.Count - 1 To 0 Step -1
                Dim Item As String = ListaLog.Items.Item(i).ToString.ToUpper
                If Item.Length > 4 Then
                    If Item.Substring(0, 4) = "· OK" Then ListaLog.Items.RemoveAt(i)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub


End Class
End Namespace
