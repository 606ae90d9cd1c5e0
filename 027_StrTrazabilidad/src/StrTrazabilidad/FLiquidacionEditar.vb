' Shows one settlement, identified by CodLiq, with its header from TB_CABLIQ in labels and its
' lines from TB_LINLIQ in the list view. The caller sets CodLiq and NoPermitirCambios before the
' form loads. The add, edit and delete actions change the tables, then call
' ClMatanzaPorcino.RecalcularLiquidacion and RellenaLiq, so the totals are recomputed and the
' screen is reloaded. Each change first checks the "SoloVisualiza" configuration parameter. Line
' numbers in NMLINEA are kept running from 1: deleting shifts later lines down, and adding appends
' at count plus one.
Imports StrExtensiones
Namespace StrTrazabilidad
Public Class FLiquidacionEditar
    Dim SSQLCab As String
    ''' <summary>
    ''' Key of the settlement used in every query; single quotes are doubled before it is placed in
    ''' SQL text.
    ''' </summary>
    Public CodLiq As String
    ''' <summary>
    ''' When True, the four editing buttons are disabled on load, and EditaCabecera does nothing.
    ''' </summary>
    Public NoPermitirCambios As Boolean
    Private Sub FLiquidacionEditar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            EncabezamientosLV()
            RellenaLiq()
            ' This runs after RellenaLiq, which may already have disabled the same buttons for an
            ' exported settlement, so either condition alone leaves them disabled.
            If NoPermitirCambios Then
                Me.BEditarCabecera.Enabled = False
                Me.BALinea.Enabled = False
                Me.BEditar.Enabled = False
                Me.BBorrar.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub Vaciar()
        Try
            Me.LV.Items.Clear()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' The column order must match the order in which RellenaLiq adds subitems for each line.
    ''' </summary>
    Private Sub EncabezamientosLV()
        Try
            With Me.LV
                .Columns.Clear()
                .Columns.Add("Línea", 60, HorizontalAlignment.Left)
                .Columns.Add("Uds", 100, HorizontalAlignment.Right)
                .Columns.Add("Neto", 140, HorizontalAlignment.Right)
                .Columns.Add("Código", 110, HorizontalAlignment.Left)
                .Columns.Add("Concepto", 160, HorizontalAlignment.Left)
                .Columns.Add("Precio", 110, HorizontalAlignment.Right)
                .Columns.Add("Importe", 120, HorizontalAlignment.Right)
            End With
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the list and then fills the header labels and the line list for CodLiq. It returns
    ''' True even when no rows exist, and the default False when an exception is caught.
    ''' </summary>
    Private Function RellenaLiq() As Boolean
        Try
            Dim SSQL As String = ""
            Dim SSQLCab As String
            Dim FormatoImportes As String = ""
            ' Replace doubles single quotes, so O'B becomes O''B and the string literal stays
            ' closed.
            SSQLCab = "SELECT * FROM TB_CABLIQ WHERE COD_LIQ='" & Replace(Me.CodLiq, "'", "''") & "'"
            ' Clearing first keeps repeated reloads after edits from duplicating list rows.
            Vaciar()
            Dim RT As DataTable = _Sesion.Db.DataTable(SSQLCab, Nothing, "Table", False)

            ' With no header row, the labels keep whatever they showed before, FormatoImportes
            ' stays empty, and the lines are still loaded.
            If RT Is Nothing OrElse RT.Rows.Count = 0 Then
            Else

                Dim DataRow As DataRow = RT.Rows(0)
                Me.LDivisa.Text = DataRow("DIVISA").ToString
                ' FormatoImportes is passed together with the currency here, before any amount
                ' below is formatted with it.
                _ST.Core.Sistema.Monedas.DimeCambioPTS(Me.LDivisa.Text, 0, FormatoImportes, "")
                ' Header fields 0 to 12 are read by position, so this code depends on the column
                ' order of TB_CABLIQ.
                Me.LCodigo.Text = DataRow(0).ToString
                Dim CodTercero As String = DataRow(1).ToString
                Me.LTercero_0.Text = CodTercero
                Me.LTercero_1.Text = _ST.Core.Empresa.Terceros.DimeNombre(CodTercero)
                Me.LPartida.Text = DataRow(2).ToString
                Me.LFCompra.Text = Format(CDate(DataRow(3)), "d")
                Me.LFMatanza.Text = Format(CDate(DataRow(4)), "d")
                Me.LImporteBase.Text = Format(_Sesion.Db.A_Double(DataRow(5)), FormatoImportes)
                Me.LPorcRet.Text = DataRow(6).ToString
                Me.LRetencion.Text = Format(_Sesion.Db.A_Double(DataRow(7)), FormatoImportes)
                Me.LPorcIva.Text = DataRow(8).ToString
                Me.LCuotaIVA.Text = Format(_Sesion.Db.A_Double(DataRow(9)), FormatoImportes)
                ' The total to pay is base plus VAT minus retention; for example 1000 + 210 - 20
                ' gives 1190.
                Me.LImporte.Text = Format(_Sesion.Db.A_Double(DataRow(5)) + _Sesion.Db.A_Double(DataRow(9)) - _Sesion.Db.A_Double(DataRow(7)), FormatoImportes)
                Me.LBruto.Text = Format(_Sesion.Db.A_Double(DataRow("IMPORTE_BRUTO")), FormatoImportes)
                Me.LPDto.Text = DataRow("P_DTO").ToString
                Me.LDescuento.Text = Format(_Sesion.Db.A_Double(DataRow("IMPORTE_DTO")), FormatoImportes)
                Me.LPago_0.Text = DataRow(10).ToString
                Me.LPago_1.Text = DataRow(11).ToString
                Me.LPago_2.Text = DataRow(12).ToString
                ' An exported settlement is locked for every user except SYSTEM and STR.
                If _Sesion.Db.A_Boolean(DataRow("CH_EXPORTADO")) Then
                    Me.LExportada.Text = "SI"
                    Select Case _ST.Usuario
                        Case Is = "SYSTEM", "STR"
                        Case Else
                            Me.BEditarCabecera.Enabled = False
                            Me.BALinea.Enabled = False
                            Me.BEditar.Enabled = False
                            Me.BBorrar.Enabled = False
                    End Select
                Else
                    Me.LExportada.Text = "NO"
                End If
            End If
            ' Ordering by NMLINEA keeps the list in line-number order, which the add handler
            ' relies on when it uses the item count.
            SSQL = "SELECT * FROM TB_LINLIQ WHERE COD_LIQ='" & Replace(Me.CodLiq, "'", "''") & "' ORDER BY NMLINEA"
            Dim RS As DataTable = _Sesion.Db.DataTable(SSQL, Nothing, "Table", False)
            If RS Is Nothing OrElse RS.Rows.Count = 0 Then
            Else
                For Each dr As DataRow In RS.Rows
                    ' The line number in column 1 becomes the item text; the other columns become
                    ' subitems.
                    Dim Item As New ListViewItem(dr(1).ToString)
                    Item.SubItems.Add(dr(2).ToString)
                    ' Column 3 is a weight and uses the weight format, while column 7 uses the
                    ' currency amount format.
                    Item.SubItems.Add(Format(_Sesion.Db.A_Double(dr(3)), _ST.Core.FormatoPeso))
                    Item.SubItems.Add(dr(4).ToString)
                    Item.SubItems.Add(dr(5).ToString)
                    Item.SubItems.Add(dr(6).ToString)
                    Item.SubItems.Add(Format(_Sesion.Db.A_Double(dr(7)), FormatoImportes))
                    Me.LV.Items.Add(Item)
                Next
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function EditaCabecera() As Boolean
        Try
            ' A nonzero value counts as True, which blocks the edit.
            If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Function
            End If
            ' When changes are not allowed, the function returns False and shows no message.
            If Not Me.NoPermitirCambios Then
                Dim SSQLCab As String = "SELECT * FROM TB_CABLIQ WHERE COD_LIQ='" & Replace(Me.CodLiq, "'", "''") & "'"

                Dim VForm As New SW.FEdRegistro
                ' Recalculation and reload run whatever EditarRegistro returns, unlike
                ' EditarLinea, which requires True.
                VForm.EditarRegistro(_Sesion.Db, SSQLCab, "", Nothing)
                ClMatanzaPorcino.RecalcularLiquidacion(Me.CodLiq)
                RellenaLiq()
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        Try
            If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            Dim SLinea As String
            Dim Linea As Integer
            SLinea = SW.Form.Control.LV.SeleccionId(Me.LV, True)
            ' An empty string means no line is selected, so nothing is deleted.
            If SLinea <> "" Then
                Linea = CInt(SLinea)
                BorrarLinea(Linea)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function BorrarLinea(ByVal Linea As Integer) As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            If _Sesion.Db.EjecutarSql("DELETE FROM TB_LINLIQ WHERE NMLINEA=" & Linea & " AND COD_LIQ='" & Replace(Me.CodLiq, "'", "''") & "'", False) > 0 Then
                _Sesion.Db.EjecutarSql("UPDATE TB_LINLIQ SET NMLINEA=NMLINEA-1 WHERE NMLINEA > " & Linea & " AND COD_LIQ='" & Replace(Me.CodLiq, "'", "''") & "'", False)
                SW.Util.DarMensaje("Borrado")
            End If
            ClMatanzaPorcino.RecalcularLiquidacion(Me.CodLiq)
            RellenaLiq()
            Cursor.Current = Cursors.Default
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BPagos_Click(sender As Object, e As EventArgs) Handles BPagos.Click
        Try
            Dim Pagos As String = ""
            Dim Pago As String
            ' Joins the three payment labels with semicolons and skips empty ones and "~"; for
            ' example "A", "~" and "B" give "A;B".
            For I As Integer = 0 To 2
                Pago = ""
                Select Case I
                    Case 0 : Pago = Me.LPago_0.Text
                    Case 1 : Pago = Me.LPago_1.Text
                    Case 2 : Pago = Me.LPago_2.Text
                End Select
                If Pago = "" OrElse Pago = "~" Then
                Else
                    If Pagos = "" Then Pagos = Pago Else Pagos = Pagos & ";" & Pago
                End If
            Next
            If Pagos <> "" Then
                Dim VForm As New FLiquidacionPagos
                ' The joined payment list is handed to the payments form, with its first date
                ' field cleared.
                VForm.TId.Text = Pagos
                VForm.TFecha_0.Text = ""
                VForm.ShowDialog()
            Else
                MsgBox("No hay pagos realizados")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BEditarCabecera_Click(sender As Object, e As EventArgs) Handles BEditarCabecera.Click
        ' There is no Try here because EditaCabecera catches its own exceptions.
        Me.EditaCabecera()
    End Sub

    Private Sub BEditar_Click(sender As Object, e As EventArgs) Handles BEditar.Click
        Try
            If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If


            Dim SLinea As String
            Dim Linea As Integer
            ' An empty result means nothing is selected; otherwise the text is converted to an
            ' integer line number.
            SLinea = SW.Form.Control.LV.SeleccionId(Me.LV, True)
            If SLinea <> "" Then
                Linea = CInt(SLinea)
                Me.EditarLinea(Linea)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function EditarLinea(ByVal Linea As Integer) As Boolean
        Try
            ' The record is selected by both settlement code and line number, so only one line of
            ' this settlement is edited.
            Dim SSQL As String = "SELECT * FROM TB_LINLIQ" _
                & " WHERE COD_LIQ='" & Replace(Me.CodLiq, "'", "''") & "' AND NMLINEA=" & Linea
            Dim VForm As New SW.FEdRegistro
            ' Recalculation and reload happen only when the editor returns True.
            If VForm.EditarRegistro(_Sesion.Db, SSQL, "", Nothing) Then
                ClMatanzaPorcino.RecalcularLiquidacion(Me.CodLiq)
                RellenaLiq()
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BALinea_Click(sender As Object, e As EventArgs) Handles BALinea.Click
        Try
            If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If
            ' The new line number is the count plus one; with 3 lines listed it is 4. This holds
            ' only while the numbering stays contiguous.
            Dim CodLinea As Integer = Me.LV.Items.Count + 1
            Dim SSQL As String = "INSERT INTO TB_LINLIQ () VALUES ()"

            SSQL = _Sesion.Db.SQL.ColocarCampoINSERT(SSQL, "COD_LIQ", Me.CodLiq, True)
            SSQL = _Sesion.Db.SQL.ColocarCampoINSERT(SSQL, "NMLINEA", CodLinea.ToString, False)
            ' The result of EjecutarSql is used here as a Boolean, so any nonzero result counts as
            ' success. The new row is then opened in the editor, and if the editor returns False,
            ' the inserted row stays without a recalculation.
            If _Sesion.Db.EjecutarSql(SSQL, False) Then
                EditarLinea(CodLinea)
            Else
                MsgBox("Error añadiendo línea")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        ' Printing is delegated for the current CodLiq, with no local error handling.
        ClMatanzaPorcino.Liquidaciones.Imprimir(Me.CodLiq)
    End Sub

    Private Sub LExportada_Click(sender As Object, e As EventArgs) Handles LExportada.Click

    End Sub
End Class
End Namespace
