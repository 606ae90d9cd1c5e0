' Loads the batch keyed by z_Id into the lot form, saves the edited header back in two updates,
' and looks up a broker's third party from a sanitary registration number. RellenaPartida and
' PulsarGrabar both work on the same MV_Partidas row, so z_Id must be set before either is called.
' PulsarGrabar returns True only after its main update writes a row.
Namespace StrTrazabilidad

    ' What FMatVPartida calls: the batch z_Id read into the form, its
    ' header saved, and the broker found by his farm code.
    Partial Public Class FMatVPartida

        Private Function RellenaPartida() As Boolean
            Try
                Dim dt As DataTable = _Sesion.Db.DataTable("SELECT * FROM MV_Partidas WHERE Id=" & z_Id, Nothing, "Table", False)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
                Dim r As DataRow = dt.Rows(0)
                ' A column missing from the table reads as "", so the form fills the same way
                ' whatever columns MV_Partidas has.
                Dim v = Function(c As String) If(dt.Columns.Contains(c), r(c).ToString, "")
                TEmpresa.Text = v("Empresa") : TDelega.Text = v("Delegacion") : TEjercicio.Text = v("Ejercicio")
                TId.Text = z_Id.ToString : TSerie.Text = v("Serie") : TNumero.Text = v("Numero")
                TTercero.Text = v("CodTercero") : TCentro.Text = v("CodCentro") : LTipoTercero.Text = v("TipoTercero")
                LTercero.Text = _ST.Core.Empresa.Terceros.DimeNombre(TTercero.Text)
                ' An empty or unparseable date leaves TFecha as it was.
                If IsDate(v("Fecha")) Then TFecha.Text = Format(CDate(v("Fecha")), "d")
                TGuia.Text = v("Guia") : TExplotacion.Text = v("Explotacion") : TObservacion.Text = v("Observacion")
                ' The index follows the order of CoEstado's items, so "E" selects the second item;
                ' any other state gives -1 and clears the selection.
                CoEstado.SelectedIndex = Array.IndexOf({"P", "E", "D"}, v("Estado"))
                ChGenerarCompraAnimales.Checked = SL.__DB.__A_Boolean(v("RealizarCompra")) : ChMaquila.Checked = SL.__DB.__A_Boolean(v("EsMaquila"))
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        Private Function PulsarGrabar() As Boolean
            Try
                If TTercero.Text = "" Then MsgBox("Indique el tercero") : Return False
                Dim q = _Sesion.Db.SQL
                ' Fecha is written only when TFecha parses as a date; otherwise the stored date is
                ' kept.
                Dim Sql As String = "UPDATE MV_Partidas SET CodTercero=" & q.PonComillas(TTercero.Text) &
                    ",CodCentro=" & q.PonComillas(TCentro.Text) & ",TipoTercero=" & q.PonComillas(LTipoTercero.Text) &
                    ",Guia=" & q.PonComillas(TGuia.Text) & ",Explotacion=" & q.PonComillas(TExplotacion.Text) &
                    ",Observacion=" & q.PonComillas(TObservacion.Text) &
                    If(IsDate(TFecha.Text), ",Fecha=" & q.A_Fecha(CDate(TFecha.Text)), "") &
                    " WHERE Id=" & z_Id
                ' When no row is updated, the flags update below is not run, and TSB_Grabar_Click
                ' then does not reload the card.
                If _Sesion.Db.EjecutarSql(Sql, False) <= 0 Then MsgBox("Error grabando la partida") : Return False
                ' The "Compra" and "Maquila" boxes: the purchase and maquila settlements read them.
                _Sesion.Db.EjecutarSqlParametros("UPDATE MV_Partidas SET RealizarCompra={0},EsMaquila={1} WHERE Id={2}", {ChGenerarCompraAnimales.Checked, ChMaquila.Checked, z_Id}, False)
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>Puts in TExplotacionComisionista the third party whose farm code (N_REG_SANITARIO of a centre) was typed there.</summary>
        Private Sub BuscarComisionista()
            If TExplotacionComisionista.Text = "" Then Return
            ' The typed farm code is matched against the centres table; no match comes back as an
            ' empty result.
            Dim t As String = _Sesion.Db.DimeValorCampo("SELECT COD_TERCERO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE N_REG_SANITARIO=" & _Sesion.Db.SQL.PonComillas(TExplotacionComisionista.Text))
            ' The box keeps the typed farm code; the found third party's code and name go only
            ' into its tooltip.
            If t = "" Then MsgBox("No se encontró la explotación " & TExplotacionComisionista.Text) Else ToolTip1.SetToolTip(TExplotacionComisionista, t & " " & _ST.Core.Empresa.Terceros.DimeNombre(t))
        End Sub

    End Class

End Namespace
