''' <summary>
''' Progress window of a template run (ClSincro.DarInformacionProceso): the current step on top,
''' the log lines below. Finalizar counts down the seconds written in LTimer and then closes.
''' </summary>
Public Class FInfo

    Public Sub ProcesoMostrarActual(texto As String)
        LActual.Text = texto
        LActual.Refresh()
    End Sub

    Public Sub ProcesoNuevaLinea(texto As String)
        ListaLog.Items.Add(texto)
        ListaLog.TopIndex = ListaLog.Items.Count - 1
        ListaLog.Refresh()
    End Sub

    Public Sub Finalizar()
        Temporizador.Enabled = True
    End Sub

    Private Sub Temporizador_Tick(sender As Object, e As EventArgs) Handles Temporizador.Tick
        Dim Segundos As Integer = Val(LTimer.Text) - 1
        LTimer.Text = Segundos.ToString
        If Segundos <= 0 Then
            Temporizador.Enabled = False
            DialogResult = DialogResult.OK   ' ends ShowDialog (Close does not on Mono once the window was shown modeless)
        End If
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Temporizador.Enabled = False
        If Modal Then DialogResult = DialogResult.OK Else Hide()
    End Sub

End Class
