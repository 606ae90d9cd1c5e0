Imports a3ERPActiveX

''' <summary>
''' The portfolio and the accounting of the company through the link (013 DocusOCR): A3's windows
''' of an entry of each, new and grouped portfolio entries, new accounting entries and the VAT
''' settlement entry.
''' </summary>
Partial Public Class CnxNax

    ''' <summary>The portfolio entry of the invoice (its id in A3); 0 when it has none.</summary>
    Public Function FraDimeIdCartera(idFactura As Long, compra As Boolean) As Decimal
        Dim c As Cartera = CreateObject("a3ERPActiveX.Cartera")
        Return c.IdDe(If(compra, "FC", "FV"), idFactura)
    End Function

    Public Function CarteraNexusEditar(idCartera As Decimal) As Boolean
        Try
            Dim c As Cartera = CreateObject("a3ERPActiveX.Cartera")
            c.Mostrar(CLng(idCartera))
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>A new entry to collect (C) or pay (P); its id (the error goes up).</summary>
    Public Function CarteraNuevo(cobPag As String, codTercero As String, fecha As Date, importe As Double, docPago As String, codBanco As String) As Long
        Dim c As Cartera = CreateObject("a3ERPActiveX.Cartera")
        Return c.Nuevo(cobPag, codTercero, fecha, importe, docPago, codBanco)
    End Function

    ''' <summary>Groups the pending entries of one third party in a new one due on fecha; its id (the error goes up).</summary>
    Public Function CarteraAgrupar(ids() As Long, fecha As Date) As Long
        Dim c As Cartera = CreateObject("a3ERPActiveX.Cartera")
        Return c.Agrupar(ids, fecha)
    End Function

    ''' <summary>Posts an entry of the lines given (account, debit, credit, concept); its number (the error goes up).</summary>
    Public Function AsientoNuevo(fecha As Date, concepto As String, cuentas() As String, debe() As Double, haber() As Double, conceptos() As String) As Long
        Dim a As Asiento = CreateObject("a3ERPActiveX.Asiento")
        a.Nuevo(fecha, concepto)
        For i As Integer = 0 To cuentas.GetUpperBound(0)
            a.NuevaLinea(cuentas(i), debe(i), haber(i), conceptos(i))
        Next
        Return a.Guardar()
    End Function

    Public Function AsientoNexusEditar(numero As Long) As Boolean
        Try
            Dim a As Asiento = CreateObject("a3ERPActiveX.Asiento")
            a.Mostrar(numero)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The VAT settlement of a period the user gives: the VAT charged (477, sales invoices) against
    ''' the VAT borne (472, purchase invoices), the difference owed (4750) or to recover (4700).
    ''' Posts the entry and shows it.
    ''' </summary>
    Public Function PantallaAsientoLiquidacion(db As SW.__DB) As Boolean
        Try
            Dim inicio As New Date(Today.Year, ((Today.Month - 1) \ 3) * 3 + 1, 1)
            Dim desde As String = Format(inicio.AddMonths(-3), "dd/MM/yyyy")
            Dim hasta As String = Format(inicio.AddDays(-1), "dd/MM/yyyy")
            If Not Util.StrInputBox("Liquidación de IVA desde:", desde, False, True) Then Return False
            If Not Util.StrInputBox("Hasta:", hasta, False, True) Then Return False
            Dim repercutido As Double = Valor(db, "SELECT SUM(TOTIVA) FROM CABEFACV WHERE FECHA>=@p0 AND FECHA<=@p1", CDate(desde), CDate(hasta)).A_Double
            Dim soportado As Double = Valor(db, "SELECT SUM(TOTIVA) FROM CABEFACC WHERE FECHA>=@p0 AND FECHA<=@p1", CDate(desde), CDate(hasta)).A_Double
            If repercutido = 0 AndAlso soportado = 0 Then
                Util.DarMensaje("No hay IVA entre " & desde & " y " & hasta)
                Return False
            End If
            Dim saldo As Double = Math.Round(repercutido - soportado, 2)
            Dim concepto As String = "Liquidación de IVA " & desde & " - " & hasta
            Dim n As Long = AsientoNuevo(CDate(hasta), concepto, {"477", "472", If(saldo >= 0, "4750", "4700")},
                                         {repercutido, 0, If(saldo < 0, -saldo, 0)}, {0, soportado, If(saldo >= 0, saldo, 0)}, {"", "", ""})
            Return AsientoNexusEditar(n)
        Catch ex As Exception
            MostrarError(ex, "Asiento de liquidación")
            Return False
        End Try
    End Function

End Class
