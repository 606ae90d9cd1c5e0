' Imports EDI purchase orders from a fixed-width ORDERS.ASC text file into the company's
' sales-order tables, and can also list one order's lines for confirmation.
' ImportarPedidosEdiFenmerel runs the import in two passes over the file: a check pass that writes
' nothing, then an import pass that creates headers and lines. It stops before the second pass if
' the first raised any error. PedidoInflueGrabarCabeceras handles the headers and fills 1-based
' arrays of order codes, EANs and tariffs, which the line pass then reads by position or by EAN.
' PedidoInflueTieneLOC picks one of two layouts: without LOC records each CAB makes one order, and
' with LOC records each distinct delivery EAN makes one order and each LOC record a line.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports NorsaNia.NorsaNia
Imports StrPrint
Imports CalriRia.StrCoreTrz
Imports SL
Imports SW
Imports System.IO
Imports StrExtensiones.Extensiones
Imports System.Data.SqlClient
Imports DrameZa
Imports StrGeneradorArchivos.ArchivosFinales
Imports DrameZa.DrameZa
Imports StrGeneradorArchivos
Imports DevExpress.XtraGrid.Views.Base
Imports StrLib.StrAuth
Imports StrSincro
Imports StrTrazabilidad.StrT.Doc
Imports StrVoz.StrVoz.StrVoz
Imports PelveDor.PelveDor
Imports StrMail.StrMail

Imports StrMenuDesign.StrMenuDesign
Imports StrOffice.StrWord.StrWord.StrWord

Namespace StrTrazabilidad.StrT

    Partial Public Class Doc

#Region "PEDIDOS EDI"
        Partial Friend Class Edi

            ''' <summary>
            ''' Lists the lines of one order from a fixed-width lines file and returns the answer of
            ''' the dialog that shows them. When the EdiCom_VerPedLin parameter is 0 the listing is
            ''' skipped and the result is True. Any exception is shown to the user and the result
            ''' stays False.
            ''' </summary>
            Private Shared Function LeeLineasPedido(ArchivoLin As String, ClaveCabecera As String) As Boolean
                Dim bOk As Boolean = Nothing

                Try
                    If _ST.Core.ParametroConfiguracion("EdiCom_VerPedLin").A_Double = 0 Then
                        bOk = True
                        Exit Try
                    End If

                    Dim sResp As String = ""

                    ' The file is read with the Codificacion encoding, and CRLF is folded to LF
                    ' before splitting, so lines ending either way split alike without a stray
                    ' carriage return.
                    Dim Texto As String = File.ReadAllText(ArchivoLin, Codificacion)
                    Texto = Texto.Replace(vbCrLf, vbLf)

                    Dim Lineas() As String = Texto.Split(ControlChars.Lf)
                    For Each sLinea As String In Lineas

                        If sLinea = "" Then Continue For
                        ' Columns 1-8 hold the order key; only lines whose trimmed key equals
                        ' ClaveCabecera are listed, and every other line is ignored.
                        Dim CabHa As String = Trim(Mid(sLinea, 1, 8))

                        If CabHa = ClaveCabecera Then
                            Dim Kilos As Double, Unidades As Double
                            Dim LinHa As String = Mid(sLinea, 9, 5)
                            Dim Art As String = Trim(Mid(sLinea, 14, 17))
                            Dim CodArt As String = Trim(Mid(sLinea, 47, 35))
                            Dim CadenaErrores As String = ""
                            ' Article codes longer than 9 characters are cut to their first 9 and
                            ' reformatted as a plain integer, which drops leading zeros; codes
                            ' shorter than 6 are zero-padded to 6. For example 000012345678
                            ' becomes 000012345, then 12345, then 012345.
                            If Len(CodArt) > 9 Then
                                CodArt = Left(CodArt, 9)
                                CodArt = Format(A_Integer(CodArt), "0")
                            End If
                            If Len(CodArt) < 6 Then
                                CodArt = Format(A_Integer(CodArt), "000000")
                            End If

                            Dim Divisa As String = Trim(Mid(sLinea, 152, 35))

                            Dim PrDesc As String = ""
                            ' The description at columns 679-748 is read only when the line is
                            ' longer than 750 characters; shorter lines leave it empty.
                            If Len(sLinea) > 750 Then PrDesc = Trim(Mid(sLinea, 679, 70))
                            Dim sCantidad As String = Trim(Mid(sLinea, 257, 15))
                            Dim Cantidad As Double = 0

                            ' The quantity text is normalised to the system decimal separator. A
                            ' lone dot or a lone comma is taken as the decimal mark. Text with
                            ' neither is read as having three implied decimals, so 000000000012500
                            ' gives 12500 / 1000 = 12.5. Text with both marks triggers a warning
                            ' and is parsed unchanged.
                            If InStr(sCantidad, ".") <> 0 And InStr(sCantidad, ",") = 0 Then
                                If _ST.Core.SeparadorDecimal = "." Then
                                Else
                                    sCantidad = sCantidad.Replace(".", _ST.Core.SeparadorDecimal)
                                End If
                                Cantidad = A_Double(sCantidad)
                            ElseIf InStr(sCantidad, ",") <> 0 And InStr(sCantidad, ".") = 0 Then
                                If _ST.Core.SeparadorDecimal = "," Then
                                Else
                                    sCantidad = sCantidad.Replace(",", _ST.Core.SeparadorDecimal)
                                End If
                                Cantidad = A_Double(sCantidad)

                            ElseIf InStr(sCantidad, ",") = 0 And InStr(sCantidad, ".") = 0 Then
                                Cantidad = A_Double(sCantidad) / 1000

                            Else
                                MsgBox("COMPRUEBE CANTIDADES. LOS SEPARADORES DECIMALES NO ESTAN CLAROS.")
                                Cantidad = A_Double(sCantidad)
                            End If

                            Dim CodUnidad As String = Trim(Mid(sLinea, 272, 3))
                            ' Unit code KGM puts the quantity into kilos; any other code puts it
                            ' into units, and the other figure is 0.
                            If CodUnidad = "KGM" Then
                                Unidades = 0 : Kilos = Cantidad
                            Else
                                Unidades = Cantidad : Kilos = 0
                            End If

                            ' Lines are joined with CRLF, and the separator is added before every
                            ' line but the first.
                            If sResp <> "" Then
                                sResp = sResp & vbCrLf
                            End If
                            sResp = sResp & CabHa & "  " & LinHa & "  " & Art & "  " & CodArt & "  " & PrDesc & "  " & Divisa & " " & Unidades & " " & Kilos
                        End If
                    Next

                    ' The dialog result is the function result, so the caller gets False when the
                    ' user does not accept the listing.
                    If SW.Util.StrInputBox("Lineas " & ClaveCabecera, sResp, False, False, "", False, True, False, False) Then
                        bOk = True
                    Else
                        bOk = False
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try

                Return bOk
            End Function

            ''' <summary>
            ''' Asks for the ORDERS.ASC file and imports it in two passes. Returns True only when no
            ''' error was recorded, after renaming the file. A cancelled or missing file, any
            ''' recorded error, or an exception (shown to the user) gives False.
            ''' </summary>
            Public Shared Function ImportarPedidosEdiFenmerel(FLog As SW.FListaMensajes) As Boolean
                Dim HuboErrores As Boolean = False
                Dim PrecioUnitario As Double = 0

                Try
                    Dim sArchivo As String = SW.Util.FormAbrirArchivo("Seleccione archivo ORDERS.ASC", "*.ASC", "Archivos EDI (*.ASC)|*.ASC", False)
                    If sArchivo = "" Then Return False
                    If Not File.Exists(sArchivo) Then Return False

                    Dim Cabecera As Integer = 0, LineasPed As Integer = 0
                    Dim Pedido As String = ""
                    ' These are parallel 1-based arrays filled by PedidoInflueGrabarCabeceras, one
                    ' slot per order. With 101 elements they hold at most 100 orders; one more
                    ' raises an index exception inside that function, which then reports a
                    ' failure.
                    Dim PedidosCodigos(100) As String
                    Dim PedidosEAN(100) As String
                    Dim PedidosDivisas(100) As String
                    Dim PedidosTarifas(100) As String

                    Dim CodPedido As String = "", CodArticulo As String = "", Cantidad As Double

                    Dim PedidoLeido As String = ""
                    Dim CodCentro As String = ""
                    Dim TipoVentas As String = ""
                    ' True when the file has any LOC record; this choice of layout applies to both
                    ' passes.
                    Dim Comprobado As Boolean = PedidoInflueTieneLOC(sArchivo)

                    Dim DivisaLinea As String = ""

                    ' Pass 0 checks without writing and pass 1 imports. Errors from pass 0 stop
                    ' the run here, before pass 1 writes anything. During pass 1, header errors
                    ' leave the loop, while line errors are collected and reported at the end.
                    For P As Integer = 0 To 1
                        If HuboErrores Then
                            MsgBox("Importación cancelada. Corrija los datos necesarios y vuelva a intentar la importación.")
                            Return False
                        End If

                        Select Case P
                            Case 0
                                SW.Util.DarMensaje("Comprobando datos")
                            Case 1
                                SW.Util.DarMensaje("Importando pedidos")
                        End Select

                        ' -P turns the pass number into the write flag, 0 on the check pass and
                        ' nonzero on the import pass. The returned order count bounds the EAN
                        ' search in LOC records.
                        LineasPed = PedidoInflueGrabarCabeceras(sArchivo, -P, Comprobado, PedidosCodigos, PedidosEAN, PedidosDivisas, PedidosTarifas, HuboErrores)
                        If HuboErrores Then Exit For

                        Pedido = ""
                        Cabecera = 0
                        ' The file is read again on each pass, here without an explicit encoding.
                        Dim Texto As String = System.IO.File.ReadAllText(sArchivo)
                        Texto = Texto.Replace(vbCrLf, vbLf)
                        Dim RegIva As String = ""
                        Dim Lineas() As String = Texto.Split(ControlChars.Lf)
                        For Each sLinea As String In Lineas

                            If sLinea = "" Then Continue For

                            Select Case sLinea.Substring(0, 3)
                                Case "CAB"
                                    ' Without LOC records the n-th CAB maps to the n-th stored
                                    ' order, so Cabecera must advance exactly as it does in
                                    ' PedidoInflueGrabarCabeceras. The tariff stored for that
                                    ' order is what reaches the following LIN records as
                                    ' DivisaLinea.
                                    If Not Comprobado Then
                                        Cabecera = Cabecera + 1
                                        CodPedido = PedidosCodigos(Cabecera)
                                        DivisaLinea = PedidosTarifas(Cabecera)
                                    End If

                                Case "LIN"
                                    ' With LOC records a LIN is passed with a False flag together
                                    ' with CodArticulo and PrecioUnitario, and the LOC records
                                    ' that follow use those variables as they stand after the
                                    ' call. Without LOC the LIN is handed the pass-1 flag and the
                                    ' current CodPedido.
                                    If Comprobado Then
                                        If Not ImportarLineaLIN_Influe(sLinea, False, DivisaLinea, CodPedido, CodArticulo, PrecioUnitario) Then HuboErrores = True
                                    Else
                                        If Not ImportarLineaLIN_Influe(sLinea, P <> 0, DivisaLinea, CodPedido) Then HuboErrores = True
                                    End If

                                Case "LOC"
                                    ' LOC records are used only on the import pass. Each carries a
                                    ' delivery EAN at columns 4-16 and a quantity at columns
                                    ' 17-28.
                                    If P <> 0 Then
                                        Dim ClienteOk As Boolean = False
                                        Dim PedidoOk As Boolean = True
                                        Dim Codeanclientes As String = Mid(sLinea, 4, 13)
                                        ' The EAN is matched against the orders of this pass
                                        ' (slots 1 to LineasPed). The matching order's header row
                                        ' supplies the centre, third-party type and VAT regime for
                                        ' the line.
                                        For r As Integer = 1 To LineasPed
                                            If PedidosEAN(r) = Codeanclientes Then
                                                CodPedido = PedidosCodigos(r)
                                                Dim SqlAlbaranesCab As String = "SELECT COD_PEDIDO,COD_CENTRO,TIPO_TERCERO,RegIva FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                                                SqlAlbaranesCab &= " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'")

                                                Dim ValoresPedido() As Object = _Sesion.Db.DimeValorCampos(SqlAlbaranesCab)

                                                ' A missing header row sets PedidoOk to False, which
                                                ' later makes this LOC count as a failed line.
                                                If ValoresPedido Is Nothing Then
                                                    MsgBox("Pedido no encontrado: " & CodPedido)
                                                    PedidoOk = False
                                                Else
                                                    PedidoLeido = ValoresPedido(0).ToString
                                                    CodCentro = ValoresPedido(1).ToString
                                                    TipoVentas = ValoresPedido(2).ToString
                                                    RegIva = ValoresPedido(3).ToString
                                                End If

                                                ClienteOk = True
                                                Exit For
                                            End If
                                        Next
                                        If Not ClienteOk Then
                                            MsgBox("No encuentro el pedido de " & Codeanclientes)
                                        End If

                                        Dim StrCantidad As String = Mid(sLinea, 17, 12)
                                        ' The quantity uses a dot as decimal mark and is converted
                                        ' to the system separator before parsing.
                                        If _ST.Core.SeparadorDecimal <> "." Then StrCantidad = StrCantidad.Replace(".", _ST.Core.SeparadorDecimal)
                                        Cantidad = A_Double(StrCantidad)
                                        Dim FechaEnt As Date = _ST.Core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)

                                        ' A line is written only when its order was found; a
                                        ' failed write and a missing order both set HuboErrores.
                                        If PedidoOk AndAlso _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodPedido, FechaEnt, CodArticulo, PedidoLeido, CodCentro, TipoVentas, Nothing, Cantidad, PrecioUnitario, RegIva) Then
                                        Else
                                            MsgBox("Fallos al grabar la línea")
                                            HuboErrores = True
                                        End If
                                    End If
                            End Select
                        Next
                    Next

                    If Not HuboErrores Then
                        ' On success the file is renamed by appending the current time as
                        ' dd-MM-yyyy-HH-mm plus .OK. It then no longer matches the *.ASC filter of
                        ' the file dialog.
                        Rename(sArchivo, sArchivo & Format(_ST.Core.Fecha, "dd-MM-yyyy-HH-mm") & ".OK")
                        SW.Util.DarMensaje(LineasPed & " PEDIDOS IMPORTADOS")
                        Return True
                    Else
                        MsgBox("Se ha producido algún error al importar los pedidos. Compruebe que sean correctos.")
                    End If

                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Returns True at the first line longer than 3 characters that starts with LOC. A file
            ''' without one, or a read error (shown to the user), gives False.
            ''' </summary>
            Private Shared Function PedidoInflueTieneLOC(Archivo As String) As Boolean
                Try
                    Dim Texto As String = File.ReadAllText(Archivo)
                    Texto = Texto.Replace(vbCrLf, vbLf)
                    Dim Lineas() As String = Texto.Split(ControlChars.Lf)

                    For Each sLinea As String In Lineas
                        If sLinea = "" Then Continue For

                        If sLinea.Length > 3 Then
                            Select Case sLinea.Substring(0, 3)
                                Case "LOC"
                                    Return True
                            End Select
                        End If
                    Next
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            Private Shared Function PedidoInflueGrabarCabeceras(Archivo As String, ByRef I As Integer, ByRef TieneLOC As Boolean, ByRef CodPedidos() As String, ByRef CodEans() As String, ByRef Divisas() As String, ByRef Tarifas() As String, ByRef HayFallos As Boolean) As Integer
                Try
                    Dim CodPedido As String = "", CodeanClientes As String = "", Fecha As Date, FechaEntrega As Date
                    Dim Tarifa As String = "", codCliente As String = "", EdiOrder As String = "", RefPedCliente As String = ""
                    Dim Divisa As String = "", NumeroDoc As String = ""
                    Dim Cabecera As Integer = 0

                    Dim Texto As String = System.IO.File.ReadAllText(Archivo)
                    Texto = Texto.Replace(vbCrLf, vbLf)
                    Dim Lineas() As String = Texto.Split(ControlChars.Lf)

                    For Each sLinea As String In Lineas
                        If sLinea = "" Then Continue For

                        If sLinea.Length > 3 Then
                            Select Case Left(sLinea, 3)
                                Case "CAB"
                                    ' With LOC records a CAB never creates an order. It is read
                                    ' only to keep its currency, dates and document number for the
                                    ' LOC records that follow.
                                    If TieneLOC Then
                                        If Not ImportarLineaCAB_Influe(sLinea, False, CodPedido, CodeanClientes, Tarifa, Divisa, Fecha, FechaEntrega, NumeroDoc) Then
                                            HayFallos = True
                                        End If
                                    Else
                                        Cabecera = Cabecera + 1
                                        If Not ImportarLineaCAB_Influe(sLinea, I <> 0, CodPedido, CodeanClientes, Tarifa) Then
                                            HayFallos = True
                                        End If
                                        Tarifas(Cabecera) = Tarifa
                                        CodPedidos(Cabecera) = CodPedido
                                        CodEans(Cabecera) = CodeanClientes
                                    End If

                                Case "LOC"
                                    ' Each distinct location EAN gets one order, so an EAN already
                                    ' stored in slots 1 to Cabecera is skipped.
                                    Dim Ya As Boolean = False
                                    Dim Ean As String = Mid(sLinea, 4, 13)

                                    For i1 As Integer = 1 To Cabecera
                                        If CodEans(i1) = Ean Then
                                            Ya = True
                                            Exit For
                                        End If
                                    Next
                                    If Not Ya Then
                                        If EdiDatosCliente(Ean, codCliente, EdiOrder, RefPedCliente, Divisa, Tarifa) Then
                                            If I <> 0 Then
                                                Cabecera = Cabecera + 1
                                                ' The new order takes the dates of the most recent
                                                ' CAB record.
                                                CodPedido = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", codCliente, EdiOrder, Fecha, FechaEntrega, RefPedCliente, Divisa)
                                                CodPedidos(Cabecera) = CodPedido
                                                CodEans(Cabecera) = Ean
                                                If CodPedido <> "" Then
                                                    ' The CAB document number, with single quotes
                                                    ' doubled, becomes both the customer reference and
                                                    ' the EDI order number of the new order.
                                                    _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET REF_PED_CLIENTE='" & NumeroDoc.Replace("'", "''") & "',EDI_ORDER='" & NumeroDoc.Replace("'", "''") & "' WHERE COD_PEDIDO='" & CodPedido & "'", False)
                                                End If
                                            End If
                                        Else
                                            MsgBox("Cliente incorrecto: " & Ean)
                                            HayFallos = True
                                            ' Exit Try leaves the function without reaching
                                            ' Return, so the count returned is 0.
                                            Exit Try
                                        End If
                                    End If
                            End Select
                        End If
                    Next
                    Return Cabecera
                Catch ex As Exception
                    HayFallos = True
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Parses one CAB record and checks that it is an order with a known supplier and
            ''' client. When Comprobado is True it also creates the order header and returns its
            ''' code in CodPedido. Returns True on success, also when nothing is written. A rejected
            ''' check, a non-CAB line or an exception gives False. The Resp parameters hand the
            ''' currency, dates and document number back to the caller.
            ''' </summary>
            Private Shared Function ImportarLineaCAB_Influe(ByRef Linea As String, ByRef Comprobado As Boolean, ByRef CodPedido As String, ByRef CodEanCliente As String, ByRef Tarifa As String, Optional ByRef RespDivisa As String = "", Optional ByRef RespFechaPedido As Date = Nothing, Optional ByRef RespFechaEntrega As Date = Nothing, Optional ByRef RespNumeroDoc As String = "") As Boolean
                Try
                    Dim TipoDoc As String
                    Dim NumeroDoc As String = "", EanCliente As String, CodClient As String = "", CodCentro As String = ""
                    Dim Fecha As Date, FechaEntrega As Date, CodSubcliente As String
                    Dim Divisa As String = ""
                    Dim Filler As String = ""
                    Dim RefPedCliente As String
                    Dim Descripcion As String = ""
                    Dim ImporteDescuento As Double
                    Dim ImporteCargo As Double
                    Dim PorcentajeDescuento As Double
                    Dim DTOBruto As Double
                    Dim PorcentajeCargo As Double
                    Dim CargoBruto As Double
                    Dim EdiOrder As String = ""
                    Dim RefPedRef As String = ""
                    Dim DivisaCliente As String = ""

                    ' LineaTexto keeps the raw record for the text fields. Linea, which is ByRef
                    ' so the caller's string changes too, gets its dots replaced by the system
                    ' decimal separator for the numeric fields.
                    Dim LineaTexto As String = Linea
                    If _ST.Core.SeparadorDecimal <> "." Then
                        Linea = Linea.Replace(".", _ST.Core.SeparadorDecimal)
                    End If

                    If Len(Linea) < 3 Then Exit Try

                    Select Case Left(Linea, 3)
                        Case "CAB"
                            Dim TiVe As String = ""
                            ' CodPedido is cleared first, so a rejected record or a non-writing
                            ' call never returns an earlier order code.
                            CodPedido = ""
                            TipoDoc = Mid(Linea, 4, 3)
                            ' The document type at columns 4-6 must be an order type; any other
                            ' document returns False.
                            If EdiComprobarDocumentoEsPedido(TipoDoc) Then

                            Else
                                Exit Try
                            End If

                            NumeroDoc = Trim(Mid(LineaTexto, 7, 12))
                            Dim sFecha As String = Mid(Linea, 19, 8)
                            ' Dates are stored year first: columns 19-22 hold the year, 23-24 the
                            ' month and 25-26 the day. They are rebuilt as day/month/year text
                            ' before conversion to Date, and a blank field falls back to the
                            ' current system date. The delivery date at columns 27-34 is handled
                            ' the same way.
                            If Trim(sFecha) <> "" Then
                                Fecha = Mid(Linea, 25, 2) & "/" & Mid(Linea, 23, 2) & "/" & Mid(Linea, 19, 4)
                            Else
                                Fecha = _ST.Core.Fecha
                            End If
                            sFecha = Mid(Linea, 27, 8)
                            If Trim(sFecha) <> "" Then
                                FechaEntrega = Mid(Linea, 33, 2) & "/" & Mid(Linea, 31, 2) & "/" & Mid(Linea, 27, 4)
                            Else
                                FechaEntrega = _ST.Core.Fecha
                            End If

                            Filler = Trim(Mid(LineaTexto, 51, 70))
                            EanCliente = Mid(LineaTexto, 145, 13)
                            CodSubcliente = Mid(LineaTexto, 188, 13)
                            RefPedCliente = Mid(LineaTexto, 317, 13)
                            Divisa = Trim(Mid(LineaTexto, 343, 3))
                            Descripcion = Trim(Mid(LineaTexto, 363, 3)) 'TiPagamiento
                            ImporteDescuento = A_Double(Mid(Linea, 366, 13))
                            ImporteCargo = A_Double(Mid(Linea, 379, 13))
                            PorcentajeDescuento = A_Double(Mid(Linea, 392, 5))
                            DTOBruto = A_Double(Mid(Linea, 397, 5))
                            PorcentajeCargo = A_Double(Mid(Linea, 402, 5))
                            CargoBruto = A_Double(Mid(Linea, 412, 5))

                            ' The sub-client code at columns 188-200 must resolve through
                            ' EdiDatosProveedor, or the record is rejected.
                            If EdiDatosProveedor(CodSubcliente, CodClient, CodCentro) Then
                            Else
                                Exit Try
                            End If

                            ' The client is looked up first by the customer reference at columns
                            ' 317-329, then by the EAN at columns 145-157. A blank reference is
                            ' replaced by the EAN, so both lookups then use the EAN; if neither
                            ' succeeds the record is rejected.
                            If Trim(RefPedCliente) = "" Then
                                RefPedCliente = EanCliente
                            End If

                            If EdiDatosCliente(RefPedCliente, TiVe, EdiOrder, RefPedRef, DivisaCliente, Tarifa) Then

                            Else
                                If EdiDatosCliente(EanCliente, TiVe, EdiOrder, RefPedRef, DivisaCliente, Tarifa) Then

                                Else
                                    Exit Try
                                End If
                            End If

                            RespDivisa = Divisa
                            RespFechaPedido = Fecha
                            RespFechaEntrega = FechaEntrega
                            RespNumeroDoc = NumeroDoc

                            If Comprobado Then
                                ' Only when writing: a client without a currency gets the company
                                ' currency, and TiVe from the client lookup is passed as the
                                ' customer code.
                                If DivisaCliente = "" Then DivisaCliente = _ST.Core.Empresa.Moneda
                                CodPedido = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", TiVe, EdiOrder, Fecha, FechaEntrega, RefPedRef, DivisaCliente)

                                If CodPedido <> "" Then
                                    _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET REF_PED_CLIENTE='" & NumeroDoc.Replace("'", "''") & "',EDI_ORDER='" & NumeroDoc.Replace("'", "''") & "' WHERE COD_PEDIDO='" & CodPedido & "'", False)
                                    Return True
                                Else
                                    ' A header that comes back without a code is reported, and the
                                    ' function returns False.
                                    MsgBox("Error al grabar cabecera " & RefPedCliente)
                                End If

                            Else
                                Return True
                            End If

                    End Select

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class
#End Region

    End Class

End Namespace
