' A mail window built in code. The constructor lays out labelled fields and fills them from its
' arguments. Enviar turns the fields into a MailMessage and sends it through an SMTP client made
' from the server field. The Enviar button first checks that there is a recipient, then closes
' with OK only when sending succeeds. Enviar is public, so a caller can fill the fields and send
' without showing the window.
Imports System.Net.Mail
Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' Writes and sends an e-mail through SMTP (the server typed, or the program's mailSettings
''' when empty). Attachments are paths separated by ";" or ",".
''' </summary>
Public Class frmEmail
    Inherits WF.Form

    Public ReadOnly TDe As New WF.TextBox, TSmtpServidor As New WF.TextBox, TPara As New WF.TextBox
    Public ReadOnly TCC As New WF.TextBox, TCCO As New WF.TextBox, TAsunto As New WF.TextBox
    Public ReadOnly TArchivos As New WF.TextBox, TCuerpo As New WF.TextBox
    Public ReadOnly ChHtml As New WF.CheckBox
    Private WithEvents BEnviar As New WF.Button
    Private WithEvents BAdjuntar As New WF.Button
    Private ReadOnly BCancelar As New WF.Button

    Public Sub New(Optional de As String = "", Optional para As String = "", Optional cc As String = "", Optional cco As String = "",
                   Optional asunto As String = "", Optional cuerpo As String = "", Optional adjuntos As String() = Nothing,
                   Optional servidor As String = "", Optional html As Boolean = False)
        Dim tabla As New WF.TableLayoutPanel With {.Dock = WF.DockStyle.Top, .ColumnCount = 2, .AutoSize = True}
        tabla.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Absolute, 90))
        tabla.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 100))
        ' Each pair adds a label and then its box, so the two-column table puts them side by side,
        ' one field per row.
        For Each par In {Tuple.Create("De:", TDe), Tuple.Create("Servidor:", TSmtpServidor), Tuple.Create("Para:", TPara),
                         Tuple.Create("CC:", TCC), Tuple.Create("CCO:", TCCO), Tuple.Create("Asunto:", TAsunto), Tuple.Create("Adjuntos:", TArchivos)}
            tabla.Controls.Add(New WF.Label With {.Text = par.Item1, .Anchor = WF.AnchorStyles.Left, .AutoSize = True})
            par.Item2.Dock = WF.DockStyle.Fill
            tabla.Controls.Add(par.Item2)
        Next
        TCuerpo.Multiline = True
        TCuerpo.ScrollBars = WF.ScrollBars.Vertical
        TCuerpo.Dock = WF.DockStyle.Fill
        Dim botones As New WF.FlowLayoutPanel With {.Dock = WF.DockStyle.Bottom, .Height = 36, .FlowDirection = WF.FlowDirection.RightToLeft}
        BCancelar.Text = "Cancelar" : BCancelar.DialogResult = WF.DialogResult.Cancel
        BEnviar.Text = "Enviar"
        BAdjuntar.Text = "Adjuntar..."
        ChHtml.Text = "HTML"
        ' In a right-to-left flow the first control added is the rightmost: Cancelar at the edge,
        ' then Enviar, Adjuntar and the HTML box.
        botones.Controls.AddRange({BCancelar, BEnviar, BAdjuntar, ChHtml})
        ' The Fill body is added before the top table and the bottom buttons, so it is docked last
        ' and takes the space between them.
        Controls.Add(TCuerpo)
        Controls.Add(tabla)
        Controls.Add(botones)
        CancelButton = BCancelar
        StartPosition = WF.FormStartPosition.CenterScreen
        ClientSize = New Size(620, 480)
        Text = "Correo electrónico"
        TDe.Text = de : TPara.Text = para : TCC.Text = cc : TCCO.Text = cco
        TAsunto.Text = asunto : TCuerpo.Text = cuerpo : TSmtpServidor.Text = servidor : ChHtml.Checked = html
        ' The paths are joined with ";", one of the separators Enviar splits on.
        If adjuntos IsNot Nothing Then TArchivos.Text = String.Join(";", adjuntos)
    End Sub

    Private Shared Sub Direcciones(lista As MailAddressCollection, texto As String)
        For Each d In If(texto, "").Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If d.Trim <> "" Then lista.Add(d.Trim)
        Next
    End Sub

    ''' <summary>Sends the mail as filled in; the error (if any) is shown and False returned.</summary>
    Public Function Enviar() As Boolean
        Try
            Using m As New MailMessage
                ' With a blank De, From is left unset on the message.
                If TDe.Text.Trim <> "" Then m.From = New MailAddress(TDe.Text.Trim)
                Direcciones(m.To, TPara.Text)
                Direcciones(m.CC, TCC.Text)
                Direcciones(m.Bcc, TCCO.Text)
                m.Subject = TAsunto.Text
                m.Body = TCuerpo.Text
                m.IsBodyHtml = ChHtml.Checked
                ' Each trimmed path is attached as a file; a path that cannot be read makes the
                ' send fail inside the Try and is reported there.
                For Each a In TArchivos.Text.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    If a.Trim <> "" Then m.Attachments.Add(New Attachment(a.Trim))
                Next
                ' Both Using blocks dispose at the end, and disposing the message also releases
                ' its attachments' files.
                Using c As SmtpClient = SL.ClienteSmtp.NuevoClienteSmtp(TSmtpServidor.Text)
                    c.Send(m)
                End Using
            End Using
            Return True
        Catch ex As Exception
            ' Any failure, whether a bad address, an unreadable attachment or a refusal from the
            ' server, is shown here and becomes False, so callers only check the result.
            Util.MostrarError(ex, "Envío de correo")
            Return False
        End Try
    End Function

    Private Sub BEnviar_Click(sender As Object, e As EventArgs) Handles BEnviar.Click
        ' At least one of Para, CC and CCO must hold some text; whether it is a valid address is
        ' found out only when sending.
        If TPara.Text.Trim = "" AndAlso TCC.Text.Trim = "" AndAlso TCCO.Text.Trim = "" Then
            Util.DarMensaje("Indique algún destinatario")
            Return
        End If
        If Enviar() Then
            ' Setting DialogResult closes the modal window; on failure it stays open with the
            ' fields kept for another try.
            DialogResult = WF.DialogResult.OK
        End If
    End Sub

    Private Sub BAdjuntar_Click(sender As Object, e As EventArgs) Handles BAdjuntar.Click
        Dim r = Util.FormAbrirArchivo("Adjuntar", "", "Todos|*.*", True)
        ' Commas in the picked paths become ";" and they are appended after the existing list,
        ' skipping it when empty: "a.pdf" plus "b.txt,c.txt" gives "a.pdf;b.txt;c.txt".
        If r <> "" Then TArchivos.Text = String.Join(";", {TArchivos.Text, r.Replace(",", ";")}.Where(Function(x) x <> ""))
    End Sub
End Class
End Namespace
