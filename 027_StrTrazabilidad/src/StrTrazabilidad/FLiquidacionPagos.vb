' Windows form for listing, deleting and printing payment records from TB_PAGOS, joined to the
' payment-method and bank tables. The form's text boxes and option buttons filter and sort the
' list. RellenaLV builds and runs the query, fills the list view and shows the euro total. The
' print routine calls RellenaLV first and then reads the list view's sub-item texts back by column
' position, so the columns added in EncabezamientosLV and the sub-items added in RellenaLV must
' stay in the same order. The printer settings in _PS are created at load and shared by the
' configure and print buttons.
Imports StrTrazabilidad
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Public Class FLiquidacionPagos
    ''' <summary>
    ''' Printer settings created in the Load handler, edited through BConfImpr and handed to the
    ''' printer object in ImprRelacionPagos; it is Nothing until Load has run.
    ''' </summary>
    Dim _PS As System.Drawing.Printing.PrinterSettings

    Private Sub BBanco_Click(sender As Object, e As EventArgs) Handles BBanco.Click
        ' Any change to TBanco's text raises TBanco_TextChanged, which refreshes the
        ' maximum-balance label for the bank code.
        _ST.Core.Sistema.Bancos.WinPantallaSeleccionar(TBanco)
    End Sub

    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        Try
            Dim ID As String
            ' An empty id is taken to mean that no row is selected.
            ID = SW.Form.Control.LV.SeleccionId(LV)
            If ID <> "" Then
                ' The delete runs only when the administrator code check returns True; otherwise
                ' nothing is deleted.
                If _ST.Core.ClaveAdministradorOK("Código de administrador (necesario para borrar el pago):") Then
                    Dim N As Integer
                    ' Single quotes in the id are doubled so the id stays inside the string
                    ' literal. N is the affected-row count reported back, and the list is reloaded
                    ' so the removed row disappears.
                    N = _Sesion.Db.EjecutarSql("DELETE FROM TB_PAGOS WHERE ID_PAGO='" + ID.Replace("'", "''") + "'")
                    SW.Util.DarMensaje(N & " BORRADOS")
                    RellenaLV()
                Else
                    MsgBox("Cancelado")
                End If
            Else
                SW.Util.DarMensaje("No había ningún ID seleccionado.")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BLista_Click(sender As Object, e As EventArgs) Handles BLista.Click
        RellenaLV()
    End Sub

    ''' <summary>
    ''' Column positions here are the indexes used later: 0 id, 1 method code, 2 method name, 3 bank
    ''' code, 4 bank name, 5 branch, 6 reference, 7 amount, 8 currency, 9 due date, 10 created, 11
    ''' liquidation, 12 supplier code, 13 name, 14 created by, 15 printed date, 16 printed by, 17
    ''' euro amount.
    ''' </summary>
    Private Sub EncabezamientosLV()
        Try
            LV.Columns.Add("Id pago", 150, HorizontalAlignment.Left)
            LV.Columns.Add("MP", 50, HorizontalAlignment.Left)
            LV.Columns.Add("Medio pago", 110, HorizontalAlignment.Left)
            LV.Columns.Add("Banco", 70, HorizontalAlignment.Left)
            LV.Columns.Add("Banco", 110, HorizontalAlignment.Left)
            LV.Columns.Add("Sucursal", 80, HorizontalAlignment.Left)
            LV.Columns.Add("Referencia", 120, HorizontalAlignment.Left)
            LV.Columns.Add("Importe", 110, HorizontalAlignment.Right)
            LV.Columns.Add("Divisa", 40, HorizontalAlignment.Left)
            LV.Columns.Add("Vencimiento", 110, HorizontalAlignment.Left)
            LV.Columns.Add("Fecha creación", 110, HorizontalAlignment.Left)
            LV.Columns.Add("Liquidación", 90, HorizontalAlignment.Left)
            LV.Columns.Add("Proveedor", 90, HorizontalAlignment.Left)
            LV.Columns.Add("Nombre", 130, HorizontalAlignment.Left)
            LV.Columns.Add("Creado por", 100, HorizontalAlignment.Left)
            LV.Columns.Add("Fecha impresión", 110, HorizontalAlignment.Left)
            LV.Columns.Add("Impreso por", 100, HorizontalAlignment.Left)
            LV.Columns.Add("ImporteEUR", 110, HorizontalAlignment.Right)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True after filling the list; on an exception it shows the error and returns the
    ''' Boolean default, False.
    ''' </summary>
    Public Function RellenaLV() As Boolean
        Try
            Dim Sql As String
            Dim R As DataRow
            Dim It As ListViewItem
            Dim s As String
            Dim Divisa As String
            Dim ImporteTotal As Double
            Dim Decimales As String = ""
            Dim DivisaAnte As String = ""

            Cursor.Current = Cursors.WaitCursor
            LV.Items.Clear()
            LImporteEur.Text = ""
            Sql = "SELECT TB_PAGOS.ID_PAGO,TB_PAGOS.MEDIO_PAGO,TB_MEDIOS_PAGO.NOMBRE,TB_PAGOS.BANCO,TB_BANCOS.NOMBRE,TB_PAGOS.SUCURSAL,TB_PAGOS.REFERENCIA,TB_PAGOS.IMPORTE,TB_PAGOS.DIVISA,TB_PAGOS.VENCIMIENTO,TB_PAGOS.FECHA_CREACION "
            Sql = Sql & ", TB_PAGOS.COD_LIQ,TB_PAGOS.COD_TERCERO,TB_PAGOS.TERCERO "
            Sql = Sql & ", TB_PAGOS.CREADO_POR,TB_PAGOS.FECHA_IMPRESION,TB_PAGOS.IMPRESO_POR,TB_PAGOS.IMPORTE_EUR "
            ' The tables are joined in the WHERE clause, so a payment without a matching
            ' payment-method row or bank row is not listed.
            Sql = Sql & " FROM TB_PAGOS,TB_MEDIOS_PAGO,TB_BANCOS WHERE "
            Sql = Sql & " TB_PAGOS.MEDIO_PAGO=TB_MEDIOS_PAGO.COD_M_PAGO AND TB_BANCOS.COD_BANCO=TB_PAGOS.BANCO "
            If TId.Text <> "" Then Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PAGOS", "ID_PAGO", TId.Text)
            If TMedioPago.Text <> "" Then Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PAGOS", "MEDIO_PAGO", TMedioPago.Text)
            If TBanco.Text <> "" Then Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PAGOS", "BANCO", TBanco.Text)
            Sql = Sql & _Sesion.Db.SQL.CondicionFechas("TB_PAGOS.VENCIMIENTO", TFecha_0.Text, TFecha_1.Text)
            Sql = Sql & _Sesion.Db.SQL.CondicionFechas("TB_PAGOS.FECHA_CREACION", TFecha_2.Text, TFecha_3.Text)
            ' Unlike the three filters above, this one is appended without first checking for
            ' empty text.
            Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PAGOS", "COD_TERCERO", TTercero.Text)
            ' Option 0 treats NULL as not exported, option 1 keeps only exported rows, and option
            ' 2 adds no condition, as does having no option checked.
            If OExp_0.Checked Then
                Sql = Sql & " AND (CH_EXPORTADO=0 OR CH_EXPORTADO IS NULL) "
            ElseIf OExp_1.Checked Then
                Sql = Sql & " AND CH_EXPORTADO=1 "
            ElseIf OExp_2.Checked Then
                ' nada
            End If
            ' The printed report starts a new heading whenever the method or bank changes between
            ' consecutive rows, so this order decides the printed grouping; option 1 keeps each
            ' method and bank contiguous. With no option checked, no ORDER BY is added.
            If OOrden_0.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.ID_PAGO"
            ElseIf OOrden_1.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.MEDIO_PAGO,TB_PAGOS.BANCO,TB_PAGOS.SUCURSAL,TB_PAGOS.VENCIMIENTO"
            ElseIf OOrden_2.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.BANCO,TB_PAGOS.SUCURSAL,TB_PAGOS.VENCIMIENTO"
            ElseIf OOrden_3.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.IMPORTE DESC"
            ElseIf OOrden_4.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.VENCIMIENTO,TB_PAGOS.MEDIO_PAGO,TB_PAGOS.BANCO"
            ElseIf OOrden_5.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.FECHA_CREACION,TB_PAGOS.MEDIO_PAGO,TB_PAGOS.BANCO"
            ElseIf OOrden_6.Checked Then
                Sql = Sql & " ORDER BY TB_PAGOS.COD_TERCERO,TB_PAGOS.FECHA_CREACION"
            End If
            ' A Nothing or empty table leaves the list empty and the total label showing a
            ' formatted zero.
            Dim Tabla As DataTable = _Sesion.Db.DataTable(Sql)
            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then
                ' nada
            Else
                For Each R In Tabla.Rows
                    s = R.Item(0).ToString
                    It = New ListViewItem(s)
                    It.SubItems.Add(R.Item(1).ToString)
                    It.SubItems.Add(R.Item(2).ToString)
                    It.SubItems.Add(R.Item(3).ToString)
                    It.SubItems.Add(R.Item(4).ToString)
                    It.SubItems.Add(R.Item(5).ToString)

                    ' Leading zeros are removed from the reference: "000123" becomes "123", and
                    ' "000" becomes "" because the loop stops once the string is empty.
                    s = R.Item(6).ToString
                    While s <> ""
                        If s.Substring(0, 1) = "0" Then
                            s = s.Substring(1)
                        Else
                            Exit While
                        End If
                    End While
                    It.SubItems.Add(s)
                    Divisa = R.Item("DIVISA").ToString()
                    ' The currency lookup that fills Decimales runs only when the currency differs
                    ' from the previous row's, so consecutive rows in one currency reuse the same
                    ' number format.
                    If Divisa <> DivisaAnte Then
                        _ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, 0, Decimales)
                        DivisaAnte = Divisa
                    End If
                    It.SubItems.Add(Format(_Sesion.Db.A_Double(R.Item(7)), Decimales))
                    ' The total adds IMPORTE_EUR rather than the native amount, so rows in
                    ' different currencies sum in euros.
                    ImporteTotal += _Sesion.Db.A_Double(R.Item("IMPORTE_EUR"))
                    It.SubItems.Add(Divisa)
                    ' The due and creation dates are converted with no null check, whereas the
                    ' printed date below may be DBNull and is then shown empty.
                    It.SubItems.Add(Format(CDate(R.Item(9)), "d"))
                    It.SubItems.Add(Format(CDate(R.Item(10)), "d"))
                    It.SubItems.Add(R.Item(11).ToString)
                    It.SubItems.Add(R.Item(12).ToString)
                    It.SubItems.Add(R.Item(13).ToString)
                    It.SubItems.Add(R.Item(14).ToString)
                    It.SubItems.Add(If(IsDBNull(R.Item(15)), "", Format(CDate(R.Item(15)), "d")))
                    It.SubItems.Add(R.Item(16).ToString)
                    It.SubItems.Add(Format(_Sesion.Db.A_Double(R.Item("IMPORTE_EUR")), Gl_FormatoEur))
                    LV.Items.Add(It)
                Next
            End If
            LImporteEur.Text = Format(ImporteTotal, Gl_FormatoEur)
            Cursor.Current = Cursors.Default
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Clears the label first, so a blank label means no single numeric maximum was found. Returns
    ''' True only when SALDO_MAXIMO is numeric; text containing a semicolon, such as "B01;B02", or
    ''' empty text skips the lookup.
    ''' </summary>
    Private Function ColocaSaldoMax(Banco As String) As Boolean
        Try
            Dim S As String
            LSaldoMax.Text = ""
            If InStr(Banco, ";") > 0 Then GoTo Salida
            If Banco = "" Then GoTo Salida
            S = _Sesion.Db.DimeValorCampo("SELECT SALDO_MAXIMO FROM TB_BANCOS WHERE COD_BANCO='" + Banco.Replace("'", "''") + "'")
            If IsNumeric(S) Then
                LSaldoMax.Text = Format(CDbl(S), Gl_FormatoEur)
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
Salida:
    End Function

    Private Sub TBanco_TextChanged(sender As Object, e As EventArgs) Handles TBanco.TextChanged
        ColocaSaldoMax(TBanco.Text)
    End Sub

    ''' <summary>
    ''' Sets up arrow-key date entry on the four date boxes, creates the printer settings, adds the
    ''' list columns once and fills the first due-date box with today's date in short format.
    ''' </summary>
    Private Sub FLiquidacionPagos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_0)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_1)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_2)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_3)
            _PS = New System.Drawing.Printing.PrinterSettings()
            EncabezamientosLV()
            TFecha_0.Text = Format(_ST.Core.DimeFecha(), "d")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BConfImpr_Click(sender As Object, e As EventArgs) Handles BConfImpr.Click
        SW.Impresora.Mostrar(_PS)
    End Sub

    Private Sub BImprimir_0_Click(sender As Object, e As EventArgs) Handles BImprimir_0.Click
        ImprRelacionPagos()
    End Sub

    ''' <summary>
    ''' Prints the listed payments grouped by payment method and, within each method, by bank.
    ''' Amounts come from the euro column.
    ''' </summary>
    Private Function ImprRelacionPagos() As Boolean
        Try
            Dim S As String
            Dim I As Integer
            Dim MP As String
            Dim MPAnte As String = ""
            Dim MedioPago As String = ""
            Dim Banco As String
            Dim BancoAnte As String = ""
            Dim sBancoAnte As String = ""
            Dim Importe As Double
            Dim Subtotal As Double
            Dim ImporteTotal As Double
            Dim Cont As Integer
            Dim ContTotal As Integer
            Dim MargenInicial As Int16 = 8
            Dim sMargen As String
            sMargen = Space(MargenInicial)

            ' Reloading first makes the printout match the current filters rather than rows shown
            ' earlier.
            RellenaLV()
            Dim SPR As New StrPrint.StrPrint
            SPR.IniciarImpresora(_PS)
            Dim FC As System.Drawing.Font
            Dim FT As System.Drawing.Font
            FC = New System.Drawing.Font("Verdana", 13, FontStyle.Bold)
            FT = New System.Drawing.Font("Verdana", 8, FontStyle.Regular)
            SPR.DibujaTexto("T", Space(MargenInicial - 3) & "PAGOS DE COMPRAS", FC)
            SPR.DibujaTexto("T", "", FC)
            If TId.Text <> "" Then SPR.DibujaTexto("N", sMargen & "PAGOS: " & TId.Text, FT)
            If TMedioPago.Text <> "" Then SPR.DibujaTexto("N", sMargen & "MEDIOS DE PAGO: " & TMedioPago.Text, FT)
            If TBanco.Text <> "" Then SPR.DibujaTexto("N", sMargen & "BANCOS: " & TBanco.Text, FT)
            SPR.DibujaTexto("N", "", FT)
            If IsDate(TFecha_2.Text) Then SPR.DibujaTexto("N", sMargen & "FECHA INICIAL: " & TFecha_2.Text, FT)
            If IsDate(TFecha_3.Text) Then SPR.DibujaTexto("N", sMargen & "FECHA FINAL:   " & TFecha_3.Text, FT)
            SPR.DibujaTexto("N", "", FT)
            If IsDate(TFecha_0.Text) Then SPR.DibujaTexto("N", sMargen & "VENCIMIENTO INICIAL: " & TFecha_0.Text, FT)
            If IsDate(TFecha_1.Text) Then SPR.DibujaTexto("N", sMargen & "VENCIMIENTO FINAL: " & TFecha_1.Text, FT)
            For I = 0 To LV.Items.Count - 1
                Dim It As ListViewItem
                It = (LV.Items(I))
                MP = It.SubItems(1).Text
                ' Trace for rows A/X 100, A/X 50, B/Y 30. At the B row, "2 A de X 150" is printed,
                ' then the method total "2 A 150", and both reset to zero. At the end, "1 B de Y
                ' 30" and "1 B 30" are printed.
                If MP <> MPAnte Then
                    ' This closes the bank group of the previous method before that method's
                    ' total.
                    If Cont > 0 Then ImprimeSubtotal(SPR, MedioPago, Cont, Subtotal, sMargen, sBancoAnte)
                    If ContTotal > 0 Then
                        SPR.DibujaTexto("N", "", FT)
                        SPR.DibujaTexto("N", "", FT)
                        ImprimeSubtotal(SPR, MedioPago, ContTotal, ImporteTotal, sMargen, "")
                    End If
                    SPR.DibujaTexto("N", "", FC)
                    SPR.DibujaTexto("N", "", FC)
                    S = "MEDIO DE PAGO: " & It.SubItems(2).Text
                    SPR.DibujaTexto("N", Space(MargenInicial - 3) & New String("—"c, Len(S)), FC)
                    SPR.DibujaTexto("N", Space(MargenInicial - 3) & S, FC)
                    SPR.DibujaTexto("N", Space(MargenInicial - 3) & New String("—"c, Len(S)), FC)
                End If
                Banco = It.SubItems(3).Text
                If Banco <> BancoAnte OrElse MP <> MPAnte Then
                    ' The Cont > 0 guard avoids a second subtotal when a method change has already
                    ' printed and reset the bank subtotal.
                    If Cont > 0 Then ImprimeSubtotal(SPR, MedioPago, Cont, Subtotal, sMargen, sBancoAnte)
                    SPR.DibujaTexto("T", "", FC)
                    SPR.DibujaTexto("T", "", FC)
                    SPR.DibujaTexto("T", Space(MargenInicial - 3) & Banco & "  " & It.SubItems(4).Text, FC)
                    S = sMargen & "REFERENCIA  PROVEEDOR                         LIQUIDACION VENCIMIENTO      IMPORTE"
                    SPR.DibujaTexto("T", S, FT)
                End If
                Cont = Cont + 1
                ContTotal = ContTotal + 1
                ' The native amount returned by ImprimeLinea is replaced by the euro column, so
                ' subtotals and totals are in euros to match the "EUR" label.
                Importe = ImprimeLinea(SPR, I, sMargen)
                Importe = A_Double(LV.Items(I).SubItems(17).Text)
                Subtotal = Subtotal + Importe
                ImporteTotal = ImporteTotal + Importe
                MPAnte = MP
                BancoAnte = Banco
                ' The previous row's bank name and method name are kept so a subtotal printed
                ' later is labelled with the group it closes.
                sBancoAnte = It.SubItems(4).Text
                MedioPago = It.SubItems(2).Text
                It = Nothing
            Next
            ' The last bank group and last method total are only printed after the loop, because
            ' no further change of method or bank triggers them.
            If Cont > 0 Then
                ImprimeSubtotal(SPR, MedioPago, Cont, Subtotal, sMargen, sBancoAnte)
            End If
            If ContTotal > 0 Then
                SPR.DibujaTexto("T", "", FT)
                SPR.DibujaTexto("T", "", FT)
                ImprimeSubtotal(SPR, MedioPago, ContTotal, ImporteTotal, sMargen, "")
            End If
            ' Printing starts only after every line has been queued on the printer object.
            SPR.IniciaImpresion()
            SW.Util.DarMensaje("OK")
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Cont and Importe are passed ByRef and set to zero here, and the caller relies on this to
    ''' restart its counters after each subtotal. The bank part is left out of the label when Banco
    ''' is empty, which is how method totals differ from bank subtotals.
    ''' </summary>
    Private Function ImprimeSubtotal(ByRef SPR As StrPrint.StrPrint, ByRef MedioPago As String, ByRef Cont As Integer, ByRef Importe As Double, ByRef sMargen As String, ByRef Banco As String) As Boolean
        Try
            Dim s As String
            s = ""
            If Banco <> "" Then s = s + " de " + Banco
            s = STR_PonEspacios(Format(Cont), 5, True, False) + " " + STR_PonEspacios(MedioPago + s, 40, False, False)
            s = s + Space(8) + " IMPORTE TOTAL: " + STR_PonEspacios(Format(Importe, Gl_FormatoEur), 12, True, False) + " EUR"
            Cont = 0
            Importe = 0
            Dim FT As New System.Drawing.Font("Verdana", 8, FontStyle.Bold)
            SPR.DibujaTexto("N", sMargen + s, FT)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds one report line from list columns 6 (reference), 12 and 13 (supplier code and name),
    ''' 11 (liquidation), 9 (due date), 7 (amount) and 8 (currency), then returns the native amount
    ''' parsed back from its formatted text.
    ''' </summary>
    Private Function ImprimeLinea(ByRef SPR As StrPrint.StrPrint, ByRef I As Integer, ByRef sMargen As String) As Double
        Dim s As String
        Dim s2 As String
        Dim It As ListViewItem
        It = LV.Items(I)
        s = sMargen + STR_PonEspacios(It.SubItems(6).Text, 12, False, False)
        s2 = STR_PonEspacios(It.SubItems(12).Text, 9, False, False) + STR_PonEspacios(It.SubItems(13).Text, 25, False, False)
        ' Supplier code plus name is cut to 33 characters and a space is added, so a longer value
        ' prints as exactly 34 characters.
        If Len(s2) > 33 Then s2 = s2.Substring(0, 33) + " "
        s = s + s2
        s = s + STR_PonEspacios(It.SubItems(11).Text, 12, False, False)
        s = s + STR_PonEspacios(It.SubItems(9).Text, 12, False, False)
        s = s + STR_PonEspacios(It.SubItems(7).Text, 12, True, False) + " " + It.SubItems(8).Text
        Dim FT As New System.Drawing.Font("Verdana", 8, FontStyle.Regular)
        SPR.DibujaTexto("N", s, FT)
        Return A_Double(It.SubItems(7).Text)
    End Function

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        ' Copies the list view's contents using the shared list-view helper.
        SW.Form.Control.LV.Copiar(LV)
    End Sub

    Private Sub bmp_Click(sender As Object, e As EventArgs) Handles bmp.Click
        ' The payment-method selector is given TMedioPago, whose text RellenaLV uses as the
        ' MEDIO_PAGO filter.
        StrT.Datos.FormasPago.MediosPago.Seleccionar(TMedioPago)
    End Sub
End Class
End Namespace
