' Menu handlers on this form act on partida lines picked in the grid. Each price handler finds a
' line by its Id and Linea values, hands the work to MatV.Partidas.Lineas, and counts successes
' and failures in an FListaMensajes dialog. Two buttons open a calendar for the date range fields,
' and the master screen opens only for administrators. Errors raised in a handler go to
' MostrarError.
Imports SW
Imports SW.Util
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FMatVRomaneo
    Inherits System.Windows.Forms.Form

    Private Sub AplicarArticuloCompraMenuItem_Click(sender As Object, e As EventArgs) Handles AplicarArticuloCompraMenuItem.Click
        Try
            Dim tb = _StrGrid.Seleccion
            If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                DarMensaje("No hay seleccion")
                Exit Sub
            End If

            ' Runs once before the loop rather than once for each selected line.
            _ST.Core.Empresa.MatV.Partidas.Lineas.CalcularMesesDias()


            Dim la As New FListaMensajes
            ' ra counts lines the event reported as updated and na counts those it did not; both
            ' start at zero.
            Dim ra%, na%
            For Each R As DataRow In tb.Rows
                ' Actualizar producto de factura si es diferente que el de compra
                Dim rIdPartida% = _ST.Core.dbE.A_Integer(R("Id"))
                Dim rLinea% = _ST.Core.dbE.A_Integer(R("Linea"))
                ' The Boolean returned by LanzarEvento decides which counter goes up.
                If _ST.Core.Empresa.MatV.Partidas.Lineas.LanzarEvento(rIdPartida, rLinea, "CalcularCodArtFact") Then
                    ra += 1
                Else
                    na += 1
                End If
            Next

            la.NuevaLinea(ra & " registros actualizados")
            If na > 0 Then
                la.NuevaLinea(na & " registros que no pudieron ser actualizados")
            End If
            la.ShowDialog()
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub IncrementarPrecioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncrementarPrecioToolStripMenuItem.Click
        Try
            Dim t As DataTable = _StrGrid.Seleccion
            If t Is Nothing OrElse t.Rows.Count = 0 Then
                DarMensaje("No hay seleccion")
                Exit Sub
            End If

            Dim ri As String = ""
            If StrInputBox("Incremento de precio", ri, True, False, , , , True) Then
                ' The typed value is added as an absolute amount, not a percentage. For example,
                ' 12.50 with an input of 1.5 becomes 14.00, and a negative input lowers the price.
                Dim ir As Decimal = ri.A_Decimal

                Dim la As New FListaMensajes
                Dim ra%, na%
                For Each rr As DataRow In t.Rows
                    Dim ri2% = _ST.Core.dbE.A_Integer(rr("Id"))
                    Dim rl% = _ST.Core.dbE.A_Integer(rr("Linea"))
                    ' ValorCampo finds the line by a text key made of Id and Linea with a comma
                    ' between them, for example "57,3".
                    Dim rp As Decimal = _ST.Core.dbE.A_Decimal(_ST.Core.Empresa.MatV.Partidas.Lineas.ValorCampo(ri2 & "," & rl, "PrecioCompra"))
                    ' A line with a purchase price of zero is skipped and counted as not updated,
                    ' so an unpriced line never ends up priced at just the increment.
                    If rp = 0 Then
                        la.NuevaLinea("El precio era cero. No lo imcremento. Id: " & ri2 & " -- " & rl)
                        na = na + 1
                    Else
                        rp = rp + ir
                        ' The message list is passed in, so ActualizarPrecio can add its own lines
                        ' before the totals are written.
                        If _ST.Core.Empresa.MatV.Partidas.Lineas.ActualizarPrecio(ri2, rl, rp, la) Then
                            ra += 1
                        Else
                            na += 1
                        End If
                    End If

                Next

                la.NuevaLinea(ra & " registros actualizados")
                If na > 0 Then
                    la.NuevaLinea(na & " registros que no pudieron ser actualizados")
                End If
                la.ShowDialog()
            Else
                DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    Private Sub BPartidaDesde_Click(sender As Object, e As EventArgs) Handles BPartidaDesde.Click
        MostrarCalendario(TPartidaDesde)
    End Sub

    Private Sub BPartidaHasta_Click(sender As Object, e As EventArgs) Handles BPartidaHasta.Click
        MostrarCalendario(TPartidaHasta)
    End Sub

    Private Sub ActualAnalizarPrecioMenuItem_Click(sender As Object, e As EventArgs) Handles ActualAnalizarPrecioMenuItem.Click
        Try

            Dim oRp As DataRow = Nothing
            Dim ri$ = StrT.Datos.Grid.Actual(_StrGrid, oRp)
            ' Returns without any message when there is no current row or its key is not numeric.
            If ri = "" OrElse Not IsNumeric(ri) Then Exit Sub
            Dim id% = ri.A_Integer
            Dim lc% = _Sesion.Db.A_Integer(oRp("Linea"))
            ' arreglar líneas viejas
            Dim rSql$
            ' Runs every time this item is used, before any prompt. It sets VACUNO on every line
            ' in the table with a NULL classification, not only the current line.
            rSql = "UPDATE MV_PARTIDASLIN SET TIPOCLASIFICACION='VACUNO' WHERE TIPOCLASIFICACION IS NULL"
            _Sesion.Db.EjecutarSql(rSql)

            Dim rd As Date
            Dim rb As Boolean

            If MsgBox("¿Desea usar la fecha de la partida?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                rb = True
            Else
                Dim t = ""
                If StrInputBox("Fecha de cálculo", t, False, True, , , , False) Then
                    ' The text is converted to Date implicitly, so input that is not a date throws
                    ' and ends in MostrarError.
                    rd = t
                Else
                    Exit Sub
                End If
            End If

            Dim rp As DataRow = _ST.Core.Empresa.MatV.Partidas.Lineas.DataRow(id & "," & lc)
            If rb Then
                rd = _ST.Core.Empresa.MatV.Partidas.DimeFechaPartida(id)
                ' If the partida has no date, the handler stops without updating anything or
                ' showing the dialog.
                If rd = Nothing Then
                    Exit Sub
                End If
            End If



            Dim la As New FListaMensajes
            Dim ra%, na%

            ' Only one line is processed, so ra and na each end at 0 or 1.
            If _ST.Core.Empresa.MatV.Partidas.Lineas.ActualizarPrecio(rp, rd, 0, la, True) Then
                ra += 1
            Else
                na += 1
            End If

            la.NuevaLinea(ra & " registros actualizados")
            If na > 0 Then
                la.NuevaLinea("El precio no se ha actualizado")
            End If
            la.ShowDialog()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub MaestroDeLíneasDePartidasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MaestroDeLíneasDePartidasMenuItem.Click
        Try
            ' For a non-administrator nothing happens and no message is shown.
            If _ST.Core.Sistema.EsAdministrador Then _ST.Core.Empresa.MatV.Partidas.Lineas.WinPantallaMaestro()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
