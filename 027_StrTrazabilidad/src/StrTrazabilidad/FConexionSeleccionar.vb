' A dialog for picking one of the configured connections by its slot number. On load it lists
' slots 0 to 20 of the shared connection table. Accepting reads the selected row's id and stores
' it in the public z_Conexion, then closes with OK. Cancel or Escape closes with Cancel.
Namespace StrTrazabilidad
Public Class FConexionSeleccionar

    ''' <summary>
    ''' Slot index of the chosen connection. It is set only when accept succeeds; otherwise it keeps
    ''' its previous value, which is 0 on a new instance.
    ''' </summary>
    Public z_Conexion As Integer


    Private Sub FConexionSeleccionar_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
                Case Keys.Escape
                    PulsarCancelar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FConexionSeleccionar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            RellenaConexiones()
        Catch ex As Exception
        End Try
    End Sub

    Private Function RellenaConexiones() As Boolean
        Try
            LV.Items.Clear()
            For i As Integer = 0 To 20
                Dim Nombre As String = ModGlobal._ST.Conexiones(i).Nombre
                Dim Servidor As String = ModGlobal._ST.Conexiones(i).Instancia
                Dim BaseDatos As String = ModGlobal._ST.Conexiones(i).BaseDatos
                ' A slot is listed only when both instance and database are filled, even if its
                ' name is empty. The row text is the slot index, which PulsarAceptar parses back,
                ' so slot 3 shows as "3".
                If Servidor <> "" And BaseDatos <> "" Then
                    Dim Item As New ListViewItem
                    Item.Text = i.ToString
                    Item.SubItems.Add(Nombre)
                    Item.SubItems.Add(Servidor)
                    Item.SubItems.Add(BaseDatos)
                    LV.Items.Add(Item)
                End If
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub
    Private Function PulsarCancelar() As Boolean
        Try
            DialogResult = DialogResult.Cancel
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LV, False)
            ' With no selection or a non-numeric id, the dialog stays open and the function
            ' returns its default False.
            If IsNumeric(Id) Then
                z_Conexion = CInt(Id)
                DialogResult = DialogResult.OK
                Close()
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

End Class
End Namespace
