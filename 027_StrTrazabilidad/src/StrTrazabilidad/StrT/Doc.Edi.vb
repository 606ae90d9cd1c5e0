' Loads one batch of fixed-width EDI order files into the mailbox (buzón) tables and then turns
' the mailbox into real orders through ImportarPedidos. The header file is read first, and each
' order gets one or more header rows; the lines file comes next, then the optional
' header-observation file. The header pass stores each order's customer, centre, salesperson,
' currency and carrier in DatosPedido, keyed by order number, so that the line pass can restore
' them. One Cancelar flag runs through every pass. If it is set, the mailbox is emptied and 0 is
' returned; otherwise the input files are renamed with a timestamp once at least one order has
' been imported.
Imports SW
Imports StrExtensiones.Extensiones
Imports StrTrazabilidad.ModGlobal
Imports System.IO
Imports StrTrazabilidad.StrT.Doc.Buzon
Imports StrTrazabilidad.StrT.Datos

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
Partial Friend Class Edi
    ''' <summary>
    ''' Returns the number of orders that ImportarPedidos imported, or 0 when the run is cancelled
    ''' or any exception reaches the outer Catch. The function has no Return in the Catch, so it
    ''' falls back to the Integer default of 0. Every file is parsed by 1-based Mid positions. Mid
    ''' returns an empty or short string for short rows instead of failing, so a truncated record
    ''' gives blank fields rather than an error.
    ''' </summary>
    Private Shared Function ImportarPedidosEdicom(ByRef FLog As SW.FListaMensajes, ArchivoCab As String, ArchivoLin As String, ArchivoCentros As String, ArchivoObsCab As String, ArchivoObsLin As String, silencio As Boolean) As Integer
        Try
            Dim CodTransportista As String = ""
            Dim CodDivisa As String = ""
            Dim CodProveedorEmpresa As String = ""
            Dim CodAlmacenPedidos As String = ""
            Dim CodPedido As String = ""
            Dim CodCentro() As String = Nothing
            Dim CodCentroAlb() As String = Nothing
            Dim Cantidad() As Double = Nothing
            ' Holds indexes 0 to 99 and is filled from index 1 upward, so a split order can use
            ' centre suffixes 01 to 99.
            Dim CodPedidoCentro(99) As String
            Dim CodTarifa As String
            Dim CodCentroCli As String = ""
            Dim CodCliente As String = ""
            Dim CodVendedor As String = ""
            Dim CodPedidoRaiz As String
            Dim Cancelar As Boolean
            Dim NumCentros As Integer
            Dim NumCentrosLin As Integer
            Dim PrecioCompra As Double
            Dim PrecioArchivo As Double
            Dim DatosPedido As New Dictionary(Of String, String())

            ' True whenever the EdiPedVPrecioArchivo parameter is nonzero. It is checked after the
            ' item lookup to put back the price read from the file.
            Dim BorrarUnidadMedida As Boolean = Not ModGlobal._ST.Core.ParametroConfiguracion("EdiPedVPrecioArchivo").A_Double = 0

            ' The mailbox is emptied before anything is written, so ImportarPedidos at the end
            ' sees only the rows from this batch.
            Call Buzon.Vaciar(FLog)

            ' Six digits made of day, month and two-digit year of today. It is appended to every
            ' order number to build the mailbox order code.
            Dim Fecha As String = Format(DateAndTime.Now, "dd") + Format(DateAndTime.Now, "MM") + Format(DateAndTime.Now, "yy")

            'Textos en posiciones fijas.
            Dim txtCab As String = System.IO.File.ReadAllText(ArchivoCab, Codificacion) 'LEVO TODO EL TEXTO Y LO SEPARO POR SALTOS DE LINEA
            ' CRLF is folded to LF so that a single Split handles files with either ending. The
            ' blank entries this leaves, such as the one after a trailing newline, are skipped by
            ' the R <> "" test.
            txtCab = txtCab.Replace(vbCrLf, vbLf)
            Dim Linea() As String = txtCab.Split(vbLf)

            Dim Observaciones As String
            Dim valorImporte As String
            Dim ImporteLinea As Double
            Dim UDMedida As String
            Dim CantidadUnidades As Double
            Dim CantidadBulto As Double
            Dim CodCentroLin() As String
            Dim CodLineaNumero As String
            Dim PrecioUnitarioTxt As String
            Dim CantidadCentros() As Double

            For Each R In Linea
                If R <> "" Then
                    ' The order number sits in the first 8 characters. When it is longer than 7,
                    ' only the last 7 are kept, so "12345678" becomes "2345678". The lines and
                    ' observation passes cut it the same way, so the keys match across files.
                    Dim Numero0 As String = Trim(Mid(R, 1, 8))
                    If Numero0.Length > 7 Then Numero0 = Numero0.Substring(Numero0.Length - 7)
                    Dim TipoDoc As String = Mid(R, 1 + 8, 3)

                    ' A type that is not an order sets Cancelar but does not stop this row. Its
                    ' header is still written, and the loop exits only at the bottom of the row;
                    ' the final Vaciar then removes what was written.
                    If EdiComprobarDocumentoEsPedido(TipoDoc) Then
                    Else
                        Cancelar = True
                        FLog.NuevaLinea("El documento no es un pedido EDI" + " TipoPedido:" + TipoDoc)
                    End If

                    Dim RefPedido As String = Trim(Mid(R, 1 + 14, 15))
                    Dim FechaED As String = Mid(R, 1 + 29, 12)
                    FechaED = TransformaFecha(FechaED, "yyyyMMdd", "dd/MM/yyyy")
                    Dim FechaAD As String = Mid(R, 1 + 41, 12) 'Fecha de entrega pedida
                    If Trim(FechaAD) <> "" Then
                        FechaAD = TransformaFecha(FechaAD, "yyyyMMdd", "dd/MM/yyyy")
                    End If
                    Dim FechaD As String = Mid(R, 1 + 53, 12) 'Fecha de envío
                    If Trim(FechaD) <> "" Then
                        FechaD = TransformaFecha(FechaD, "yyyyMMdd", "dd/MM/yyyy")
                    End If

                    Dim FechaDocumento As String = Mid(R, 1 + 65, 12) 'Fecha del documento
                    If Trim(FechaDocumento) <> "" Then
                        FechaDocumento = TransformaFecha(FechaDocumento, "yyyyMMdd", "dd/MM/yyyy")
                    End If
                    Dim Fecha0 As String
                    ' The date used for the order is the first valid one in this order: requested
                    ' delivery, dispatch, document, then the ED date. If none is valid, today's
                    ' short date is used for both Fecha0 and FechaED.
                    If IsDate(FechaAD) Then
                        Fecha0 = FechaAD
                    ElseIf IsDate(FechaD) Then
                        Fecha0 = FechaD
                    ElseIf IsDate(FechaDocumento) Then
                        Fecha0 = FechaDocumento
                    ElseIf IsDate(FechaED) Then
                        Fecha0 = FechaED
                    Else
                        FechaED = Format(DateAndTime.Now, "d")
                        Fecha0 = FechaED
                    End If
                    ' Covers the case where a later date was valid but the ED date was not, so
                    ' both values handed to CDate below hold a date.
                    If Not IsDate(FechaED) Then FechaED = Fecha0

                    ' Five 17-character party codes follow one another from offset 146: billing,
                    ' destination, importer, centre and delivery-note party.
                    Dim CodClienteFact As String = Trim(Mid(R, 146 + 1, 17))
                    Dim CodClienteDestino As String = Trim(Mid(R, 163 + 1, 17))
                    Dim CodClienteImporta As String = Trim(Mid(R, 180 + 1, 17))
                    Dim CodClienteCentro As String = Trim(Mid(R, 197 + 1, 17))
                    Dim CodClienteAlbaran As String = Trim(Mid(R, 214 + 1, 17))
                    Dim CodProveedorLote As String = Trim(Mid(R, 248 + 1, 17)) 'Código lote. Código proveedor.
                    Dim TotalBaseImp As Double = 0
                    Dim NumPedido As String = Trim(Mid(R, 369 + 1, 8))
                    NumPedido = NumPedido.Replace(".", _ST.Core.SeparadorDecimal)

                    ' Replacing "." with the system separator first means a value with an explicit
                    ' decimal point is parsed as written. Digits alone carry three implied
                    ' decimals, so "00012500" becomes 12500 / 1000 = 12.5.
                    If InStr(NumPedido, _ST.Core.SeparadorDecimal) > 0 Then 'Son kilos y gramos
                        TotalBaseImp = NumPedido.A_Double
                    Else
                        TotalBaseImp = NumPedido.A_Double / 1000
                    End If

                    Dim LotePedido As String = Trim(Mid(R, 950 + 1, 17))

                    ' An unknown supplier code is only logged. The order still goes on, using the
                    ' system company and its delegation.
                    If Not EdiDatosProveedor(CodProveedorLote, CodProveedorEmpresa, CodAlmacenPedidos) Then
                        FLog.NuevaLinea("Delegacion inexistente de proveedor: '" + CodProveedorLote + "'")
                        CodProveedorEmpresa = _ST.Core.Sistema.Empresa.Codigo
                        CodAlmacenPedidos = _ST.Core.Sistema.Empresa.Delegacion
                    End If

                    ' A blank billing code falls back to the destination code, so the second
                    ' lookup below still has something to try.
                    If Trim(CodClienteFact) = "" Then CodClienteFact = CodClienteDestino
                    Dim BuscarClientePorCentro = True

                    ' Each parameter can replace the destination code with the importer or
                    ' delivery-note code and turns off lookup by centre. When both are set and
                    ' both codes are present, the delivery-note code wins because it is assigned
                    ' last.
                    If CodClienteImporta <> "" And _ST.Core.ParametroConfiguracion("EdicomUsarEanCentro").A_Boolean Then
                        CodClienteDestino = CodClienteImporta
                        BuscarClientePorCentro = False
                    End If
                    If CodClienteAlbaran <> "" And _ST.Core.ParametroConfiguracion("EdicomUsarEanCentro2").A_Boolean Then
                        CodClienteDestino = CodClienteAlbaran
                        BuscarClientePorCentro = False
                    End If

                    ' The destination lookup comes first, with centre search. If it fails, the
                    ' billing code is tried without a centre. Only when both fail is the batch
                    ' cancelled.
                    If EdiDatosCliente(CodClienteDestino, CodCliente, CodCentroCli, CodVendedor, CodDivisa, CodTransportista, True, BuscarClientePorCentro, CodClienteCentro, LotePedido, ArchivoLin, Numero0) Then
                    Else
                        If EdiDatosCliente(CodClienteFact, CodCliente, CodCentroCli, CodVendedor, CodDivisa, CodTransportista, True, False, "", "", ArchivoLin, Numero0) Then
                        Else
                            Cancelar = True
                            FLog.NuevaLinea("Cliente inexistente: " + CodClienteFact + " / " + CodClienteDestino)
                        End If
                    End If

                    CodTarifa = CodCentroCli
                    If CodDivisa = "" Then CodDivisa = _ST.Core.Empresa.Moneda
                    ' The indexer overwrites, so a repeated order number keeps only the customer
                    ' data of its last header row. The index order 0 to 4 must match the unpacking
                    ' in the lines pass.
                    DatosPedido(Numero0) = New String() {CodCliente, CodCentroCli, CodVendedor, CodDivisa, CodTransportista}

                    ' The code is the order number plus the date, left-padded with zeros to 13
                    ' characters. For example, "1234" plus the six date digits gives 10
                    ' characters, so three zeros are added in front. A two-digit centre suffix is
                    ' added later.
                    CodPedido = Numero0 + Fecha

                    If Len(CodPedido) < 13 Then
                        CodPedido = StrDup(13 - Len(CodPedido), "0") + CodPedido
                    End If

                    CodPedidoRaiz = CodPedido

                    ' Line number 0 asks for the centre list of the whole order. When the order
                    ' splits, one header is written per centre with suffixes 01 to NumCentros, and
                    ' CodPedidoCentro(I) keeps each code for the lines pass.
                    If PedidoEdicomTieneCentros(Numero0, ArchivoCentros, NumCentros, CodCliente, CodCentro, Cancelar, CodCentroAlb, Cantidad, 0) Then
                        FLog.NuevaLinea("EL PEDIDO " + Numero0 + " SE DESGLOSA EN " & NumCentros & " CENTROS")
                        For I = 1 To NumCentros
                            CodCentroCli = CodCentro(I)
                            CodPedido = CodPedidoRaiz + Format(I, "00")
                            ' GrabarCabecera returns the code it saved, or "" on failure, as the
                            ' tests below show. A failed header is reported but does not set
                            ' Cancelar.
                            CodPedido = GrabarCabecera(FLog, CodPedido, CodCliente, CodCentroCli, CodVendedor, CDate(FechaED), CDate(Fecha0), RefPedido, CodDivisa, TotalBaseImp, "", CodAlmacenPedidos)
                            CodPedidoCentro(I) = CodPedido
                            If CodPedido <> "" Then
                                If Not silencio Then Util.DarMensaje("Grabado " + RefPedido)
                                FLog.NuevaLinea("Grabado pedido buzon " + CodPedido + " Pedido: " + RefPedido + " Fecha: " + Fecha0 + " Cliente:" + CodCliente + "-" + CodCentroCli)
                            Else
                                If silencio Then FLog.NuevaLinea("Error al grabar cabecera buzon " + CodProveedorLote) Else MsgBox("Error al grabar cabecera buzon " + CodProveedorLote)
                                FLog.NuevaLinea("ERROR GRABANDO CABECERA " + Numero0 + Fecha)
                            End If
                        Next
                    Else
                        ' These parameters are read as integers in an If, so any nonzero value
                        ' counts as true. The centre is kept, blanked, or forced to "0", and the
                        ' same three cases are repeated for lines without centres.
                        If _ST.Core.ParametroConfiguracion("EdicomNoPonerCentro0").A_Integer Then
                            If _ST.Core.ParametroConfiguracion("EdicomMantenerCentro").A_Integer Then
                            Else
                                CodCentroCli = ""
                            End If
                        Else
                            FLog.NuevaLinea("EL PEDIDO " + Numero0 + " ES PARA UN SOLO CENTRO.  EL CENTRO SERÁ COD_CENTRO='0'")
                            CodCentroCli = "0"
                        End If
                        CodPedido = GrabarCabecera(FLog, CodPedidoRaiz + "00", CodCliente, CodCentroCli, CodVendedor, CDate(FechaED), CDate(Fecha0), RefPedido, CodDivisa, TotalBaseImp, "", CodAlmacenPedidos)
                        If CodPedido <> "" Then
                            If Not silencio Then Util.DarMensaje("Grabado " + RefPedido)
                            FLog.NuevaLinea("Grabado ped buzon " + CodPedido + " Pedido n: " + RefPedido + " Fecha: " + Fecha0 + " Cliente:" + CodCliente + "-" + CodCentroCli)
                        Else
                            FLog.NuevaLinea("Error al grabar cabecera " + CodProveedorLote)
                            FLog.NuevaLinea("ERROR GRABANDO CABECERA " + CodPedidoRaiz + "00" + " Compruebe que no existía.")
                        End If
                    End If
                    ' Stops the header pass at the first row that cancels. Headers already written
                    ' stay in the mailbox until Vaciar runs at the end.
                    If Cancelar Then Exit For
                End If
            Next
            ' Clears the arrays so that centre data from the header pass does not leak into the
            ' first line.
            CodCentroLin = Nothing : CantidadCentros = Nothing
            If Not Cancelar Then
                txtCab = System.IO.File.ReadAllText(ArchivoLin, Codificacion) 'LEVO TODO EL TEXTO Y LO SEPARO POR SALTOS DE LINEA
                txtCab = txtCab.Replace(vbCrLf, vbLf)
                Linea = txtCab.Split(vbLf)
                For Each R In Linea
                    If R <> "" Then
                        Dim Numero0 As String = Trim(Mid(R, 1, 8))
                        If Numero0.Length > 7 Then Numero0 = Numero0.Substring(Numero0.Length - 7)
                        Dim NumeroLinea As Integer = Mid(R, 1 + 8, 5).A_Integer
                        Dim IdArticulo As String = Trim(Mid(R, 1 + 13, 17))
                        Dim DatosCab As String() = Nothing
                        ' Restores the customer context of the line's order. A line whose order
                        ' number had no header keeps the values left by the previous line.
                        If DatosPedido.TryGetValue(Numero0, DatosCab) Then
                            CodCliente = DatosCab(0) : CodCentroCli = DatosCab(1) : CodVendedor = DatosCab(2) : CodDivisa = DatosCab(3) : CodTransportista = DatosCab(4)
                        End If
                        Dim EanArticulo As String = Trim(Mid(R, 1 + 46, 35))
                        Dim RefFA As String = Trim(Mid(R, 81 + 1, 35))
                        Dim CodArticuloTA As String = ""
                        Dim DescArticulo As String = ""

                        ' The line amount uses the same rule as the header total: an explicit
                        ' decimal is parsed as written, and bare digits are divided by 1000.
                        valorImporte = Trim(Mid(R, 400, 8))
                        valorImporte = valorImporte.Replace(".", _ST.Core.SeparadorDecimal)

                        If InStr(valorImporte, _ST.Core.SeparadorDecimal) > 0 Then
                            ImporteLinea = valorImporte.A_Double
                        Else
                            ImporteLinea = valorImporte.A_Double / 1000
                        End If

                        ' A long EAN is cut to its first 9 characters, and formatting with "0"
                        ' drops leading zeros, so "0841234567890" becomes 84123456. Codes shorter
                        ' than 6 are zero-padded, so "123" becomes "000123". Lengths 6 to 9 pass
                        ' through unchanged.
                        If Len(EanArticulo) > 9 Then
                            EanArticulo = Left(EanArticulo, 9)
                            EanArticulo = Format(EanArticulo.A_Double, "0")
                        End If
                        If Len(EanArticulo) < 6 Then EanArticulo = Format(EanArticulo.A_Double, "000000")

                        Dim Concepto As String = Trim(Mid(R, 151 + 1, 35))
                        Dim CodClienteRef As String = Trim(Mid(R, 186 + 1, 35))

                        Observaciones = Concepto

                        ' Up to three more note fields are appended on new lines, each only when
                        ' the row is long enough to contain it.
                        If Len(R) > 715 Then
                            Observaciones = Observaciones + vbCrLf + Trim(Mid(R, 679 + 1, 35))
                        End If
                        If Len(R) > 750 Then
                            Observaciones = Observaciones + vbCrLf + Trim(Mid(R, 714 + 1, 35))
                        End If
                        If Len(R) > 759 Then
                            Observaciones = Observaciones + vbCrLf + Trim(Mid(R, 749 + 1, 9))
                        End If

                        Dim Cant As Double

                        Dim CantidadTxt As String = Trim(Mid(R, 256 + 1, 15))
                        ' A quantity with only "." or only "," has that mark swapped for the
                        ' system separator. With no mark at all, the EdicomSepDecimalReq parameter
                        ' decides between a whole value and three implied decimals, so "12000"
                        ' becomes 12 or stays 12000. With both marks, a warning is given and the
                        ' text is parsed as is.
                        If InStr(CantidadTxt, ".") <> 0 And InStr(CantidadTxt, ",") = 0 Then
                            If _ST.Core.SeparadorDecimal = "." Then
                            Else
                                CantidadTxt = CantidadTxt.Replace(".", _ST.Core.SeparadorDecimal)
                            End If
                            Cant = CantidadTxt.A_Double
                        ElseIf InStr(CantidadTxt, ",") <> 0 And InStr(CantidadTxt, ".") = 0 Then
                            If _ST.Core.SeparadorDecimal = "," Then
                            Else
                                CantidadTxt = CantidadTxt.Replace(",", _ST.Core.SeparadorDecimal)
                            End If
                            Cant = CantidadTxt.A_Double
                        ElseIf InStr(CantidadTxt, ",") = 0 And InStr(CantidadTxt, ".") = 0 Then
                            If _ST.Core.ParametroConfiguracion("EdicomSepDecimalReq").A_Boolean Then
                                Cant = CantidadTxt.A_Double
                            Else
                                Cant = CantidadTxt.A_Double / 1000
                            End If
                        Else
                            If silencio Then
                                FLog.NuevaLinea("COMPRUEBE CANTIDADES. LOS SEPARADORES DECIMALES NO ESTAN CLAROS.")
                            Else
                                MsgBox("COMPRUEBE CANTIDADES. LOS SEPARADORES DECIMALES NO ESTAN CLAROS.")
                            End If
                            Cant = CantidadTxt.A_Double
                        End If
                        UDMedida = Trim(Mid(R, 272, 3))
                        CodPedido = Numero0 + Fecha
                        If Len(CodPedido) < 13 Then
                            CodPedido = StrDup(13 - Len(CodPedido), "0") + CodPedido
                        End If
                        CodPedidoRaiz = CodPedido

                        ' The price carries three implied decimals. When the text is not numeric,
                        ' the line keeps the price of the item lookup.
                        PrecioUnitarioTxt = Trim(Mid(R, 353 + 1, 8))

                        If IsNumeric(PrecioUnitarioTxt) Then
                            PrecioCompra = CDbl(PrecioUnitarioTxt) / 1000
                            PrecioArchivo = PrecioCompra
                        End If

                        ' Kilograms go to the unit quantity and everything else to the package
                        ' quantity. The item's shipping unit can later switch a line to KGM.
                        If UDMedida = "KGM" Then
                            CantidadBulto = 0
                            CantidadUnidades = Cant
                        Else
                            CantidadBulto = Cant
                            CantidadUnidades = 0
                        End If

                        ' Called with the line number, this fills CodCentroLin and Cantidad with
                        ' the per-centre quantities of this line. The second call, with 0,
                        ' rebuilds the header's centre list and the codes 01 to NN exactly as the
                        ' header pass assigned them, so each line centre can find its header code.
                        If PedidoEdicomTieneCentros(Numero0, ArchivoCentros, NumCentrosLin, CodCliente, CodCentroLin, Cancelar, CodCentroAlb, Cantidad, NumeroLinea) Then
                            CodLineaNumero = ""
                            PedidoEdicomTieneCentros(Numero0, ArchivoCentros, NumCentros, CodCliente, CodCentro, Cancelar, CodCentroAlb, CantidadCentros, 0)
                            For I = 1 To NumCentros
                                CodLineaNumero = CodPedidoRaiz + Format(I, "00")
                                CodPedidoCentro(I) = CodLineaNumero
                            Next
                            For J = 1 To NumCentrosLin
                                CodCentroCli = CodCentroLin(J) : Cant = Cantidad(J)

                                If Articulos.DimeValorCampo(CodArticuloTA, "UD_EXPED") = "KG" Then UDMedida = "KGM"
                                If UDMedida = "KGM" Then
                                    CantidadBulto = 0
                                    CantidadUnidades = Cant
                                Else
                                    CantidadBulto = Cant
                                    CantidadUnidades = 0
                                End If

                                CodLineaNumero = ""
                                For I = 1 To NumCentros
                                    ' The line is written under the header whose centre matches. A
                                    ' centre with no matching header is only reported and does not
                                    ' cancel.
                                    If CodCentro(I) = CodCentroCli Then CodLineaNumero = CodPedidoCentro(I)
                                Next
                                If CodLineaNumero = "" Then
                                    If silencio Then
                                        FLog.NuevaLinea("Datos mal definidos. Cantidad=" & Cant & vbCrLf & " Centro=" & CodCentroCli)
                                    Else
                                        MsgBox("Datos mal definidos. Cantidad=" & Cant & vbCrLf & " Centro=" & CodCentroCli)
                                    End If
                                Else
                                    ' The item is looked up only for the first matched centre.
                                    ' Later centres of the same line reuse its code, description
                                    ' and price.
                                    If CodArticuloTA = "" Then
                                        If Not DimeArticuloPrecio(RefFA, FLog, IdArticulo, CodArticuloTA, DescArticulo, CodCliente, CodCentroCli, EanArticulo, PrecioCompra, True, CodTransportista, CodVendedor, CantidadBulto, CantidadUnidades, CodDivisa, Observaciones, silencio) Then Cancelar = True
                                        If Articulos.DimeValorCampo(CodArticuloTA, "UD_EXPED") = "KG" Then UDMedida = "KGM"
                                        ' In a single-line If, both statements after Then depend
                                        ' on the condition, so the quantity moves to units only
                                        ' for kilogram items.
                                        If UDMedida = "KGM" Then CantidadBulto = 0 : CantidadUnidades = Cant
                                    End If
                                    ' When the parameter is set and the file gave a numeric price,
                                    ' that price replaces whatever DimeArticuloPrecio put into
                                    ' PrecioCompra.
                                    If BorrarUnidadMedida AndAlso IsNumeric(PrecioUnitarioTxt) Then
                                        PrecioCompra = PrecioArchivo
                                    End If
                                    If _ST.Core.ParametroConfiguracion("EdiPedVImpConcepto").A_Boolean Then
                                    Else
                                        Concepto = ""
                                    End If
                                    ' A failed line write sets Cancelar, but the remaining centres
                                    ' and lines are still processed. The whole mailbox is
                                    ' discarded at the end.
                                    If Not GrabarLinea(FLog, CodLineaNumero, CodArticuloTA, CantidadBulto, CantidadUnidades, PrecioCompra, ImporteLinea, Concepto, CodClienteRef) Then
                                        FLog.NuevaLinea("ERROR AL GRABAR LINEA: " & CodArticuloTA & "-" & IdArticulo & "    " & CantidadBulto & "    " & CantidadUnidades)
                                        Cancelar = True
                                    End If
                                End If
                            Next J
                        Else
                            If _ST.Core.ParametroConfiguracion("EdicomNoPonerCentro0").A_Integer Then
                                If _ST.Core.ParametroConfiguracion("EdicomMantenerCentro").A_Integer Then
                                Else
                                    CodCentroCli = ""
                                End If
                            Else
                                CodCentroCli = "0"
                            End If

                            ' On the single-centre path, a failed item lookup sets Cancelar, but
                            ' the line is still written below.
                            If Not DimeArticuloPrecio(RefFA, FLog, IdArticulo, CodArticuloTA, DescArticulo, CodCliente, CodCentroCli, EanArticulo, PrecioCompra, True, CodTransportista, CodVendedor, CantidadBulto, CantidadUnidades, CodDivisa, Observaciones, silencio) Then Cancelar = True

                            If BorrarUnidadMedida AndAlso IsNumeric(PrecioUnitarioTxt) Then
                                PrecioCompra = PrecioArchivo
                            End If

                            ' Lines without centres go to the header written with the "00" suffix.
                            CodPedido = CodPedidoRaiz + "00"
                            If Articulos.DimeValorCampo(CodArticuloTA, "UD_EXPED") = "KG" Then UDMedida = "KGM"
                            If UDMedida = "KGM" Then
                                CantidadBulto = 0
                                CantidadUnidades = Cant
                            Else
                                CantidadBulto = Cant
                                CantidadUnidades = 0
                            End If
                            If Not GrabarLinea(FLog, CodPedido, CodArticuloTA, CantidadBulto, CantidadUnidades, PrecioCompra, ImporteLinea, Concepto, CodClienteRef) Then
                                Dim Msg As String = "Error al grabar línea " & IdArticulo & "-" & Cant
                                If Not silencio Then MsgBox(Msg)
                                FLog.NuevaLinea(Msg)
                                Cancelar = True
                            End If
                        End If
                    End If
                Next
            End If

            ' Header observations are applied only when nothing has been cancelled and the file
            ' exists.
            If Not Cancelar Then
                If ArchivoObsCab <> "" Then
                    If File.Exists(ArchivoObsCab) Then
                        txtCab = System.IO.File.ReadAllText(ArchivoObsCab, Codificacion) 'LEVO TODO EL TEXTO Y LO SEPARO POR SALTOS DE LINEA
                        txtCab = txtCab.Replace(vbCrLf, vbLf)
                        Linea = txtCab.Split(vbLf)
                        For Each R In Linea
                            If R <> "" Then
                                Dim Numero0 As String = Trim(Mid(R, 1, 8))
                                If Numero0.Length > 7 Then Numero0 = Numero0.Substring(Numero0.Length - 7)
                                Dim NumeroLinea As Integer = Mid(R, 1 + 8, 5).A_Integer
                                Dim TipoObs As Integer = Mid(R, 14, 3).A_Integer

                                ' The note text is everything from the 17th character onward, with
                                ' spaces trimmed.
                                Dim Observacion As String = R.Substring(16).Trim

                                CodPedido = Numero0 + Fecha
                                If Len(CodPedido) < 13 Then
                                    CodPedido = StrDup(13 - Len(CodPedido), "0") + CodPedido
                                End If
                                ' Only orders without centres get observations. Split orders are
                                ' skipped because their codes carry suffixes 01 onward.
                                If PedidoEdicomTieneCentros(Numero0, ArchivoCentros, NumCentrosLin, CodCliente, CodCentroLin, Cancelar, CodCentroAlb, Cantidad, NumeroLinea) Then
                                Else
                                    CodPedido = CodPedido + "00"

                                    ' Each note is appended after a CR LF. COALESCE turns a NULL
                                    ' column into '', so the first note starts without a line
                                    ' break. The text goes through PonComillas before being placed
                                    ' in the SQL.
                                    Dim SqlObserva As String = "UPDATE TB_ALBV_CAB_BUZON " +
                                        "SET OBSERVACIONES=COALESCE(CAST(OBSERVACIONES AS VARCHAR(2000)) + CHAR(13) + CHAR(10),'')+" + _Sesion.Db.SQL.PonComillas(Observacion) +
                                        " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                                    Try
                                        _Sesion.Db.EjecutarSql(SqlObserva, False)
                                    Catch ex As Exception
                                        If silencio Then
                                            FLog.NuevaLinea("Error colocando las observaciones" + vbCrLf + "Seguramente necesita más caracteres en la BBDD" + vbCrLf + ex.ToString)
                                        Else
                                            MsgBox("Error colocando las observaciones" + vbCrLf + "Seguramente necesita más caracteres en la BBDD" + vbCrLf + ex.ToString)
                                        End If
                                    End Try
                                End If
                            End If
                        Next
                    End If
                End If
            End If
            If Len(CodPedido) < 13 Then
                CodPedido = StrDup(13 - Len(CodPedido), "0") + CodPedido
            End If

            ' On cancellation the mailbox is emptied again, so nothing half-loaded is left for a
            ' later import.
            If Cancelar Then
                If Vaciar(FLog) Then FLog.NuevaLinea("BUZON BORRADO")
                FLog.NuevaLinea("** PROCESO CANCELADO **")
                FLog.NuevaLinea("** REPITA EL PROCESO CUANDO SOLUCIONE LOS ERRORES **")
                Return 0
            Else
                ' The input files are renamed with a timestamp and ".txt" only when at least one
                ' order was imported, so the same files are not read again on the next run. When
                ' the import returns zero, the mailbox is emptied instead.
                Dim NumPedidosImportados = ImportarPedidos(FLog)
                If NumPedidosImportados > 0 Then
                    Rename(ArchivoCab, ArchivoCab + Format(Now, "dd-MM-yyyy HH-mm-ss") + ".txt")
                    Rename(ArchivoLin, ArchivoLin + Format(Now, "dd-MM-yyyy HH-mm-ss") + ".txt")

                    If ArchivoCentros <> "" Then If File.Exists(ArchivoCentros) Then Rename(ArchivoCentros, ArchivoCentros + Format(Now, "dd-MM-yyyy HH-mm-ss") + ".txt")
                    If ArchivoObsCab <> "" Then If File.Exists(ArchivoObsCab) Then Rename(ArchivoObsCab, ArchivoObsCab + Format(Now, "dd-MM-yyyy HH-mm-ss") + ".txt")
                    If ArchivoObsLin <> "" Then If File.Exists(ArchivoObsLin) Then Rename(ArchivoObsLin, ArchivoObsLin + Format(Now, "dd-MM-yyyy HH-mm-ss") + ".txt")
                Else
                    FLog.NuevaLinea("ERROR AL IMPORTAR PEDIDOS DEL BUZON")
                    If Vaciar(FLog) Then FLog.NuevaLinea("BUZON BORRADO. REPITA EL PROCESO.")
                End If
                Return NumPedidosImportados
            End If
        Catch ex As Exception
            FLog.NuevaLinea("Error: " + ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Types 220, 15E, YB1 and 221 count as orders. For 226 and 22E a message box is shown even in
    ''' silent runs, and then, like any other type, the function falls through to the Boolean
    ''' default of False.
    ''' </summary>
    Private Shared Function EdiComprobarDocumentoEsPedido(TipoDoc As String) As Boolean
        Select Case TipoDoc
            Case "220", "15E", "YB1", "221"
                Return True
            Case "226"
                MsgBox("El archivo contiene una cancelación de pedido.")
            Case "22E"
                MsgBox("El archivo contiene una propuesta de pedido.")
        End Select
    End Function
End Class
End Class
End Namespace
