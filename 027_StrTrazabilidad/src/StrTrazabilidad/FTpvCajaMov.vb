' Lists every row of TB_CAJAS with its current balance and offers actions on the selected caja: a
' guided regularization that records a balancing movement, a consultation form, a transfer form
' and a raw view of the table. The list is rebuilt whenever the form is activated, so balances
' reload after any modal dialog opened from here closes. Each handler shows errors through
' SW.Util.MostrarError instead of letting them escape.
Imports SW.Form.Control
Imports StrExtensiones

Namespace StrTrazabilidad
    Public Class FTpvCajaMov

        Private Sub FTpvCajaMov_Activated(sender As Object, e As EventArgs) Handles Me.Activated
            Try
                RellenaLV()
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Clears LV, then adds one item per caja with code, description and the DimeSaldo balance
        ''' in the company currency format. It returns True on success or when there are no rows;
        ''' after a caught exception it falls through and returns the default False.
        ''' </summary>
        Private Function RellenaLV() As Boolean

            Try
                LV.Items.Clear()

                Dim sSql As String = "SELECT COD_CAJA,DESCRIPCION FROM TB_CAJAS ORDER BY COD_CAJA"
                Dim dt As DataTable = _Sesion.Db.DataTable(sSql)
                ' A null or empty result leaves the list empty rather than showing old rows.
                If dt Is Nothing Then Return True
                If dt.Rows.Count = 0 Then Return True

                For Each dr As DataRow In dt.Rows
                    Dim sCaja = dr(0).ToString
                    Dim lvi As New ListViewItem(sCaja)
                    lvi.SubItems.Add(dr(1).ToString)
                    Dim nSaldo As Double = StrT.Doc.Fra.Caja.DimeSaldo(sCaja)
                    lvi.SubItems.Add(Format(nSaldo, _ST.Core.Empresa.FormatoMoneda))
                    LV.Items.Add(lvi)
                Next

                Return True

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try

        End Function

        Private Sub BRegularizacion_Click(sender As Object, e As EventArgs) Handles BRegularizacion.Click
            Try

                Dim sCaja As String = SeleccionId(LV)
                ' An empty id is taken to mean no caja is selected.
                If sCaja = "" Then
                    SW.Util.DarMensaje("CAJA????")
                    Exit Sub
                End If

                If MsgBox("OJO " & _ST.Usuario & ": ASEGURATE DE QUE " _
                & "ES NECESARIO REGULARIZAR. AVERIGUA EL MOTIVO DEL DESCUADRE DE LA CAJA " & sCaja _
                & vbCrLf & vbCrLf & "¿ESTAS SEGURO DE QUERER CONTINUAR?" _
                , vbYesNo) <> vbYes Then
                    SW.Util.DarMensaje("Cancelado")
                    Exit Sub
                End If

                ' InputBox returns an empty string both on Cancel and on an empty entry, so both
                ' cancel the operation.
                Dim sTexto = InputBox("Dime el saldo real de la caja " & sCaja)
                If sTexto = "" Then
                    SW.Util.DarMensaje("CANCELADO")
                    Exit Sub
                End If

                Dim nSaldo As Double = sTexto.A_Double
                ' Compares against the balance formatted as shown in the list, not the stored
                ' value, so it only matches as closely as the currency format shows.
                Dim nSaldoActual As Double = Format(StrT.Doc.Fra.Caja.DimeSaldo(sCaja), _ST.Core.Empresa.FormatoMoneda).A_Double
                ' Example: a shown balance of 105.00 and a counted 100 give 5, and the movement is
                ' later registered with -5, the amount that takes 105 to 100.
                Dim nDiferencia As Double = nSaldoActual - nSaldo ' + = debemos dinero ; - = nos deben dinero
                ' This is exact equality, so a typed amount with more decimals than the currency
                ' format shows will not match.
                If nDiferencia = 0 Then
                    MsgBox("LA CAJA ESTABA OK")
                    Exit Sub
                End If

                If MsgBox("Existe un desfase de " & nDiferencia & vbLf & "¿ESTAS SEGURO DE QUERER CONTINUAR?" _
                , vbYesNo) <> vbYes Then
                    SW.Util.DarMensaje("Cancelado")
                    Exit Sub
                End If

                Dim sMemo As String = InputBox(_ST.Usuario & " INDIQUE LA CAUSA DEL DESCUADRE SEGUN SU OPINION:")
                ' The memo is cut to 25 characters. Cancelling this prompt gives an empty memo but
                ' still registers the movement.
                If Len(sMemo) > 25 Then
                    sMemo = sMemo.Substring(0, 25)
                End If

                'Regularizar (Para equilibrarla)
                StrT.Doc.Fra.Caja.RegistrarMov(sCaja, -nDiferencia, "REGULARIZAR", sMemo)

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        Private Sub BConsulta_Click(sender As Object, e As EventArgs) Handles BConsulta.Click
            Try

                Dim sCaja As String = SeleccionId(LV, True)

                ' The form is disposed explicitly because a form shown with ShowDialog is not
                ' disposed when it closes.
                Dim F As New FTpvCaja
                ' With no selection, FTpvCaja opens without a preset caja.
                If sCaja <> "" Then F.TCaja.Text = sCaja
                F.ShowDialog()
                F.Dispose()

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        Private Sub MeCerrar_Click(sender As Object, e As EventArgs) Handles MeCerrar.Click
            Me.Close()
        End Sub

        Private Sub BRegistro_Click(sender As Object, e As EventArgs) Handles BRegistro.Click
            ' When this modal dialog closes, the form is activated again and balances are re-read.
            Dim F As New FTraspasoCajas
            F.ShowDialog()
            F.Dispose()
        End Sub

        Private Sub MeCajas_Click(sender As Object, e As EventArgs) Handles MeCajas.Click
            Try
                Dim sSql As String = "SELECT * FROM TB_CAJAS"
                Dim F As New SW.FGrDatos
                F.MostrarLista(_Sesion.Db, sSql, "CAJAS", False, False, True)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

    End Class

End Namespace
