''' <summary>
''' Collects a list of unique scanned IDs and returns them to the caller through the public Ids
''' array. Pressing Enter in TId adds its text to Lista, clears the box and updates the LUd count.
''' F3 or BAceptar copies Lista into Ids and closes with OK, but refuses an empty list. Escape or
''' BCancelar sets Ids to Nothing and closes with Cancel, so callers should check DialogResult
''' before reading Ids.
''' </summary>
Public Class FrmOpIds
    Private _Ev As SW.Form.__Eventos

    ''' <summary>
    ''' Keeps Lista's order, so scanning "A" then "B" gives {"A","B"}.
    ''' </summary>
    Public Ids() As String

    Private Sub FrmOpIds_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
                Case Keys.Escape : PulsarCancelar()

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmOpIds_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _Ev = New SW.Form.__Eventos
            _Ev.Enter_SelectAll(Me)

            LUd.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub

    Private Function PulsarCancelar() As Boolean
        Try
            Ids = Nothing
            DialogResult = DialogResult.Cancel
            Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try
            If Me.Lista.Items.Count = 0 Then
                SW.Util.DarMensaje("No ha escaneado ningún ID") : Return False
            End If

            ' Sized to exactly the item count so CopyTo fills every slot with no trailing Nothing.
            ReDim Ids(0 To Lista.Items.Count - 1)

            Lista.Items.CopyTo(Ids, 0)

            DialogResult = DialogResult.OK
            Close()

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    Dim sTId = TId.Text
                    ' An empty Enter leaves the list untouched, though the count label below is
                    ' still refreshed.
                    If sTId <> "" Then
                        Dim Ya As Boolean = False
                        ' A duplicate is warned about and not added, but TId is still cleared, so
                        ' the user can scan the next ID.
                        For Each I In Lista.Items
                            If CStr(I) = sTId Then
                                Ya = True
                                SW.Util.DarMensaje("Ya estaba")
                                Exit For
                            End If
                        Next
                        If Ya = False Then
                            Lista.Items.Add(sTId)
                            Lista.SelectedIndex = Me.Lista.Items.Count - 1
                        End If
                        TId.Text = ""
                    End If

                    ' Runs on every Enter, including empty or duplicate input.
                    LUd.Text = Lista.Items.Count.ToString

            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
