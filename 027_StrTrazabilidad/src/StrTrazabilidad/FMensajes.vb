' Message window whose toolbar can close it or start a new message, while the refresh button, the
' six filter radio buttons and Enter in the search box all call Rellenar.
Namespace StrTrazabilidad
Public Class FMensajes

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub FMensajes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Any exception here is swallowed, leaving the label unchanged.
            LUsuario.Text = _ST.Usuario
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_NuevoMensaje_Click(sender As Object, e As EventArgs) Handles TSB_NuevoMensaje.Click
        StrT.Utilidades.MensajesInternos.NuevoMensaje()
    End Sub

    ''' <summary>
    ''' Returns True unless an exception is caught; the error is then shown and the function falls
    ''' through to Boolean's default, False.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally

        End Try

    End Function

    Private Sub TSB_Rellenar_Click(sender As Object, e As EventArgs) Handles TSB_Rellenar.Click
        Me.Rellenar()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when a radio button becomes unchecked as well as when it becomes
    ''' checked.
    ''' </summary>
    Private Sub RaEnviados_CheckedChanged(sender As Object, e As EventArgs) Handles RaEnviados.CheckedChanged, RaRecibidos.CheckedChanged, RaLeido.CheckedChanged, RaNoLeido.CheckedChanged, RaArchivados.CheckedChanged, RaPendientes.CheckedChanged
        Me.Rellenar()
    End Sub


    Private Sub TSB_Buscar_KeyDown(sender As Object, e As KeyEventArgs) Handles TSB_Buscar.KeyDown
        Try
            ' Only Enter refreshes; other keys are ignored.
            Select Case e.KeyCode
                Case Keys.Enter
                    Me.Rellenar()
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
