' Takes tab-separated lines pasted into a text box and turns each one into a portfolio maturity
' record in Nexus. For each line it resolves the party code, exports that party through ClNexus,
' and then creates the record with StrNax.CarteraNuevo. Nothing is processed unless the NAX
' connection opens first. Once the summary dialog closes, the failed lines are written back into
' the text box so they can be corrected and retried. A second button runs search-and-replace over
' the pasted text.
Imports System.Windows.Forms

Namespace StrTrazabilidad
Public Class FNexusCartera
    ''' <summary>
    ''' Genera vencimientos en cartera en Nexus a partir de los datos pegados en la lista
    ''' </summary>
    Private Sub BGenerar_Click(sender As Object, e As EventArgs) Handles BGenerar.Click
        Try
            Dim lm As New SW.FListaMensajes

            'Recupero los datos del textbox
            Dim datos As String = Me.TDatos.Text

            'Variable para guardar los datos con error
            Dim datosKO As String = ""
            If datos = "" Then
                lm.NuevaLinea("No hay datos")
            Else
                ' Converting CRLF to LF lets a split on Chr(10) break the lines cleanly, so no
                ' carriage return is left stuck to the last column.
                datos = datos.Replace(vbCrLf, vbLf)
                Dim nLineas As Integer = 0
                Dim nErr As Integer = 0
                Dim empresa As String = _ST.Empresa.NexusEmpresa
                Dim hinforme As System.Windows.Forms.Label = Nothing
                If ClNexus.ConectarNax(False, hinforme) Then
                    For Each l As String In datos.Split(Chr(10))
                        ' The trimmed copy is used only to skip blank lines. The columns are split
                        ' from the untrimmed line, so surrounding spaces stay inside the fields.
                        Dim lt As String = l.Trim()
                        If lt <> "" Then

                            ' Fecha factura, CodTercero, CodMoneda,TipoContable, Serie, Número, EsCompra (0-1),DocPago,Referencia, Fecha vencimiento, Importe, Banco,
                            Dim columnas As String() = l.Split(Chr(9))
                            ' An upper bound of 11 means exactly twelve tab-separated fields. A
                            ' line with eleven or thirteen fields is rejected as incorrect.
                            If columnas.GetUpperBound(0) = 11 Then
                                Dim esCompra As Boolean = CBool(columnas(6))
                                Dim codTercero As String = columnas(1)
                                ' A code that is not exactly six digits, such as "AB12", is
                                ' treated as a zone qualification and looked up. If the query
                                ' returns nothing, the original code is kept and the export is
                                ' still attempted with it.
                                If codTercero.Length <> 6 OrElse Not IsNumeric(codTercero) Then
                                    Dim sqlT As String = "SELECT COD_TERCERO FROM " + _ST.Core.Empresa.TablaTerceros + " WHERE CALIF_ZONA=" + _Sesion.Db.SQL.PonComillas(codTercero) + " AND CALIF_TERCERO=COD_TERCERO"
                                    Dim dcod As String = _Sesion.Db.DimeValorCampo(sqlT)
                                    If dcod <> "" Then
                                        codTercero = dcod
                                    End If
                                End If

                                Dim nexusTercero As String = ""
                                ' nexusTercero starts empty, is passed to ExportarTercero, and is
                                ' then used as the party code for the new record.
                                If ClNexus.ExportarTercero("", codTercero, esCompra, lm, , nexusTercero) Then
                                    ' Column 0 is described as the invoice date in the column
                                    ' layout above, and it is passed as the first argument to
                                    ' CarteraNuevo.
                                    Dim codContable As String = columnas(0)
                                    Dim codmoneda As String = columnas(2)
                                    Dim tipoContable As String = columnas(3)
                                    Dim serieTrazabilidad As String = columnas(4)
                                    Dim numTrazabilidad As String = columnas(5)
                                    Dim docPago As String = columnas(7)
                                    Dim referenciaCarF As String = columnas(8)
                                    Dim fvto As String = columnas(9)
                                    Dim importe As Double = columnas(10).A_Double
                                    Dim bancoNexus As String = columnas(11)
                                    ' The returned identifier is checked only against zero, which
                                    ' is treated as failure. Any other value counts as generated.
                                    Dim idrem As Decimal = StrNax.CarteraNuevo(codContable, nexusTercero, codmoneda, serieTrazabilidad, numTrazabilidad, esCompra, docPago, referenciaCarF, fvto, importe, tipoContable, 0, bancoNexus)
                                    If idrem = 0 Then
                                        nErr += 1
                                        lm.NuevaLinea("-Error generando: " + l)
                                        ' Each failed line is prefixed with a line break, so the
                                        ' retained text starts with an empty line. The empty line
                                        ' is skipped on the next run.
                                        datosKO += vbCrLf + l
                                    Else
                                        nLineas += 1
                                    End If
                                Else
                                    nErr += 1
                                    lm.NuevaLinea("-Error exportando tercero: " + codTercero)
                                    datosKO += vbCrLf + l
                                End If
                            Else
                                nErr += 1
                                lm.NuevaLinea("-Línea incorrecta: " + l)
                                datosKO += vbCrLf + l
                            End If
                        End If
                    Next
                    ' Counts are reported only when the connection succeeded. A failed connection
                    ' leaves just the error message.
                    lm.NuevaLinea(CStr(nLineas) + " registros generados correctamente")
                    If nErr > 0 Then
                        lm.NuevaLinea(CStr(nErr) + " fallos **********")
                    End If
                Else
                    lm.NuevaLinea("Error iniciando NAX")
                End If
            End If

            ' After the modal dialog closes, the text box holds only lines that were processed and
            ' failed. It ends up empty when every line succeeded or no line was processed.
            lm.ShowDialog()
            ' En caso de error de alguna línea, la guardo en el textbox
            Me.TDatos.Text = datosKO

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub TDatos_TextChanged(sender As Object, e As EventArgs) Handles TDatos.TextChanged

    End Sub


    ''' <summary>
    ''' Buscar/reemplazar
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim t1 As String = InputBox("Texto origen")
            If t1 <> "" Then
                Dim t2 As String = InputBox("Texto final")
                ' The replacement text may be empty, in which case every occurrence of the source
                ' text is deleted.
                Dim ret As MsgBoxResult = MsgBox("¿Reemplazar '" + t1 + "' por '" + t2 + "'", MsgBoxStyle.YesNo)
                If ret = MsgBoxResult.Yes Then
                    ' String.Replace is case-sensitive and replaces all occurrences at once.
                    Me.TDatos.Text = Me.TDatos.Text.Replace(t1, t2)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
