''' <summary>
''' Form whose Load handler is empty, so loading runs no extra steps.
''' </summary>
Public Class FrmContratoGenerarDoc

	Private Sub FrmContratoGenerarDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub
End Class
