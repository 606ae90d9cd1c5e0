Namespace StrTrazabilidad
Public Class FMensaje
    ''' <summary>
    ''' Set by the caller before the form loads: zero opens it for composing a new message, and any
    ''' other value opens it read-only through CargarMensaje.
    ''' </summary>
    Public z_Id As Integer
    Private Sub FMensaje_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' The send button's visibility doubles as the mode flag, so F3 works only
                    ' while composing, because CargarMensaje hides the button when viewing.
                    If TSB_Enviar.Visible = True Then
                        Enviar()
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FMensaje_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TSB_Responder.Visible = False
            If z_Id = 0 Then
                ' The sender label joins the current user's id and the name looked up for that id
                ' with " ~ ".
                LDe.Text = _ST.Usuario & " ~ " & StrT.DatosComunes.Usuarios.DimeNombre(_ST.Usuario)
                LLeido.Visible = False
                LLLeido.Visible = False
                TSB_Responder.Visible = False
                TSB_Cerrar.Visible = False
                ' In compose mode the split container's second panel is collapsed along with the
                ' read labels and the reply and close buttons.
                SplitC.Panel2Collapsed = True
            Else
                CargarMensaje()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function CargarMensaje() As Boolean
        Try
            ' Locks and greys the To, CC, subject and body boxes, then hides send and cancel,
            ' which also turns off the F3 shortcut.
            TPara.ReadOnly = True
            TPara.BackColor = Color.LightGray
            TCC.ReadOnly = True
            TCC.BackColor = Color.LightGray
            TAsunto.ReadOnly = True
            TAsunto.BackColor = Color.LightGray
            TCuerpo.ReadOnly = True
            TCuerpo.BackColor = Color.LightGray
            TSB_Enviar.Visible = False
            TSB_Cancelar.Visible = False

        Catch ex As Exception

        End Try
    End Function
    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            ' Unlike TSB_Cerrar, this sets a Cancel result before closing, so a caller showing the
            ' form modally gets Cancel back.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Enviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Enviar.Click
        Enviar()
    End Sub
    Private Function Enviar() As Boolean
        Try
            MsgBox("En desarrollo...")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    Private Sub BPara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPara.Click
        ' Fills the To box from the user picker.
        _ST.Seguridad.Usuario.Seleccionar(TPara, False)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Same picker as BPara, but it fills the CC box.
        _ST.Seguridad.Usuario.Seleccionar(TCC, False)
    End Sub
End Class
End Namespace
