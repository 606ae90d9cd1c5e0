' Deletes production elements one at a time by ID, typed or scanned into TId. The constructor
' stores the core object, and both the Load handler and BorrarPesada depend on it. Load copies two
' configuration flags into the checkboxes. Pressing Enter in TId calls BorrarPesada, which may
' strip an SSCC prefix, deletes the element using the current checkbox states, and updates the
' counter, history list and status label.
Imports SW.Util
Imports StrExtensiones.Extensiones

Public Class FrmOpElementosBorrar
    ''' <summary>
    ''' Set only by the constructor; it supplies configuration parameters and the element deletion
    ''' call.
    ''' </summary>
    Dim _core As __Core

    Public Sub New(core_ As __Core)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()


        _core = core_
        'Agregué cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub BCerrar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BCerrar.Click
        Me.Close()

    End Sub


    Private Sub FrmOpElementosBorrar_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Try
            ' Returns the cursor to the ID box whenever the form is reactivated, so scanning can
            ' resume; focus errors are ignored.
            TId.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmOpElementosBorrar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' If reading either parameter fails, the error is shown and the checkboxes keep their
            ' designer defaults.
            ChActAlbC.Checked = _core.ParametroConfiguracion("BorrarElemActAlbC").A_Boolean
            ChActAlbV.Checked = _core.ParametroConfiguracion("BorrarElemActAlbV").A_Boolean
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TId_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TId.Enter
        Try
            TId.SelectAll()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode

                Case System.Windows.Forms.Keys.Enter
                    ' The box is cleared only on success; on failure the rejected ID stays
                    ' selected, so the next scan overwrites it.
                    If BorrarPesada(TId.Text) Then
                        TId.Text = ""
                    End If

                    TId.Focus()
                    TId.SelectAll()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Function BorrarPesada(ByVal IdTexto As String) As Boolean
        Try
            'quita sscc
            Dim idSinSscc As String = IdTexto
            ' Stripping needs all three conditions; the two Substring calls drop 20 characters in
            ' total, so a 26-character "00…" ID keeps its last 6 and a 20-character one becomes
            ' empty.
            If Len(idSinSscc) >= 20 Then
                If idSinSscc.Substring(0, 2) = "00" Then
                    If _core.ParametroConfiguracion("AlbVExpCajasSSCCEnId").A_Integer <> 0 Then
                        idSinSscc = idSinSscc.Substring(7)
                        idSinSscc = idSinSscc.Substring(13)
                    End If
                End If
            End If

            Dim respError As String = ""
            ' The checkbox states at the moment Enter is pressed decide which delivery notes are
            ' updated. respError is shown after the ID when the delete fails.
            If _core.Empresa.ProduccionElementos.BorrarElemento(idSinSscc, False, respError, False, ChActAlbC.Checked, ChActAlbV.Checked, True, "") Then
                ' Parses the label as an integer and increments it, for example "4" becomes "5";
                ' messages show the ID as entered, not the stripped one.
                LCont.Text = Format(LCont.Text.A_Integer + 1)
                LId.Items.Add("Borrado " & IdTexto)
                LId.SelectedIndex = LId.Items.Count - 1
                LInfo.ForeColor = Color.Green
                LInfo.Text = "BORRADO " & IdTexto
                Return True
            Else
                LInfo.ForeColor = Color.Red
                LInfo.Text = "No se borró " & IdTexto & ": " & respError
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TId_TextChanged(sender As Object, e As EventArgs) Handles TId.TextChanged

    End Sub
End Class
