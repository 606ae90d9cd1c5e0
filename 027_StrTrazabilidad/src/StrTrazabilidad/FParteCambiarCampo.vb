' A dialog where ticking a checkbox reveals its matching text box, and BAceptar or BCancelar
' records the choice in Cancelado and hides the form. Because the form is hidden rather than
' closed, the caller can still read Cancelado and the text boxes afterwards. The Enter key is
' handled by a shared helper. Leaving TPaisOri copies its text into the other visible country
' boxes.
Namespace StrTrazabilidad
Public Class FParteCambiarCampo
    ''' <summary>
    ''' True unless BAceptar was the last button clicked; the caller reads it once the form is
    ''' hidden.
    ''' </summary>
    Public Cancelado As Boolean
    Private Sub FParteCambiarCampo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting as True means that closing the window without using either button counts as
        ' cancelled.
        Me.Cancelado = True
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Me.Cancelado = False
        ' Hide keeps the form and its control values available to the caller.
        Me.Hide()
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.Cancelado = True
        Me.Hide()
    End Sub

    Private Sub ChPaisOri_CheckedChanged(sender As Object, e As EventArgs) Handles ChPaisOri.CheckedChanged
        ' Each checkbox shows its own text box only while it is ticked.
        Me.TPaisOri.Visible = Me.ChPaisOri.Checked
    End Sub

    Private Sub ChPaisCri_CheckedChanged(sender As Object, e As EventArgs) Handles ChPaisCri.CheckedChanged
        Me.TPaisCri.Visible = Me.ChPaisCri.Checked
    End Sub

    Private Sub ChPaisMat_CheckedChanged(sender As Object, e As EventArgs) Handles ChPaisMat.CheckedChanged
        Me.TPaisMat.Visible = Me.ChPaisMat.Checked
    End Sub

    Private Sub ChPaisDes_CheckedChanged(sender As Object, e As EventArgs) Handles ChPaisDes.CheckedChanged
        Me.TPaisDes.Visible = Me.ChPaisDes.Checked
    End Sub

    Private Sub ChNrsMat_CheckedChanged(sender As Object, e As EventArgs) Handles ChNrsMat.CheckedChanged
        Me.TNrsMat.Visible = Me.ChNrsMat.Checked
    End Sub

    Private Sub ChNrsDes_CheckedChanged(sender As Object, e As EventArgs) Handles ChNrsDes.CheckedChanged
        Me.TNrsDes.Visible = Me.ChNrsDes.Checked
    End Sub

    Private Sub ChLote2_CheckedChanged(sender As Object, e As EventArgs) Handles ChLote2.CheckedChanged
        Me.TLote2.Visible = Me.ChLote2.Checked
    End Sub

    Private Sub ChPaisOri_KeyDown(sender As Object, e As KeyEventArgs) Handles ChLote2.KeyDown, ChPaisOri.KeyDown, ChPaisCri.KeyDown, ChPaisMat.KeyDown, ChPaisDes.KeyDown, ChNrsMat.KeyDown, ChNrsDes.KeyDown
        Try
            ' Any exception from the shared key handler is swallowed, so a key press never raises
            ' an error here.
            SW.Form.__Eventos.KeyDown_TabConEnter(e)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPaisOri_KeyDown(sender As Object, e As KeyEventArgs) Handles TLote2.KeyDown, TPaisOri.KeyDown, TPaisCri.KeyDown, TPaisMat.KeyDown, TPaisDes.KeyDown, TNrsMat.KeyDown, TNrsDes.KeyDown
        Try
            SW.Form.__Eventos.KeyDown_TabConEnter(e)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPaisOri_Leave(sender As Object, e As EventArgs) Handles TPaisOri.Leave
        Try
            ' Copying happens only if TPaisCri, TPaisDes and TPaisMat are all empty. For example,
            ' if TPaisMat holds "X", no box is filled and focus does not move.
            If Me.TPaisCri.Text = "" And Me.TPaisDes.Text = "" And Me.TPaisMat.Text = "" Then
                If Me.TPaisCri.Visible Then
                    Me.TPaisCri.Text = Me.TPaisOri.Text
                End If
                If Me.TPaisMat.Visible Then
                    Me.TPaisMat.Text = Me.TPaisOri.Text
                End If
                If Me.TPaisDes.Visible Then
                    Me.TPaisDes.Text = Me.TPaisOri.Text
                End If
                ' Focus jumps to TNrsMat only when the copy condition held and that box is shown.
                If Me.TNrsMat.Visible Then
                    Me.TNrsMat.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPaisOri_TextChanged(sender As Object, e As EventArgs) Handles TPaisOri.TextChanged

    End Sub
End Class
End Namespace
