' Imports one XML traceability file of sales and purchase delivery documents, applies each
' document's detail lines to stock, and closes the document when all of its lines succeed. Headers
' in table Cab are matched to detail rows in table Det through the Id column. The company NIF
' decides the path: an origin match makes the header a sale, a destination-only match makes it a
' purchase, and any other header stops the loop. The per-document counters rec and NO decide
' whether the file is moved into an OK or KO subfolder beside it. Info builds a newline-separated
' report that is logged and may be mailed, and session logging stays suppressed from the start of
' the run until just before the return.
Imports System.IO
Imports StrTrazabilidad.StrT
Imports System.Xml
Imports CalriRia
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
'Modulo para la gestión de documentos
Partial Public Class Doc

    ''' <summary>
    ''' Returns True only when at least one document was closed and no document failed. Info is
    ''' reset on entry and comes back holding the report. Whenever the file exists it is moved out
    ''' of its folder, so a second call with the same path takes the missing-file branch.
    ''' </summary>
    Friend Shared Function ImportarArchivoXml(ByVal Archivo As String, Optional ByRef Info As String = "") As Boolean
        ' Suppresses session log writes while the import runs; the per-file outcome is written
        ' through _ST.Log.Registrar near the end instead.
        _Sesion.OmitirGrabarLog = True
        Dim Resultado As Boolean
        Dim EmailDestinoError As String
        ' An empty XML_AC_DestMail parameter turns off both the per-document notices and the final
        ' summary mail further down.
        EmailDestinoError = _ST.Core.ParametroConfiguracion("XML_AC_DestMail")
        ' The mail account's password comes from the parameter XML_AC_SmtpPassword; when that is
        ' empty, the built-in one is used.
        Dim PasswordMail As String = _ST.Core.ParametroConfiguracion("XML_AC_SmtpPassword")
        If PasswordMail = "" Then PasswordMail = "<SMTP_PASSWORD>"

        ' Clears any value the caller passed in. Every message below is appended with a leading
        ' newline, and that first newline is stripped once at the end.
        Info = ""
        ' When the file is missing, nothing is processed or moved and the method returns False
        ' with a single message.
        If File.Exists(Archivo) Then
            ' rec counts documents that were closed successfully. NO counts documents that failed
            ' or were skipped. Together they decide where the file is placed at the end.
            Dim rec As Integer = 0
            Dim NO As Integer = 0
            ' Loads the whole file as a DataSet. Its Cab table holds the document headers and its
            ' Det table holds the detail lines, both keyed by Id.
            Dim DS As DataSet = _Sesion.Db.XML_ImportarArchivoDS(Archivo, "")
            For Each DR As DataRow In DS.Tables("Cab").Rows
                Dim Id As String
                Dim tipo As String
                ' Id links the header to its detail rows and is also the order or delivery-note
                ' code passed to every document call below.
                Id = DR("Id").ToString
                tipo = DR("DocTipo").ToString
                ' Optional columns are read inside empty Try blocks. If the XML lacks the column,
                ' DataRow indexing throws and the value stays empty.
                Dim OrigenCif As String = ""
                Try
                    OrigenCif = DR("OrigenCif").ToString
                Catch ex As Exception
                End Try
                Dim DestinoCif As String = ""
                Try
                    DestinoCif = DR("DestinoCif").ToString
                Catch ex As Exception
                End Try
                Dim CifEmpresa As String = _ST.Core.Sistema.Empresa.DimeValorCampo("NIF")
                ' And binds tighter than OrElse, so any header whose origin equals the company NIF
                ' takes this sales branch, including transfers whose destination also equals it.
                ' Headers that match only on destination fall to the purchase branch.
                If OrigenCif = CifEmpresa OrElse OrigenCif = CifEmpresa And DestinoCif = CifEmpresa Then
                    Info = Info & vbNewLine & "Venta: " & tipo & " - " & Id
                    Dim CifCliente As String = ""
                    Dim Nombre As String = ""
                    Dim Direccion As String = ""
                    ' Looks up the customer of sales order Id. An empty code counts the header as
                    ' failed, and no notice is mailed for it.
                    Dim CodTercero = _ST.Core.Empresa.Docs.AlbV.DimeTercero(Id, Nombre, CifCliente, Direccion)
                    If CodTercero <> "" Then
                        ' For an internal transfer, where both NIFs are the company's, the code
                        ' comes from the XML DestinoCodigo instead of the order's customer. That
                        ' code then decides the CI branch below.
                        If OrigenCif = CifEmpresa And DestinoCif = CifEmpresa Then CodTercero = DR("DestinoCodigo").ToString 'ES TRASPAS
                        ' Codes starting with "CI" are processed even when the order is already
                        ' closed. Other codes are processed only while it is open.
                        If CodTercero.StartsWith("CI", StringComparison.Ordinal) OrElse Not _ST.Core.Empresa.Docs.AlbV.EstaCerrado(Id) Then
                            ' nL counts the applied lines and NoL the failed lines of this
                            ' document only; both restart for each header.
                            Dim nL As Integer = 0
                            Dim NoL As Integer = 0
                            ' The whole Det table is scanned for every header, and rows whose Id
                            ' differs are ignored. A header with no matching rows ends with nL =
                            ' 0.
                            For Each DRL As DataRow In DS.Tables("Det").Rows
                                Dim IdL As String = DRL("Id").ToString
                                If Id = IdL Then
                                    Dim IdDetalle As String = ""
                                    Dim Caja As String = ""
                                    Dim Palet As String = ""
                                    Try
                                        IdDetalle = DRL("IdDetalle").ToString
                                        ' Removes every occurrence of ]C0 from the identifier
                                        ' before its length is checked.
                                        IdDetalle = IdDetalle.Replace("]C0", "")
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        Caja = DRL("SSCC_Caja").ToString
                                    Catch ex As Exception
                                    End Try
                                    Try
                                        Palet = DRL("SSCC_Palet").ToString
                                    Catch ex As Exception
                                    End Try
                                    ' A short IdDetalle (1 to 7 characters) next to a 13-character
                                    ' box code means the box code is the element id. For example,
                                    ' IdDetalle "12" with a 13-digit Caja becomes IdDetalle = that
                                    ' code and Caja = "".
                                    If IdDetalle <> "" AndAlso IdDetalle.Length < 8 AndAlso Caja <> "" AndAlso Caja.Length = 13 Then
                                        IdDetalle = Caja
                                        Caja = ""
                                    End If
                                    ' Remote customers: lines are not shipped. Each element is
                                    ' moved to the customer's remote location and tagged with the
                                    ' order, trying the detail id first, then the box, then the
                                    ' pallet.
                                    If CodTercero.StartsWith("CI", StringComparison.Ordinal) Then 'REMOTO
                                        'Buscar el sscc en elemento
                                        Dim Ubicacion As String
                                        ' Reads the customer's REMOTO_UBICACION and removes every
                                        ' TRANS substring, so TRANSALM1 becomes ALM1. An empty
                                        ' result falls back to TRASPASO.
                                        Ubicacion = Datos.Terceros.DimeDato(CodTercero, "REMOTO_UBICACION")
                                        Ubicacion = Ubicacion.Replace("TRANS", "")
                                        If Ubicacion = "" Then Ubicacion = "TRASPASO"
                                        Dim ErrorLocal As String = ""
                                        If IdDetalle <> "" Then
                                            If _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(IdDetalle, Ubicacion, False, ErrorLocal) Then
                                                ' ELEM_RECEPCION is linked to the order only after
                                                ' the move succeeds. Quotes are doubled so the
                                                ' values stay inside the SQL string literals.
                                                _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET COD_PEDIDO_VENTA='" & Id.Replace("'", "''") & "' WHERE ID='" & IdDetalle.Replace("'", "''") & "'", False)
                                                nL += 1
                                            Else
                                                Info = Info & vbNewLine & "** Error CAMBIANDO UBICACION " & IdDetalle & " " & ErrorLocal
                                                NoL += 1
                                            End If
                                        Else
                                            If Caja <> "" Then
                                                If _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Caja, Ubicacion, False, ErrorLocal) Then
                                                    ' Same linking as for a detail id, but matched on
                                                    ' the box column CODCAJA.
                                                    _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET COD_PEDIDO_VENTA='" & Id.Replace("'", "''") & "' WHERE CODCAJA='" & Caja.Replace("'", "''") & "'", False)
                                                    nL += 1
                                                Else
                                                    Info = Info & vbNewLine & "** Error CAMBIANDO UBICACION " & Caja & " " & ErrorLocal
                                                    NoL += 1
                                                End If
                                            Else
                                                If Palet <> "" Then
                                                    If _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Palet, Ubicacion, False, ErrorLocal) Then
                                                        ' Same linking, matched on the pallet column
                                                        ' COD_PALET.
                                                        _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET COD_PEDIDO_VENTA='" & Id.Replace("'", "''") & "' WHERE COD_PALET='" & Palet.Replace("'", "''") & "'", False)
                                                        nL += 1
                                                    Else
                                                        Info = Info & vbNewLine & "** Error CAMBIANDO UBICACION " & Palet & " " & ErrorLocal
                                                        NoL += 1
                                                    End If
                                                Else
                                                    Info = Info & vbNewLine & "El detalle no tiene ID ni SSCC " & Id
                                                    NoL += 1
                                                End If
                                            End If
                                        End If
                                        ' Appends ErrorLocal once more after the branch, whether
                                        ' or not the move failed. After a success this adds only a
                                        ' space.
                                        Info = Info & " " & ErrorLocal
                                    Else
                                        Dim CreadoElemento As Boolean = False
                                        ' Non-remote lines: a 13-character IdDetalle is treated as
                                        ' an element id. If no such element exists, one may be
                                        ' created from the line data when XmlCrearIdDetalle is
                                        ' true.
                                        If IdDetalle <> "" AndAlso IdDetalle.Length = 13 Then
                                            CreadoElemento = _ST.Core.Empresa.ProduccionElementos.Existe(IdDetalle)
                                            If Not CreadoElemento Then
                                                ' When the parameter is false, a missing element
                                                ' leaves CreadoElemento False, so the line drops to
                                                ' the box and pallet checks below.
                                                If _ST.Core.ParametroConfiguracion("XmlCrearIdDetalle").A_Boolean Then
                                                    Dim Articulo As String = DRL("CodArticulo").ToString
                                                    Dim EstadoCalidad As String = ""
                                                    Try
                                                        EstadoCalidad = DRL("Estado").ToString
                                                    Catch ex As Exception
                                                    End Try
                                                    Dim Tara As Decimal = 0
                                                    Try
                                                        Tara = _Sesion.Db.A_Decimal(DRL("Tara"))
                                                    Catch ex As Exception

                                                    End Try
                                                    ' kgNetos is read without a Try, so this column is
                                                    ' required whenever an element is created here. Tara
                                                    ' defaults to 0 when absent.
                                                    Dim Neto As Decimal = _Sesion.Db.A_Decimal(DRL("kgNetos"))
                                                    Dim Bruto As Decimal = Neto + Tara
                                                    Dim NumBultos As Double = 0
                                                    Try
                                                        ' Ud is converted through A_Decimal into a Double.
                                                        ' When it is absent the package count is 0.
                                                        NumBultos = _Sesion.Db.A_Decimal(DRL("Ud"))
                                                    Catch ex As Exception
                                                    End Try
                                                    Dim Palet2 As String = ""
                                                    Try
                                                        Palet2 = DRL("SSCC_Palet").ToString
                                                    Catch ex As Exception
                                                    End Try
                                                    Dim FechaProd As Date
                                                    Try
                                                        ' Falls back to the current time when the column is
                                                        ' missing or its value cannot be assigned to a Date.
                                                        FechaProd = DRL("FechaProd")
                                                    Catch ex As Exception
                                                        FechaProd = Now
                                                    End Try
                                                    Dim LoteOrigen As String = ""
                                                    Try
                                                        LoteOrigen = DRL("Lote").ToString
                                                    Catch ex As Exception
                                                    End Try
                                                    Dim Lote As Long = 0
                                                    ' Lote holds the origin lot as a number when it is
                                                    ' numeric and 0 otherwise. The text form is still
                                                    ' passed separately as LoteOrigen.
                                                    If IsNumeric(LoteOrigen) Then Lote = CLng(LoteOrigen)
                                                    Dim Ubicacion As String = ""
                                                    Try
                                                        Ubicacion = DRL("Ubicacion").ToString
                                                    Catch ex As Exception
                                                    End Try
                                                    Dim Origen As String = ""
                                                    Try
                                                        ' Origen and Destino get their non-empty defaults
                                                        ' only when the read throws. A column that is
                                                        ' present but empty gives an empty string.
                                                        Origen = DRL("Origen").ToString
                                                    Catch ex As Exception
                                                        Origen = "Transformacion"
                                                    End Try
                                                    Dim Destino As String = ""
                                                    Try
                                                        Destino = DRL("Destino").ToString
                                                    Catch ex As Exception
                                                        Destino = "Almacen"
                                                    End Try

                                                    Dim E As New Elemento
                                                    Dim TipoRegistro As __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro
                                                    Dim L As __Logistica
                                                    'PESO NETO:
                                                    If Neto > 32 Then
                                                        'pl
                                                        TipoRegistro = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL
                                                        ' Net weight over 32 builds a pallet (PL) record; 32
                                                        ' or less builds a box (CJ). For a pallet, Tara is
                                                        ' split per package: Tara 20 with 10 packages gives
                                                        ' TaraPL 2 and BrutoPL 0. With 0 packages, the whole
                                                        ' Tara goes in as BrutoPL, TaraPL stays 0 and no
                                                        ' division happens.
                                                        Dim BrutoPL As Decimal = 0
                                                        Dim TaraPL As Decimal = 0
                                                        If NumBultos = 0 Then
                                                            BrutoPL = Tara
                                                        Else
                                                            TaraPL = Tara / NumBultos
                                                        End If
                                                        L = __Logistica.__NuevaLogistica_PL(_ST.Core, Articulo, BrutoPL, Neto, NumBultos, TaraPL)
                                                    Else
                                                        'cj
                                                        TipoRegistro = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ
                                                        ' A box record receives the whole Tara, Neto and
                                                        ' package count unchanged.
                                                        L = __Logistica.__NuevaLogistica_CJ(_ST.Core, Articulo, Tara, Neto, NumBultos)
                                                    End If
                                                    ' Both date arguments take FechaProd, and LoteOrigen
                                                    ' is passed in two positions alongside the numeric
                                                    ' Lote.
                                                    E.AsignarDatosBasicos(L, EstadoCalidad, Origen, Destino, FechaProd, FechaProd, LoteOrigen, Ubicacion, Lote, , , , , , LoteOrigen)
                                                    E.Ubicacion = Ubicacion
                                                    ' GrabarNuevo receives the XML id and its return
                                                    ' value replaces IdDetalle, so the expedition below
                                                    ' uses the id that was actually stored.
                                                    IdDetalle = E.GrabarNuevo(IdDetalle)
                                                    CreadoElemento = True
                                                End If
                                            End If
                                        End If
                                        ' Shipping by element id needs a 13-character id that
                                        ' already existed or was just created. Otherwise the line
                                        ' is shipped by box, then by pallet, and a line with none
                                        ' of these fails.
                                        If (IdDetalle <> "" AndAlso IdDetalle.Length = 13) AndAlso CreadoElemento Then
                                            Dim Err As String = ""
                                            ' ExpedicionPorId ships the item against order Id. Its
                                            ' Boolean result drives the counters, and Err carries
                                            ' the reason when it fails.
                                            If _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(Id, 0, IdDetalle, True, "", , , 0, 0, 0, , False,,,,, 0, 0, False, 0, 0, 0, Err) Then
                                                nL += 1
                                            Else
                                                Info = Info & vbNewLine & "** Error expedición ID:" & IdDetalle & " " & Err
                                                NoL += 1
                                            End If
                                        Else
                                            If Caja <> "" Then
                                                Dim Err As String = ""
                                                If _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(Id, 0, Caja, True, , , , , 0, 0, 0, , , , , , , , , , , , Err) Then
                                                    nL += 1
                                                Else
                                                    Info = Info & vbNewLine & "** Error expedición CAJA:" & Caja & " " & Err
                                                    NoL += 1
                                                End If
                                            Else
                                                If Palet <> "" Then
                                                    Dim Err As String = ""
                                                    If _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(Id, 0, Palet, True, , , , , 0, 0, 0, , , , , , , , , , , , Err) Then
                                                        nL += 1
                                                    Else
                                                        Info = Info & vbNewLine & "** Error expedición PALET:" & Palet & " " & Err
                                                        NoL += 1
                                                    End If
                                                Else
                                                    Info = Info & vbNewLine & "El detalle no tiene ID ni SSCC " & Id
                                                    NoL += 1
                                                End If
                                            End If

                                        End If

                                    End If
                                End If
                            Next
                            Dim Cerrar As Boolean
                            ' Closes the order only when at least one line was applied and none
                            ' failed. A header with no matching Det rows therefore counts as
                            ' failed and leaves the order open.
                            If nL > 0 And NoL = 0 Then
                                'CERRAR EL PEDIDO
                                Cerrar = True
                                ' A failed close still counts the document as failed, but adds no
                                ' message to Info.
                                If _ST.Core.Empresa.Docs.AlbV.Cerrar(Id) Then
                                    Info = Info & vbNewLine & "OK: " & Id & " Pedido cerrado"
                                    rec += 1
                                Else
                                    NO += 1
                                End If
                            Else
                                'NO CERRAR EL PEDIDO
                                Cerrar = False
                                Info = Info & vbNewLine & "*** -> Hubo errores importando datos del documento " & Id & " Dejo el pedido NO cerrado"
                                NO += 1
                            End If
                            ' Sends one notice per processed document. Its title follows Cerrar,
                            ' which records the decision to close rather than the result of the
                            ' close call.
                            If EmailDestinoError <> "" Then
                                Dim WS As New StrTrazabilidad.WS_STR.WS_StrDatos
                                Dim MailTxt As String
                                Dim MailTitulo As String
                                MailTxt = "Se ha importado el albarán " & Id
                                MailTitulo = "Importación albarán " & Id
                                If Cerrar Then
                                    MailTitulo = MailTitulo + " OK"
                                    MailTxt = MailTxt + " OK"
                                Else
                                    MailTitulo = MailTitulo + " CON ERRORES"
                                    MailTxt = MailTxt + " CON ERRORES"
                                End If
                                ' The notice goes through the web service on port 25, with the
                                ' same sender account used as login and PasswordMail as its
                                ' password.
                                WS.MAIL_Enviar("StrMail", "server03.distribuidora.example", "sistemas@distribuidora.example", EmailDestinoError, MailTitulo, MailTxt, , , , False, , True, 25, False, "sistemas@distribuidora.example", PasswordMail, True)
                            End If
                        Else
                            'El cliente o proveedor del XML está cerrado
                            Info = Info & vbNewLine & "El pedido está cerrado"
                            ' An order that is already closed for a non-CI customer counts as
                            ' failed, and no notice is mailed for it.
                            NO += 1
                        End If
                    Else
                        'Error con el cliente del cab del XML
                        Info = Info & vbNewLine & "Cliente no encontrado. NIF "
                        ' The header counts as failed when no customer is found, and no
                        ' per-document notice is sent.
                        NO += 1
                    End If
                ElseIf DestinoCif = CifEmpresa Then
                    'MOVIMIENTO DE COMPRA
                    Info = Info & vbNewLine & "Compra: " & tipo & " - " & Id
                    ' Purchase branch: only open purchase delivery notes are processed. The
                    ' supplier comes from the stored note, not from the XML.
                    If Not _ST.Core.Empresa.Docs.AlbC.EstaCerrado(Id) Then
                        Dim DRC As DataRow = AlbC.DimeDataRow(Id, "COD_TERCERO,COD_CENTRO,TIPO_TERCERO")
                        ' A note that cannot be read back is reported as a missing supplier, and
                        ' the header counts as failed.
                        If DRC IsNot Nothing Then
                            Dim Proveedor As String = DRC("COD_TERCERO").ToString
                            Dim Almacen As String = DRC("COD_CENTRO").ToString
                            Dim TipoTercero As String = DRC("TIPO_TERCERO").ToString
                            Dim NombreProveedor As String = _ST.Core.Empresa.Terceros.DimeNombre(Proveedor)
                            Dim nL As Integer = 0
                            Dim NoL As Integer = 0
                            For Each DRL As DataRow In DS.Tables("Det").Rows
                                Dim IdL As String = DRL("Id").ToString
                                If Id = IdL Then
                                    'EXISTE ID EN LOS DETALLES
                                    Dim IdEmpaquetado As String = ""
                                    Dim IdCaja As String = ""
                                    Dim IdPalet As String = ""
                                    Dim Codigo As String = DRL("CodArticulo").ToString
                                    Dim EstadoCalidad As String = ""
                                    Try
                                        EstadoCalidad = DRL("Estado").ToString
                                    Catch ex As Exception

                                    End Try
                                    ' Reads the weight from KGBRUTOS and normalises it. Text
                                    ' without the system decimal separator has every dot replaced
                                    ' by it, so 12.5 becomes 12,5 where the separator is a comma.
                                    ' Text that already contains the separator is kept as it is.
                                    Dim PesoNeto As String = DRL("KGBRUTOS").ToString
                                    If InStr(PesoNeto, _ST.Core.SeparadorDecimal) > 0 Then
                                    Else
                                        PesoNeto = Replace(PesoNeto, ".", _ST.Core.SeparadorDecimal)
                                    End If
                                    Dim PesoNetoD As Decimal = SL.__DB.__A_Decimal(PesoNeto)
                                    ' N_CAJAS and Linea are read without a Try, so both columns
                                    ' are required on purchase lines.
                                    Dim NumBultos As Integer = SL.__DB.__A_Integer(DRL("N_CAJAS"))
                                    Try
                                        IdEmpaquetado = DRL("IdDetalle").ToString
                                        If IdEmpaquetado <> "" Then
                                            ' Only a 13-character id is kept as the target id for
                                            ' the new element. Any other length is discarded.
                                            If IdEmpaquetado.Length <> 13 Then IdEmpaquetado = ""
                                        End If
                                    Catch ex As Exception
                                        'No hay detalle
                                    End Try
                                    Try
                                        IdCaja = DRL("SSCC_Caja").ToString
                                    Catch ex As Exception
                                        'No hay caja
                                    End Try
                                    Try
                                        ' When the line has no valid id and the pallet code names
                                        ' an existing grouping, Existe fills IdEmpaquetado with
                                        ' that grouping's element. If the element belongs to this
                                        ' same note, its weight and packages are subtracted from
                                        ' the note line and it is deleted, so the line is rebuilt
                                        ' below instead of added on top. If the subtraction fails,
                                        ' that id is reused for the new element.
                                        IdPalet = DRL("SSCC_Palet").ToString
                                        'Si la linea tenia ID
                                        '(es decir, se ha incorporado y ya está agrupado en ese ID digamos con esto que se corrigu0e)
                                        If IdEmpaquetado = "" Then
                                            ' - > Si hay id, es que está agrupado, hay que desagrupar para romper la traza: Elementos, Agrupaciones -> Remover
                                            If _ST.Core.Empresa.ProduccionAgrupaciones.Existe(IdPalet, False, IdEmpaquetado) Then
                                                If Elemento.SH_DimeValorCampo(IdEmpaquetado, "CodPedidoCompra") = Id Then
                                                    If AlbC.IncrementarLinea(Id, 0, Codigo, -PesoNetoD, , -NumBultos, IdEmpaquetado) Then
                                                        _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdEmpaquetado)
                                                        IdEmpaquetado = ""
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Catch ex As Exception
                                        'No hay palet
                                    End Try
                                    Dim Ubicacion As String = ""
                                    Try
                                        Ubicacion = DRL("Ubicacion").ToString
                                    Catch ex As Exception

                                    End Try
                                    ' An empty or missing location falls back to
                                    ' XmlPedCUbicaDefecto.
                                    If Ubicacion = "" Then Ubicacion = _ST.Core.ParametroConfiguracion("XmlPedCUbicaDefecto")
                                    Dim Linea As Integer = SL.__DB.__A_Integer(DRL("Linea"))
                                    Dim E As New Elemento
                                    Dim LoteOrigen As String = DRL("Lote").ToString 'Lote en origen
                                    ' Quality state defaults to F when it is absent or empty.
                                    If EstadoCalidad = "" Then EstadoCalidad = "F"
                                    ' Purchase logistics are built with a tara of 0, using the
                                    ' normalised weight as the net weight.
                                    Dim L As __Logistica = __Logistica.__NuevaLogistica(_ST.Core, __Core.__Empresa.__ProduccionElementos.tiposOrigen.Compra, Codigo, 0, PesoNetoD, NumBultos)
                                    E.AsignarDatosBasicos(L, EstadoCalidad, "Recepcion", "Almacen", Now, Now, , Ubicacion, LoteOrigen, , , , , , LoteOrigen)
                                    E.AsignarDatosCompra(Now, Proveedor, Id, Linea)
                                    E.CodCaja = IdCaja
                                    E.Palet = IdPalet
                                    ' The expiry date is read without a Try, so FechaCad must be
                                    ' present.
                                    E.FechaCaducidad = DRL("FechaCad").ToString
                                    ' GrabarNuevo receives a 13-character id or an empty string
                                    ' and returns the id it stored. That id is then attached to
                                    ' the note line.
                                    Dim IdNuevo As String = E.GrabarNuevo(IdEmpaquetado)
                                    'ACTUALIZAR EL ID ELEMENTO EN EL DETALLE DE C_AlbC
                                    If AlbC.IncrementarLinea(Id, 0, E.Logistica.CodArticulo, E.Logistica.PesoNeto, , E.Logistica.NumBultos, IdNuevo) Then
                                        nL += 1
                                    Else
                                        Info = Info & vbNewLine & "** Error INCORPORACION " & IdNuevo
                                        NoL += 1
                                    End If
                                Else
                                    'Esta línea no pertenece al albarán
                                End If
                            Next
                            Dim Cerrar As Boolean
                            ' Same closing rule as for sales: at least one line applied and none
                            ' failed.
                            If nL > 0 And NoL = 0 Then
                                'CERRAR EL PEDIDO
                                Cerrar = True
                                If AlbC.Cerrar(Id) Then
                                    Info = Info & vbNewLine & "OK: " & Id & " Pedido cerrado"
                                    rec += 1
                                Else
                                    NO += 1
                                End If
                            Else
                                'NO CERRAR EL PEDIDO
                                Cerrar = False
                                Info = Info & vbNewLine & "*** -> Hubo errores importando datos del documento " & Id & " Dejo el pedido NO cerrado"
                                NO += 1
                            End If
                            ' Per-document notice for purchases, built the same way as for sales.
                            If EmailDestinoError <> "" Then
                                Dim WS As New StrTrazabilidad.WS_STR.WS_StrDatos
                                Dim MailTxt As String
                                Dim MailTitulo As String
                                MailTxt = "Se ha importado el albarán de compra " & Id
                                MailTitulo = "Importación albarán " & Id
                                If Cerrar Then
                                    MailTitulo = MailTitulo + " OK"
                                    MailTxt = MailTxt + " OK"
                                Else
                                    MailTitulo = MailTitulo + " CON ERRORES"
                                    MailTxt = MailTxt + " CON ERRORES"
                                End If
                                WS.MAIL_Enviar("StrMail", "server03.distribuidora.example", "sistemas@distribuidora.example", EmailDestinoError, MailTitulo, MailTxt, , , , False, , True, 25, False, "sistemas@distribuidora.example", PasswordMail, True)
                            End If
                        Else
                            'Proveedor NO encontrado
                            Info = Info & vbNewLine & "Proveedor no encontrado"
                            NO += 1
                        End If
                    Else
                        'Pedido YA CERRADO
                        Info = Info & vbNewLine & "El pedido " & Id & " ya está cerrado. Importación cancelada."
                        NO += 1
                    End If
                Else
                    'Error con el cliente del cab del XML
                    Info = Info & vbNewLine & "CIF incorrecto: ORIGEN: " & OrigenCif & "  DESTINO: " & DestinoCif
                    ' Both NIFs are written before the type and id so the report shows why the
                    ' header was rejected.
                    Info = Info & vbNewLine & "XXXX: " & tipo & " - " & Id
                    NO += 1
                    ' Later headers are not processed; the file goes to KO below.
                    Exit For
                End If
            Next
            ' The file goes to OK only when at least one document closed and none failed. For
            ' example, 3 closed and 1 failed sends it to KO, and a file with no headers also goes
            ' to KO.
            If rec > 0 And NO = 0 Then
                ' The target is an OK or KO subfolder beside the source file. An existing file
                ' with the same name is deleted first, because MoveFile does not overwrite by
                ' default.
                Dim DestFinal As String = System.IO.Path.GetDirectoryName(Archivo) & "\OK\" & System.IO.Path.GetFileName(Archivo)
                If File.Exists(DestFinal) Then File.Delete(DestFinal)
                My.Computer.FileSystem.MoveFile(Archivo, DestFinal)
                Resultado = True
            Else
                Dim DestFinal As String = System.IO.Path.GetDirectoryName(Archivo) & "\KO\" & System.IO.Path.GetFileName(Archivo)
                If File.Exists(DestFinal) Then File.Delete(DestFinal)
                My.Computer.FileSystem.MoveFile(Archivo, DestFinal)
                Resultado = False
            End If

        Else
            Info = Info & "No existe el archivo: " & vbNewLine & Archivo
            Resultado = False
        End If
        ' Removes the leading newline left by the first appended message.
        If Info <> "" AndAlso Info.Substring(0, 2) = vbNewLine Then Info = Info.Substring(2)
        If Resultado Then
            ' Writes one log entry per file under the ImpXML key, with the file name, OK or ERROR,
            ' and the full report.
            _ST.Log.Registrar("ImpXML", System.IO.Path.GetFileName(Archivo), "OK", _ST.Usuario, Info)
        Else
            _ST.Log.Registrar("ImpXML", System.IO.Path.GetFileName(Archivo), "ERROR", _ST.Usuario, Info)
        End If
        If EmailDestinoError <> "" Then
            ' The summary mail with the whole report is sent only for company code CARP, on top of
            ' the per-document notices.
            If _ST.Core.Sistema.Empresa.Codigo = "CARP" Then
                Dim EM As New SL.__Email("server03.distribuidora.example", "sistemas@distribuidora.example", 25, False, "sistemas@distribuidora.example", PasswordMail, True)
                EM.Enviar(EmailDestinoError, "Importación XML:" & Archivo, Info)
            End If
        End If
        ' Cleared here only.
        _Sesion.OmitirGrabarLog = False
        ' Returns the same outcome that decided the OK or KO folder and the log status.
        Return Resultado

    End Function

End Class

End Namespace
