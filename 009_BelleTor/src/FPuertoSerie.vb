' Drives a test form for a serial port: it fills the port, line-setting and timeout combos, sends
' typed text through SW.Sistema.PuertosSerie.Enviar and shows the reply, checks whether the
' selected port answers as a modem, and reads the character code at a chosen reply position. LInfo
' is both handed to Enviar and blanked after every send, and a non-empty LInfo stops a new send.
Imports StrExtensiones
Imports System.Windows.Forms

Public Class FPuertoSerie

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FPuertoSerie_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.LInfo.Text = ""

            ' Pone los combos
            SW.Sistema.PuertosSerie.RellenaComboPuertosDisponibles(Me.CoPuertoSerie)
            ' The port list can be empty, so the first entry is selected only when one exists.
            If (Me.CoPuertoSerie.Items.Count > 0) Then Me.CoPuertoSerie.SelectedIndex = 0
            Me.CoConfig.Items.Add("9600,n,8,1")
            Me.CoConfig.Items.Add("9600,o,7,1")
            Me.CoConfig.Items.Add("9600,e,7,1")
            Me.CoConfig.SelectedIndex = 0

            Me.CoMsTimeOut.Items.Add("5000")
            Me.CoMsTimeOut.Items.Add("10000")
            Me.CoMsTimeOut.Items.Add("15000")
            Me.CoMsTimeOut.Items.Add("20000")
            ' Index 1 selects 10000 ms, the same value BEnviar_Click falls back to.
            Me.CoMsTimeOut.SelectedIndex = 1

        Catch Ex As Exception
            MsgBox(Ex.ToString)
        End Try
    End Sub

    Private Sub BEnviar_Click(sender As Object, e As EventArgs) Handles BEnviar.Click
        Try
            Dim config As String = Me.CoConfig.Text
            ' An empty config text falls back to the first combo entry.
            If (config = "") Then config = "9600,n,8,1"
            Dim respuesta As String = ""

            ' Exit Sub still runs the Finally block, so a blocked click also blanks LInfo.
            If (Me.LInfo.Text <> "") Then Exit Sub

            Dim datos As String = Me.TDatos.Text
            If (Me.ChReemplazar.Checked = True) Then
                ' The "@<" form is replaced before the plain "<" form, so its markers are handled
                ' first.
                datos = datos.STR_ReemplazaCodigosAscii("@<", ">")
                datos = datos.STR_ReemplazaCodigosAscii("<", ">")
            End If

            Dim mstimeout As Integer
            ' A non-numeric entry such as "abc" gives 10000 ms, while "7500" is used as typed.
            If IsNumeric(Me.CoMsTimeOut.Text) = True Then
                mstimeout = CInt(Me.CoMsTimeOut.Text)
            Else
                mstimeout = 10000
            End If
            ' Enviar fills respuesta by reference, and only a True result puts it into TRespuesta.
            If (SW.Sistema.PuertosSerie.Enviar(Me.CoPuertoSerie.Text, config, datos, Me.ChEsperarRespuesta.Checked, respuesta, mstimeout, True, Me.LInfo, Me.ChRs232.Checked, Nothing)) Then
                Me.TRespuesta.Text = respuesta
            Else
                ' The error message shows the port, the config, the data sent and any partial
                ' reply.
                MsgBox("Error comunicando con " & Me.CoPuertoSerie.Text & " config.:" & config & vbNewLine & "->" & datos & vbNewLine & "<-" & respuesta)
            End If
        Catch Ex As Exception
            MsgBox(Ex.ToString)
        Finally
            ' Clearing LInfo here lets the next send pass the guard above.
            Me.LInfo.Text = ""
            Me.LInfo.Refresh()
        End Try
    End Sub

    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
        Try
            Dim puerto As String = Me.CoPuertoSerie.Text
            If (puerto = "") Then Exit Sub

            ' Unlike sending, the config text is passed with no default, and the Using block
            ' disposes the port right after the modem check.
            Using sp As SW.Sistema.PuertosSerie.PuertoRs232 = New SW.Sistema.PuertosSerie.PuertoRs232(puerto, Me.CoConfig.Text)
                If (sp.EsUnModem() = True) Then
                    Me.LModem.Text = "Es modem"
                Else
                    Me.LModem.Text = "No es modem"
                End If
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCodigoAscii_Click(sender As Object, e As EventArgs) Handles BCodigoAscii.Click
        Try
            If (IsNumeric(Me.TPosicion.Text) = True) Then
                ' An empty reply leaves LAscii unchanged.
                If (Me.TRespuesta.Text <> "") Then
                    Dim p As Integer = CInt(Me.TPosicion.Text)
                    ' Position is 1-based: for reply "OK", position 2 reads "K" and shows 75. Zero
                    ' or a negative number is reported as an incorrect position.
                    If (p < 1) Then
                        Me.LAscii.Text = "Posición incorrecta."
                    ElseIf (p <= Me.TRespuesta.Text.Length) Then
                        Dim caracter As String = Me.TRespuesta.Text.Substring(p - 1, 1)
                        ' Format with an empty pattern shows the plain number.
                        Me.LAscii.Text = Format(Asc(CChar(caracter)), "")
                    Else
                        ' For a two-character reply this reads "must be less than 3".
                        Me.LAscii.Text = "La posición debe ser inferior a " & Format(Me.TRespuesta.Text.Length + 1, "")
                    End If
                End If
            Else
                Me.LAscii.Text = "Posición incorrecta."
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChRs232_CheckedChanged(sender As Object, e As EventArgs) Handles ChRs232.CheckedChanged
        Try
            ' Checking Rs232 hides the timeout controls, but the combo text is still read and
            ' sent.
            Me.LTimeOut.Visible = Not (Me.ChRs232.Checked)
            Me.CoMsTimeOut.Visible = Me.LTimeOut.Visible
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChEsperarRespuesta_CheckedChanged(sender As Object, e As EventArgs) Handles ChEsperarRespuesta.CheckedChanged
        ' The reply box and the code-lookup controls are shown only while a reply is awaited.
        Dim visible As Boolean = Me.ChEsperarRespuesta.Checked
        Me.TRespuesta.Visible = visible
        Me.LPosicion.Visible = visible
        Me.TPosicion.Visible = visible
        Me.BCodigoAscii.Visible = visible
    End Sub
End Class
