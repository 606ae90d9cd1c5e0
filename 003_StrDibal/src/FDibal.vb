''' <summary>
''' A form that asks a VisorDibal for a weight, either from the BSolicitar button or on each Timer1
''' tick while RaIniciar is checked. It shows the reply, the formatted value and the instability
''' flag in labels. The _Solicitando flag makes an overlapping request return False instead of
''' running.
''' </summary>
Public Class FDibal
    Dim Visor As VisorDibal
    Private _Solicitando As Boolean

    Private Sub FDibal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try 'IP y puerto: My.Settings IpDibal y PuertoDibal
            ' If construction throws, Visor stays Nothing, and every later request fails inside
            ' Solicitar's Try, which writes the exception text to LRespuesta.
            Visor = New VisorDibal(My.Settings.IpDibal, My.Settings.PuertoDibal)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BSolicitar_Click(sender As Object, e As EventArgs) Handles BSolicitar.Click
        Solicitar()
    End Sub
    Private Function Solicitar() As Boolean
        Try
            If _Solicitando Then
                Return False
            End If
            _Solicitando = True
            LRespuesta.Text = "Solicitando"
            ' Refresh repaints at once, so "Solicitando" shows before the blocking SolicitarPeso
            ' call.
            LRespuesta.Refresh()
            Dim ResPeso As VisorDibal.EvdebexPeso = Visor.SolicitarPeso()
            LRespuesta.Text = ResPeso.Respuesta
            LRespuesta.Refresh()
            ' For example, 1234.5 shows as "1,234.50" and 0.1234 as "0.123".
            LPeso.Text = Format(ResPeso.Valor, "#,###,###,##0.00#")
            LInestable.Visible = ResPeso.Inestable
            LInestable.Refresh()
            Return True
        Catch ex As Exception
            LRespuesta.Text = ex.ToString
            Return False
        Finally
            ' Runs on every exit, including the guard's early return.
            _Solicitando = False
        End Try
    End Function

    Private Sub LPeso_Click(sender As Object, e As EventArgs) Handles LPeso.Click

    End Sub

    Private Sub LPeso_DoubleClick(sender As Object, e As EventArgs) Handles LPeso.DoubleClick
        LPeso.Text = ""
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Solicitar()
    End Sub

    Private Sub RaIniciar_CheckedChanged(sender As Object, e As EventArgs) Handles RaIniciar.CheckedChanged
        Try
            ' The timer keeps polling for as long as RaIniciar stays checked.
            If RaIniciar.Checked Then
                Timer1.Enabled = True
            Else
                Timer1.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
