' Declares the FMensajeInterno class, whose handler for the base Load event does nothing.
Namespace LorvaRa
Public Class FMensajeInterno
    Private Sub FMensajeInterno_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
