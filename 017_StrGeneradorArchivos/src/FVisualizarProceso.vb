''' <summary>
''' Windows form whose Load handler does nothing when the form opens.
''' </summary>
Public Class FVisualizarProceso
    Private Sub FVisualizarProceso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
