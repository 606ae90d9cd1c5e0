' Turns a scanned pallet code into a local pallet or product identifier. A recognised SSCC that is
' not yet registered is looked up in the external SGI database, and a local finished-product
' record is created for each row returned. Before creating anything, LeerPalet asks
' CalcularIdsTorresEnPalet to resolve the pallet's tower labels into known box ids. If that works,
' the existing boxes are assigned to the pallet instead. Codes that don't match the expected shape
' come back unchanged. Failures are reported through W_Ko and give "".
Imports StrExtensiones.Extensiones
Imports SL
Imports SW

Partial Public Class __Core

    Partial Public Class __SGI

        ''' <summary>
        ''' The result is one of three things: the input unchanged when it isn't a recognised SSCC,
        ''' the 18-character SSCC, or a local product id for shorter codes. Any exception gives "".
        ''' For example, a 30-character code gives an SSCC from characters 2–19 and an expected
        ''' gross weight from characters 24–29.
        ''' </summary>
        Public Function LeerPalet(id As String,
                               Optional ubicacionOrigen As String = "",
                               Optional ByVal FechaForzada As DateTime = Nothing) As String

            Try

                ' Empty or short codes and codes not starting with "00" pass through untouched, so
                ' callers can feed any scanned text here.
                If id = "" OrElse id.Length < 9 Then Return id
                If id.Substring(0, 2) <> "00" Then Return id

                ' AndAlso binds tighter than OrElse. Only two shapes are accepted: exactly 9
                ' characters, or more than 19 characters with the six characters from position 3
                ' equal to the fixed value. Lengths 10 to 19 are returned unchanged.
                If Not (id.Length = 9 OrElse id.Length > 19 AndAlso id.Substring(3, 6) = "843602") Then Return id

                Dim sgi As String
                ' Long codes keep the 18 characters after the leading "00" as the SSCC. A
                ' 9-character code yields a 7-character key.
                If id.Length > 19 Then
                    sgi = id.Substring(2, 18)
                Else
                    sgi = id.Substring(2)
                End If

                ' An SSCC that is already registered returns straight away without touching SGI.
                ' The return value follows the same rule as the final return: the SSCC itself when
                ' it has 18 characters, otherwise the local id.
                Dim idDado As String = _core.Empresa.ProduccionElementos.IdDadoPale(sgi)
                If idDado <> "" Then
                    If sgi.Length = 18 Then Return sgi Else Return idDado
                End If

                _core.Utilidades.RegistrarLog("IMP_PALET_SGI", id)
                Dim kk As String

                ' Only 30-character codes carry a label weight. For any other length, kk is set to
                ' "OK" so the numeric check passes and the weight comparison at the end is
                ' skipped.
                If id.Length = 30 Then
                    kk = id.Substring(24, 6)
                Else
                    kk = "OK"
                End If

                ' A non-numeric weight segment skips the whole lookup and raises the "Peso
                ' incorrecto" exception in the Else branch.
                If kk = "OK" OrElse IsNumeric(kk) Then

                    Dim cadenaConexion As String = _core.ParametroConfiguracion("SGI_CadenaConexion_B")

                    If cadenaConexion = "" Then Throw New Exception("No se ha definido la conexión con SGI")

                    ' The configured connection string is adjusted by this replacement before the
                    ' connection is built.
                    cadenaConexion = cadenaConexion.Replace("SGIBUNT", "SGIBUN")
                    Dim _dbB As New SW.__DB(SL.__DB.TiposConexion.M_SQL, cadenaConexion, "SGI_B")

                    If _dbB.Conectar() Then

                        ' The query returns one row per line of the SSCC. PesoBruto adds the net
                        ' weight and the three tares, and any null tare counts as zero.
                        Dim SQL As String = "SELECT COD_ART CodArticulo,LOTE Lote"
                        SQL &= ",NETO+COALESCE(ENV_CAJA_TARA,0)+COALESCE(ENV_PALET_TARA,0)+COALESCE(ENV_BANDEJAS_TARA,0) PesoBruto"
                        SQL &= ",COALESCE(ENV_CAJA_TARA,0) TaraCajas"
                        SQL &= ",COALESCE(ENV_PALET_TARA,0) TaraPalets"
                        SQL &= ",COALESCE(ENV_BANDEJAS_TARA,0) TaraBarquetas"
                        SQL &= ",ENV_CAJA_UDS NumCajas"
                        SQL &= ",ENV_BANDEJAS_UDS NumBarquetas"
                        SQL &= ",F_Creacion FechaProd"
                        SQL &= ",F_Produccion FechaEnvasado"
                        SQL &= ",F_Caducidad FechaCaducidad"
                        SQL &= ",Bloqueado"
                        SQL &= ",COALESCE(TRZ_VALOR_1,Pais_Origen) PaisOrigen" 'Si está vacío el código del Nodo 
                        SQL &= ",TRZ_VALOR_2 PaisCrianza"
                        SQL &= ",TRZ_VALOR_3 PaisDespiece"
                        SQL &= ",TRZ_VALOR_4 PaisMatanza"
                        SQL &= ",Trazabilidad"
                        SQL &= ",F_SACRIFICIO"
                        SQL &= ",ENV_CAJA_COD"
                        SQL &= ",ENV_PALET_COD"
                        SQL &= ",SSPT_PALLET_TORRE_ID PaletTorresId"
                        SQL &= " FROM VW_SSCC_INFO T WHERE T.SSCC = " & _dbB.SQL.PonComillas(sgi)

                        Dim dt As DataTable = _dbB.DataTable(SQL)

                        ' No rows for the SSCC raises an exception; the Catch below turns it into
                        ' a message and a "" result.
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Throw New Exception("SSCC no encontrado: " & sgi & vbCrLf & id)
                        Dim asignarCajasPaletOK As Boolean = False
                        Dim idTorresEnPalet As Integer = 0
                        Dim unidadesPorPale As Integer = 0
                        Dim taraTotalPale As Decimal = 0
                        Dim tipoPale As String = ""
                        Dim numCajasPale As Integer = 0
                        Dim idsCajasPale As New System.Collections.ArrayList
                        ' The first pass totals boxes and pallet tare across rows. It keeps the
                        ' last non-empty pallet type and counts the rows that carry a pallet tare.
                        ' Each tower id that differs from the previous one is resolved by
                        ' CalcularIdsTorresEnPalet, which appends box ids to idsCajasPale. A
                        ' failed lookup stops the loop with the flag false.
                        For Each dtRow As DataRow In dt.Rows

                            numCajasPale += A_Integer_O(dtRow("NumCajas"))

                            Dim tara As Decimal = A_Decimal_O(dtRow("TaraPalets"))
                            taraTotalPale += tara
                            Dim ssc_palet_cod As String = dtRow("ENV_PALET_COD").ToString
                            If ssc_palet_cod <> "" Then tipoPale = ssc_palet_cod
                            If tara <> 0 Then
                                unidadesPorPale += 1
                            End If

                            Dim _idTorresEnPalet As Integer = A_Integer_O(dtRow("PaletTorresId"))
                            If _idTorresEnPalet <> 0 Then
                                If idTorresEnPalet <> _idTorresEnPalet Then
                                    idTorresEnPalet = _idTorresEnPalet
                                    If _core.SGI.CalcularIdsTorresEnPalet(_idTorresEnPalet, idsCajasPale) Then
                                        asignarCajasPaletOK = True
                                    Else
                                        asignarCajasPaletOK = False
                                        Exit For
                                    End If
                                End If

                            End If

                        Next

                        ' Existing boxes are reused only when every tower lookup succeeded and
                        ' there is at least one box. If AsignarPalet succeeds the SSCC is
                        ' returned; otherwise new product records are created below.
                        If asignarCajasPaletOK AndAlso numCajasPale > 0 Then
                            If _core.Empresa.ProduccionElementos.AsignarPalet(idsCajasPale, sgi, tipoPale, unidadesPorPale, taraTotalPale) Then Return sgi
                        End If

                        Dim pesoBrutoSGI As Double
                        Dim idProducto As String = ""
                        Dim lineaNum As Integer = 0

                        ' The second pass creates one finished-product record per SGI row, all
                        ' tied to the same SSCC.
                        For Each dtRow As DataRow In dt.Rows

                            lineaNum += 1
                            Dim codArticulo As String = dtRow("CodArticulo").ToString
                            Dim lote As String = dtRow("Lote").ToString
                            Dim loteNum As Long
                            ' A non-numeric lot leaves loteNum at 0, while the text lot is still
                            ' passed to Nuevo_PT.
                            If IsNumeric(lote) Then loteNum = CLng(lote)
                            Dim pesoBruto As Decimal = A_Decimal_O(dtRow("PesoBruto"))
                            pesoBrutoSGI += CDbl(pesoBruto)
                            Dim taraCajas As Decimal = A_Decimal_O(dtRow("TaraCajas"))
                            Dim taraPalets As Decimal = A_Decimal_O(dtRow("TaraPalets"))
                            Dim taraBarquetas As Decimal = A_Decimal_O(dtRow("TaraBarquetas"))
                            Dim numCajas As Integer = A_Integer_O(dtRow("NumCajas"))
                            Dim numBarquetas As Integer = A_Integer_O(dtRow("NumBarquetas"))

                            Dim pais_origen As String = ""
                            Dim pais_crianza As String = ""
                            Dim pais_despiece As String = ""
                            Dim pais_matanza As String = ""
                            Dim numera_despiece As String = ""
                            Dim numera_matanza As String = ""
                            Dim fechaProd As Date = Nothing
                            Dim fechaEnv As Date = Nothing
                            Dim fechaMat As String = ""

                            ' When DimeDatosLote returns True, the variables passed to it are used
                            ' as they stand after the call. Otherwise dates and origin data come
                            ' from the SGI row.
                            If _core.SGI.DimeDatosLote(lote,
                                                       codArticulo, fechaProd, pais_origen, pais_crianza, pais_matanza,
                                                       numera_matanza, pais_despiece, numera_despiece, fechaMat, fechaEnv) Then

                            Else
                                fechaProd = dtRow("FechaProd")
                                If IsDate(dtRow("FechaEnvasado")) Then
                                    fechaEnv = dtRow("FechaEnvasado")
                                Else
                                    ' Packing date fallback order: the row's FechaEnvasado, then
                                    ' DimeFechaEnvasadoBiz for the lot number and article, then
                                    ' the production date.
                                    Dim _FechaEnv As String = _core.SGI.DimeFechaEnvasadoBiz(loteNum.ToString, codArticulo)
                                    If IsDate(_FechaEnv) Then
                                        fechaEnv = _FechaEnv
                                    Else
                                        fechaEnv = fechaProd
                                    End If
                                End If

                                pais_origen = dtRow("PaisOrigen").ToString

                                pais_crianza = dtRow("PaisCrianza").ToString

                                ' The butchering and slaughter columns first fill the numera_
                                ' variables, which are capped at 25 characters. The pais_ values
                                ' are then derived from them through SL.Datos.VCad.
                                numera_despiece = dtRow("PaisDespiece").ToString

                                numera_matanza = dtRow("PaisMatanza").ToString

                                If numera_despiece.Length > 25 Then numera_despiece = numera_despiece.Substring(0, 25)
                                If numera_matanza.Length > 25 Then numera_matanza = numera_matanza.Substring(0, 25)

                                pais_despiece = SL.Datos.VCad(numera_despiece)
                                pais_matanza = SL.Datos.VCad(numera_matanza)

                                If IsDate(dtRow("F_SACRIFICIO")) Then
                                    ' Kept as a short-date string so IsDate can test it before it
                                    ' is added with FECHA_MATANZA.
                                    fechaMat = Format(CDate(dtRow("F_SACRIFICIO")), "d")
                                End If
                            End If

                            Dim fechaCaducidad As Date = dtRow("FechaCaducidad")

                            Dim bloqueado As Boolean = A_Boolean_O(dtRow("Bloqueado"))

                            ' This is only filled when empty, so the configured UbicacionPT is
                            ' read on the first row and reused for the later rows.
                            If ubicacionOrigen = "" Then ubicacionOrigen = _core.ParametroConfiguracion("UbicacionPT")

                            Dim oTrazab As String = dtRow("Trazabilidad").ToString
                            Dim CodCaja As String = dtRow("ENV_CAJA_COD").ToString
                            Dim CodPale As String = dtRow("ENV_PALET_COD").ToString

                            ' Campos and Valores are parallel arrays: each field name must sit at
                            ' the same index as its value.
                            Dim Campos As String() = {"COD_TRAZAB", "COD_PALET",
                                                      "PAIS_ORIGEN", "PAIS_CRIANZA", "PAIS_DESPIECE", "NRS_DESPIECE",
                                                      "PAIS_SACRIFICIO", "NRS_MATADERO"}
                            Dim Valores As Object() = {oTrazab, sgi,
                                                       pais_origen, pais_crianza, pais_despiece, numera_despiece,
                                                      pais_matanza, numera_matanza}

                            If IsDate(fechaMat) Then
                                _dbB.CV_Incrementar(Campos, Valores, "FECHA_MATANZA", CDate(fechaMat))
                            End If

                            Dim estado As __Empresa.__ProduccionElementos.Estados
                            ' The article's Estado field maps "F" to Fresco and "C" to Congelado.
                            ' Any other value, including empty, maps to Otro.
                            Select Case _core.Empresa.Articulos.ValorCampo_s(codArticulo, "Estado")
                                Case "F"
                                    estado = __Empresa.__ProduccionElementos.Estados.Fresco
                                Case "C"
                                    estado = __Empresa.__ProduccionElementos.Estados.Congelado
                                Case Else
                                    estado = __Empresa.__ProduccionElementos.Estados.Otro
                            End Select
                            Dim tipoRegistro As __Empresa.__Produccion.__TiposRegistros.tiposRegistro = __Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL
                            ' Here tara is a 1/0 flag for whether the row has a pallet tare, not a
                            ' weight.
                            Dim tara As Integer
                            If taraPalets <> 0 Then
                                tara = 1
                            Else
                                tara = 0
                            End If
                            Dim und As Integer
                            Dim TaraCajas_unidad As Decimal
                            ' Units per box round through CInt. For example, 40 trays over 8 boxes
                            ' gives 5, and 45 over 8 (5.625) gives 6. Zero boxes avoids the
                            ' division and leaves UnidadesCaja unset.
                            If numCajas = 0 Then
                                und = 0
                                TaraCajas_unidad = 0
                            Else
                                und = CInt(numBarquetas / numCajas)
                                TaraCajas_unidad = taraCajas / numCajas
                            End If
                            Dim taraBarquetas_unidad As Decimal


                            ' Per-tray tare. For example, 2.4 over 12 trays gives 0.2. Zero trays
                            ' gives 0, so TaraUnidad keeps whatever __Logistica set.
                            If numBarquetas = 0 Then
                                taraBarquetas_unidad = 0
                            Else
                                taraBarquetas_unidad = taraBarquetas / numBarquetas
                            End If

                            Dim _unidadLogistica As New __Logistica(_core, tipoRegistro, codArticulo, pesoBruto, tara,
                                                                    numCajas, True, numBarquetas, "")
                            If CodPale <> "" Then
                                _unidadLogistica.TipoPalet = CodPale
                                ' The SGI pallet tare weight only overrides the pallet type's
                                ' value when that type has TaraEditable set and the row had a
                                ' pallet tare.
                                If _core.Empresa.ProduccionTiposPalet.ValorCampo_bool(CodPale, "TaraEditable") AndAlso tara <> 0 Then
                                    _unidadLogistica.TaraPalet = taraPalets
                                End If
                            End If
                            If CodCaja <> "" Then _unidadLogistica.TipoCaja = CodCaja
                            If taraBarquetas_unidad <> 0 Then _unidadLogistica.TaraUnidad = taraBarquetas_unidad
                            If und <> 0 Then _unidadLogistica.UnidadesCaja = und
                            If _unidadLogistica Is Nothing Then Throw New Exception("Error creando LOGISTICA ID: " & id)

                            ' An empty id from Nuevo_PT throws and stops the remaining rows.
                            ' Records already created for earlier rows are not undone here.
                            Dim Nuevo_idDado As String = _core.Empresa.ProduccionElementos.Nuevo_PT(_unidadLogistica,
                                                                                                    fechaProd, fechaEnv, loteNum, lote, estado, ubicacionOrigen,
                                                                                                    "", Campos, Valores, "")
                            If Nuevo_idDado <> "" Then
                                idProducto = Nuevo_idDado

                                _core.Empresa.ProduccionElementos.Actualizar(Nuevo_idDado, {"Fecha_cad"}, {fechaCaducidad})
                                ' An omitted FechaForzada is Nothing (DateTime.MinValue), so
                                ' FECHA_UBICA is only written when the caller supplied a date.
                                If [FechaForzada] <> Nothing Then
                                    _core.Empresa.ProduccionElementos.Actualizar(Nuevo_idDado, {"FECHA_UBICA"}, {[FechaForzada]})
                                End If

                                If bloqueado Then
                                    ' Rows marked Bloqueado in SGI get the current time as their
                                    ' block date.
                                    _core.Empresa.ProduccionElementos.Actualizar(Nuevo_idDado, {"FechaBloqueo"}, {Now})

                                End If

                                ' Traceability is updated for each new record right after its
                                ' dates and block state are written.
                                Call _core.SGI.ActualizarTrazabilidad(Nuevo_idDado)
                            Else
                                Throw New Exception("Error creando ID: " & id)
                            End If

                        Next

                        If kk = "OK" Then
                        Else

                            ' The label weight is in hundredths. For example, "012345" becomes
                            ' 123.45, which is compared with the sum of PesoBruto over all rows.
                            Dim pesoBrutoEtiqueta As Decimal = CInt(kk) / 100

                            ' A difference above 0.01 only warns: the records stay saved and the
                            ' SSCC or id is still returned.
                            If Math.Abs(pesoBrutoSGI - CDbl(pesoBrutoEtiqueta)) > 0.01 Then
                                _core.Utilidades.W_Ko("El peso bruto en SGI es " & pesoBrutoSGI.ToString & " y en la etiqueta es: " & pesoBrutoEtiqueta.ToString & vbCrLf &
                                                      "REGISTRO GRABADO, PERO REVISE LA ETIQUETA Y LA MERCANCIA", 0, False)

                            End If

                        End If

                        ' Same return rule as for an already-registered pallet. idProducto holds
                        ' the id created for the last row.
                        If sgi.Length = 18 Then Return sgi Else Return idProducto

                    Else
                        Throw New Exception("Error conectando con SGI")

                    End If

                Else
                    Throw New Exception("Peso incorrecto:  " & kk & vbCrLf & id)

                End If

            Catch ex As Exception
                ' Every failure, including the exceptions thrown above, is shown through W_Ko and
                ' ends with the "" below.
                _core.Utilidades.W_Ko(ex.ToString, 0, False)
            End Try


            Return ""
        End Function

        ''' <summary>
        ''' Resolves the tower rows of a pallet into box ids. Each row holds up to three labels
        ''' according to its box count. Each label is turned into a value by
        ''' InventarioCajas.DimeDatos and added to ids only if it isn't already there. Any invalid
        ''' or unresolved label returns False, and ids may keep the entries added before it. The
        ''' rows are read through db, not through the SGI connection used by LeerPalet.
        ''' </summary>
        Public Function CalcularIdsTorresEnPalet(idPaletTorres As Integer, ByRef ids As ArrayList) As Boolean
            Try
                ' A zero id has no tower rows, so it fails immediately.
                If idPaletTorres = 0 Then Return False

                Dim SQL As String = "SELECT * FROM SGI_STR_PALLET_TORRES T WHERE SSPT_SSP_ID=" & idPaletTorres.ToString
                Dim dt As DataTable = db.DataTable(SQL)

                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False

                Dim numCajas As Integer = 0

                For Each dtRow As DataRow In dt.Rows


                    Dim etiqueta1 As String = ""
                    Dim etiqueta2 As String = ""
                    Dim etiqueta3 As String = ""

                    ' The box count decides which labels are read: 1 reads label 1, 2 adds label
                    ' 2, and 3 or more adds label 3.
                    Dim caja1 As Integer = db.A_Integer(dtRow("SSPT_NUM_CAJAS"))
                    If Not (caja1 < 1) Then etiqueta1 = dtRow("SSPT_LABEL_1").ToString

                    If Not (caja1 < 2) Then etiqueta2 = dtRow("SSPT_LABEL_2").ToString

                    If Not (caja1 < 3) Then etiqueta3 = dtRow("SSPT_LABEL_3").ToString

                    ' Only the first label has its format checked: 16 characters starting with
                    ' "7200". The second and third only need to be non-empty and resolvable.
                    If etiqueta1 <> "" AndAlso etiqueta1.Length = 16 AndAlso etiqueta1 Like "7200*" Then
                        Dim vValorI As String = ""
                        Dim vValorII As String = ""
                        Dim vValorIII As String = ""
                        If _core.Empresa.Produccion.InventarioCajas.DimeDatos(etiqueta1, "", vValorI, "", "") Then
                            _core.Utilidades.ArrayList_Add_SoloSiNoEsta(ids, vValorI)
                            If etiqueta2 <> "" Then
                                If _core.Empresa.Produccion.InventarioCajas.DimeDatos(etiqueta2, "", vValorII, "", "") Then
                                    _core.Utilidades.ArrayList_Add_SoloSiNoEsta(ids, vValorII)

                                    If etiqueta3 <> "" Then
                                        If _core.Empresa.Produccion.InventarioCajas.DimeDatos(etiqueta3, "", vValorIII, "", "") Then
                                            _core.Utilidades.ArrayList_Add_SoloSiNoEsta(ids, vValorIII)
                                        Else
                                            Return False
                                        End If
                                    End If

                                Else
                                    Return False
                                End If
                            End If
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If

                    ' Every row that reaches this line has at least one box, because an empty
                    ' first label returns False. So True means every row resolved.
                    numCajas += caja1
                Next

                If numCajas > 0 Then Return True Else Return False

            Catch ex As Exception
                ' Errors are shown through SW.Util.MostrarError and reported as False, so
                ' LeerPalet falls back to creating new records.
                SW.Util.MostrarError(ex)
                Return False

            End Try
        End Function

    End Class


End Class
