' Dialog that collects a start date, an optional end date and a repetition choice; the caller
' reads Cancelado, Desde, Hasta and Periodicidad after it closes. Accept checks both dates before
' storing them and closing, while Cancel only sets Cancelado and closes.
Namespace StrTrazabilidad
Public Class FClonarFechasPeriodo
    Public Cancelado As Boolean
    Public Periodicidad As Integer
    Public Desde, Hasta As DateTime

    Private Sub FClonarFechasPeriodo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TDesde)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(THasta)

            ' The order of these items defines the Periodicidad codes: 0 once, 1 daily, 2 weekly,
            ' 3 fortnightly, 4 monthly.
            CoPeriodo.Items.Add("Una sola vez")
            CoPeriodo.Items.Add("Diariamente")
            CoPeriodo.Items.Add("Semanalmente")
            CoPeriodo.Items.Add("Quincenalmente")
            CoPeriodo.Items.Add("Mensualmente")

            ' Index 1 preselects daily repetition.
            CoPeriodo.SelectedIndex = 1

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            Cancelado = False
            If IsDate(TDesde.Text) Then
                ' DateValue keeps only the date part, so a typed time is dropped.
                Desde = DateValue(TDesde.Text)
            Else
                MsgBox("Fecha incorrecta")
                Exit Sub
            End If
            ' A blank end date becomes the start date, giving a one-day range.
            If THasta.Text = "" Then THasta.Text = TDesde.Text
            If IsDate(THasta.Text) Then
                Hasta = DateValue(THasta.Text)
            Else
                MsgBox("Fecha incorrecta")
                Exit Sub
            End If
            ' Stores the list index, so its meaning follows the order of the items added on load.
            Periodicidad = CoPeriodo.SelectedIndex
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BDesde_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDesde.Click
        SW.Util.MostrarCalendario(Me.TDesde)
    End Sub
    Private Sub BHasta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BHasta.Click
        SW.Util.MostrarCalendario(Me.THasta)
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Cancelado = True
        Me.Close()
    End Sub

End Class
End Namespace
