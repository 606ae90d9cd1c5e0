' Edits one due-date row of a sales or purchase invoice. OnLoad reads the row when
' z_NumeroVencimiento is not 0. Aceptar inserts or updates the row with its euro amount, then has
' Doc.Fra.Calcular recompute the invoice. The caller sets z_CodFra, z_EsCompra and the number
' before showing the form, and z_EsCompra picks the table through Doc.Fra.Vencimientos.TablaV.
Namespace StrTrazabilidad
    ''' <summary>A due date of an invoice (TB_FRAV_VENC / TB_FRAC_VENC): a new one (number 0) or the one given; the invoice's due dates are recalculated after.</summary>
    Public Class FFraVencimiento
        Inherits FDialogoCampos
        Public z_CodFra As String = ""
        Public z_EsCompra As Boolean
        Public z_NumeroVencimiento As Integer
        Private ReadOnly TFecha As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly TImporte, TDivisa As TextBox
        Private ReadOnly ChPagado As CheckBox

        Public Sub New()
            Text = "Vencimiento"
            Fila("Vencimiento", TFecha)
            TImporte = Campo("Importe", "0", 100)
            TDivisa = Campo("Divisa", "EUR", 60)
            ChPagado = Casilla("Pagado")
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Text = "Vencimiento " & If(z_NumeroVencimiento = 0, "nuevo", z_NumeroVencimiento.ToString) & " de la factura " & z_CodFra
            ' A new due date keeps the constructor defaults: today's date, amount 0, EUR, not
            ' paid.
            If z_NumeroVencimiento = 0 Then Return
            Dim dt = ConsultaDT(_Sesion.Db, "SELECT FECHA,IMPORTE,DIVISA,PAGADO FROM " & Doc.Fra.Vencimientos.TablaV(z_EsCompra) & " WHERE COD_FACTURA=@p0 AND LINEA=@p1", z_CodFra, z_NumeroVencimiento)
            If dt.Rows.Count = 0 Then Return
            Dim r = dt.Rows(0)
            ' A null date leaves the picker at today.
            If IsDate(r(0)) Then TFecha.Value = CDate(r(0))
            TImporte.Text = SL.__DB.__A_Double(r(1)).ToString
            TDivisa.Text = r(2).ToString
            ChPagado.Checked = SL.__DB.__A_Boolean(r(3))
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            Dim tabla = Doc.Fra.Vencimientos.TablaV(z_EsCompra)
            Dim importe = SL.__DB.__A_Double(TImporte.Text)
            ' The euro figure is worked out from the typed currency code and amount, and stored
            ' beside them.
            Dim importeEur = _ST.Core.Sistema.Monedas.DimeCambio(TDivisa.Text, _ST.Core.MonedaEur, importe, True, False)
            If z_NumeroVencimiento = 0 Then
                ' The assigned number is kept in the field, so accepting again on the same form
                ' updates this row instead of adding another.
                z_NumeroVencimiento = Doc.Fra.VencimientoNuevoNumero(z_EsCompra, z_CodFra)
                ' In both statements @p0 and @p1 are the invoice and the line, and the values
                ' follow in the same order.
                EjecutarParam(_Sesion.Db, "INSERT INTO " & tabla & " (COD_FACTURA,LINEA,FECHA,IMPORTE,DIVISA,PAGADO,IMPORTE_EUR) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6)",
                              z_CodFra, z_NumeroVencimiento, TFecha.Value.Date, importe, TDivisa.Text, ChPagado.Checked, importeEur)
            Else
                EjecutarParam(_Sesion.Db, "UPDATE " & tabla & " SET FECHA=@p2,IMPORTE=@p3,DIVISA=@p4,PAGADO=@p5,IMPORTE_EUR=@p6 WHERE COD_FACTURA=@p0 AND LINEA=@p1",
                              z_CodFra, z_NumeroVencimiento, TFecha.Value.Date, importe, TDivisa.Text, ChPagado.Checked, importeEur)
            End If
            Doc.Fra.Calcular(z_EsCompra, z_CodFra, False)
            Return True
        End Function
    End Class
End Namespace
