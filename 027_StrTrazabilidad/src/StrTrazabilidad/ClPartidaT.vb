' Shows the FPartidaEditar dialog and returns its CodigoPartida when confirmed with OK, or an
' empty string otherwise.
Namespace StrTrazabilidad

'''<resumen>
''' Gestión de Partidas
'''</resumen>
Public Class ClPartidaT

  Public Shared Function Nueva() As String
    Try
      Dim Formu As New FPartidaEditar
      If Formu.ShowDialog() = DialogResult.OK Then
        Return Formu.CodigoPartida
      End If
      Return ""
    Catch ex As Exception
      ' An error is shown to the user and yields an empty string, the same result as cancelling
      ' the dialog.
      SW.Util.MostrarError(ex, "")
      Return ""
    End Try
  End Function

End Class
End Namespace
