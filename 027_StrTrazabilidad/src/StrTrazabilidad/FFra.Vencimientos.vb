' Handlers for an invoice form's due-date list, per-line VAT change, preview, header editing and
' invoice-type label. Each due-date action reads the selected list id and does nothing when it is
' empty. Otherwise it calls the matching operation with the purchase flag, the invoice code and
' the numeric id, then reloads the form through RellenaFRA. Exceptions are caught and shown
' instead of propagating. The VAT change updates the selected lines in the line table, then
' recalculates and reloads the invoice.
Imports StrTrazabilidad
Imports StrTrazabilidad.Entidades
Imports StrTrazabilidad.StrT.Doc.Fra

Namespace StrTrazabilidad
Partial Public Class FFra
    Inherits System.Windows.Forms.Form

    Private Sub TSB_VencimientoEditar_Click(sender As Object, e As EventArgs) Handles TSB_VencimientoEditar.Click
        Try
            ' An empty id falls into the empty Case, so CInt only sees non-empty text. Non-numeric
            ' text would throw, and the Catch shows that error.
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LVVencimientos, True)
            Select Case Id
                Case ""

                Case Else
                    StrT.Doc.Fra.Vencimientos.Editar(EsCompra, CodFra, CInt(Id))
                    ' The form is reloaded after the edit so the list and totals show the stored
                    ' values.
                    RellenaFRA()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_VencimientoCobro_Click(sender As Object, e As EventArgs) Handles TSB_VencimientoCobro.Click
        Try
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LVVencimientos, True)
            Select Case Id
                Case ""

                Case Else
                    StrT.Doc.Fra.PantallaCobro(EsCompra, CodFra, CInt(Id))
                    RellenaFRA()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same selection pattern and calls AnularCobro on the selected due date.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LVVencimientos, True)
            Select Case Id
                Case ""

                Case Else
                    StrT.Doc.Fra.Vencimientos.AnularCobro(EsCompra, CodFra, CInt(Id))
                    RellenaFRA()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_VencimientoBorrar_Click(sender As Object, e As EventArgs) Handles TSB_VencimientoBorrar.Click
        Try
            Dim Id As String = SW.Form.Control.LV.SeleccionId(LVVencimientos, True)
            Select Case Id
                Case ""

                Case Else
                    StrT.Doc.Fra.Vencimientos.Borrar(EsCompra, CodFra, CInt(Id))
                    RellenaFRA()
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#Disable Warning IDE1006 ' Conventions de nommage
    Private Sub CambiarIVAMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarIVAMenuItem.Click
#Enable Warning IDE1006 ' Conventions de nommage
        Try
            ' Lines can only be changed while the invoice is editable. Otherwise the user is told
            ' it must be provisional.
            If _Editable Then
                Dim NewCodIva As String = _ST.Core.Sistema.TiposIva.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")
                ' The chosen code is passed through VCad with "" as the default. An empty result
                ' skips the whole update.
                NewCodIva = SL.Datos.VCad(NewCodIva, "")

                If NewCodIva <> "" Then
                    Dim TipoOpe As String = SL_TipoOperacion.Text
                    Dim NewPorcIva As Double
                    Dim NewPorcRe As Double
                    ' DimeTipos fills NewPorcIva and NewPorcRe by reference for this operation
                    ' type and VAT code. When it returns False, no line is touched.
                    If _ST.Core.Sistema.TiposOperacion.DimeTipos(TipoOpe, NewCodIva, NewPorcIva, NewPorcRe) Then
                        Dim Filas As Integer = 0
                        ' One UPDATE runs per selected line, keyed by invoice code and by the line
                        ' number in the item's first column. Val turns "3" into 3 and turns
                        ' non-numeric text into 0.
                        For Each FilaSel As ListViewItem In LvLineas.SelectedItems
                            Dim NLineaSel = FilaSel.Text
                            Dim Sql As String = "UPDATE " & TablaLin & " SET CodIva=" & _Sesion.Db.SQL.PonComillas(NewCodIva)
                            Sql = Sql & ",P_IVA=" & _Sesion.Db.SQL.A_Numero(NewPorcIva)
                            Sql = Sql & ",P_RECARGO=" & _Sesion.Db.SQL.A_Numero(NewPorcRe)
                            Sql = Sql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                            Sql = Sql & " AND NUM_LINEA=" & _Sesion.Db.SQL.A_Numero(Val(NLineaSel))
                            If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then Filas += 1
                        Next
                        ' Recalculation runs once, after every selected line carries the new
                        ' rates, and the form is then redrawn.
                        Calcular(EsCompra, CodFra, True)
                        RellenaFRA()
                    End If
                End If

            Else
                MsgBox("La factura debe ser provisional para poder editarla")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BVistaPrevia_Click(sender As Object, e As EventArgs) Handles BVistaPrevia.Click, VistaPreviaMenuItem.Click
        Imprimir(True)
    End Sub

    Private Sub BDireccion_Click(sender As Object, e As EventArgs) Handles BDireccion.Click
        ' Header fields need an invoice code, so an unsaved invoice only gets a prompt to save it
        ' first.
        If CodFra <> "" Then
            EditarCamposCabecera(CodFra, EsCompra)
            Recalcular()
        Else
            MsgBox("Grabe antes la factura")
        End If
    End Sub

    Private Sub SL_TextChanged(sender As Object, e As EventArgs)
        Try
            ' If the sender is not a StrSearchLookupEdit, CType throws and the empty Catch ignores
            ' it.
            CType(sender, DorraLor.StrSearchLookupEdit).ForeColor = Drawing.Color.DarkBlue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SL_TipoFactura_TextChanged(sender As Object, e As EventArgs) Handles SL_TipoFactura.TextChanged,
                                                                                     SL_TipoOperacion.TextChanged
        Try
            ' With invoice type "F1" named "Ordinaria" and operation type "G", the label reads "G:
            ' F1: Ordinaria". The tooltip splits the same values into two lines.
            Dim Tit = Me.SL_TipoFactura.Text & ": " & SL_TipoFactura.ValorNombre
            Me.LTipoFactura.Text = SL_TipoOperacion.Text & ": " & Tit
            Me.LTipoFactura.ToolTip = "Régimen de iva: " & SL_TipoOperacion.Text & ": " & SL_TipoOperacion.ValorNombre & vbNewLine &
                                      "Tipo de factura: " & Tit
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
