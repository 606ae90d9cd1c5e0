Namespace StrTrazabilidad

    Partial Public Class FMatVPartidas

        ''' <summary>
        ''' The lots list's start and toolbar, which the first commit joins to nothing: the lots in
        ''' the date and third-party filters with their animals, a new lot through the lot card, the
        ''' lot in focus opened in it.
        ''' </summary>
        Private Sub FMatVPartidas_Load(sender As Object, e As EventArgs) Handles Me.Load
            _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_MatV_Partidas")
            RellenaLista()
            _FormCargado = True
        End Sub

        Private Function RellenaLista() As Boolean
            Try
                Dim q = _Sesion.Db.SQL
                Dim Sql As String = "SELECT C.Id,C.Serie,C.Numero,C.Fecha,C.CodTercero,C.Guia,C.Explotacion,C.Estado," &
                    "(SELECT COUNT(*) FROM MV_PartidasLin L WHERE L.Id=C.Id) AS Animales FROM MV_Partidas C WHERE C.FechaAnulacion IS NULL"
                Sql &= q.CondicionFechas("C.Fecha", TFechaDesde.Text, TFechaHasta.Text)
                If TTercero.Text <> "" Then Sql &= " AND C.CodTercero=" & q.PonComillas(TTercero.Text)
                _StrGrid.RellenaLista(Sql & " ORDER BY C.Id")
                LNRegistros.Text = _StrGrid.GridV.RowCount.ToString
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
            RellenaLista()
        End Sub

        Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
            StrT.Doc.MatV.Partidas.PantallaNuevaPartida()
            RellenaLista()
        End Sub

        Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click
            Dim dr As DataRow = _StrGrid.FilaActual
            If dr Is Nothing Then Return
            StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(dr("Id")))
            RellenaLista()
        End Sub

        Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
            Close()
        End Sub

    End Class

End Namespace
