' Writes the grading on screen to the MV_PartidasLin row named by the Id and Linea labels. Only
' once a row is written does it recalculate the row's weights, remember the last Id and order,
' print the label and bring up the next carcass, so a failed save leaves the same carcass on
' screen.
Namespace StrTrazabilidad

    ' What FMatVClasificacion calls: saving the grading of the line in
    ' view (classification, age, colour, article, weight and price) and moving to the next one.
    Partial Public Class FMatVClasificacion

        Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
            Try
                If LId.Text = "" OrElse LLinea.Text = "" Then Return
                If TClasificacion.Text = "" Then MsgBox("Indique la clasificación") : Return
                ' The placeholders are numbered, not ordered: Id and Linea are {13} and {14}, and
                ' the age-class fields are {15} and {16}, so Valores must keep that index order
                ' rather than the order of the SQL text.
                Dim Sql As String = "UPDATE MV_PartidasLin SET Clasificacion={0},ClasifInterna={1},CodArticulo={2},PesoBruto={3},Tara={4}," &
                                    "PrecioCompra={5},ImporteCompra={6},EsPrecioAlzado={7},Tara1={8},Tara2={9},Bruto1={10},Bruto2={11}," &
                                    "FechaClasificacion={12},ClasifEdad={15},LinClasifEdad={16} WHERE Id={13} AND Linea={14}"
                ' The age combo holds "line-code" text. For "3-X", ClasifEdad gets "X" and
                ' LinClasifEdad gets 3, the leading number Val reads; an empty combo writes "" and
                ' 0. A forced internal class takes the place of the computed one.
                Dim Valores() As Object = {TClasificacion.Text, If(CoClasificacionInternaForzada.Text <> "", CoClasificacionInternaForzada.Text, CoClasificacionInterna.Text),
                                           TArticulo.Text, TPesoBruto.Text.A_Double, CoTara.Text.A_Double, TPrecio.Text.A_Double, TImporte.Text.A_Double,
                                           If(ChPrecioAlzado.Checked, 1, 0), CoTara1.Text.A_Double, CoTara2.Text.A_Double, TBruto1.Text.A_Double,
                                           TBruto2.Text.A_Double, Now, LId.Text.A_Integer, LLinea.Text.A_Integer,
                                           If(CoEdad.Text.Contains("-"), CoEdad.Text.Substring(CoEdad.Text.IndexOf("-") + 1), ""), CInt(Val(CoEdad.Text))}
                If _Sesion.Db.EjecutarSqlParametros(Sql, Valores, False) <= 0 Then Return
                StrT.Doc.MatV.Partidas.ColocarPesos(LId.Text.A_Integer, LLinea.Text.A_Integer)
                _UltimoId = LId.Text : _UltimoOrden = LOrden.Text.A_Integer
                SacarEtiqueta(LId.Text.A_Integer, LLinea.Text.A_Integer)
                ' Solicitar nº de la canal a clasificar: the next carcass is the one whose number is given.
                If SolicitarCanalMenuItem.Checked Then TSB_TasarDeNuevo_Click(Nothing, Nothing) Else ColocaSiguiente()
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

    End Class

End Namespace
