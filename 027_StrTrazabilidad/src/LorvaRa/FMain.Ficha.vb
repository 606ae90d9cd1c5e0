Namespace LorvaRa

    ' The user's record sheet (parameter FichaUsuario, built by the session) shown in the main
    ' window when it first activates; nothing when the parameter is unset.
    Partial Public Class FMain

        Private Sub FMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
            Try
                If _FormCargado Then Return
                _FormCargado = True
                If _Sesion.FichaUsuario IsNot Nothing Then _FichaUsuarioContenedor = New ClFichaContenedor(Me, _Sesion.FichaUsuario)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

    End Class

End Namespace
