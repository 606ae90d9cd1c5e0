' Builds and reads the '#'-delimited flat files exchanged with an EDI service for sales delivery
' notes, receipt confirmations and incoming orders. GenerarDesadv_Edicom reads one delivery note
' by order code and writes four files (header, packaging, per-centre locations, article lines),
' each appended to or overwritten according to AnexarAlFinal. ImportarConfirmacionRecepcionEdi and
' ImportarPedidosEdi follow one claim pattern: check the input files are not locked, refuse to run
' while files renamed with a trailing "-" remain, rename the inputs to that "-" name, then pass
' the renamed paths to a parser and log into an FListaMensajes. Every path comes from
' configuration parameters, which must be set before any call.
Imports System.IO

Imports System.IO.File
Imports S = Microsoft.VisualBasic.Strings
Imports SL.Sistema
Imports SW
Imports StrExtensiones.Extensiones
Imports StrTrazabilidad.StrT

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc

        Partial Friend Class Edi
            ''' <summary>
            ''' Returns True only after the CAB, EMB and LIN steps finish. Empty code, missing
            ''' configuration, a refused prompt or a LOC write error return False. A header not
            ''' found shows a message and falls out of the If, so the default False is returned.
            ''' Exceptions are shown in the Catch and also give False.
            ''' </summary>
            Public Shared Function GenerarDesadv_Edicom(ByVal CodPedido As String, ByVal AnexarAlFinal As Boolean) As Boolean
                Dim Cmp() As Object
                Dim Sql As String
                Try

                    'controles

                    If CodPedido = "" Then Return False

                    ' Only EanEmisor is read later, in the CAB record. The store fields are passed
                    ' to DimeDatosEan and never read again.
                    Dim EanEmisor As String = ""

                    Dim Razon_social_Tienda As String = ""
                    Dim Codigo_postal_tienda As String = ""
                    Dim NombrePais_tienda As String = ""
                    Dim CodigoPais_Tienda As String = ""
                    Dim Via_tienda As String = ""
                    Dim Ciudad_tienda As String = ""

                    If Datos.Delegaciones.DimeDatosEan(EanEmisor, Razon_social_Tienda, Codigo_postal_tienda, NombrePais_tienda, CodigoPais_Tienda, Via_tienda, Ciudad_tienda) = False Then
                        MsgBox("Debe definir el EAN EMISOR en la delegación") : Return False
                    End If
                    ' Four output paths, one per record type. All four must be non-empty or
                    ' nothing is written.
                    Dim ArchivoCab As String = _ST.Core.ParametroConfiguracion("EdiDesadvArchivoCAB")
                    Dim ArchivoEmb As String = _ST.Core.ParametroConfiguracion("EdiDesadvArchivoEMB")
                    Dim ArchivoLin As String = _ST.Core.ParametroConfiguracion("EdiDesadvArchivoLIN")
                    Dim ArchivoLoc As String = _ST.Core.ParametroConfiguracion("EdiDesadvArchivoLOC")
                    If ArchivoCab = "" Or ArchivoEmb = "" Or ArchivoLoc = "" Or ArchivoLin = "" Then
                        MsgBox("Debe definir la ruta de los archivos a generar en Configuración-Parámetros EdiDesadvArchivoCAB-EMB-LIN-LOC") : Return False
                    End If


                    ' Only the CAB file is checked. The overwrite prompt appears only in overwrite
                    ' mode, and answering No returns before any database update.
                    If System.IO.File.Exists(ArchivoCab) = True Then
                        If AnexarAlFinal = False Then
                            If MsgBox("El archivo " & ArchivoCab & " ya existe. ¿Desea reemplazarlo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Return False
                            End If
                        End If
                    End If

                    'cargamos UD_Real si no lo estuviera y sumamos el total ud_real
                    _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET UD_REAL=1 WHERE UD_REAL IS NULL AND COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), False)
                    ' Null UD_REAL values were set to 1 by the update above, so each such line
                    ' counts as one unit. For example, lines with 3, null and 2 add up to 6. That
                    ' total is stored in the header's TOTAL_UDS before the header is read back
                    ' below.
                    Dim TotalUD As Double = _Sesion.Db.A_Double(_Sesion.Db.DimeValorCampo("SELECT SUM(UD_REAL) FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)))
                    _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET TOTAL_UDS=" & _Sesion.Db.SQL.A_Numero(TotalUD) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), False)

                    ' Cmp is read by position, so the order of columns here fixes the indices 0 to
                    ' 8 used below.
                    Sql = "SELECT SIGES_CDSERIE,SIGES_CDNUMERO,FECHA_ENTREGA,REF_PED_CLIENTE"
                    Sql += ",COD_TERCERO,TOTAL_KGS,TOTAL_UDS,COD_CENTRO,FECHA_PEDIDO"
                    Sql += " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Cmp = _Sesion.Db.DimeValorCampos(Sql)
                    ' This branch shows a message and ends the If without a Return, so the
                    ' function returns its default False.
                    If Cmp Is Nothing Then
                        MsgBox("Albarán no encontrado " & CodPedido)
                    Else

                        ' Serie and Numero later make up the expedition reference, and Numero also
                        ' forms the "DES" document field.
                        Dim Serie As String = Cmp(0).ToString
                        Dim Numero As Integer = _Sesion.Db.A_Integer(Cmp(1))

                        Dim FechaSalida As DateTime
                        ' Cmp(2) is FECHA_ENTREGA and feeds FechaSalida, falling back to the
                        ' current time when it is not a date.
                        If IsDate(Cmp(2)) Then FechaSalida = CDate(Cmp(2)) Else FechaSalida = Now
                        Dim RefPedCliente As String = Cmp(3).ToString
                        Dim CodTercero As String = Cmp(4).ToString
                        Dim TotalKgs As Double = _Sesion.Db.A_Double(Cmp(5))
                        Dim TotalUDs As Double = _Sesion.Db.A_Double(Cmp(6))
                        Dim CodCentro As String = Cmp(7).ToString
                        Dim FechaEntrega As DateTime
                        ' Cmp(8) is FECHA_PEDIDO and feeds FechaEntrega. When it is not a date,
                        ' FechaEntrega takes FechaSalida, so both header dates become equal.
                        If IsDate(Cmp(8)) Then FechaEntrega = CDate(Cmp(8)) Else FechaEntrega = FechaSalida

                        ' The four fields come back in this order, as Cmp(0) to Cmp(3).
                        Dim Campos = "EAN,EDI_EanComprador,EDI_EanReceptorMercancia,EDI_EanCompradorDpto"
                        Cmp = Datos.Terceros.DimeDatos(CodTercero, Campos)
                        If Cmp Is Nothing Then MsgBox("Tercero no encontrado " & CodTercero) : Return False

                        Dim EanCliente As String = Cmp(0).ToString
                        Dim EanTiendaPedido As String = Cmp(1).ToString
                        Dim EanTiendaReceptor As String = Cmp(2).ToString
                        Dim CompradorDpto As String = Cmp(3).ToString

                        ' An empty customer EAN only warns. Answering Yes continues, and the
                        ' header then carries an empty field.
                        If EanCliente = "" Then If MsgBox("No se ha definido el ean del cliente:" & CodTercero & "¿Sigo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

                        With _ST.Core.Empresa.Contadores
                            Dim CodUser As String = "ED" 'usuario ficticio para Edicom
                            Dim CodContador As String = "AV"
                            Dim CodTerminal As String = ""
                            Dim CodMaquina As String = ""
                            ' These arguments select the counter that DimeNumero reads. The number
                            ' it returns is the first field of every record in all four files,
                            ' which ties the files together.
                            Dim AnoPrecierre = ""

                            'No reservamos numero porque Ahora No los consumimos sino que los han registrado terceros
                            'Pero el numero sí quiero generarlo aquí para precargar el archivo, y que no me permita reutilizarlo
                            Dim NumAlbaran As Integer = .DimeNumero(CodUser, CodContador, CodTerminal, CodMaquina, AnoPrecierre, False, False, -1)

                            'generamos ficheros 
                            Dim sLin As String
                            ' The writer variable is reused. Each file is opened, written and
                            ' closed before the next one is opened.
                            Dim swArchivo As System.IO.StreamWriter

                            '----cabecera-----
                            sLin = S.Format(NumAlbaran, "") & "#"
                            ' Each value is followed by '#', so every append closes one field. For
                            ' example, Numero 1523 gives "DES1523#".
                            sLin = sLin & "DES" & Numero.ToString & "#"
                            sLin = sLin & "351#"
                            sLin = sLin & "9#"
                            sLin = sLin & S.Format(FechaSalida, "yyyyMMdd") & "#" 'FECHASALIDA
                            sLin = sLin & S.Format(FechaSalida, "yyyyMMdd") & "#" 'FE_MOVIMIENTO

                            ' Four empty fields keep the later fields at their fixed positions.
                            sLin = sLin & "#"
                            sLin = sLin & "#"
                            sLin = sLin & "#"
                            sLin = sLin & "#"

                            ' For example, Serie "A" and Numero 1523 give "A-1523#".
                            sLin = sLin & Serie & "-" & Numero.ToString & "#" 'referencia expedición
                            sLin = sLin & S.Format(FechaSalida, "yyyyMMdd") & "#"
                            sLin = sLin & RefPedCliente & "#" 'pedido cliente
                            sLin = sLin & S.Format(FechaEntrega, "yyyyMMdd") & "#" 'fecha entrega pedida

                            sLin = sLin & "#"
                            sLin = sLin & "#" 'tipo incoterms (ALM,EXW,CIF ....)

                            'EAN AB 
                            sLin = sLin & EanEmisor & "#"

                            sLin = sLin & EanCliente & "#"

                            ' The issuer EAN is written twice: once before the customer EAN and
                            ' once after it.
                            sLin = sLin & EanEmisor & "#" 'B2

                            ' The defaults are applied after EanCliente has been written. They
                            ' only affect the B7 and B8 fields, which then repeat the customer
                            ' EAN.
                            If EanTiendaPedido = "" Then EanTiendaPedido = EanCliente
                            If EanTiendaReceptor = "" Then EanTiendaReceptor = EanCliente

                            sLin = sLin & EanTiendaPedido & "#" 'B7 
                            sLin = sLin & CompradorDpto & "#"

                            sLin = sLin & EanTiendaReceptor & "#" 'B8 

                            ' 12 - 1 gives eleven separators. Since the previous field already
                            ' ended in '#', eleven empty fields follow B8.
                            sLin = sLin & String.Concat(New String("#"c, 12 - 1)) 'BA C3... datos del agente
                            ' Double.ToString uses the current culture, so a fractional total is
                            ' written with that culture's decimal mark.
                            sLin = sLin & TotalUDs.ToString & "#"
                            sLin = sLin & String.Concat(New String("#"c, 7 - 1)) 'datos del agente

                            ' The boolean argument of StreamWriter chooses between appending
                            ' (True) and overwriting (False). The same rule holds for EMB, LOC and
                            ' LIN.
                            swArchivo = New System.IO.StreamWriter(ArchivoCab, AnexarAlFinal)
                            swArchivo.WriteLine(sLin)
                            swArchivo.Close()

                            '--embalajes------
                            sLin = S.Format(NumAlbaran, "") & "#"
                            ' The packaging record is constant: one unit and a gross weight of 1,
                            ' whatever the delivery contents are.
                            sLin = sLin & "1#" 'UDS
                            sLin = sLin & "1#" 'PESO BRUTO

                            swArchivo = New System.IO.StreamWriter(ArchivoEmb, AnexarAlFinal)
                            swArchivo.WriteLine(sLin)
                            swArchivo.Close()

                            '----lineas----

                            Dim CentroAnterior As Boolean = False
                            ' This value never matches a real centre, so the first row always
                            ' counts as a centre change.
                            Dim sCentroAnterior As String = "XXXXXXXXXXXXX" 'para poder entrar en el primero
                            ' contLoc goes up by one at each change of centre. With the rows
                            ' ordered by centre, centres X, X, Y get LOC numbers 1, 1, 2.
                            Dim contLoc As Integer = 0 'en cuanto cambia la Loc al leer el primer registro de cada pedido

                            ' Picks lines of other headers whose OBSERVACIONES ends with this
                            ' order code followed by "]" and whose FECHA_ANULACION is set. Rows
                            ' are ordered by centre, which the contLoc numbering depends on.
                            ' Doubling the quotes keeps the code inside the literal.
                            Sql = "SELECT C.TIPO_TERCERO,C.COD_CENTRO,L.COD_ARTICULO,L.UD_REAL,L.KG_REAL FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " AS L WHERE C.COD_PEDIDO=L.COD_PEDIDO AND C.OBSERVACIONES LIKE '%" & CodPedido.Replace("'", "''") & "]' AND C.FECHA_ANULACION IS NOT NULL ORDER BY C.COD_CENTRO,L.SIGES_NMLINEA"
                            Dim T = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                            ' With no matching rows, the LOC file is not opened at all, so in
                            ' overwrite mode an older LOC file is left as it was.
                            If T IsNot Nothing AndAlso T.Rows.Count > 0 Then

                                Dim i_lin As Integer = 0

                                ' CentroAnterior becomes True only when LOC rows exist. It later
                                ' decides whether the article lookup uses a centre.
                                CentroAnterior = True 'para que entre con centro
                                Dim MaxLoc As Integer

                                ' Entries are stored from index 1, so index 0 is left unused. The
                                ' bounds allow 300 rows.
                                Dim aLinea(300) As String
                                Dim aNumLinea(300) As Integer
                                Dim EanCentro As String = ""

                                For Each Reg As DataRow In T.Rows
                                    Dim TipoTercero As String = Reg.Item("TIPO_TERCERO").ToString
                                    Dim CodiCentro As String = Reg.Item("COD_CENTRO").ToString
                                    Dim CodArticulo As String = Reg.Item("COD_ARTICULO").ToString

                                    ' Links the row to this order's line number through the
                                    ' article code.
                                    Sql = "SELECT SIGES_NMLINEA FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                                    Cmp = _Sesion.Db.DimeValorCampos(Sql)
                                    Dim numLinea As Integer = 0
                                    ' numLinea is reset for each row, so it is 0 when no line
                                    ' matches, and that row is not written to LOC.
                                    If Cmp IsNot Nothing Then numLinea = _Sesion.Db.A_Integer(Cmp(0))

                                    'dejo bloqueo por si tenemos N líneas para el mismo artículo( lo lógico es que salga 1 línea de cada)
                                    If CodiCentro <> sCentroAnterior Then
                                        sCentroAnterior = CodiCentro
                                        contLoc = contLoc + 1
                                        EanCentro = Datos.Terceros.Centros.DimeDato(CodTercero, CodiCentro, TipoTercero, "EAN")
                                        If EanCentro = "" Then
                                            MsgBox("DEBE DEFINIR EL EAN DEL centro:" & CodTercero & "-" & CodiCentro)
                                        End If
                                    End If

                                    ' The LOC record holds the number, a constant 1, the line
                                    ' number, the LOC counter, the centre EAN, an empty field,
                                    ' units and kilos.
                                    sLin = S.Format(NumAlbaran, "") & "#"
                                    sLin = sLin & "1#" 'TD

                                    sLin = sLin & S.Format(numLinea, "") & "#" 'HL	Nº Línea 


                                    sLin = sLin & S.Format(contLoc, "") & "#" 'Loc
                                    sLin = sLin & EanCentro & "#" 'LOCAL Aquí en edicom suelen informar el EAN de la tienda cliente la 3ª
                                    sLin = sLin & "#" 'referencia pedido proveedor LP -aquí creo que podríamos meter numero de lina (da problema para buena fe cuando son varios albs para el mismo centro
                                    sLin = sLin & Reg.Item("UD_REAL").ToString & "#"
                                    sLin = sLin & Reg.Item("KG_REAL").ToString & "#"
                                    ' The counter is increased before storing, so the first row
                                    ' goes to index 1, which matches the write loops below.
                                    i_lin = i_lin + 1
                                    aLinea(i_lin) = sLin
                                    aNumLinea(i_lin) = numLinea
                                    ' MaxLoc tracks the highest line number, not the LOC counter.
                                    ' For example, rows with line numbers 3, 1 and 3 give MaxLoc
                                    ' 3.
                                    If numLinea > MaxLoc Then MaxLoc = numLinea

                                Next

                                'escribimos las LOC
                                Try
                                    swArchivo = New System.IO.StreamWriter(ArchivoLoc, AnexarAlFinal)
                                    For i_x = 1 To MaxLoc
                                        For i_lin1 = 1 To i_lin
                                            If aNumLinea(i_lin1) = i_x Then swArchivo.WriteLine(aLinea(i_lin1))
                                        Next
                                    Next

                                Catch ex As Exception
                                    ' A failure writing LOC is shown and the function returns
                                    ' False. CAB and EMB are already written.
                                    MsgBox(ex.ToString)
                                    Return False
                                Finally
                                    ' Finally closes the file even when the Catch returns False.
                                    swArchivo.Close()
                                End Try
                            End If

                            ' When LOC rows existed, the centre is cleared, so the article lookup
                            ' below runs without a centre.
                            If CentroAnterior = True Then
                                CodCentro = ""

                            End If

                            ' Collects all LIN records joined by CRLF, so the file is written once
                            ' at the end.
                            Dim sCmpLin As String = ""


                            '---pasamos los articulos 


                            Sql = "SELECT SIGES_NMLINEA,KG_REAL,UD_REAL,COD_ARTICULO,CONCEPTO FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) & " ORDER BY SIGES_NMLINEA"

                            ' T is reused for this order's own lines, in line order.
                            T = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                            If T IsNot Nothing AndAlso T.Rows.Count > 0 Then

                                For Each Reg As DataRow In T.Rows

                                    ' Reset for each line, so a value from one article never
                                    ' carries over to the next.
                                    Dim CodigoArticuloComprador As String = ""
                                    Dim CodArticulo_proveedor As String = ""

                                    '----lin----

                                    sLin = S.Format(NumAlbaran, "") & "#"
                                    sLin = sLin & "1#" 'TD
                                    sLin = sLin & Reg.Item("SIGES_NMLINEA").ToString & "#" 'numlinea


                                    Dim CodArticulo As String = Reg.Item("COD_ARTICULO").ToString
                                    ' The value CodigoArticuloComprador holds after this call is
                                    ' replaced on the next line by the article's COD_EAN. From
                                    ' this call, only CodArticulo_proveedor reaches the record.
                                    _ST.Core.Empresa.Articulos.DimeNombreArticuloCliente(CodArticulo, CodTercero, CodCentro, CodArticulo_proveedor, CodigoArticuloComprador, "", 0)
                                    CodigoArticuloComprador = _ST.Core.Empresa.Articulos.ValorCampo(CodArticulo, "COD_EAN", False).ToString

                                    ' InputBox returns an empty string on Cancel, so cancelling
                                    ' leaves the EAN field empty.
                                    If CodigoArticuloComprador = "" Then
                                        CodigoArticuloComprador = InputBox("FALTA EL EAN DEL CLIENTE DEL ARTICULO:" & CodArticulo)
                                    End If

                                    sLin = sLin & CodigoArticuloComprador & "#"

                                    sLin = sLin & "#"
                                    sLin = sLin & CodArticulo & "#"
                                    ' Pads the supplier code with fixed digits. For example, "123"
                                    ' becomes "0001230000".
                                    sLin = sLin & "000" & CodArticulo_proveedor & "0000" & "#" 'codigo articulo proveedor

                                    sLin = sLin & "#"
                                    sLin = sLin & "#"

                                    Dim Concepto As String = Reg.Item("CONCEPTO").ToString
                                    ' '#' is the field separator, so it is replaced inside the
                                    ' text. For example, "Caja #2" becomes "Caja -2". The "##"
                                    ' that follows closes this field and adds one empty field.
                                    Concepto = Concepto.Replace("#", "-")

                                    sLin = sLin & Concepto & "##"

                                    'físicas
                                    sLin = sLin & Reg.Item("UD_REAL").ToString & "#" 'cantidad en albarán cliente
                                    ' Each of these lines adds ten empty fields, and the next adds
                                    ' four, keeping KG_REAL at its fixed position.
                                    sLin = sLin & New String("#"c, 10) 'importe neto en Fra Cli
                                    sLin = sLin & New String("#"c, 10) 'porcentaje descuesnto
                                    sLin = sLin & New String("#"c, 10) 'PRECIO tarifa unitario
                                    sLin = sLin & New String("#"c, 4)
                                    sLin = sLin & Reg.Item("KG_REAL").ToString & "#"

                                    ' CRLF is only placed between records, never before the first
                                    ' one.
                                    If sCmpLin <> "" Then sCmpLin = sCmpLin & vbCrLf
                                    sCmpLin = sCmpLin & sLin

                                Next
                                ' Runs only when the order has lines. Otherwise the LIN file is
                                ' not touched.
                                SL.Sistema.Archivo.GrabarTexto(ArchivoLin, sCmpLin, AnexarAlFinal, Nothing)
                            End If
                        End With

                        'fin correcto

                        Return True

                    End If
                Catch ex As Exception
                    ' After the error is shown, the function returns its default False.
                    SW.Util.MostrarError(ex, "")
                End Try

            End Function

            ''' <summary>
            ''' LInfo serves as a busy flag: non-empty text means an import is already running, and
            ''' the call returns False. The result is True only when the parsing step reports
            ''' success.
            ''' </summary>
            Public Shared Function ImportarConfirmacionRecepcionEdi(Optional ByVal LInfo As Control = Nothing) As Boolean
                Dim RetValBool As Boolean
                If LInfo IsNot Nothing AndAlso LInfo.Text <> "" Then Util.DarMensaje("Ya hay una importación en curso") : Return False
                Try
                    If LInfo IsNot Nothing Then
                        LInfo.Text = "Importando..."
                        LInfo.Refresh()
                    End If

                    ' Only CAB is tested for existence. EMB and LIN are required, while MAR, CAN
                    ' and OBS are optional.
                    Dim ArchivoCab As String = _ST.Core.ParametroConfiguracion("EdiCom_RecAdvCab")

                    Dim FLog = New FListaMensajes

                    FLog.NuevaLinea(Format(Now, "G") & " - Importación de RECADV")

                    If ArchivoCab = "" Then
                        FLog.NuevaLinea("No se ha especificado el parámetro: EdiCom_RecAdvCab")
                    ElseIf System.IO.File.Exists(ArchivoCab) Then
                        ' When the CAB file is reported as locked, nothing is moved and the reason
                        ' is only logged.
                        If Archivo.EstaBloqueado(ArchivoCab) Then
                            FLog.NuevaLinea("El archivo CAB está bloqueado: " & ArchivoCab)
                        Else
                            If LInfo IsNot Nothing Then
                                LInfo.Text = "IMPORTANDO ARCHIVOS....ESPERE...."
                                LInfo.Refresh()
                            End If
                            Dim ArchivoEmb As String = _ST.Core.ParametroConfiguracion("EdiCom_RecAdvEmb")
                            Dim ArchivoLin As String = _ST.Core.ParametroConfiguracion("EdiCom_RecAdvLin")
                            Dim ArchivoMar As String = _ST.Core.ParametroConfiguracion("EdiCom_RecAdvMar")
                            Dim ArchivoCan As String = _ST.Core.ParametroConfiguracion("EdiCom_RecAdvCan")
                            Dim ArchivoObs As String = _ST.Core.ParametroConfiguracion("EdiCom_RecAdvObs")

                            ' EMB and LIN are checked without an existence test. The optional
                            ' files are checked only when they exist.
                            If Archivo.EstaBloqueado(ArchivoEmb) Then
                                FLog.NuevaLinea("El archivo EMB está bloqueado: " & ArchivoEmb)
                            ElseIf Archivo.EstaBloqueado(ArchivoLin) Then
                                FLog.NuevaLinea("El archivo LIN está bloqueado: " & ArchivoLin)
                            ElseIf System.IO.File.Exists(ArchivoMar) AndAlso Archivo.EstaBloqueado(ArchivoMar) Then
                                FLog.NuevaLinea("El archivo MAR está bloqueado: " & ArchivoMar)
                            ElseIf System.IO.File.Exists(ArchivoCan) AndAlso Archivo.EstaBloqueado(ArchivoCan) Then
                                FLog.NuevaLinea("El archivo CAN está bloqueado: " & ArchivoCan)
                            ElseIf System.IO.File.Exists(ArchivoObs) AndAlso Archivo.EstaBloqueado(ArchivoObs) Then
                                FLog.NuevaLinea("El archivo OBS está bloqueado: " & ArchivoObs)
                            Else
                                ' The "-" name marks a file set claimed by a run and waiting to be
                                ' processed.
                                Dim NomOkCab As String = ArchivoCab & "-"
                                Dim NomOkEmb As String = ArchivoEmb & "-"
                                Dim NomOkLin As String = ArchivoLin & "-"
                                Dim NomOkCan As String = ArchivoCan & "-"
                                Dim NomOkObs As String = ArchivoObs & "-"
                                Dim NomOkMar As String = ArchivoMar & "-"

                                ' Any leftover claimed file from an earlier run blocks this one.
                                ' All six names are logged, whether each exists or not.
                                If System.IO.File.Exists(NomOkCab) _
                                    OrElse System.IO.File.Exists(NomOkLin) _
                                    OrElse System.IO.File.Exists(NomOkEmb) _
                                    OrElse System.IO.File.Exists(NomOkCan) _
                                    OrElse System.IO.File.Exists(NomOkMar) _
                                    OrElse System.IO.File.Exists(NomOkObs) Then
                                    FLog.NuevaLinea("Proceso cancelado. Exiten archivos pendientes de procesar:")
                                    FLog.NuevaLinea("·" & NomOkCab)
                                    FLog.NuevaLinea("·" & NomOkLin)
                                    FLog.NuevaLinea("·" & NomOkEmb)
                                    FLog.NuevaLinea("·" & NomOkCan)
                                    FLog.NuevaLinea("·" & NomOkMar)
                                    FLog.NuevaLinea("·" & NomOkObs)
                                Else
                                    ' Renaming frees the original names for the next delivery
                                    ' before parsing starts. CAB, EMB and LIN are moved
                                    ' unconditionally; the optional files are moved only if
                                    ' present.
                                    System.IO.File.Move(ArchivoCab, NomOkCab)
                                    System.IO.File.Move(ArchivoEmb, NomOkEmb)
                                    System.IO.File.Move(ArchivoLin, NomOkLin)
                                    If System.IO.File.Exists(ArchivoMar) Then System.IO.File.Move(ArchivoMar, NomOkMar)
                                    If System.IO.File.Exists(ArchivoCan) Then System.IO.File.Move(ArchivoCan, NomOkCan)
                                    If System.IO.File.Exists(ArchivoObs) Then System.IO.File.Move(ArchivoObs, NomOkObs)

                                    If LInfo IsNot Nothing Then
                                        Util.DarMensaje("Comenzando importación")
                                    End If
                                    ' The renamed paths are passed on. They are not renamed back
                                    ' here, whatever the outcome.
                                    If ImportarConfirmacionRecepcionEdicom(FLog, NomOkCab, NomOkEmb, NomOkLin, NomOkMar, NomOkCan, NomOkObs, LInfo) Then
                                        FLog.NuevaLinea("Edicom OK- Proceso finalizado " & Format(Now, "G"))
                                        RetValBool = True
                                    Else
                                        FLog.NuevaLinea("Edicom **** HUBO ERRORES IMPORTANDO **** " & Format(Now, "G"))
                                    End If
                                End If
                            End If
                        End If
                    Else
                        FLog.NuevaLinea("No existe el archivo " & ArchivoCab)
                    End If

                    ' The log is saved to a file only when this parameter is set.
                    Dim ArchivosLog = _ST.Core.ParametroConfiguracion("Edicom_RecAdvLogFile")
                    If ArchivosLog <> "" Then FLog.Grabar(ArchivosLog, 3000)
                    If LInfo IsNot Nothing Then
                        LInfo.Text = ""
                        LInfo.Refresh()
                        ' The message dialog appears only in interactive use, meaning when a label
                        ' was given.
                        FLog.ShowDialog()
                    End If
                    Return RetValBool
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                Finally
                    ' Clearing the label here means a failed import does not block the next call
                    ' through the busy check at the top.
                    If LInfo IsNot Nothing Then
                        LInfo.Text = ""
                        LInfo.Refresh()
                    End If
                End Try
            End Function

            ''' <summary>
            ''' Returns True only when RecAdv.ImportarDocumentos reports more than zero headers. A
            ''' missing CAB or LIN file, or an exception, is logged and gives the default False.
            ''' </summary>
            Private Shared Function ImportarConfirmacionRecepcionEdicom(ByRef FLog As SW.FListaMensajes, ByVal ArchivoCab As String, ByVal ArchivoEmb As String, ByVal ArchivoLin As String, ByVal ArchivoMar As String, ByVal ArchivoCan As String, ByVal ArchivoObs As String, Optional ByVal LInfo As Control = Nothing) As Boolean
                Try
                    If System.IO.File.Exists(ArchivoCab) Then
                        If System.IO.File.Exists(ArchivoLin) Then
                            Dim RecAdv = New Edi.RecAdv

                            ' Here the optional files are passed as CAN, OBS, MAR, which is not
                            ' the order of this method's own parameters.
                            Dim iProcesados = RecAdv.ImportarDocumentos(ArchivoCab, ArchivoEmb, ArchivoLin, ArchivoCan, ArchivoObs, ArchivoMar, LInfo, FLog)

                            If iProcesados > 0 Then
                                FLog.NuevaLinea(iProcesados.ToString & " cabeceras importadas sin errores")
                                Return True
                            Else
                                FLog.NuevaLinea("***** Cabeceras importadas con errores ******")
                            End If
                        Else
                            FLog.NuevaLinea("No existe el archivo LIN:" & ArchivoLin)
                        End If
                    Else
                        FLog.NuevaLinea("No existe el archivo CAB:" & ArchivoCab)
                    End If

                Catch ex As Exception
                    FLog.NuevaLinea("ERROR Importando Recadv: " & ex.ToString)
                End Try
            End Function

            ''' <summary>
            ''' Returns True when tErrores stays 0. When the EdiImportarPedScic parameter is
            ''' non-zero, the call goes to Datos.EjecutarScic and returns True at once, with no log
            ''' or mail. silencio suppresses dialogs and some log lines, and saves the log to a file
            ''' instead.
            ''' </summary>
            Public Shared Function ImportarPedidosEdi(Optional silencio As Boolean = False) As Boolean
                Try
                    Dim tProcesadas As Integer = 0
                    Dim tErrores As Integer = 0
                    Dim bImportar As Boolean = False

                    If _ST.Core.ParametroConfiguracion("EdiImportarPedScic").A_Integer <> 0 Then
                        Datos.EjecutarScic("/EDI:PEDIDOS_EDICOM")
                        Return True
                    End If


                    Dim ArchivoCab As String = _ST.Core.ParametroConfiguracion("EdiCom_PedArchCabec")


                    ' Claimed name for the header, built even when the path is empty. In that case
                    ' the other import branch is taken.
                    Dim NeoArchCab As String = ArchivoCab & "-"

                    Dim FLog As New SW.FListaMensajes

                    ' An empty CAB parameter switches to ImportarPedidosEdiFenmerel. Its result
                    ' counts as one processed item or one error.
                    If ArchivoCab = "" Then
                        If ImportarPedidosEdiFenmerel(FLog) Then
                            tProcesadas = 1
                        Else
                            tErrores = 1
                        End If

                    ElseIf System.IO.File.Exists(ArchivoCab) Then
                        If Archivo.EstaBloqueado(ArchivoCab) Then
                            If Not silencio Then FLog.NuevaLinea("Está bloqueado el archivo CAB:" & ArchivoCab)
                        Else
                            bImportar = True
                            Dim ArchivoLin As String = _ST.Core.ParametroConfiguracion("EdiCom_PedArchLin")
                            Dim ArchivoCen As String = _ST.Core.ParametroConfiguracion("EdiCom_PedArchLoc")
                            Dim ArchivoObsC As String = _ST.Core.ParametroConfiguracion("EdiCom_PedArchObs")
                            Dim ArchivoObsL As String = _ST.Core.ParametroConfiguracion("EdiCom_PedArchObsL")

                            Dim NeoArchLin As String = ArchivoLin & "-"
                            ' The optional claimed names stay empty when they are not configured.
                            ' File.Exists returns False for an empty path, so they never block a
                            ' run and never get moved.
                            Dim NeoArchCen As String = ""
                            Dim NeoArchObsC As String = ""
                            Dim NeoArchObsL As String = ""
                            Dim ImportarOK As Boolean = False

                            If ArchivoCen <> "" Then NeoArchCen = ArchivoCen & "-"
                            If ArchivoObsC <> "" Then NeoArchObsC = ArchivoObsC & "-"
                            If ArchivoObsL <> "" Then NeoArchObsL = ArchivoObsL & "-"

                            ' LIN is checked without an existence test, while CEN and the OBS
                            ' files are checked only when present.
                            If Archivo.EstaBloqueado(ArchivoLin) Then
                                FLog.NuevaLinea("Está bloqueado el archivo LIN:" & ArchivoLin)
                            ElseIf File.Exists(ArchivoCen) AndAlso Archivo.EstaBloqueado(ArchivoCen) Then
                                FLog.NuevaLinea("Está bloqueado el archivo CEN:" & ArchivoCen)
                            ElseIf File.Exists(ArchivoObsC) AndAlso Archivo.EstaBloqueado(ArchivoObsC) Then
                                FLog.NuevaLinea("Está bloqueado el archivo OBS-CAB:" & ArchivoObsC)
                            ElseIf File.Exists(ArchivoObsL) AndAlso Archivo.EstaBloqueado(ArchivoObsL) Then
                                FLog.NuevaLinea("Está bloqueado el archivo OBS-LIN:" & ArchivoObsL)

                            ElseIf File.Exists(NeoArchCab) OrElse File.Exists(NeoArchLin) _
                            OrElse File.Exists(NeoArchCen) OrElse File.Exists(NeoArchObsC) _
                            OrElse File.Exists(NeoArchObsL) Then

                                FLog.NuevaLinea("** No se puede importar mientras existan los archivos acabados en - : " & NeoArchCab & "    " & NeoArchLin)
                            Else
                                ' CAB and LIN are moved unconditionally; the optional files are
                                ' moved only if they exist.
                                File.Move(ArchivoCab, NeoArchCab)
                                File.Move(ArchivoLin, NeoArchLin)
                                If File.Exists(ArchivoCen) Then File.Move(ArchivoCen, NeoArchCen)
                                If File.Exists(ArchivoObsC) Then File.Move(ArchivoObsC, NeoArchObsC)
                                If File.Exists(ArchivoObsL) Then File.Move(ArchivoObsL, NeoArchObsL)
                                ImportarOK = True
                            End If
                            ' When the claim was refused, ImportarOK stays False, tProcesadas
                            ' stays 0, and the else branch below sets tErrores.
                            If ImportarOK Then tProcesadas = ImportarPedidosEdicom(FLog, NeoArchCab, NeoArchLin, NeoArchCen, NeoArchObsC, NeoArchObsL, silencio)
                            If tProcesadas > 0 Then
                                FLog.NuevaLinea("Edicom OK- Proceso finalizado " & Format(Now, "G"))
                            Else
                                Try
                                    ' Restores the claimed files only when both originals are
                                    ' absent and both claimed CAB and LIN exist. Each optional
                                    ' file is moved back only if its original name is free. A
                                    ' locked-file case leaves the originals in place, so nothing
                                    ' moves.
                                    If Not File.Exists(ArchivoCab) AndAlso Not File.Exists(ArchivoLin) Then
                                        If File.Exists(NeoArchCab) AndAlso File.Exists(NeoArchLin) Then
                                            File.Move(NeoArchCab, ArchivoCab)
                                            File.Move(NeoArchLin, ArchivoLin)
                                            If NeoArchObsL <> "" Then
                                                If Not File.Exists(ArchivoObsL) AndAlso File.Exists(NeoArchObsL) Then File.Move(NeoArchObsL, ArchivoObsL)
                                            End If
                                            If NeoArchCen <> "" Then
                                                If Not File.Exists(ArchivoCen) AndAlso File.Exists(NeoArchCen) Then File.Move(NeoArchCen, ArchivoCen)
                                            End If
                                            If NeoArchObsC <> "" Then
                                                If Not File.Exists(ArchivoObsC) AndAlso File.Exists(NeoArchObsC) Then File.Move(NeoArchObsC, ArchivoObsC)
                                            End If
                                        End If
                                    End If
                                Catch ex As Exception
                                    FLog.NuevaLinea(ex.ToString)
                                End Try
                                ' Any run with zero processed orders counts as one error,
                                ' including a refused claim. That triggers the mail below and a
                                ' False result.
                                tErrores = 1
                            End If

                        End If
                    Else
                        If Not silencio Then FLog.NuevaLinea("No existe el archivo " & ArchivoCab)
                    End If

                    'si no ha habido errores ni hay nada que sacar no enviamos el correo
                    If tProcesadas > 0 Or tErrores > 0 Then
                        Utilidades.EnviarEmail("Pedidos EDI:", "EdiPedVMailPara", tProcesadas, tErrores, FLog, True)
                    End If

                    If Not silencio Then
                        FLog.ShowDialog()
                    Else
                        If bImportar Then
                            Dim ArchivosLog = _ST.Core.ParametroConfiguracion("ArchivoLogEdiPedV")
                            ' In silent mode, the log falls back to LogEdiPedV.txt in the
                            ' application folder. It is written only when an import was attempted.
                            If ArchivosLog = "" Then ArchivosLog = My.Application.Info.DirectoryPath & "\LogEdiPedV.txt"
                            FLog.Grabar(ArchivosLog, 10000)
                        End If
                    End If
                    ' With errors, or after an exception caught below, the function ends without a
                    ' Return and gives the default False.
                    If tErrores = 0 Then Return True
                Catch ex As Exception
                    If Not silencio Then SW.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class

    End Class
End Namespace
