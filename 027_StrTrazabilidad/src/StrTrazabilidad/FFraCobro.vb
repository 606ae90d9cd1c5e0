' A payment dialog built on FDialogoCampos. The constructor lays out the rows in display order.
' OnLoad fills the method and till lists and shows the pending amount, and Aceptar hands each
' entry to Doc.Fra.RegistrarCobro. The caller sets the z_ fields before showing the form.
' z_CobroPendiente feeds the label, the proposed amount and the closing test, so each accepted
' payment redraws both from its new value.
Namespace StrTrazabilidad
    ''' <summary>
    ''' A payment of a sales invoice: date, payment method, amount (the pending amount to start
    ''' with), till and due date; Doc.Fra.RegistrarCobro stores it and lowers the pending amount,
    ''' and the window stays open for the next payment while anything is pending.
    ''' </summary>
    Public Class FFraCobro
        Inherits FDialogoCampos
        Public z_CodFactura As String = ""
        Public z_CodTercero As String = ""
        Public z_Tercero As String = ""
        Public z_TipoTercero As String = ""
        Public z_Divisa As String = ""
        Public z_MedioPrevisto As String = ""
        Public z_CobroPendiente As Double
        Private ReadOnly LPendiente As New Label With {.AutoSize = True, .Font = New Font("Tahoma", 10, FontStyle.Bold)}
        Private ReadOnly TFecha As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly TVencimiento As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly CoMedio As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 220}
        Private ReadOnly CoCaja As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 220}
        Private ReadOnly TImporte As TextBox

        Public Sub New()
            Text = "Cobro de factura"
            Fila("Pendiente", LPendiente)
            Fila("Fecha", TFecha)
            Fila("Medio de cobro", CoMedio)
            TImporte = Campo("Importe", "", 100)
            Fila("Caja", CoCaja)
            Fila("Vencimiento", TVencimiento)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Text = "Cobro de la factura " & z_CodFactura & " - " & z_Tercero
            TFecha.Value = _ST.Core.DimeFecha
            TVencimiento.Value = TFecha.Value
            For Each r As DataRow In ConsultaDT(_Sesion.Db, "SELECT COD_M_PAGO FROM TB_MEDIOS_PAGO ORDER BY COD_M_PAGO").Rows
                CoMedio.Items.Add(r(0).ToString)
            Next
            CoMedio.SelectedItem = z_MedioPrevisto
            ' A planned method that is not among the listed codes leaves SelectedIndex at -1, so
            ' the first code is taken instead; with no codes at all the combo stays empty.
            If CoMedio.SelectedIndex < 0 AndAlso CoMedio.Items.Count > 0 Then CoMedio.SelectedIndex = 0
            ' The blank entry comes first and is selected below, which makes no till the default;
            ' Convert.ToString then passes an empty string.
            CoCaja.Items.Add("")
            For Each r As DataRow In ConsultaDT(_Sesion.Db, "SELECT COD_CAJA FROM TB_CAJAS ORDER BY COD_CAJA").Rows
                CoCaja.Items.Add(r(0).ToString)
            Next
            CoCaja.SelectedIndex = 0
            Mostrar()
        End Sub

        Private Sub Mostrar()
            LPendiente.Text = Format(z_CobroPendiente, "#,##0.00") & " " & z_Divisa
            ' The proposed amount is the whole pending one, without thousands separators: with an
            ' English culture, 1234.5 pending shows as 1,234.50 in the label and 1234.50 here.
            TImporte.Text = Format(z_CobroPendiente, "0.00")
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            Dim importe = SL.__DB.__A_Double(TImporte.Text)
            If importe = 0 Then MsgBox("Indique el importe") : Return False
            If Not Doc.Fra.RegistrarCobro(z_CodFactura, TFecha.Value.Date, Convert.ToString(CoMedio.SelectedItem), importe, Convert.ToString(CoCaja.SelectedItem),
                                          z_CobroPendiente, TVencimiento.Value.Date, z_Divisa) Then Return False
            ' The dialog closes only once the pending amount is within a cent of zero, so 0.004
            ' left by rounding counts as settled; otherwise it stays open and offers the rest as
            ' the next amount.
            If Math.Abs(z_CobroPendiente) < 0.01 Then Return True
            Mostrar()
            Return False
        End Function
    End Class
End Namespace
