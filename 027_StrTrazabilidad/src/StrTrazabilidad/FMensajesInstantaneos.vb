' Dialog that sends one typed message to every recipient in a semicolon-separated list by
' launching a NET SEND shell command per entry. The recipient box is filled from a code picker or
' typed by hand.
Namespace StrTrazabilidad
Public Class FMensajesInstantaneos

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub BDestinatarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDestinatarios.Click

        Dim Cod As String = ""
        Try
            With _ST.Core.Sistema.Puestos
                ' An empty result means nothing was chosen, so the box keeps its previous text.
                Cod = .WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")
            End With
            If Cod <> "" Then
                TDestinatarios.Text = Cod
            End If
        Catch EX As Exception
            SW.Util.MostrarError(EX)
        End Try
    End Sub

    Private Sub BEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEnviar.Click

        Dim Pendientes As String = TDestinatarios.Text
        Dim Destinatario As String

        Try
            Dim Mensaje As String = TMensaje.Text
            If Mensaje = "" Or Pendientes = "" Then
                MsgBox("Faltan datos")
                Exit Sub
            End If


            Do Until Pendientes = ""
                ' The loop ends only once Pendientes is empty, so each pass relies on this call
                ' shortening it.
                Destinatario = SL.Datos.VCad(Pendientes, ";")
                Dim InS As Integer = InStr(Destinatario, "]")
                If InS > 0 Then
                    ' InStr is 1-based and Substring 0-based, so this keeps the text after the
                    ' bracket: "[PC] ana" gives InS 4 and " ana".
                    Destinatario = Destinatario.Substring(InS)
                End If

                ' Quotes are stripped from the recipient and turned into apostrophes in the
                ' message so each quoted argument stays whole.
                Dim Orden As String = "NET SEND """ & Replace(Destinatario, """", "") & """ """ & Replace(Mensaje, """", "'") & """"
                Dim Dummy As Double = Microsoft.VisualBasic.Shell(Orden, AppWinStyle.NormalFocus)
                ' Setting a result closes the modal dialog after the handler returns.
                Me.DialogResult = DialogResult.OK
            Loop
        Catch EX As Exception
            SW.Util.MostrarError(EX)
        End Try

    End Sub

    Private Sub FMensajesInstantaneos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SW.Form.ColocarEventosSeleccionarF12(Me.TDestinatarios)
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
