Namespace StrTrazabilidad

    ' What FAlbCEditar calls: the edit permission, the flag of the
    ' filter button placed once in the lines' grid, and the drop-down of the articles that match.
    Partial Friend Class FAlbCEditar

        Private ClarctCreado As Boolean

        Private Function TienePermisosEditar() As Boolean
            Return _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ALBC_EDITAR", True)
        End Function

        ''' <summary>Opens CoCodigo, already filled and placed over the row, so that the article is chosen (CoCodigo_DropDownClosed places it).</summary>
        Private Function MostrarDesplegable(ByVal Fila As Integer) As Boolean
            CoCodigo.Tag = Fila
            CoCodigo.Visible = True
            CoCodigo.BringToFront()
            CoCodigo.Focus()
            CoCodigo.DroppedDown = True
            Return True
        End Function

    End Class

End Namespace
