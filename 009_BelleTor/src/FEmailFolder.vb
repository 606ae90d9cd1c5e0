''' <summary>
''' Sends the files left in a folder by e-mail, one message per file with the file attached, and
''' moves each file sent to the subfolder "Enviados"; once, or every minute while ticked.
''' </summary>
Public Class FEmailFolder

    Public Const CarpetaEnviados As String = "Enviados"

    Private Sub BCarpeta_Click(sender As Object, e As EventArgs) Handles BCarpeta.Click
        Using d As New FolderBrowserDialog With {.SelectedPath = TCarpeta.Text}
            If d.ShowDialog = DialogResult.OK Then TCarpeta.Text = d.SelectedPath
        End Using
    End Sub

    Private Sub BEnviar_Click(sender As Object, e As EventArgs) Handles BEnviar.Click, TimerEnvio.Tick
        Try
            If Not IO.Directory.Exists(TCarpeta.Text) OrElse TPara.Text.Trim = "" OrElse TDe.Text.Trim = "" Then
                LLog.Items.Add(Format(Now, "HH:mm:ss") & " Indique la carpeta, el remitente y el destinatario")
                Exit Sub
            End If
            Dim correo As New SL.__Email(TServidor.Text, TDe.Text)
            Dim n = EnviarCarpeta(TCarpeta.Text, correo, TPara.Text, TAsunto.Text, Sub(t) LLog.Items.Add(Format(Now, "HH:mm:ss") & " " & t))
            LLog.Items.Add(Format(Now, "HH:mm:ss") & " " & n & " archivos enviados")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ChAutomatico_CheckedChanged(sender As Object, e As EventArgs) Handles ChAutomatico.CheckedChanged
        TimerEnvio.Enabled = ChAutomatico.Checked
    End Sub

    ''' <summary>Sends each file of the folder and moves it to Enviados; returns the files sent. Each result goes to log.</summary>
    Public Shared Function EnviarCarpeta(carpeta As String, correo As SL.__Email, para As String, asunto As String, log As Action(Of String)) As Integer
        Dim enviados As Integer = 0
        For Each archivo In IO.Directory.GetFiles(carpeta).OrderBy(Function(a) a)
            Dim nombre = IO.Path.GetFileName(archivo)
            If correo.Enviar(para, (asunto & " " & nombre).Trim, nombre, adjuntos:=archivo) Then
                Dim destino = IO.Path.Combine(carpeta, CarpetaEnviados)
                IO.Directory.CreateDirectory(destino)
                IO.File.Copy(archivo, IO.Path.Combine(destino, nombre), True)
                IO.File.Delete(archivo)
                enviados += 1
                log("Enviado " & nombre)
            Else
                log("ERROR " & nombre & ": " & correo.UltimoError)
            End If
        Next
        Return enviados
    End Function

End Class
