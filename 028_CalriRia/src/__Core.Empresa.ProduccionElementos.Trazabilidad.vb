' Builds and updates the records of a production-element master table (the class inherits
' __Maestro): it assembles field/value lists for new elements created from a slaughter line or
' from produced goods, maps traceability columns to and from a DatosTrazabilidad object, resolves
' element IDs from short codes and pallet or box codes, decides when a pallet needs a manual label
' from its box count, and rewrites gross weight and tare before recalculating net and quantity
' columns. The creation methods work by accumulating column names and values into the ByRef
' campos/valores arrays through _core.dbE.CV_Incrementar. Nuevo_MV and Nuevo_PT call CV_ID first,
' then the origin/destination, logistics and traceability helpers, and hand the finished arrays to
' Nuevo. A second class copies the ELEM_PROC row of one ID onto another, taking its column list
' from the data dictionary.
Imports SW
Imports SL
Imports NorsaNia

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __ProduccionElementos
            Inherits __Maestro

            ''' <summary>
            ''' Underlying values are Fresco=0, Congelado=1, Otro=2; Nuevo_MV always passes Fresco
            ''' and Nuevo_PT defaults to it.
            ''' </summary>
            Public Enum Estados As Integer
                Fresco
                Congelado
                Otro
            End Enum
            ''' <summary>
            ''' Values: Sacrificio=0, Recepcion=1, Producto=2, Deposito=3, with Matanza and Compra
            ''' as aliases of 0 and 1 and Transformacion=4, Piezas=5, SCADA=6. The origin helpers in
            ''' this file pass origins as text such as "Matanza", not as these values.
            ''' </summary>
            Public Enum tiposOrigen As Integer
                Sacrificio
                Recepcion
                Producto
                Deposito
                ' Names 027 uses.
                Matanza = Sacrificio
                Compra = Recepcion
                Transformacion = 4
                Piezas = 5
                SCADA = 6
            End Enum
            ''' <summary>
            ''' Appends the origin, destination and rotation-date columns to campos/valores and
            ''' always returns True. destinoDetalle is ByVal, so the location chosen here reaches
            ''' only the field list, not the caller.
            ''' </summary>
            Private Function CV_OrigenDestino(ByVal origen As String, ByVal destino As String, ByVal origenDetalle As String, ByVal destinoDetalle As String, ByVal fechaOrigen As Date, ByVal fechaDestino As Date, ByRef campos As String(), ByRef valores As Object()) As Boolean
                ' A warehouse destination with no location gets a configured one: "UbicacionMP"
                ' for Matanza and Recepcion origins, "UbicacionPT" for every other origin,
                ' Transformacion and Reagrupacion included.
                If destinoDetalle = "" AndAlso destino = "Almacen" Then
                    'Asignacion automatica de ubicacion
                    Select Case origen
                        Case "Matanza"
                            destinoDetalle = _core.ParametroConfiguracion("UbicacionMP")
                        Case "Recepcion"
                            destinoDetalle = _core.ParametroConfiguracion("UbicacionMP")
                        Case Else
                            Select Case origen
                                Case "Transformacion", "Reagrupacion"
                                    destinoDetalle = _core.ParametroConfiguracion("UbicacionPT")
                                Case Else
                                    destinoDetalle = _core.ParametroConfiguracion("UbicacionPT")
                            End Select

                    End Select
                End If
                ' Only slaughter origins get FechaRec, whose value is the text "GETDATE()" rather
                ' than a .NET date.
                If origen = "Matanza" Then
                    _core.dbE.CV_Incrementar(campos, valores, "FechaRec", "GETDATE()", -1, Nothing, False)
                End If
                _core.dbE.CV_Incrementar(campos, valores, "Origen", origen, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "OrigenDetalle", origenDetalle, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "Destino", destino, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "DestinoDetalle", destinoDetalle, -1, Nothing, False)
                ' For warehouse destinations the same location written to DestinoDetalle, after
                ' any automatic assignment, also goes to COD_UBICACION, together with FECHA_UBICA.
                If destino = "Almacen" Then
                    _core.dbE.CV_Incrementar(campos, valores, "COD_UBICACION", destinoDetalle, -1, Nothing, False)
                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_UBICA", "GETDATE()", -1, Nothing, False)
                End If
                'rotacion : añadido
                _core.dbE.CV_Incrementar(campos, valores, "FechaOrigen", fechaOrigen, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "FechaDestino", fechaDestino, -1, Nothing, False)
                Return True
            End Function
            ''' <summary>
            ''' Reads the traceability columns of one element into a new DatosTrazabilidad,
            ''' returning Nothing when DataRow(id) finds no row. The result feeds CV_Trazabilidad,
            ''' which writes the same countries, NRS codes and dates back.
            ''' </summary>
            Public Function DimeDatosTrazabilidad(ByVal id As String) As __Core.DatosTrazabilidad
                Dim dr As DataRow
                dr = DataRow(id)
                If dr Is Nothing Then
                    Return Nothing
                End If
                Dim ret As New __Core.DatosTrazabilidad
                ret = New __Core.DatosTrazabilidad
                ret.PaisOri = dr("PAIS_ORIGEN").ToString
                ret.PaisCri = dr("PAIS_CRIANZA").ToString
                ret.PaisMat = dr("PAIS_SACRIFICIO").ToString
                ret.PaisDes = dr("PAIS_DESPIECE").ToString
                ret.NRS_Mat = dr("NRS_MATADERO").ToString
                ret.NRS_Des = dr("NRS_DESPIECE").ToString
                ' IsDate is False for DBNull or unparsable text, so such columns leave the date as
                ' Nothing (the default Date), which CV_Trazabilidad treats as unset and skips.
                If IsDate(dr("FECHA_NACIMIENTO")) = True Then
                    ret.FechaNac = CDate(dr("FECHA_NACIMIENTO"))
                Else
                    ret.FechaNac = Nothing
                End If
                If IsDate(dr("FECHA_MATANZA")) = True Then
                    ret.FechaMat = CDate(dr("FECHA_MATANZA"))
                Else
                    ret.FechaMat = Nothing
                End If
                If IsDate(dr("FECHA_PROD")) = True Then
                    ret.FechaDes = CDate(dr("FECHA_PROD"))
                Else
                    ret.FechaDes = Nothing
                End If
                ' Only one lot field is filled: LoteMat for slaughter origins, LoteDes for all
                ' others. Each takes Lote2Origen and falls back to LoteOrigen when that is empty;
                ' for example an empty Lote2Origen with LoteOrigen "L7" gives "L7".
                If dr("Origen").ToString = "Matanza" Then
                    ret.LoteMat = dr("Lote2Origen").ToString
                    If ret.LoteMat = "" Then ret.LoteMat = dr("LoteOrigen").ToString
                Else
                    ret.LoteDes = dr("Lote2Origen").ToString
                    If ret.LoteDes = "" Then ret.LoteDes = dr("LoteOrigen").ToString
                End If
                Return ret
            End Function
            ''' <summary>
            ''' Adds the country, NRS and date columns of t to the field list and always returns
            ''' True. Lots are not written here. Dates equal to Nothing are omitted from the list
            ''' rather than written as the default Date.
            ''' </summary>
            Public Function CV_Trazabilidad(ByVal t As __Core.DatosTrazabilidad, ByRef campos As String(), ByRef valores As Object()) As Boolean
                _core.dbE.CV_Incrementar(campos, valores, "PAIS_ORIGEN", t.PaisOri, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "PAIS_CRIANZA", t.PaisCri, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "PAIS_SACRIFICIO", t.PaisMat, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "PAIS_DESPIECE", t.PaisDes, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "NRS_MATADERO", t.NRS_Mat, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "NRS_DESPIECE", t.NRS_Des, -1, Nothing, False)
                If t.FechaMat <> Nothing Then
                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_MATANZA", t.FechaMat, -1, Nothing, False)
                End If
                If t.FechaNac <> Nothing Then
                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_NACIMIENTO", t.FechaNac, -1, Nothing, False)
                End If
                If t.FechaDes <> Nothing Then
                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_PROD", t.FechaDes, -1, Nothing, False)
                End If
                Return True
            End Function
            ''' <summary>
            ''' Creates an element from line lineaPartida of slaughter batch idPartida in
            ''' MV_PartidasLin and returns the new ID as text, or "" when CV_ID, the
            ''' origin/destination step, the logistics step or Nuevo fails. The order is: ID,
            ''' slaughter-date check, line data, origin/destination, logistics, traceability, batch
            ''' link, insert.
            ''' </summary>
            Public Function Nuevo_MV(ByVal logistica As __Logistica,
                                     ByVal idPartida As Integer, ByVal lineaPartida As Integer,
                                     ByVal t As __Core.DatosTrazabilidad,
                                     ByVal ubicacion As String,
                                     Optional ByVal idDado As String = "",
                                     Optional ByVal campos As String() = Nothing, Optional ByVal valores As Object() = Nothing) As String
                If CV_ID(idDado, campos, valores) = False Then Return ""
                ' The slaughter date is required because it serves both as the logistics rotation
                ' date and as FechaOrigen below.
                If t.FechaMat = Nothing Then
                    Throw New Exception("Fecha de sacrificio incorrecta")
                End If
                ' COALESCE turns each null part into an empty string, so ClasifEdad "A" with a
                ' null Clasificacion gives "A" rather than NULL.
                Dim sql = "SELECT COALESCE(ClasifEdad,'')+COALESCE(Clasificacion,''),Crotal,Crotal2,PrecioCompra,OrdenMatanza FROM MV_PartidasLin WHERE Id=" & idPartida & " AND Linea=" & lineaPartida
                Dim datos = _DB.DimeValorCampos(sql)
                ' If the batch line is not found, classification, ear tags, price and order are
                ' left out, but creation still goes ahead.
                If Not datos Is Nothing Then
                    _core.dbE.CV_Incrementar(campos, valores, "CLASIFICACION", datos(0).ToString, -1, Nothing, False)
                    _core.dbE.CV_Incrementar(campos, valores, "CROTAL", datos(1).ToString, -1, Nothing, False)
                    _core.dbE.CV_Incrementar(campos, valores, "CROTAL_PROPIO", datos(2).ToString, -1, Nothing, False)
                    _core.dbE.CV_Incrementar(campos, valores, "PRECIO_COMPRA", StrExtensiones.Extensiones.A_Double_O(datos(3)), -1, Nothing, False)
                    _core.dbE.CV_Incrementar(campos, valores, "ORDEN", StrExtensiones.Extensiones.A_Integer_O(datos(4)), -1, Nothing, False)
                End If

                'rotacion : fechaRotacion
                If CV_OrigenDestino("Matanza", "Almacen", idPartida & "-" & lineaPartida, ubicacion, t.FechaMat, _core.Fecha, campos, valores) = False Then
                    Return ""
                End If
                If CV_Logistica(logistica, t.FechaMat, Estados.Fresco, campos, valores) = False Then
                    Return ""
                End If
                CV_Trazabilidad(t, campos, valores)
                _core.dbE.CV_Incrementar(campos, valores, "MatVId", idPartida, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "MatVLinea", lineaPartida, -1, Nothing, False)
                Dim res = Nuevo(campos, valores, Nothing)
                If Not res Is Nothing Then
                    ' The unit count on the logistics object is reset to 0 only when Nuevo returns
                    ' a value; on failure the caller's count is kept.
                    logistica.NumeroUnidadesDato = 0
                    Return res.ToString
                End If
                Return ""
            End Function
            ''' <summary>
            ''' Creates a produced-goods element and returns its new ID as text, or "" when CV_ID,
            ''' CV_Logistica or Nuevo fails. The origin is Transformacion, with the lot as detail,
            ''' unless a reagrupacion code is given, in which case the origin is Reagrupacion with
            ''' that code as detail.
            ''' </summary>
            Public Function Nuevo_PT(ByVal logistica As __Logistica,
                                     ByVal fechaProduccion As Date,
                                     ByVal fechaEnvasado As Date, ByVal lote As Int64, ByVal lote2 As String,
                                     Optional ByVal estado As Estados = Estados.Fresco,
                                     Optional ByVal ubicacion As String = "",
                                     Optional ByVal idDado As String = "",
                                     Optional ByVal campos As String() = Nothing, Optional ByVal valores As Object() = Nothing, Optional ByVal reagrupacion As String = "") As String
                If CV_ID(idDado, campos, valores) = False Then Return ""
                ' Both dates are compared as short-date text. A production date of today is
                ' replaced by Now, so a date passed as today at midnight is stored with the
                ' current time of day, for example 10:30.
                If Format(fechaProduccion, "d") = Format(Now, "d") Then
                    fechaProduccion = Now
                End If
                ' The rotation date passed to CV_Logistica is the packing date when its year is
                ' after 1900, otherwise the production date. An unset packing date (year 1)
                ' therefore falls back to production.
                Dim fechaRotacion = fechaProduccion
                If fechaEnvasado.Year > 1900 Then
                    fechaRotacion = fechaEnvasado
                End If
                If CV_Logistica(logistica, fechaRotacion, estado, campos, valores) = False Then
                    Return ""
                End If
                CV_PT(fechaProduccion, fechaEnvasado, lote, lote2, campos, valores)
                ' Both branches leave the location to CV_OrigenDestino, which uses UbicacionPT
                ' when ubicacion is empty.
                If reagrupacion = "" Then
                    CV_OrigenDestino("Transformacion", "Almacen", lote.ToString, ubicacion, fechaProduccion, fechaProduccion, campos, valores)
                Else
                    CV_OrigenDestino("Reagrupacion", "Almacen", reagrupacion, ubicacion, fechaProduccion, fechaProduccion, campos, valores)
                End If
                Dim res = Nuevo(campos, valores, Nothing)
                If Not res Is Nothing Then
                    logistica.NumeroUnidadesDato = 0
                    Return res.ToString
                End If
                Return ""
            End Function
            ''' <summary>
            ''' Maps a scanned code to an element ID by its length. Four characters are looked up as
            ''' COD_CORTO, taking the element with the latest FECHA_PROD when several share it.
            ''' Thirteen characters are taken to be the full ID and returned unchanged. An empty
            ''' code or any other length gives "".
            ''' </summary>
            Public Function IdDadoIdCorto(ByVal idCorto As String) As String
                Dim SQL As String
                If idCorto = "" Then Return ""
                Select Case idCorto.Length
                    Case 4
                        SQL = "Select TOP 1 ID FROM " & Tabla & " WHERE COD_CORTO=" & _DB.SQL.PonComillas(idCorto) & " ORDER BY FECHA_PROD DESC"
                        Return _DB.DimeValorCampo(SQL)
                    Case 13
                        Return idCorto
                    Case Else
                        Return ""
                End Select
            End Function
            ''' <summary>
            ''' Resolves a pallet or box code to an element ID. pale is ByRef and may be rewritten
            ''' to the stored pallet code. Codes of 8 or 11 characters are treated as prefixes. Any
            ''' other length is matched exactly.
            ''' </summary>
            Public Function IdDadoPale(ByRef pale As String,
                                       Optional ByVal mantenerCodPaletCorto As Boolean = False,
                                       Optional ByVal ssccCaja As Boolean = False) As String
                If pale = "" Then Return ""
                Select Case pale.Length
                    Case 8, 11
                        Dim sql As String
                        ' The prefix is first tried against PartidaT and then against COD_PALET.
                        ' In each pass the element with the latest production date wins. If
                        ' neither pass finds a row, a W_Ko message is shown and "" is returned.
                        sql = "Select TOP 1 ID,COD_PALET FROM " & Tabla & " With(NOLOCK) WHERE PartidaT Like " & _DB.SQL.PonComillas(pale & "%") & " ORDER BY FECHA_PROD DESC"
                        Dim dr As DataRow
                        dr = _DB.DimeDataRow(sql)
                        If dr Is Nothing Then
                            'Segunda pasada : por cod_palet (este es el serial que recibe del laboratorio)
                            sql = "Select TOP 1 ID,COD_PALET FROM " & Tabla & " With(NOLOCK) WHERE COD_PALET Like " & _DB.SQL.PonComillas(pale & "%") & " ORDER BY FECHA_PROD DESC"
                            dr = _DB.DimeDataRow(sql)
                            If dr Is Nothing Then
                                _core.Utilidades.W_Ko("No encontrado:" & pale, 0, False)
                                Return ""
                            End If
                        End If
                        Dim id = dr(0).ToString
                        Dim palecom = dr(1).ToString
                        If id <> "" AndAlso palecom <> "" Then
                            ' The stored COD_PALET length decides this, not the input length. When
                            ' it is 11 and the short code is not to be kept, a 10-character
                            ' PrefijoSSCC_Palet followed by the first 8 input characters becomes
                            ' the new code: 10 + 8 = 18 characters. With any other prefix length,
                            ' pale stays as typed.
                            If palecom.Length = 11 AndAlso mantenerCodPaletCorto = False Then
                                Dim prefijoSSCC As String = _core.ParametroConfiguracion("PrefijoSSCC_Palet")
                                If prefijoSSCC <> "" AndAlso prefijoSSCC.Length = 10 Then
                                    pale = prefijoSSCC & pale.Substring(0, 8)
                                End If
                                ' Whatever pale holds at this point is written to COD_PALET. A
                                ' failed update is only reported through DarMensaje; the ID is
                                ' still returned.
                                Try
                                    sql = "UPDATE " & Tabla & " SET COD_PALET=" & _DB.SQL.PonComillas(pale)
                                    sql = sql & " WHERE ID=" & _DB.SQL.PonComillas(id)
                                    _DB.EjecutarSql(sql, False)
                                Catch ex As Exception
                                    SW.Util.DarMensaje(ex.ToString)
                                End Try

                            End If
                        End If
                        Return id
                    ' The exact match uses CodCaja when ssccCaja is set, otherwise COD_PALET. Rows
                    ' are ordered by Destino first and then by newest production date, so Destino
                    ' takes precedence over recency when several elements match.
                    Case Else
                        Dim campoPale As String
                        If ssccCaja Then
                            campoPale = "CodCaja"
                        Else
                            campoPale = "COD_PALET"
                        End If
                        Dim sql As String
                        sql = "SELECT TOP 1 ID FROM " & Tabla & " WITH(NOLOCK) WHERE " & campoPale & "=" & _DB.SQL.PonComillas(pale)
                        sql = sql & " ORDER BY Destino,FECHA_PROD DESC"
                        Return _DB.DimeValorCampo(sql)
                End Select
            End Function
            ''' <summary>
            ''' Sacar etiqueta manual en el caso de cajas de colores
            ''' </summary>
            ''' <param name="codArticulo">Codigo Articulo (Formato o producto)</param>
            ''' <param name="numCajas">Numero actual de cajas del palet</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Function EnfardadoSacarEtiquetaManual(ByVal codArticulo As String, ByVal numCajas As Integer) As Boolean
                ' The threshold is resolved in order: the article's TIPO_CAJA leads to
                ' MinCajasEtiquetaAuto in TB_TIPOS_CAJA; a non-numeric value there gives 32. With
                ' no box type, or a value of 0, the EnfarMinCajasEtiAuto configuration value is
                ' used, and 32 if that is also 0. The result is True when the box count is below
                ' the threshold; with a threshold of 20, 12 boxes give True and 20 give False.
                Dim numMin As Integer = 0

                Dim tipoCaja = _core.Empresa.valorCampo("TIPO_CAJA", "ARTICULOS", "COD_ARTICULO=" & _DB.SQL.PonComillas(codArticulo), "")
                If tipoCaja <> "" Then
                    Dim minEtiqueta = _core.Empresa.valorCampo("MinCajasEtiquetaAuto", "TB_TIPOS_CAJA", "CODIGO=" & _DB.SQL.PonComillas(tipoCaja), "")
                    ' A non-numeric or empty minimum jumps straight to 32 without consulting the
                    ' configuration, whereas a numeric 0 falls through to it.
                    If Not IsNumeric(minEtiqueta) Then
                        'Maximo de UTI
                        numMin = 32
                    Else
                        numMin = CInt(minEtiqueta)
                    End If
                End If
                If numMin = 0 Then
                    'Valor por defecto de la configuracion
                    numMin = StrExtensiones.Extensiones.A_Integer(_core.ParametroConfiguracion("EnfarMinCajasEtiAuto"))
                End If
                If numMin = 0 Then
                    numMin = 32
                End If
                If numCajas < numMin Then
                    Return True
                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Sacar etiqueta manual en el caso de cajas de colores
            ''' </summary>
            ''' <param name="id">ID</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Function EnfardadoSacarEtiquetaManual(ByVal id As String) As Boolean
                ' Reads the element's article and box count and delegates to the overload above.
                ' An empty id or a missing row gives False, meaning no manual label.
                If id <> "" Then
                    Dim datos = ValorCampos(id, "COD_ARTICULO,NUM_BULTOS", False)
                    If Not datos Is Nothing Then
                        Dim cod_art As String = datos(0).ToString
                        Dim numCajas As Integer = StrExtensiones.Extensiones.A_Integer_O(datos(1))
                        Return EnfardadoSacarEtiquetaManual(cod_art, numCajas)
                    End If
                End If
                Return False
            End Function
            ''' <summary>
            ''' Update peso bruto
            ''' </summary>
            ''' <param name="id"></param>
            ''' <param name="pesoBruto"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Function ActualizarPesoBruto(ByVal id As String, ByVal pesoBruto As Decimal, Optional ByVal soloElementosSinPeso As Boolean = False) As Boolean
                ' Passes actualizarTara False, so the zero counts and tares are ignored and only
                ' PESO_BRUTO changes before net and quantity are recalculated.
                Return __ActualizarPesoBrutoTara(id, pesoBruto,
                                                 False,
                                                 0, 0, 0, 0, 0, 0, soloElementosSinPeso)
            End Function
            ''' <summary>
            ''' Update peso bruto y tara
            ''' </summary>
            ''' <param name="id"></param>
            ''' <param name="pesoBruto"></param>
            ''' <param name="taraPalets"></param>
            ''' <param name="numPalets"></param>
            ''' <param name="taraCajas"></param>
            ''' <param name="numCajas"></param>
            ''' <param name="taraUnidades"></param>
            ''' <param name="numUnidades"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Function ActualizarPesoBrutoTara(ByVal id As String, ByVal pesoBruto As Decimal, ByVal numPalets As Integer, ByVal taraPalets As Decimal, ByVal numCajas As Integer, ByVal taraCajas As Decimal, ByVal numUnidades As Integer, ByVal taraUnidades As Decimal, Optional ByVal soloElementosSinPeso As Boolean = False) As Boolean
                Return __ActualizarPesoBrutoTara(id, pesoBruto,
                                                 True,
                                                 numPalets, taraPalets, numCajas, taraCajas, numUnidades, taraUnidades, soloElementosSinPeso)
            End Function
            ''' <summary>
            ''' Works in two steps. The first UPDATE writes gross weight, and optionally counts and
            ''' tares, but only for warehouse rows and, if requested, only where no gross weight is
            ''' set yet. If it succeeds, a second UPDATE recomputes net and quantity columns and the
            ''' ActualizaPesos event is raised. Returns True once the first statement succeeds.
            ''' </summary>
            Private Function __ActualizarPesoBrutoTara(ByVal id As String, ByVal pesoBruto As Decimal,
                                                      ByVal actualizarTara As Boolean,
                                                      ByVal numPalets As Integer, ByVal taraPalets As Decimal, ByVal numCajas As Integer, ByVal taraCajas As Decimal, ByVal numUnidades As Integer, ByVal taraUnidades As Decimal, ByVal soloElementosSinPeso As Boolean) As Boolean
                Dim SQL As String
                SQL = "UPDATE " & Tabla & " SET"
                SQL = SQL & " PESO_BRUTO=" & _DB.SQL.A_Numero(pesoBruto)
                If actualizarTara Then
                    'Para producto congelado peso brutoo y la tara son idénticos, no se han separado completamente tara y peso bruto
                    Dim tara As Decimal = taraPalets + taraCajas + taraUnidades
                    ' TARA is the plain sum of the three tares as passed; the counts are stored
                    ' but not multiplied in. For example, 25 + 12 + 0.5 gives 37.5.
                    SQL = SQL & ",NumPalets=" & _DB.SQL.A_Numero(numPalets)
                    SQL = SQL & ",TaraPalets=" & _DB.SQL.A_Numero(taraPalets)
                    SQL = SQL & ",NumCajas=" & _DB.SQL.A_Numero(numCajas)
                    SQL = SQL & ",TaraCajas=" & _DB.SQL.A_Numero(taraCajas)
                    SQL = SQL & ",NumUnidades=" & _DB.SQL.A_Numero(numUnidades)
                    SQL = SQL & ",TaraUnidades=" & _DB.SQL.A_Numero(taraUnidades)
                    SQL = SQL & ",TARA=" & _DB.SQL.A_Numero(tara)

                End If
                SQL = SQL & " WHERE ID=" & _DB.SQL.PonComillas(id)
                ' Elements whose destination is not Almacen are never touched by the weight
                ' update.
                SQL = SQL & " AND Destino='Almacen'"
                ' NULLIF makes a zero weight count as missing, so this condition keeps any row
                ' that already has a non-zero gross weight.
                If soloElementosSinPeso Then
                    'Feature #2688
                    ' Como extension a este punto añadido el cambio de pesos en cadena.
                    ' A la hora de escribir pesos de bloques quiero conservar la informacion de cuanto se ha escrito.
                    SQL = SQL & " AND NULLIF(PESO_BRUTO,0) IS NULL"
                End If
                If _DB.EjecutarSql(SQL, False) Then
                    Try
                        Dim idSQL As String = "ID=" & _DB.SQL.PonComillas(id)
                        'Actualizar pesos netos
                        SQL = "UPDATE " & Tabla & " SET"
                        ' This UPDATE filters on ID only, so it recalculates from whatever weight
                        ' and tare the row now holds. A gross weight of 500 with a tare of 37.5
                        ' gives 462.5. A gross weight of 0 becomes NULL through NULLIF, so net is
                        ' NULL instead of minus the tare.
                        SQL = SQL & " NetoOrigen=NULLIF(PESO_BRUTO,0)-TARA"
                        SQL = SQL & ",NetoDestino=NULLIF(PESO_BRUTO,0)-TARA"
                        ' Tipo_pr 1 counts packages, giving Num_bultos. Otherwise the formula
                        ' mixes net weight and packages by Tipo_pr: with Tipo_pr 0 and a net of
                        ' 462.5 the quantity is 462.5. A NULL net makes the quantity NULL.
                        SQL = SQL & ",Cantidad=CASE WHEN Tipo_pr=1 THEN Num_bultos ELSE (1-Tipo_pr)*(nullif(PESO_BRUTO,0)-TARA)+Tipo_pr*Num_bultos END"
                        SQL = SQL & ",CantidadOrigen=CASE WHEN Tipo_pr=1 THEN Num_bultos ELSE (1-Tipo_pr)*(nullif(PESO_BRUTO,0)-TARA)+Tipo_pr*Num_bultos END"
                        SQL = SQL & ",CantidadDestino=CASE WHEN Tipo_pr=1 THEN Num_bultos ELSE (1-Tipo_pr)*(nullif(PESO_BRUTO,0)-TARA)+Tipo_pr*Num_bultos END"
                        SQL = SQL & " WHERE " & idSQL
                        _DB.EjecutarSql(SQL, False)

                        ' The reread row is passed to the ActualizaPesos event only when such an
                        ' event is configured for this table's event type.
                        If Conexion.Eventos_P.ExistenEventos(TipoEvento, "ActualizaPesos") Then
                            Dim dt As DataTable
                            dt = _DB.DataTable("SELECT * FROM " & Tabla & " WHERE " & idSQL, Nothing, "Table", False)
                            If Not dt Is Nothing Then
                                Dim dr = dt.Rows(0)
                                Conexion.Eventos_P.EjecutarEvento(TipoEvento, "ActualizaPesos", dr)
                            End If
                        End If
                    Catch ex As Exception
                        ' Errors after the weight update are only displayed, and True is still
                        ' returned because the gross weight was already written.
                        SW.Util.MostrarError(ex, "")

                    End Try
                    Return True
                End If
                Return False
            End Function
        End Class
        Partial Public Class __ElementosProcesados
            ''' <summary>
            ''' Core instance set by the constructor; every database call in this class goes through
            ''' its dbE connection.
            ''' </summary>
            Private _core As __Core
            Public Sub New(ByVal core_ As __Core)
                _core = core_
            End Sub
            ''' <summary>
            ''' Joins the column names of dbo.ELEM_PROC from the data dictionary into a comma list,
            ''' skipping ID in any letter case. A table with ID, A and B gives "A,B". Any error is
            ''' shown and yields "".
            ''' </summary>
            Public Function CamposElementosProcesados() As String
                Dim cads As String
                Dim dicElemProc As SL.__Diccionario.DiccTabla
                Dim campos As String
                Try
                    campos = ""
                    dicElemProc = _core.dbE.Diccionario.DimeTabla("dbo.ELEM_PROC")
                    For Each campo As SL.__Diccionario.DiccTabla.DiccCampo In dicElemProc.Campos
                        If campo.Campo.ToUpper = "ID" Then
                            Continue For
                        End If
                        If campos <> "" Then
                            campos = campos & ","
                        End If
                        campos = campos & campo.Campo
                    Next
                    cads = campos
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    cads = ""
                End Try
                Return cads
            End Function
            ''' <summary>
            ''' Copies the processed data of IdOrigen onto IdDestino. Each source value is converted
            ''' to an SQL literal according to the column's dictionary type, and the arrays are
            ''' handed to GrabarDatosProcesados. Returns True also when there are no columns or no
            ''' source row; False only when an exception is raised.
            ''' </summary>
            Public Function ClonarElementosProcesados(ByVal IdOrigen As String, ByVal IdDestino As String) As Boolean
                Try
                    Dim campos As String
                    campos = CamposElementosProcesados()
                    If campos <> "" Then
                        Dim camposAr = campos.Split(","c)
                        Dim dr As DataRow
                        dr = _core.dbE.DimeDataRow("SELECT " & campos & " FROM ELEM_PROC WHERE ID=" & StrExtensiones.Extensiones.SQL_EntreComillas(IdOrigen, "'"))
                        If Not dr Is Nothing Then
                            'Grabacion datos procesados
                            Dim tt As Datos.TiposBasicos
                            ' valores is sized like camposAr, and the SELECT lists the columns in
                            ' the same order, so index j matches both dr(j) and camposAr(j).
                            Dim valores(camposAr.GetUpperBound(0)) As String
                            For j = 0 To camposAr.GetUpperBound(0)
                                _core.dbE.Info.DimeDataType("ELEM_PROC", camposAr(j), tt, 0, Nothing, "", 0, 0, False, False, False, False)
                                ' Dates become an A_Fecha literal, and anything that is not a
                                ' valid date becomes the literal NULL.
                                If tt = Datos.TiposBasicos.Fecha Then
                                    If IsDate(dr(j)) Then
                                        valores(j) = _core.dbE.SQL.A_Fecha(CDate(dr(j)), False)
                                    Else
                                        valores(j) = "NULL"
                                    End If
                                ElseIf tt = Datos.TiposBasicos.Logico Then
                                    Dim b As Integer = 0
                                    ' Negating and taking the absolute value gives 1 for true
                                    ' whichever sign the converted value carries (VB's True is
                                    ' -1), and 0 for false.
                                    b = Math.Abs(-(_core.dbE.A_Boolean(dr(j).ToString)))
                                    valores(j) = b.ToString
                                ElseIf tt = Datos.TiposBasicos.LogicoII Then
                                    Dim b As Integer = 0
                                    b = Math.Abs(-(_core.dbE.A_Boolean(dr(j).ToString)))
                                    valores(j) = b.ToString
                                ElseIf tt = Datos.TiposBasicos.Texto Then
                                    ' Text literals get the N prefix for Unicode, so 'abc' becomes
                                    ' N'abc'. When PonComillas returns NULL it is left bare.
                                    valores(j) = _core.dbE.SQL.PonComillas(dr(j).ToString)
                                    If valores(j) = "NULL" Then
                                        'Nada
                                    Else
                                        valores(j) = "N" & valores(j)
                                    End If
                                Else
                                    ' Every other type is passed as a quoted string literal built
                                    ' from the value's text.
                                    valores(j) = _core.dbE.SQL.PonComillas(dr(j).ToString)
                                End If

                            Next j
                            GrabarDatosProcesados(IdDestino, camposAr, valores)
                        End If

                    End If

                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function
        End Class
    End Class
End Class
