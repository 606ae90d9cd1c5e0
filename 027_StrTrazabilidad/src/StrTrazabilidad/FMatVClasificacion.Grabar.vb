Namespace StrTrazabilidad

    ' What the first commit's FMatVClasificacion calls and lacks: saving the grading of the line in
    ' view (classification, age, colour, article, weight and price) and moving to the next one.
    Partial Public Class FMatVClasificacion

        Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
            Try
                If LId.Text = "" OrElse LLinea.Text = "" Then Return
                If TClasificacion.Text = "" Then MsgBox("Indique la clasificación") : Return
                Dim q = _Sesion.Db.SQL
                Dim Sql As String = "UPDATE MV_PartidasLin SET Clasificacion=" & q.PonComillas(TClasificacion.Text) &
                                    ",ClasifInterna=" & q.PonComillas(If(CoClasificacionInternaForzada.Text <> "", CoClasificacionInternaForzada.Text, CoClasificacionInterna.Text)) &
                                    ",CodArticulo=" & q.PonComillas(TArticulo.Text) &
                                    ",PesoBruto=" & q.A_Numero(TPesoBruto.Text.A_Double) & ",Tara=" & q.A_Numero(CoTara.Text.A_Double) &
                                    ",PrecioCompra=" & q.A_Numero(TPrecio.Text.A_Double) &
                                    ",ImporteCompra=" & q.A_Numero(TImporte.Text.A_Double) & ",EsPrecioAlzado=" & If(ChPrecioAlzado.Checked, 1, 0) &
                                    ",Tara1=" & q.A_Numero(CoTara1.Text.A_Double) & ",Tara2=" & q.A_Numero(CoTara2.Text.A_Double) &
                                    ",Bruto1=" & q.A_Numero(TBruto1.Text.A_Double) & ",Bruto2=" & q.A_Numero(TBruto2.Text.A_Double) &
                                    ",FechaClasificacion=" & q.A_Fecha(Now) &
                                    " WHERE Id=" & LId.Text.A_Integer & " AND Linea=" & LLinea.Text.A_Integer
                If _Sesion.Db.EjecutarSql(Sql, False) <= 0 Then Return
                StrT.Doc.MatV.Partidas.ColocarPesos(LId.Text.A_Integer, LLinea.Text.A_Integer)
                _UltimoId = LId.Text : _UltimoOrden = LOrden.Text.A_Integer
                SacarEtiqueta(LId.Text.A_Integer, LLinea.Text.A_Integer)
                ColocaSiguiente()
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

    End Class

End Namespace
