' Writes one sales invoice as fixed-width EDI text records into a file the caller has already
' opened, reading the header, lines and tax summary from the invoice tables. GrabaFraEdi first
' loads delegation and customer EAN data and checks the invoice's state. It then prints a CAB
' header, an optional DCO discount record, one LIN record per invoice line and a TOT totals
' record. Last come the TAX records, one per tax summary row. Messages and the FListaMensajes list
' report problems to the user, and an unexpected exception is shown and makes the function return
' False.
Imports SW
Imports SW.Util
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Partial Public Class FFrasLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every record of invoice CodFra has been printed to file number
    ''' FreeF, which must already be open for output. Each early Exit Function returns False, and
    ''' all of them happen before the first PrintLine, so a rejected invoice adds nothing to the
    ''' file. Missing article EANs go to FLista but do not stop the export.
    ''' </summary>
    Private Function GrabaFraEdi(ByRef CodFra As String, ByRef FreeF As Integer, FLista As FListaMensajes) As Boolean

        Try

            ' PASA A EDI: DADA UNA FACTURA LA GRABA EN UN ARCHIVO CON EL FORMATO CORRESPONDIENTE AL CLIENTE

            Dim LinMat As String
            Dim TipoAux As String
            Dim Cliente As String
            Dim Transport As String
            Dim FechaFra As String
            Dim FormaCobro As String
            Dim codcon8 As String
            Dim AxNumPedido As String
            Dim NumAlbaran As String

            Dim EanProv As String = ""
            Dim NomProv As String = ""
            Dim DirProv As String = ""
            Dim PobProv As String = ""
            Dim CPProv As String = ""
            Dim ProProv As String = ""

            Dim EanDel As String = ""
            Dim NomDel As String = ""
            Dim DirDel As String = ""
            Dim PobDel As String = ""
            Dim CPDel As String = ""
            Dim ProDel As String = ""

            Dim Divisa As String, Vencimiento As String
            Dim TotalFra As Double
            Dim bImp2 As String
            Dim Dto1 As Double, Dto2 As Double
            Dim Dto As String
            Dim ImporteDto As Double
            Dim CambioDocms As String, Tcodigo As String

            Dim CodReferencia As String = ""
            Dim CantidadRef As String = ""

            Dim PrecioDivisa As Double, Cantidad As Double
            Dim Tindex As Integer
            Dim ctd As String
            Dim BaseLinea As Double
            Dim bImp As String, tq As String
            Dim CantidadFra As Double, CantUd As Double
            Dim Signo As Short

            Dim EanCli As String = ""
            Dim EanDP As String = ""
            Dim EanBI As String = ""
            Dim CodClienteProv As String = ""
            Dim TipoTercero As String = ""
            Dim DelTercero As String = ""
            Dim EANderecho As String = "" ' en el momento de escribir la factura, el código Ean en el archivo
            Dim Nom2Del As String = ""
            Dim NomCli As String = ""
            Dim Nom2Cli As String = ""
            Dim DirCli As String = ""
            Dim PobCli As String = ""
            Dim CPCli As String = ""
            Dim ProCli As String = ""
            Dim ProDP As String = ""
            Dim ProNif As String = ""

            Dim nl As Integer
            Dim AlbaranOri As String

            Dim TelLoc As String = ""
            Dim DesTel As String = ""
            Dim ObserFra As String
            Dim NifEuro As String = ""

            ' Signo multiplies every amount written, so credit notes ("A") come out negative
            ' without changing the stored values.
            Signo = 1

            ' The delegation's own EAN, name and address come first; if they cannot be read,
            ' nothing else runs and the function returns False.
            If Datos.Delegaciones.DimeDatosEan(EanDel, NomDel, DirDel, CPDel, PobDel, ProDel, Nom2Del) Then

                Dim SQL As String = "SELECT TIPO_DOC,COD_TERCERO,NUMEROD,FECHA,FORMA_COBRO_PREV," &
                                    "ESTADO,REF_PEDIDO,REF_ALBARAN," &
                                    "DIVISA,VENCIMIENTO_PREV,TOTAL_DIV,P_DESC1,P_DESC2,DESCUENTO,EDI_FECHA," &
                                    "ALBARAN_ORI,SERIE,OBSERVACION,COD_PEDIDO_ORI FROM " & TablaFraVCab &
                                    " WHERE COD_FACTURA='" & CodFra & "'"

                ' The field indexes used below (0 to 18) follow the column order of this SELECT,
                ' so both must change together.
                Dim DatosFra As Object() = _Sesion.Db.DimeValorCampos(SQL)

                If Not DatosFra Is Nothing Then

                    TipoAux = DatosFra(0).ToString

                    Cliente = DatosFra(1).ToString ' cliente  ojo se usa al final tb

                    ' Builds the invoice number as series, "-", number, for example series "B" and
                    ' number "1234" give "B-1234".
                    Transport = DatosFra(16).ToString & "-" & DatosFra(2).ToString ' se transforma la cadena. No viene el tipo
                    ' doc y se sustituye por la serie.

                    FechaFra = Format(DatosFra(3), "yyyyMMdd")

                    FormaCobro = DatosFra(4).ToString

                    ' Provisional invoices are refused before any record is written.
                    If DatosFra(5).ToString = "P" Then
                        MsgBox("La fra " & CodFra & " es provisional")
                        Exit Function
                    End If

                    AxNumPedido = DatosFra(6).ToString

                    SQL = "SELECT NC_TERCERO,NC_SECCION FROM " & TablaFraVCab &
                          " WHERE COD_FACTURA='" & CodFra & "'"

                    Dim Datos2 As Object() = _Sesion.Db.DimeValorCampos(SQL)
                    If Not Datos2 Is Nothing Then
                        TelLoc = Datos2(0).ToString
                        DesTel = Datos2(1).ToString
                    End If

                    ' For these four customer codes only, the order reference becomes NC_SECCION +
                    ' order + "000"; for example section "S1" and order "778" give "S1778000". All
                    ' other customers keep the raw order reference.
                    If Not Cliente = "4300003" AndAlso Not Cliente = "4302626" AndAlso Not Cliente = "4302621" AndAlso
                       Not Cliente = "4302021" Then
                    Else
                        AxNumPedido = DesTel & AxNumPedido & "000"
                    End If


                    NumAlbaran = DatosFra(7).ToString


                    Divisa = DatosFra(8).ToString

                    ' Eight blanks keep the field width when there is no due date.
                    If IsDate(DatosFra(9)) Then
                        Vencimiento = Format(DatosFra(9), "yyyyMMdd")
                    Else
                        Vencimiento = "        " ' 8 espacios
                    End If

                    TotalFra = _Sesion.Db.A_Double(DatosFra(10))
                    Dto1 = _Sesion.Db.A_Double(DatosFra(11))
                    Dto2 = _Sesion.Db.A_Double(DatosFra(12))

                    ' Two chained discounts are combined, not added: 10 and 5 give 10 + 5 -
                    ' 10*5/100 = 14.5, formatted "14.50" and written as "1450" once the decimal
                    ' separator is removed.
                    Dto = Format(Dto1 + Dto2 - (Dto1 * Dto2 / 100), "0.00")
                    Dto = Dto.Replace(_ST.Core.SeparadorDecimal, "")

                    ImporteDto = _Sesion.Db.A_Double(DatosFra(13))


                    ' A non-null EDI_FECHA means the invoice was exported before, and the user
                    ' must confirm before it is sent again.
                    If IsDBNull(DatosFra(14)) Then
                    Else
                        If MsgBox("La fra " & CodFra & " fue pasada por EDI el día " &
                                  Format(DatosFra(14), "dd/MM/yyyy HH:mm") & vbLf & "¿Desea pasarla otra vez?",
                                  vbYesNo) = MsgBoxResult.No Then
                            Exit Function
                        End If

                    End If

                    AlbaranOri = DatosFra(15).ToString

                    ObserFra = DatosFra(17).ToString
                    ' Line breaks become "-" so the observation cannot split the CAB record across
                    ' several lines of the file.
                    ObserFra = ObserFra.Replace(vbCrLf, "-")
                    ObserFra = ObserFra.Replace(vbCr, "-")
                    ObserFra = ObserFra.Replace(Chr(10), "-")
                    ObserFra = ObserFra.Replace(Chr(13) & Chr(10), "-")

                    ' An empty observation is written as "-".
                    If ObserFra = "" Then ObserFra = "-"

                    ' trata la fecha de entrega

                    Dim CodCons As String = DatosFra(18).ToString
                    ' The delivery date is read from the source document code; if the value is a
                    ' date it is reformatted to yyyyMMdd, otherwise it is written as returned.
                    Dim FechaEntrega As String = Doc.AlbV.DimeDato(CodCons, "FECHA_ENTREGA")
                    If IsDate(FechaEntrega) Then FechaEntrega = Format(CDate(FechaEntrega), "yyyyMMdd")

                    ' lee los datos del cliente

                    SQL = "SELECT TIPO_TERCERO,DEL_TERCERO FROM " & TablaFraVCab &
                          " WHERE COD_FACTURA='" & CodFra & "'"

                    Dim Datos3 As Object() = _Sesion.Db.DimeValorCampos(SQL)
                    If Not Datos3 Is Nothing Then
                        TipoTercero = Datos3(0).ToString
                        DelTercero = Datos3(1).ToString
                    End If

                    ' Fills the supplier, customer, buyer and payer EAN and address fields through
                    ' ByRef arguments; if the lookup fails the function stops and returns False.
                    If Datos.Terceros.DimeDatosEan(Cliente, DelTercero, TipoTercero, EanProv, NomProv, DirProv,
                                                   PobProv, CPProv, ProProv, EanCli, EanDP, EanBI, CodClienteProv,
                                                   NomCli, Nom2Cli, DirCli, PobCli, CPCli, ProCli, ProDP, ProNif,
                                                   NifEuro) Then

                        ' These widths (35, 35, 35, 9) add up to the 149 blanks used when an
                        ' address block is left empty, so the record stays aligned either way.
                        EanProv = AjustaLongitud(EanProv, 13)
                        NomProv = AjustaLongitud(NomProv, 35)
                        DirProv = AjustaLongitud(DirProv, 35)
                        PobProv = AjustaLongitud(PobProv, 35)
                        CPProv = AjustaLongitud(CPProv, 9)
                        ProProv = AjustaLongitud(ProProv, 17)

                        NomCli = AjustaLongitud(NomCli, 35)
                        Nom2Cli = AjustaLongitud(Nom2Cli, 35)
                        DirCli = AjustaLongitud(DirCli, 35)
                        PobCli = AjustaLongitud(PobCli, 35)
                        CPCli = AjustaLongitud(CPCli, 9)
                        ProCli = AjustaLongitud(ProCli, 17)

                        ProDP = AjustaLongitud(ProDP, 17)
                        ProNif = AjustaLongitud(ProNif, 17)

                    Else
                        Exit Function
                    End If

                    EANderecho = EanProv

                    ' All four customer-side EAN codes are required; any empty one stops the
                    ' export before the header is written.
                    If EanCli = "" Or EanDP = "" Or EanBI = "" Or CodClienteProv = "" Then
                        MsgBox("Debe indicar los EAN del EDI. Cliente " & Cliente)
                        Exit Function
                    End If

                    ' Header record, built by appending every field in its fixed order.
                    LinMat = "CAB"
                    LinMat += STR_PonEspacios(EANderecho, 13)

                    ' Document code 381 marks a credit note and 380 a normal invoice; the same
                    ' test sets the sign for all amounts below.
                    If TipoAux = "A" Then
                        LinMat += "381"
                        Signo = -1
                    Else
                        LinMat += "380"
                        Signo = 1
                    End If

                    ' Amounts have three decimals with the separator removed: a total of 1234.5
                    ' becomes "1234500", or "-1234500" on a credit note.
                    bImp2 = Format(TotalFra * Signo, "0.000")
                    bImp2 = bImp2.Replace(_ST.Core.SeparadorDecimal, "")

                    CambioDocms = Format(ImporteDto * Signo, "0.000")
                    CambioDocms = CambioDocms.Replace(_ST.Core.SeparadorDecimal, "")

                    LinMat += STR_PonEspacios(Transport, 17)

                    LinMat += FechaFra


                    ' A payment method with no EDI code only gives a warning; the header is still
                    ' written, with blanks in that field.
                    codcon8 = _Sesion.Db.DimeValorCampo(
                        "SELECT CODIGO_EDI FROM TB_FPAGO" & " WHERE FORMA_PAGO='" & FormaCobro & "'")
                    If codcon8 = "" Then
                        SW.Util.DarMensaje("Forma pago EDI?" & FormaCobro)
                    End If

                    LinMat += STR_PonEspacios(codcon8, 3)
                    ' Three blanks follow the three-character payment code.
                    LinMat += Space(3)

                    ObserFra = AjustaLongitud(ObserFra, 70)
                    LinMat += ObserFra


                    LinMat += STR_PonEspacios(FechaEntrega, 70)


                    ' An original delivery note reference longer than 17 characters first loses
                    ' its spaces and is cut to 17 only if it is still too long; the order
                    ' reference below is handled the same way.
                    If Len(AlbaranOri) > 17 Then AlbaranOri =
                        AlbaranOri.Replace(" ", "")

                    If Len(AlbaranOri) > 17 Then AlbaranOri = AlbaranOri.Substring(0, 17)
                    LinMat += STR_PonEspacios(AlbaranOri, 17)

                    If Len(AxNumPedido) > 17 Then AxNumPedido =
                        AxNumPedido.Replace(" ", "")

                    If Len(AxNumPedido) > 17 Then AxNumPedido = AxNumPedido.Substring(0, 17)
                    LinMat += STR_PonEspacios(AxNumPedido, 17)

                    ' Credit notes repeat their own number in this field, with the extra True
                    ' argument; invoices leave 17 blanks.
                    If TipoAux = "A" Then
                        LinMat += STR_PonEspacios(Transport, 17, True)
                    Else
                        LinMat += Space(17)
                    End If

                    LinMat += STR_PonEspacios(CodClienteProv, 13)

                    ' The supplier name and address block is written only when CodClienteProv
                    ' equals the supplier EAN; otherwise 149 blanks (35+35+35+35+9) take its
                    ' place.
                    If CodClienteProv = EanProv Then
                        LinMat += NomProv
                        LinMat += Space(35)
                        LinMat += DirProv
                        LinMat += PobProv
                        LinMat += CPProv
                    Else
                        LinMat += Space(149)
                    End If

                    LinMat += ProProv


                    LinMat += STR_PonEspacios(EanBI, 13)

                    ' The same rule applies to the buyer: the delegation's address is filled in
                    ' only when the delegation EAN is the buyer EAN.
                    If EanDel = EanBI Then
                        LinMat += NomDel
                        LinMat += Space(35)
                        LinMat += DirDel
                        LinMat += PobDel
                        LinMat += CPDel
                    Else
                        LinMat += Space(149)
                    End If

                    LinMat += ProDel


                    ' The delegation block is always written in full, including its second name
                    ' line.
                    LinMat += STR_PonEspacios(EanDel, 13)
                    LinMat += NomDel
                    LinMat += Nom2Del
                    LinMat += DirDel
                    LinMat += PobDel
                    LinMat += CPDel
                    LinMat += ProDel

                    LinMat += STR_PonEspacios(EanCli, 13)

                    LinMat += NomCli
                    LinMat += Nom2Cli
                    LinMat += DirCli
                    LinMat += PobCli
                    LinMat += CPCli
                    LinMat += ProCli


                    ' Joins section and supplier code as "section/code" when both exist, for
                    ' example "S1" and "P22" give "S1/P22"; if only one exists it is used alone.
                    If Trim(TelLoc) = "" Then
                        TelLoc = Trim(DesTel)
                    ElseIf Trim(DesTel) = "" Then
                        TelLoc = Trim(TelLoc)
                    Else
                        TelLoc = Trim(DesTel) & "/" & Trim(TelLoc)
                    End If


                    ' The field is 10 characters wide, so a longer value is reported and cut to
                    ' its first 10 characters.
                    If Len(TelLoc) > 10 Then
                        MsgBox("LA LONGITUD DE CODIGO DE PROVEEDOR/SECCION ES EXCESIVA.")
                        TelLoc = TelLoc.Substring(0, 10)
                    End If


                    LinMat += STR_PonEspacios(TelLoc, 10)


                    LinMat += STR_PonEspacios(EanDP, 13)

                    ' The payer's address is filled in only when the payer EAN is the supplier
                    ' EAN; otherwise 149 blanks are written.
                    If EanProv = EanDP Then
                        LinMat += NomProv ' el mismo que el proveedor
                        LinMat += Space(35)
                        LinMat += DirProv
                        LinMat += PobProv
                        LinMat += CPProv
                    Else
                        LinMat += Space(149)
                    End If

                    LinMat += ProDP

                    ' After the NifEuro code, the supplier's name and address block is always
                    ' written.
                    LinMat += STR_PonEspacios(NifEuro, 13)


                    LinMat += NomProv
                    LinMat += Space(35)
                    LinMat += DirProv
                    LinMat += PobProv
                    LinMat += CPProv


                    LinMat += ProNif

                    ' The currency code is followed by a fixed " 25", then the due date and the
                    ' signed invoice total.
                    LinMat += AjustaLongitud(Divisa, 3)

                    LinMat += " 25"
                    LinMat += STR_PonEspacios(Vencimiento, 8)


                    LinMat += STR_PonEspacios(bImp2, 18, True)


                    ' Two 26-character blank fields close the header.
                    LinMat += Space(26)
                    LinMat += Space(26)

                    ' PrintLine ends the record with a line break in the file opened by the
                    ' caller.
                    PrintLine(FreeF, LinMat)


                    ' Linea de descuento comercial

                    If ImporteDto <> 0 Then
                        LinMat = "DCO"
                        LinMat += "A"


                        If Dto1 = 0 Then
                            LinMat += "ABH   "
                        Else
                            LinMat += "TD    "
                        End If

                        ' Writes the combined percentage Dto and then the signed discount amount
                        ' CambioDocms.
                        LinMat += STR_PonEspacios(Dto, 8, True)

                        LinMat += STR_PonEspacios(CambioDocms, 18, True)

                        PrintLine(FreeF, LinMat)
                    End If


                    ' Line numbers count only written lines, so rows coded "LF" are skipped
                    ' without leaving gaps: rows A, LF, B are numbered 1 and 2.
                    nl = 0

                    SQL = "SELECT * FROM " & TablaFraVLin & " WHERE COD_FACTURA='" & CodFra & "' ORDER BY NUM_LINEA"

                    Dim Tabla As DataTable = _Sesion.Db.DataTable(SQL)

                    If Not Tabla Is Nothing Then

                        For Each Rw As DataRow In Tabla.Rows

                            LinMat = "LIN"

                            Tcodigo = Rw.Item("CODIGO").ToString

                            If Not Tcodigo = "LF" Then

                                nl = nl + 1
                                LinMat += STR_PonEspacios(Format(nl, ""), 4, True)


                                ' Looks up the customer's own article reference and EAN for this
                                ' article and delegation into CodReferencia and CantidadRef.
                                _ST.Core.Empresa.Articulos.DimeNombreArticuloCliente(Tcodigo, Cliente, DelTercero,
                                                                                     CodReferencia,
                                                                                     CantidadRef, "", 0)

                                ' A missing article EAN is only logged to FLista; the LIN record
                                ' is still written with a blank EAN.
                                If CantidadRef = "" Then
                                    FLista.NuevaLinea(
                                        "Falta EAN artículo: " & STR_PonEspacios(Tcodigo, 10) & " Tercero: " _
                                        & Cliente)
                                End If
                                LinMat += STR_PonEspacios(CantidadRef, 13, True)


                                LinMat += STR_PonEspacios(Tcodigo, 35)

                                LinMat += STR_PonEspacios(CodReferencia, 35)

                                LinMat += AjustaLongitud(Rw.Item("CONCEPTO").ToString, 35)

                                Tindex = _Sesion.Db.A_Integer(Rw.Item("TIPO_PR"))

                                CantidadFra = _Sesion.Db.A_Double(Rw.Item("KG"))
                                CantUd = _Sesion.Db.A_Double(Rw.Item("UD"))

                                PrecioDivisa = _Sesion.Db.A_Double(Rw.Item("PRECIO_DIVISA"))


                                ' TIPO_PR 0 means the line is sold by weight (KG, unit "KGM"); any
                                ' other value uses units (UD, unit "PCE").
                                If Tindex = 0 Then
                                    Cantidad = CantidadFra
                                Else

                                    Cantidad = CantUd
                                End If


                                ' The quantity is forced to "." as separator and then all dots are
                                ' removed, so 12.5 units on a credit note become "-12.500" and
                                ' then "-12500".
                                ctd = Format(Cantidad * Signo, "0.000")
                                If _ST.Core.SeparadorDecimal <> "." Then
                                    ctd = ctd.Replace(_ST.Core.SeparadorDecimal, ".")
                                End If

                                ctd = ctd.Replace(".", "")


                                ' The same quantity goes into two fields, followed by a third
                                ' quantity field that is always "0".
                                LinMat += STR_PonEspacios(ctd, 15, True)


                                LinMat += STR_PonEspacios(ctd, 15, True)


                                LinMat += STR_PonEspacios("0", 15, True)

                                If Tindex = 0 Then
                                    LinMat += "KGM"
                                Else
                                    LinMat += "PCE"
                                End If

                                LinMat += Space(70)


                                ' The line amount is signed, but the unit price PRECIO_DIVISA next
                                ' to it is written without the sign.
                                BaseLinea = _Sesion.Db.A_Double(Rw.Item("IMPORTE_DD"))

                                bImp = Format(BaseLinea * Signo, "0.000")
                                bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                                LinMat += STR_PonEspacios(bImp, 18, True)


                                bImp = Format(PrecioDivisa, "0.000")
                                bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                                LinMat += STR_PonEspacios(bImp, 18, True)


                                ' The net unit price is the line amount divided by the quantity.
                                ' When the quantity is zero, bImp still holds the formatted
                                ' PRECIO_DIVISA, so that value is written again.
                                If Not Cantidad = 0 Then
                                    bImp = Format(BaseLinea / Cantidad, "0.000")
                                    bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")
                                End If


                                LinMat += STR_PonEspacios(bImp, 18, True)


                                ' The order reference is the same on every line; the delivery note
                                ' is the line's own ALBARAN, or the header's REF_ALBARAN when that
                                ' is empty.
                                tq = Rw.Item("ALBARAN").ToString
                                LinMat += STR_PonEspacios(AxNumPedido, 17)
                                If tq = "" Then tq = NumAlbaran
                                LinMat += STR_PonEspacios(tq, 17)

                                ' The tax rate is VAT plus surcharge with two decimals: 21 + 5.2
                                ' gives "26.20", written as "2620".
                                BaseLinea = _Sesion.Db.A_Double(Rw.Item("P_IVA")) +
                                            _Sesion.Db.A_Double(Rw.Item("P_RECARGO"))

                                bImp = Format(BaseLinea, "0.00")
                                bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                                ' Lines with a nonzero rate get a "VAT" field with the signed VAT
                                ' and surcharge amount; zero-rate lines get "EXT", a zero rate and
                                ' a zero amount.
                                If Not BaseLinea = 0 Then

                                    LinMat += "VAT"
                                    LinMat += STR_PonEspacios(bImp, 5, True)


                                    BaseLinea = _Sesion.Db.A_Double(Rw.Item("CUOTA_IVA")) +
                                                _Sesion.Db.A_Double(Rw.Item("CUOTA_RECARGO"))

                                    bImp = Format(BaseLinea * Signo, "0.000")
                                    bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                                    LinMat += STR_PonEspacios(bImp, 18, True)
                                Else
                                    LinMat += "EXT"
                                    LinMat += "    0" ' por cuotas

                                    LinMat += STR_PonEspacios("0", 18, True)
                                End If


                                PrintLine(FreeF, LinMat)

                            End If

                        Next

                    End If

                    ' The totals record holds, in order: gross, sum of line amounts, tax base, VAT
                    ' plus surcharge, discount, a fixed zero and the invoice total, all signed.
                    LinMat = "TOT"

                    SQL = "SELECT BRUTO_DIV,DESCUENTO,BASE_DIV,IVA_DIV,RE_DIV,TOTAL_DIV FROM " & TablaFraVCab &
                          " WHERE COD_FACTURA='" & CodFra & "'"
                    Dim Datos7 As Object() = _Sesion.Db.DimeValorCampos(SQL)
                    If Not Datos7 Is Nothing Then
                        BaseLinea = _Sesion.Db.A_Double(Datos7(0))
                        bImp = Format(BaseLinea * Signo, "0.000")
                        bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                        LinMat += STR_PonEspacios(bImp, 18, True)

                        ' The second total is the sum of the line amounts; if that query returns
                        ' nothing, BASE_DIV is used instead.
                        SQL = "SELECT SUM(IMPORTE_DD) FROM " & TablaFraVLin & " WHERE COD_FACTURA='" & CodFra & "'"

                        Dim Datos5 As Object() = _Sesion.Db.DimeValorCampos(SQL)
                        If Not Datos5 Is Nothing Then
                            BaseLinea = _Sesion.Db.A_Double(Datos5(0))
                        Else
                            BaseLinea = _Sesion.Db.A_Double(Datos7(2))
                        End If

                        bImp = Format(BaseLinea * Signo, "0.000")
                        bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                        LinMat += STR_PonEspacios(bImp, 18, True)

                        BaseLinea = _Sesion.Db.A_Double(Datos7(2))
                        bImp = Format(BaseLinea * Signo, "0.000")
                        bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                        LinMat += STR_PonEspacios(bImp, 18, True)

                        BaseLinea = _Sesion.Db.A_Double(Datos7(3)) + _Sesion.Db.A_Double(Datos7(4))
                        bImp = Format(BaseLinea * Signo, "0.000")
                        bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                        LinMat += STR_PonEspacios(bImp, 18, True)

                        BaseLinea = _Sesion.Db.A_Double(Datos7(1))
                        bImp = Format(BaseLinea * Signo, "0.000")
                        bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                        LinMat += STR_PonEspacios(bImp, 18, True)

                        LinMat += STR_PonEspacios("0", 18, True)

                        BaseLinea = _Sesion.Db.A_Double(Datos7(5))
                        bImp = Format(BaseLinea * Signo, "0.000")
                        bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                        LinMat += STR_PonEspacios(bImp, 18, True)


                    End If

                    ' The TOT record is printed even when the totals query returns nothing, and
                    ' then it holds only "TOT".
                    PrintLine(FreeF, LinMat)

                    ' One TAX record per row of the invoice's tax summary, in LINEA order, using
                    ' the same VAT/EXT layout as the invoice lines.
                    SQL = "SELECT * FROM " & TablaFraVRes & " WHERE COD_FACTURA='" & CodFra & "' ORDER BY LINEA"

                    Dim Tabla2 As DataTable = _Sesion.Db.DataTable(SQL)

                    If Not Tabla2 Is Nothing Then

                        For Each Rw As DataRow In Tabla2.Rows

                            LinMat = "TAX"

                            BaseLinea = _Sesion.Db.A_Double(Rw.Item("TIPO_IVA")) +
                                        _Sesion.Db.A_Double(Rw.Item("TIPO_RE"))

                            bImp = Format(BaseLinea, "0.00")
                            bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")
                            If Not BaseLinea = 0 Then

                                LinMat += "VAT"
                                LinMat += STR_PonEspacios(bImp, 5, True)

                                BaseLinea = _Sesion.Db.A_Double(Rw.Item("IVA_DIV")) +
                                            _Sesion.Db.A_Double(Rw.Item("RE_DIV"))

                                bImp = Format(BaseLinea * Signo, "0.000")
                                bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                                LinMat += STR_PonEspacios(bImp, 18, True)
                            Else
                                LinMat += "EXT"
                                LinMat += "    0" ' por cuotas

                                LinMat += STR_PonEspacios("0", 18, True)
                            End If


                            ' Each TAX record ends with the signed tax base of its rate.
                            BaseLinea = _Sesion.Db.A_Double(Rw.Item("BASE_DIV"))
                            bImp = Format(BaseLinea * Signo, "0.000")
                            bImp = bImp.Replace(_ST.Core.SeparadorDecimal, "")

                            LinMat += STR_PonEspacios(bImp, 18, True)


                            PrintLine(FreeF, LinMat)


                        Next

                    End If

                    ' True is returned only once the CAB, LIN, TOT and TAX records have all been
                    ' printed.
                    Return True

                End If

            End If

        Catch ex As Exception
            ' An exception shows the error and the function returns False, and any records already
            ' printed stay in the file.
            MostrarError(ex, "")
        End Try

    End Function


End Class
End Namespace
