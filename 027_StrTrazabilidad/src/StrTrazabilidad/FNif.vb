' Dialog form where the user picks a document type (CIF or DNI), types a code, and sees it
' completed and checked as they type. Callers may preset z_Tipo and z_Codigo before showing it.
' Load uses them to preselect the type and fill the text box. Any edit recomputes LCif (the
' resulting code) and LInfo (a message). Accepting writes the chosen type and LCif back into those
' fields and closes with OK.
Imports SW.Util

Namespace StrTrazabilidad
Public Class FNif
    ''' <summary>
    ''' Both fields are inputs before the form loads and outputs after an OK close.
    ''' </summary>
    Public z_Tipo, z_Codigo As String

    ''' <summary>
    ''' F3 works as a shortcut for accepting. Any exception here is swallowed silently.
    ''' </summary>
    Private Sub FNif_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FNif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CoDoc.Items.Add("CIF")
            CoDoc.Items.Add("DNI")
            CoDoc.SelectedIndex = 0
            ' The type is set before the text on purpose. Filling TCif fires TextChanged, so the
            ' calculation runs with the correct type already selected.
            Select Case z_Tipo
                Case "DNI" : CoDoc.SelectedIndex = 1
            End Select
            If z_Codigo <> "" Then TCif.Text = z_Codigo
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub
    Private Function PulsarAceptar() As Boolean
        Try
            z_Tipo = CoDoc.Text
            ' The stored code is LCif, not what was typed. If the input did not produce a result,
            ' LCif is empty and z_Codigo becomes "".
            z_Codigo = LCif.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Runs on both text and type changes, so switching the type re-evaluates the same input.
    ''' </summary>
    Private Sub TCif_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCif.TextChanged, CoDoc.SelectedIndexChanged
        Try
            Select Case CoDoc.SelectedIndex
                Case 0 ' CIF
                    CalcularCif()
                Case 1 ' DNI
                    CalcularDni()
            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Function CalcularDni() As Boolean
        Try
            Dim dC, Lc As String, ninumero As Long
            LCif.Text = ""
            LInfo.Text = ""
            Lc = TCif.Text
            If Lc <> "" Then
                ninumero = 0 : dC = ""
                If IsNumeric(Lc) Then
                    ninumero = CLng(Lc)
                Else
                    ' A non-numeric entry is retried without its last character, e.g. "1234567X"
                    ' becomes "1234567".
                    Lc = Lc.Substring(0, Lc.Length - 1)
                    If IsNumeric(Lc) Then
                        ninumero = CLng(Lc)
                    Else
                        dC = "NIF INCORRECTO"
                    End If
                End If
                ' The Long converts to Boolean, so a zero or unparsed number shows no code.
                If ninumero Then
                    Lc = ninumero.ToString
                    ' Pads only one digit: "1234567" becomes "01234567" before the control
                    ' character is appended.
                    If Lc.Length = 7 Then Lc = "0" & Lc
                    Lc = Lc & DimeDC_Nif(ninumero)
                    LCif.Text = Lc
                End If
                LInfo.Text = dC
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Function CalcularCif() As Boolean
        Try
            Dim Lc, N, dC As String
            LCif.Text = ""
            LInfo.Text = ""
            Lc = TCif.Text
            If Lc <> "" Then
                N = CIF_Arregla(Lc)
                dC = CIF_DimeDC(Lc, True)
                ' The rebuilt value replaces the input only when a control character came back and
                ' the adjusted code has exactly 8 characters.
                If dC <> "" And N.Length = 8 Then Lc = N & dC
                ' Only a code that passes validation reaches LCif. Otherwise LCif stays empty.
                If CIF_EsCorrecto(Lc) Then
                    N = "El CIF:" & Lc & " es correcto"
                    LCif.Text = Lc
                Else
                    N = "El CIF:" & Lc & " NO es correcto"
                End If
                If dC <> "" Then N = N & vbCrLf & "El DC es " & dC
                LInfo.Text = N
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
