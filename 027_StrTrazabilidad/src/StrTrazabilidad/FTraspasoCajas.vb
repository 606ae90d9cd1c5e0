' Windows form that moves money from one cash box to another. The two lookup buttons fill the
' origin and destination codes from TB_CAJAS. Saving validates the input, asks for confirmation
' and records two matching movements. It can then run a file template for the destination box.
' Load fills the concept list that the saved movements use.
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FTraspasoCajas

    Private Sub BCaja_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCaja_0.Click
        Try
            ' LCaja_0 is passed along with the code box; its text is what the confirmation dialog
            ' shows as the origin.
            _ST.Core.Utilidades.Seleccionar(TCaja_0, "COD_CAJA,DESCRIPCION", "TB_CAJAS", "", "", "", "Caja origen", False, LCaja_0, "")
        Catch excepcion As Exception
            SW.Util.MostrarError(excepcion, "")
        End Try
    End Sub

    Private Sub BCaja_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCaja_1.Click
        Try
            _ST.Core.Utilidades.Seleccionar(TCaja_1, "COD_CAJA,DESCRIPCION", "TB_CAJAS", "", "", "", "Caja destino", False, LCaja_1, "")
        Catch excepcion As Exception
            SW.Util.MostrarError(excepcion, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

    Private Sub BGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabar.Click
        Dim Importe As Double
        Dim fmtTraspaso As String

        Try
            ' Checks run in order (missing box, same box compared case-insensitively, non-positive
            ' amount), and the first failure shows a message and stops.
            If TCaja_0.Text = "" Or TCaja_1.Text = "" Then
                MsgBox("FALTAN DATOS")
                Exit Sub
            ElseIf UCase(TCaja_0.Text) = UCase(TCaja_1.Text) Then
                MsgBox("La caja de entrada y salida es la misma")
                Exit Sub
            ElseIf TImporte.Text.A_Double <= 0 Then
                MsgBox("IMPORTE INCORRECTO")
                Exit Sub
            End If
            Importe = TImporte.Text.A_Double

            If MsgBox("CONFIRME:" & vbLf _
                    & "   DE: " & LCaja_0.Text & vbLf _
                    & "   A:  " & LCaja_1.Text & vbLf _
                    & "IMPORTE: " & TImporte.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ' The origin gets the negated amount and the destination the positive one, so a
                ' transfer of 50 records -50 and +50 with the same concept and reference.
                StrT.Doc.Fra.Caja.RegistrarMov(TCaja_0.Text, -Importe, CoConcepto.SelectedItem.ToString, TReferencia.Text, "")
                StrT.Doc.Fra.Caja.RegistrarMov(TCaja_1.Text, Importe, CoConcepto.SelectedItem.ToString, TReferencia.Text, "")

                ' A template runs only if this parameter is non-empty and starts with "*"; for
                ' example "*PLANT" runs template "PLANT". The non-empty check comes first so
                ' Substring(0, 1) has a character to read.
                fmtTraspaso = _ST.Core.ParametroConfiguracion("CajaFmtTraspaso")
                If fmtTraspaso <> "" Then
                    If fmtTraspaso.Substring(0, 1) = "*" Then
                        fmtTraspaso = fmtTraspaso.Substring(1)
                        Dim generador As New StrGeneradorArchivos.ClGeneradorArchivos()
                        ' Single quotes in the destination code are doubled for the filter, so O'B
                        ' becomes 'O''B'.
                        generador.EjecutarPlantilla(_Sesion.Db, fmtTraspaso, "M.COD_CAJA='" & Replace(TCaja_1.Text, "'", "''") & "'", False, "", "", "", "")
                    End If
                End If
                Me.Close()
            Else
                SW.Util.DarMensaje("CANCELADO")
            End If
        Catch excepcion As Exception
            SW.Util.MostrarError(excepcion, "")
        End Try
    End Sub

    Private Sub FTraspasoCajas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CoConcepto.Items.Add("E/S CAMBIO")
            CoConcepto.Items.Add("E/S BILLETES")
            ' Selecting index 0 means CoConcepto.SelectedItem is not Nothing when saving reads it.
            CoConcepto.SelectedIndex = 0
            LUsuario.Text = _ST.Usuario
        Catch excepcion As Exception
            SW.Util.MostrarError(excepcion, "")
        End Try
    End Sub

    Private Sub TImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TImporte.KeyPress
        ' Each keypress in the amount box goes to the shared handler before the textbox processes
        ' it.
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

End Class
End Namespace
