' Builds an error window: the label shows the exception's message, or the extra text when there is
' no exception, and the detail box holds the extra text, a blank line, then the full exception
' dump.
Namespace SW
''' <summary>Shows an error: its message, the extra information and the full detail, which can be copied.</summary>
Friend Class FUtilError
    Public Sub New(ex As Exception, informacionAdicional As String, titulo As String)
        InitializeComponent()
        If titulo <> "" Then Me.Text = titulo
        Dim mensaje = If(ex Is Nothing, informacionAdicional, ex.Message)
        LMensaje.Text = mensaje
        Dim detalle As New Text.StringBuilder
        If informacionAdicional <> "" Then detalle.AppendLine(informacionAdicional).AppendLine()
        If ex IsNot Nothing Then detalle.Append(ex.ToString)
        ' Line ends become CR LF: the first replace gives every LF a CR, and the second folds the
        ' CR CR LF this makes from an existing CR LF back to one, so "a\r\nb\nc" ends as
        ' "a\r\nb\r\nc".
        TDetalle.Text = detalle.ToString.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        Sistema.CopiarTexto(LMensaje.Text & vbCrLf & TDetalle.Text)
    End Sub
End Class
End Namespace
