Imports a3ERPActiveX

''' <summary>
''' Invoices as 021 FrasInternas writes them: a sales or purchase invoice (a3ERPActiveX.Factura)
''' started, given its lines and finished, each step handing on to the documents' own members.
''' </summary>
Partial Public Class CnxNax

    ''' <summary>
    ''' Starts an invoice (a purchase one with esCompra) for the customer or supplier, with the
    ''' header fields given (an empty name is skipped). esContable: an accounting-only company, as
    ''' in docNuevaCabecera (the stand-in has one kind of invoice); iniciarEnlace starts the link
    ''' when it is not; mostrarError shows A3's refusal. Nothing when there is no link or A3
    ''' refuses the header.
    ''' </summary>
    Public Function FraNuevaCabecera(esCompra As Boolean, fecha As Date, codTercero As String, referencia As String,
                                     campos() As String, valores() As String, esContable As Boolean, iniciarEnlace As Boolean,
                                     mostrarError As Boolean, camposF() As String, valoresF() As Double) As Factura
        If Not EnlaceComprobar(iniciarEnlace) Then Return Nothing
        Try
            Dim fra As Factura = CreateObject("a3ERPActiveX.Factura")
            fra.Nuevo(fecha, codTercero, esCompra)
            If referencia <> "" Then fra.PonCampo("REFERENCIA", referencia)
            PonerCampos(AddressOf fra.PonCampo, campos, valores, {"CODCLI", "CODPRO"})
            PonerCampos(AddressOf fra.PonCampo, camposF, valoresF, Nothing)
            Return fra
        Catch ex As Exception
            If mostrarError Then Util.MostrarError(ex, "Cabecera " & If(esCompra, "FC", "FV") & " " & codTercero & " " & fecha)
            Return Nothing
        End Try
    End Function

    ''' <summary>FC for a purchase invoice (it has a supplier), else FV.</summary>
    Private Shared Function TipoFra(fra As Factura) As String
        Return If(fra.Campo("CODPRO") = "", "FV", "FC")
    End Function

    ''' <summary>A line of the invoice: the arguments of docNuevaLinea. False when A3 refuses it (the error is shown).</summary>
    Public Function FraNuevaLinea(fra As Factura, cuenta As String, codArticulo As String, concepto As String, tipIva As String,
                                  precio As Double, unidades As Double, devolucion As Boolean,
                                  desc1 As Double, desc2 As Double, desc3 As Double, desc4 As Double, recargo As Double, portes As Double,
                                  campos() As String, valores() As String, camposI() As String, valoresI() As Integer,
                                  camposF() As String, valoresF() As Double) As Boolean
        Return docNuevaLinea(TipoFra(fra), fra, cuenta, concepto, codArticulo, unidades, devolucion, precio, desc1, desc2, desc3, desc4,
                             tipIva, recargo, portes, campos, valores, camposI, valoresI, camposF, valoresF)
    End Function

    ''' <summary>
    ''' Writes the invoice in A3 (docFinalizar) and gives back its total, 0 when it fails; id,
    ''' serie, numero and asiento as there. With fechaPago it is paid on that date; docPago and
    ''' centroCoste, when given, are the header's DOCPAG and CENTROCOSTE, the payment carrying the latter.
    ''' </summary>
    Public Function FraFinalizar(fra As Factura, ByRef id As Long, ByRef serie As String, ByRef numero As Integer, ByRef asiento As Long,
                                 abrir As Boolean, fechaPago As String, docPago As String, centroCoste As String) As Double
        If docPago <> "" Then fra.PonCampo("DOCPAG", docPago)
        If centroCoste <> "" Then fra.PonCampo("CENTROCOSTE", centroCoste)
        Dim importe As Double, asientoPago As Long
        If Not docFinalizar(TipoFra(fra), fra, serie, numero, importe, abrir, id, asiento, fechaPago, False, asientoPago, centroCoste <> "") Then Return 0
        Return importe
    End Function

End Class
