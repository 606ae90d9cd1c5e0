' Issues the deposit's invoices for a period. Generar first collects the customer codes: the one
' typed, or else every party with active entry documents dated from Desde to Hasta. It then calls
' Doc.Depo.FacturaCliente for each customer in turn, listing each one's invoice count and finally
' the total. The series box is filled from Doc.Depo.DimeSerieFra when the window loads.
Namespace StrTrazabilidad
    ''' <summary>
    ''' Invoicing of the deposit: for each customer with entry documents in the period (or the one
    ''' given), Depo.FacturaCliente issues its invoices dated Fecha factura with the balances at
    ''' that date; the period (monthly or fortnightly) sets how far each invoice covers. The
    ''' invoicing reads this window's default instance (FDepoFact.CoPeriodo, FDepoFact.LInfo).
    ''' </summary>
    Public Class FDepoFact
        Inherits Form
        Friend ReadOnly CoPeriodo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 120}
        Friend ReadOnly LInfo As New Label With {.Dock = DockStyle.Bottom, .Height = 20}
        Friend ReadOnly L1 As New ListBox With {.Dock = DockStyle.Fill}
        Friend ReadOnly TCliente As New TextBox With {.Width = 100}
        Friend ReadOnly TFechaFra As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100}
        Friend ReadOnly TDesde As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100}
        Friend ReadOnly THasta As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 100}
        Friend ReadOnly TSerie As New TextBox With {.Width = 50}
        Friend ReadOnly TDivisa As New TextBox With {.Width = 50, .Text = "EUR"}
        Friend ReadOnly ChPesoBruto As New CheckBox With {.Text = "Peso bruto", .AutoSize = True, .Checked = True}

        Public Sub New()
            Text = "Depósito: generación de facturas"
            Size = New Size(760, 480)
            CoPeriodo.Items.AddRange({"Mensual", "Quincenal"})
            CoPeriodo.SelectedIndex = 0
            ' Desde defaults to the first day of the previous month, and Hasta to the day before
            ' the first of this month. So while today is in March, the range covers all of
            ' February, whatever its length.
            TDesde.Value = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
            THasta.Value = New Date(Today.Year, Today.Month, 1).AddDays(-1)
            Dim cab As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 64}
            ' The CType on the first tuple makes the array's element type (String, Control), so
            ' the DateTimePicker, ComboBox and TextBox entries all fit the same array.
            For Each c In {("Cliente", CType(TCliente, Control)), ("Fecha factura", TFechaFra), ("Desde", TDesde), ("Hasta", THasta), ("Periodo", CoPeriodo), ("Serie", TSerie), ("Divisa", TDivisa)}
                cab.Controls.Add(New Label With {.Text = c.Item1, .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
                cab.Controls.Add(c.Item2)
            Next
            Dim bGenerar As New Button With {.Text = "Generar", .AutoSize = True}
            AddHandler bGenerar.Click, Sub() Generar()
            cab.Controls.AddRange({ChPesoBruto, bGenerar})
            ' Controls added later are docked first, so the top bar and the bottom label take
            ' their strips before the list fills what is left; adding the list last would let it
            ' cover them.
            Controls.Add(L1)
            Controls.Add(LInfo)
            Controls.Add(cab)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            ' The series is read on load rather than in the constructor, so the user can still
            ' overwrite it before pressing Generar.
            TSerie.Text = Doc.Depo.DimeSerieFra()
        End Sub

        Private Sub Generar()
            ' The invoicing reads the period from the default instance; a window of a derived type gives it its own.
            If My.Forms.FDepoFact IsNot Me Then My.Forms.FDepoFact.CoPeriodo.SelectedIndex = CoPeriodo.SelectedIndex
            Dim clientes As New List(Of String)
            If TCliente.Text <> "" Then
                clientes.Add(TCliente.Text)
            Else
                ' The upper bound is the day after Hasta, and it is exclusive, so documents
                ' stamped at any time on the Hasta day are still included: with Hasta on the 28th,
                ' the condition is Fecha < the 29th at 00:00.
                For Each r As DataRow In ConsultaDT(_Sesion.Db, "SELECT DISTINCT COD_TERCERO FROM TB_DEPO_CAB WHERE ESTADO='A' AND TIPO_DOC='E' AND Fecha>=@p0 AND Fecha<@p1 ORDER BY COD_TERCERO",
                                                    TDesde.Value.Date, THasta.Value.Date.AddDays(1)).Rows
                    clientes.Add(r(0).ToString)
                Next
            End If
            L1.Items.Clear()
            Dim total = 0
            For Each c In clientes
                LInfo.Text = "Facturando " & c
                ' The loop runs on the UI thread without yielding, so Refresh is needed for the
                ' label to repaint with each customer while the invoicing is still running.
                LInfo.Refresh()
                Dim n = Doc.Depo.FacturaCliente(c, "", TFechaFra.Value.Date, TFechaFra.Value.Date, THasta.Value.Date, TDesde.Value.Date, TSerie.Text, TDivisa.Text, "", False, ChPesoBruto.Checked)
                L1.Items.Add(c & ": " & n & " factura(s)")
                ' The value that FacturaCliente returns is taken as that customer's invoice count
                ' and added into the total shown at the end.
                total += n
            Next
            LInfo.Text = total & " factura(s) generadas"
        End Sub
    End Class
End Namespace
