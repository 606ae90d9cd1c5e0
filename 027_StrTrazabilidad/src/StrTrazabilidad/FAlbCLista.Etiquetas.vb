Namespace StrTrazabilidad
Partial Friend Class FAlbCLista

    ' The company filter, locked to the connected company, is unlocked by a double-click on its
    ' label, as FRecepcionar's delegation label unlocks its box; not while AlbVFijarDelegacion
    ' fixes the delegation (Load then locks both).
    Private Sub LEmpresa_DoubleClick(sender As Object, e As EventArgs) Handles LEmpresa.DoubleClick
        If TDelega.Enabled Then TEmpresa.Enabled = True
    End Sub

    ' A click on the status line shows the active filters in words (DimeInfo).
    Private Sub LInfo_MouseDown(sender As Object, e As MouseEventArgs) Handles LInfo.MouseDown
        Dim s As String = DimeInfo()
        If s <> "" Then MsgBox(s, MsgBoxStyle.Information, Text)
    End Sub

End Class
End Namespace
