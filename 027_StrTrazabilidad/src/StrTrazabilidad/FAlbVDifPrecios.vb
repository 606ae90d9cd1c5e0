' Dialog for entering or picking a tariff code: accepting (toolbar button or F3) checks a
' non-empty code against the stored tariffs before closing with OK, while cancelling (button or
' Escape) closes with Cancel.
Imports SW.Form

Namespace StrTrazabilidad
Public Class FAlbVDifPrecios
    Private Sub BTarifa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTarifa.Click
        StrT.Datos.Tarifas.Seleccionar(TTarifa, False, "", "Seleccione tarifa", "V")
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            ' Trimming first means an entry of only spaces counts as empty and skips the existence
            ' check.
            Me.TTarifa.Text = Me.TTarifa.Text.Trim
            Dim Tarifa As String = Me.TTarifa.Text

            If Me.TTarifa.Text <> "" Then
                ' Only a non-empty code is checked, so a blank tariff is accepted.
                If StrT.Datos.Tarifas.Existe(Tarifa, False) = True Then
                    'bueno
                Else
                    MsgBox("Tarifa incorrecta")
                    ' Returning False leaves the form open with no DialogResult set, so the user
                    ' can correct the code.
                    Return False
                End If
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            ' After an error the function falls through and returns its default, False, leaving
            ' the form open.
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub T_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub FAlbVDifPrecios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Keys other than F3 and Escape are ignored, and any exception from either path is
            ' swallowed.
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
                Case Keys.Escape
                    PulsarCancelar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FAlbVDifPrecios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A failure here is swallowed, so the form still loads.
            Me.TTarifa.ColocarEventosSeleccionarF12()
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
