' Turns a label template into printable text for one production element by replacing `{...}`
' placeholders with values from the element's row, and computes and stores expiry dates for those
' rows. ReemplazarValoresEtiqueta first rewrites shorthand tags into `{Id:...}` form and passes
' the template to the labelling utilities, which supply the element row `drEAfter`. Every later
' group of placeholders (short code, weights, detail, article, price, dates, traceability) is read
' from that row. When dates are missing or must be recalculated, it calls the CalcularFechas
' overloads, which write FECHA_CAD, FechaCadCong, Estado and possibly FECHA_PREF back to the
' table; it then re-reads the row, so the date placeholders show the stored values.
Imports System.Data.SqlTypes
Imports SW
Imports System.Security.Cryptography
Imports SL
Imports DevExpress.XtraEditors
Imports StrTextExtractor
Imports DrameZa
Imports DorraLor
Imports NorsaNia
Imports StrSincro
Imports StrExtensiones
Imports System.Data.SqlClient

Partial Public Class __Core

    Partial Public Class __Empresa


        Partial Public Class __ProduccionElementos : Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Returns the filled label, or an empty string when a grouping label's fresh/frozen
            ''' type contradicts the element state, or when any exception occurs. When
            ''' `esAgrupacion` is True, the short code is shared by every row with the same pallet
            ''' code. When it is False, it belongs only to row `id`.
            ''' </summary>
            Public Function ReemplazarValoresEtiqueta(id As String, formatoEti As String, Optional esAgrupacion As Boolean = False, Optional tablaAlternativa As String = "") As String
                Try
                    ' An empty `tablaAlternativa` falls back to this class's table. That table is
                    ' then used for the ID lookup, the short-code UPDATEs and the date
                    ' recalculation.
                    If tablaAlternativa = "" Then tablaAlternativa = Me.Tabla
                    'Sustituir Variables
                    formatoEti = formatoEti.Replace("{ORD}", "{Id:ORDEN}")
                    ' The order of these replacements matters: `{TERCERO}` becomes `{PROVEEDOR}`
                    ' here, and only later becomes `{Id:Proveedor}`. Moving the `{PROVEEDOR}` line
                    ' above this one would leave `{TERCERO}` labels unresolved. Tags such as
                    ' `{LOTE}` and `{LOTE2}` do not collide, because the closing brace is part of
                    ' the match.
                    formatoEti = formatoEti.Replace("{CLASIF}", "{Id:CLASIFICACION}")
                    formatoEti = formatoEti.Replace("{TERCERO}", "{PROVEEDOR}")
                    formatoEti = formatoEti.Replace("{SSCC}", "{Id:COD_PALET}")
                    formatoEti = formatoEti.Replace("{IdContainer}", "{Id:IdContainer}")
                    formatoEti = formatoEti.Replace("{Origen}", "{Id:Origen}")
                    formatoEti = formatoEti.Replace("{Destino}", "{Id:Destino}")
                    formatoEti = formatoEti.Replace("{LOTE}", "{Id:Lote}")
                    formatoEti = formatoEti.Replace("{LOTE2}", "{Id:Lote2}")
                    formatoEti = formatoEti.Replace("{LoteOrigen}", "{Id:LoteOrigen}")
                    formatoEti = formatoEti.Replace("{Lote2Origen}", "{Id:Lote2Origen}")
                    formatoEti = formatoEti.Replace("{LoteDestino}", "{Id:LoteDestino}")
                    formatoEti = formatoEti.Replace("{Lote2Destino}", "{Id:Lote2Destino}")
                    formatoEti = formatoEti.Replace("{MARCA}", "{Id:Marca}")
                    formatoEti = formatoEti.Replace("{Marca}", "{Id:Marca}")
                    formatoEti = formatoEti.Replace("{PartidaT}", "{Id:PartidaT}")
                    formatoEti = formatoEti.Replace("{PARTIDA}", "{Id:Partida}")
                    formatoEti = formatoEti.Replace("{Contador}", "{Id:Contador}")
                    formatoEti = formatoEti.Replace("{TotalContador}", "{Id:TotalContador}")
                    formatoEti = formatoEti.Replace("{CROTAL}", "{Id:Crotal}")
                    formatoEti = formatoEti.Replace("{Crotal}", "{Id:Crotal}")
                    formatoEti = formatoEti.Replace("{CrotalPropio}", "{Id:Crotal_Propio}")
                    formatoEti = formatoEti.Replace("{CentroCosteOri}", "{Id:CentroCosteOri}")
                    formatoEti = formatoEti.Replace("{CentroCosteOrigen}", "{Id:CentroCosteOri}")
                    formatoEti = formatoEti.Replace("{CentroCosteDes}", "{Id:CentroCosteDes}")
                    formatoEti = formatoEti.Replace("{CentroCosteDestino}", "{Id:CentroCosteDes}")
                    formatoEti = formatoEti.Replace("{TerceroInterno}", "{Id:Tercero_Interno}")
                    formatoEti = formatoEti.Replace("{CONT_ET}", "{Id:Cont_ET}")
                    formatoEti = formatoEti.Replace("{PROVEEDOR}", "{Id:Proveedor}")
                    formatoEti = formatoEti.Replace("{CodProveedor}", "{Id:Proveedor}")
                    formatoEti = formatoEti.Replace("{CodPedidoCompra}", "{Id:CodPedidoCompra}")

                    'Canales Import
                    Dim drEAfter As DataRow = Nothing
                    ' `drEAfter` starts as Nothing. Every later read of a field is guarded by a
                    ' Nothing check, so without a row each value falls back to an empty string or
                    ' zero.
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesId(formatoEti, id, tablaAlternativa, drEAfter, "")

                    'B)CORTOS
                    formatoEti = formatoEti.Replace("{CodCorto}", "{IdCorto}")
                    ' `{CodCorto}` and `{CODALMACEN}` are aliases normalised to `{IdCorto}`, so
                    ' one block handles all three.
                    formatoEti = formatoEti.Replace("{CODALMACEN}", "{IdCorto}")
                    If InStr(formatoEti, "{IdCorto}") > 0 Then
                        Dim idCorto As String = ""
                        If Not drEAfter Is Nothing Then idCorto = drEAfter("COD_CORTO").ToString
                        ' A new short code is drawn from the "XX" counter for every grouping
                        ' label, or when the row has none. Otherwise the row's existing COD_CORTO
                        ' is reused, so reprints keep the same code.
                        If esAgrupacion Or idCorto = "" Then
                            idCorto = Me._core.Empresa.Contadores.DimeContadorAlfa("XX")
                            ' The new code is only saved when both it and `id` are non-empty. An
                            ' unsaved code is still printed.
                            If idCorto <> "" And id <> "" Then
                                'ActualizarElementos
                                If esAgrupacion Then
                                    Dim codPalet As String = ""
                                    If Not drEAfter Is Nothing Then codPalet = drEAfter("COD_PALET").ToString
                                    Dim cadPalet As String = codPalet
                                    ' For groupings, every row sharing the pallet code gets the
                                    ' same short code. If the row has no COD_PALET, nothing is
                                    ' written, but the new code is still printed.
                                    If codPalet <> "" Then
                                        _core.dbE.EjecutarSql("UPDATE " & tablaAlternativa & " SET COD_CORTO=" & _core.dbE.SQL.PonComillas(idCorto) & " WHERE COD_PALET=" & _core.dbE.SQL.PonComillas(cadPalet), False)
                                        Me._core.Utilidades.Etiquetado.ReemplazarVariablesId("", ".", "", Nothing, "")
                                    End If
                                Else
                                    ' For a single element, only the row whose ID is `id` is
                                    ' updated.
                                    _core.dbE.EjecutarSql("UPDATE " & tablaAlternativa & " SET COD_CORTO=" & _core.dbE.SQL.PonComillas(idCorto) & " WHERE ID=" & _core.dbE.SQL.PonComillas(id), False)
                                    Me._core.Utilidades.Etiquetado.ReemplazarVariablesId("", ".", "", Nothing, "")
                                End If

                            End If
                        End If
                        formatoEti = formatoEti.Replace("{IdCorto}", idCorto)
                    End If

                    'PESOS
                    Dim UD As String = ""
                    Dim cantidad As Double
                    Dim tara As Double
                    Dim pesoNeto As Double
                    Dim taraOri As Double
                    Dim taraDes As Double
                    Dim netoOri As Double
                    Dim NetoDes As Double
                    Dim numBultos As Double
                    ' With no row, every weight stays 0 and UD stays empty. Example: PESO_BRUTO
                    ' 12.5 and TARA 0.5 give pesoNeto 12, while the origin/destination nets are
                    ' read directly rather than derived.
                    If Not drEAfter Is Nothing Then
                        cantidad = Extensiones.A_Double_O(drEAfter("CantidadOrigen"))
                        UD = drEAfter("UD").ToString
                        tara = Extensiones.A_Double_O(drEAfter("TARA"))
                        pesoNeto = Extensiones.A_Double_O(drEAfter("PESO_BRUTO")) - tara
                        taraOri = Extensiones.A_Double_O(drEAfter("TaraOrigen"))
                        taraDes = Extensiones.A_Double_O(drEAfter("TaraDestino"))
                        netoOri = Extensiones.A_Double_O(drEAfter("NetoOrigen"))
                        NetoDes = Extensiones.A_Double_O(drEAfter("NetoDestino"))
                        numBultos = Extensiones.A_Double_O(drEAfter("NUM_BULTOS"))
                    End If
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesPeso(formatoEti, cantidad, UD, pesoNeto, tara, numBultos, netoOri, taraOri, NetoDes, taraDes)

                    'Detalle
                    If InStr(formatoEti, "Detalle}") > 0 Then
                        Dim origenDetalle As String = ""
                        If Not drEAfter Is Nothing Then origenDetalle = drEAfter("OrigenDetalle").ToString
                        ' The "PE-" prefix is stripped only when the value is longer than three
                        ' characters. For example, "PE-123" becomes "123", but "PE-" alone is
                        ' printed as is.
                        If Len(origenDetalle) > 3 Then
                            If origenDetalle.Substring(0, 3) = "PE-" Then origenDetalle = origenDetalle.Substring(3)
                        End If
                        formatoEti = formatoEti.Replace("{OrigenDetalle}", origenDetalle)

                        Dim destinoDetalle As String = ""
                        If Not drEAfter Is Nothing Then destinoDetalle = drEAfter("DestinoDetalle").ToString
                        If Len(destinoDetalle) > 3 Then
                            If destinoDetalle.Substring(0, 3) = "PE-" Then destinoDetalle = destinoDetalle.Substring(3)
                        End If
                        formatoEti = formatoEti.Replace("{DestinoDetalle}", destinoDetalle)
                    End If

                    'ARTICULO
                    Dim codArticulo As String = ""
                    Dim codArticuloCaja As String = ""
                    Dim codArticuloPalet As String = ""
                    If Not drEAfter Is Nothing Then
                        codArticulo = drEAfter("COD_ARTICULO").ToString
                        codArticuloCaja = drEAfter("CodArticuloCaja").ToString
                        codArticuloPalet = drEAfter("CodArticuloPalet").ToString
                    End If
                    ' Box and pallet article placeholders fall back to the element's own
                    ' COD_ARTICULO when their specific columns are empty.
                    If codArticuloCaja = "" Then codArticuloCaja = codArticulo
                    If codArticuloPalet = "" Then codArticuloPalet = codArticulo
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(formatoEti, codArticuloCaja, "ArticuloCaja")
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(formatoEti, codArticuloPalet, "ArticuloPalet")

                    Dim PrecioCompra As Double
                    If Not drEAfter Is Nothing Then PrecioCompra = Extensiones.A_Double_O(drEAfter("PRECIO_COMPRA"))
                    ' Without a row, the purchase price is formatted as 0.
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariableNumero(formatoEti, "PrecioCompra", PrecioCompra, "")


                    Dim esCongelado As Boolean
                    ' The label type is inferred from which date tag the template contains. If it
                    ' has FFRESCO, the label is fresh even when FCONG is also present. If it has
                    ' FCONG alone, the label is frozen. If it has neither, it is fresh.
                    If InStr(formatoEti, "FFRESCO") > 0 Then esCongelado = False Else If InStr(formatoEti, "FCONG") > 0 Then esCongelado = True Else esCongelado = False
                    'FECHAS

                    Dim estadoElem As String = ""
                    Dim origen As String = ""
                    Dim fechaCad As String = ""
                    Dim fPref As String = ""
                    If Not drEAfter Is Nothing Then origen = drEAfter("Origen").ToString
                    If Not drEAfter Is Nothing Then estadoElem = drEAfter("Estado").ToString

                    If Not drEAfter Is Nothing Then
                        If IsDate(drEAfter("FECHA_CAD")) Then fechaCad = Format(CDate(drEAfter("FECHA_CAD")), "d")
                        If IsDate(drEAfter("FECHA_PREF")) Then fPref = Format(CDate(drEAfter("FECHA_PREF")), "d")
                    End If
                    ' For received goods that already have an expiry date, the preferred date is
                    ' derived from the article's shelf-life figures rather than recalculated.
                    ' Example: CADA_FIC 10 and CONF_ART 3 put fPref 7 days after FECHA_CAD. The
                    ' calculation is skipped if either figure is 0 or DimeCaducidades returns
                    ' False.
                    If origen = "Recepcion" And fechaCad <> "" Then
                        Dim proveedor As String = ""
                        If Not drEAfter Is Nothing Then proveedor = drEAfter("PROVEEDOR").ToString
                        Dim CADA_FIC As Integer
                        Dim CADI_FIC As Integer
                        Dim CONF_ART As Integer
                        If _core.Empresa.Articulos.DimeCaducidades(codArticulo, proveedor, CADA_FIC, CADI_FIC, CONF_ART) Then
                            If CONF_ART <> 0 And CADA_FIC <> 0 Then
                                fPref = Format(DateAdd(DateInterval.Day, CADA_FIC - CONF_ART, CDate(fechaCad)), "d")
                            End If
                        End If
                    Else
                        'Si te han pedido actualizar las fechas
                        If fechaCad = "" Or fPref = "" Or Extensiones.A_Integer(Me._core.ParametroConfiguracion("EtiRecalcularFechas")) <> 0 Then
                            'Si tiene Id , la calculo
                            If esAgrupacion Then
                                ' Grouping labels must match the weighings' state. State "F" with
                                ' a frozen label, or "C" with a fresh label, shows a warning and
                                ' aborts with an empty result. Any other state passes.
                                Select Case UCase(estadoElem)
                                    Case "F"
                                        If esCongelado Then
                                            Me._core.Utilidades.W_Ko("LA ETIQUETA DE AGRUPACION ES DE CONGELADO Y LAS PESADAS DE FRESCO", 0, False)
                                            Return ""
                                        End If
                                    Case "C"
                                        If esCongelado = False Then
                                            Me._core.Utilidades.W_Ko("LA ETIQUETA DE AGRUPACION ES DE FRESCO Y LAS PESADAS DE CONGELADO", 0, False)
                                            Return ""
                                        End If
                                End Select
                            End If
                            ' Grouping labels never recalculate here. For single elements, a
                            ' successful CalcularFechas writes the new dates to the table, and the
                            ' row is reloaded so the replacements below see them. If no row
                            ' exists, CalcularFechas returns False and the old `drEAfter` is kept.
                            If Not esAgrupacion AndAlso Me.CalcularFechas(drEAfter, esCongelado, tablaAlternativa) Then
                                Dim drFechas As DataRow = Me.DimeDatarow(id, "*", tablaAlternativa)
                                If Not drFechas Is Nothing Then drEAfter = drFechas
                            End If
                        End If
                    End If
                    ' FCADUCIDAD and FFRESCO both come from FECHA_CAD, FCONG from FechaCadCong,
                    ' and FPREFERENTE and FPREF from FECHA_PREF.
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, drEAfter, "FECHA_CAD", "FCADUCIDAD", False)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, drEAfter, "FECHA_CAD", "FFRESCO", False)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, drEAfter, "FechaCadCong", "FCONG", False)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, drEAfter, "FECHA_PREF", "FPREFERENTE", False)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, drEAfter, "FECHA_PREF", "FPREF", False)

                    'TRAZABILIDAD
                    Dim paisOri As String = ""
                    Dim paisCri As String = ""
                    Dim paisSac As String = ""
                    Dim paisDespiece As String = ""
                    Dim nrsMat As String = ""
                    Dim nrsDes As String = ""
                    If Not drEAfter Is Nothing Then paisOri = drEAfter("PAIS_ORIGEN").ToString
                    If Not drEAfter Is Nothing Then paisCri = drEAfter("PAIS_CRIANZA").ToString
                    If Not drEAfter Is Nothing Then paisSac = drEAfter("PAIS_SACRIFICIO").ToString
                    If Not drEAfter Is Nothing Then paisDespiece = drEAfter("PAIS_DESPIECE").ToString
                    If Not drEAfter Is Nothing Then nrsMat = drEAfter("NRS_MATADERO").ToString
                    If Not drEAfter Is Nothing Then nrsDes = drEAfter("NRS_DESPIECE").ToString

                    Dim parte As String = ""
                    If Not drEAfter Is Nothing Then parte = drEAfter("ParteOrigen").ToString
                    ' Values from the origin part in TB_PARTES fill only fields that are empty on
                    ' the element. The `aCampos` indexes follow the SELECT column order, so
                    ' PAIS_MATANZA fills the slaughter country. NRS_DESPIECE has no fallback
                    ' because it is not selected.
                    If parte <> "" Then
                        Dim sql As String = "SELECT PAIS_ORIGEN,PAIS_CRIANZA,PAIS_MATANZA,PAIS_DESPIECE,NRS_MATADERO FROM TB_PARTES WHERE PARTE=" & _core.dbE.SQL.PonComillas(parte)
                        Dim aCampos() As Object = _core.dbE.DimeValorCampos(sql)
                        If Not aCampos Is Nothing Then
                            If paisOri = "" Then paisOri = aCampos(0).ToString
                            If paisCri = "" Then paisCri = aCampos(1).ToString
                            If paisSac = "" Then paisSac = aCampos(2).ToString
                            If paisDespiece = "" Then paisDespiece = aCampos(3).ToString
                            If nrsMat = "" Then nrsMat = aCampos(4).ToString
                        End If
                    End If
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablePais(formatoEti, parte, "PAIS_ORI", paisOri)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablePais(formatoEti, parte, "PAIS_CRI", paisCri)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablePais(formatoEti, parte, "PAIS_MAT", paisSac)
                    formatoEti = Me._core.Utilidades.Etiquetado.ReemplazarVariablePais(formatoEti, parte, "PAIS_DES", paisDespiece)
                    ' Upper- and mixed-case spellings are both replaced. `{NRS_Sala}` shares the
                    ' cutting plant's registration number.
                    formatoEti = formatoEti.Replace("{NRS_MAT}", nrsMat)
                    formatoEti = formatoEti.Replace("{NRS_Mat}", nrsMat)
                    formatoEti = formatoEti.Replace("{NRS_DES}", nrsDes)
                    formatoEti = formatoEti.Replace("{NRS_Des}", nrsDes)
                    formatoEti = formatoEti.Replace("{NRS_Sala}", nrsDes)

                    ' `{NRS_Del}` takes the health registration number of the company and
                    ' delegation currently set in the system, not of the element.
                    If InStr(formatoEti, "{NRS_Del}") > 0 Then
                        Dim sql As String = "SELECT N_REG_SANITARIO FROM TB_DELEGACIONES WHERE EMPRESA=" & _core.dbE.SQL.PonComillas(Me._core.Sistema.Empresa.Codigo) & _
                            " AND DELEGACION=" & _core.dbE.SQL.PonComillas(Me._core.Sistema.Empresa.Delegacion)
                        Dim idTmp As String = _core.dbE.DimeValorCampo(sql)
                        formatoEti = formatoEti.Replace("{NRS_Del}", idTmp)
                    End If


                    Return formatoEti

                Catch ex As Exception
                    ' Any exception is shown to the user, and an empty string is returned, the
                    ' same result as an aborted grouping label.
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Reads the article, client, state and production date for `Id`, computes the expiry
            ''' dates and writes FECHA_CAD and FechaCadCong into `tablaDatos`. Returns True only
            ''' when the UPDATE reports a non-zero result. Missing fields, a failed calculation or
            ''' an exception all return False.
            ''' </summary>
            Function CalcularFechaCaducidad(Id As String, Optional tablaDatos As String = "ELEM_RECEPCION") As Boolean

                Try
                    Dim aCampos() As Object = ValorCampos(Id, "COD_ARTICULO,COD_CLIENTE,ESTADO,FECHA_PROD", False)
                    If aCampos Is Nothing Then Return False
                    Dim codArticulo As String = aCampos(0).ToString
                    Dim codCliente As String = aCampos(1).ToString
                    Dim estado As String = aCampos(2).ToString
                    Dim esCongelado As Boolean = False
                    ' Only state "C" counts as frozen; any other value, including empty, is
                    ' treated as fresh.
                    If estado = "C" Then esCongelado = True

                    Dim Despiece As DateTime
                    ' Without a valid FECHA_PROD, the current date and time is used as the cutting
                    ' date.
                    If IsDate(aCampos(3)) Then Despiece = CDate(aCampos(3)) Else Despiece = Now
                    Dim fechaCad As DateTime = Now
                    Dim fechaCadFresco As DateTime
                    Dim fechaCadCong As DateTime

                    If CalcularFechas(codArticulo, codCliente, esCongelado, Despiece, fechaCad, fechaCadFresco, fechaCadCong) = False Then Return False

                    Dim sql As String = "UPDATE " & tablaDatos & " SET"
                    sql &= " FECHA_CAD=" & _DB.SQL.A_Fecha(fechaCad, False)
                    sql &= ",FechaCadCong=" & _DB.SQL.A_Fecha(fechaCadCong, False)
                    sql &= " WHERE ID=" & _DB.SQL.PonComillas(Id)
                    If _DB.EjecutarSql(sql, False) <> 0 Then Return True
                    Return False
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Gets the fresh expiry date from the article data; the same call fills the frozen
            ''' (FCC) and preferred (FCP) dates through ByRef. RespFechaCaducidad receives FCC when
            ''' frozen, otherwise FCF. Returns True unless an exception is raised.
            ''' </summary>
            Function CalcularFechas(CodigoArticulo As String, CodigoTercero As String, EsCongelado As Boolean, FechaDespiece As DateTime, _
                                     ByRef RespFechaCaducidad As DateTime, Optional ByRef FCF As DateTime = Nothing, Optional ByRef FCC As DateTime = Nothing,
                                    Optional ByRef FCP As DateTime = Nothing) As Boolean
                Try


                    FCF = _core.Empresa.Articulos.DimeFechaCaducidadFresco(CodigoArticulo, FechaDespiece, CodigoTercero, FCC, FCP)
                    If EsCongelado Then RespFechaCaducidad = FCC Else RespFechaCaducidad = FCF

                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Loads the row for `id` from this class's own source when `tablaDatos` is empty or is
            ''' this class's table, otherwise by querying `tablaDatos` directly. It then delegates
            ''' to the DataRow overload, which returns False for a missing row.
            ''' </summary>
            Function CalcularFechas(id As String, EsCongelado As Boolean, tablaDatos As String) As Boolean
                Dim dr As DataRow = Nothing
                If Me.Tabla = tablaDatos OrElse tablaDatos = "" Then
                    dr = Me.DataRow(id)
                Else
                    dr = _DB.DimeDataRow("SELECT * FROM " & tablaDatos & " WHERE ID=" & _DB.SQL.PonComillas(id))
                End If
                Return CalcularFechas(dr, EsCongelado, tablaDatos)
            End Function

            ''' <summary>
            ''' Recomputes and stores a row's dates. It returns True without writing when the table
            ''' is ELEMPROC or the row has no Id, True after a successful UPDATE, and False on a
            ''' missing row, a failed UPDATE or an exception.
            ''' </summary>
            Function CalcularFechas(dr As DataRow, EsCongelado As Boolean, tablaDatos As String) As Boolean
                Try
                    If dr Is Nothing Then Return False
                    Dim fechaProd As String = ""
                    If IsDate(dr("FECHA_PROD")) Then fechaProd = Format(CDate(dr("FECHA_PROD")), "d")
                    Dim fechaOrigen As DateTime
                    ' Without FECHA_PROD, FechaOrigen is the base date. If that is not a date
                    ' either, CDate throws, and the catch returns False.
                    If fechaProd = "" Then fechaOrigen = CDate(dr("FechaOrigen")) : fechaProd = Format(fechaOrigen, "d")

                    'ElemProc no calculo mas
                    If tablaDatos.ToUpper = "ELEMPROC" Then Return True

                    'Terceno Interno
                    Dim codCliente As String = dr("Tercero_Interno").ToString
                    ' The client used for the shelf-life lookup is chosen in this order: the
                    ' internal third party, then Cod_Cliente, then the ClienteCalcCaducidad
                    ' configuration value.
                    If codCliente = "" Then codCliente = dr("Cod_Cliente").ToString
                    If codCliente = "" Then codCliente = _core.ParametroConfiguracion("ClienteCalcCaducidad")

                    Dim codArticulo As String = dr("COD_ARTICULO").ToString
                    Dim fechaCad As String = ""
                    If IsDate(dr("FECHA_CAD")) Then fechaCad = Format(CDate(dr("Fecha_CAD")), "d")

                    Dim fechaCadCong As DateTime
                    Dim FCP As DateTime
                    ' One call returns the fresh expiry date and fills the frozen date
                    ' (`fechaCadCong`) and the preferred date (FCP) through ByRef.
                    Dim FCP_FCONG As DateTime = _core.Empresa.Articulos.DimeFechaCaducidadFresco(codArticulo, CDate(fechaProd), codCliente, fechaCadCong, FCP)
                    Dim FPref As String
                    Dim recalcular As Boolean = True
                    ' An existing FECHA_CAD from 1950 onward is kept unless EtiRecalcularFechas is
                    ' non-zero. A missing or earlier date, such as 01/01/1900, is always replaced.
                    If IsDate(fechaCad) Then
                        Dim fFecha As DateTime = CDate(fechaCad)
                        If fFecha.Year >= 1950 Then
                            recalcular = Extensiones.A_Integer(_core.ParametroConfiguracion("EtiRecalcularFechas")) <> 0
                        End If
                    End If

                    'Si no tiebe fecha,se genera y la actualiza
                    If recalcular Then
                        ' A replaced expiry date takes the frozen or fresh value according to
                        ' `EsCongelado`.
                        If EsCongelado Then fechaCad = Format(fechaCadCong, "d") Else fechaCad = Format(FCP_FCONG, "d")
                    End If
                    Dim idRegistro As String = dr("Id").ToString
                    If idRegistro Is Nothing Or idRegistro = "" Then Return True

                    'sOLO ACTUALIZO SI NO ES ELEMPROC
                    If tablaDatos.ToUpper <> "ElemProc".ToUpper Then


                        ' The UPDATE always writes FECHA_CAD, FechaCadCong and Estado, which is
                        ' "C" when frozen and "F" otherwise. This overwrites the stored state with
                        ' the `EsCongelado` argument.
                        Dim sql As String = "UPDATE " & tablaDatos & " SET"
                        sql &= " FECHA_CAD=" & _core.dbE.SQL.A_Fecha(CDate(fechaCad), False)
                        Dim FPPR As String = Format(fechaCadCong, "d")
                        sql &= ",FechaCadCong=" & _core.dbE.SQL.A_Fecha(fechaCadCong, False)
                        If EsCongelado Then sql &= ",Estado='C'" Else sql &= ",Estado='F'"
                        FPref = ""
                        If IsDate(dr("FECHA_PREF")) Then FPref = Format(CDate(dr("FECHA_PREF")), "d")
                        ' FECHA_PREF is written only when the stored value is missing or earlier
                        ' than 1950. A valid preferred date already on the row is left untouched.
                        If Not IsDate(FPref) OrElse CDate(FPref).Year < 1950 Then
                            FPref = Format(FCP, "d")
                            sql &= ",FECHA_PREF=" & _core.dbE.SQL.A_Fecha(FCP, False)
                        Else
                            FPref = ""
                        End If
                        sql &= " WHERE ID=" & idRegistro.SQL_EntreComillas("'")
                        ' A zero result from EjecutarSql is treated as failure; a warning is shown
                        ' and False is returned.
                        If _core.dbE.EjecutarSql(sql, False) <> 0 Then
                            Return True
                        Else
                            _core.Utilidades.W_Ko("Error actualizando fecha de caducidad", 0, False)
                            Return False
                        End If
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Returns the row with the given ID, or whatever DimeDataRow returns when none
            ''' matches. An empty `campos` means all columns, and an empty `tablaElementos` means
            ''' the company's default elements table.
            ''' </summary>
            Function DimeDatarow(id As String, Optional campos As String = "*", Optional tablaElementos As String = "") As DataRow
                If campos = "" Then campos = "*"
                If tablaElementos = "" Then tablaElementos = _core.Empresa.TablaElementos(False)
                Dim sql As String = "SELECT " & campos & " FROM " & tablaElementos & " WHERE ID=" & _core.dbE.SQL.PonComillas(id)
                Return _core.dbE.DimeDataRow(sql)
            End Function
            ''' <summary>
            ''' Uses this class's own value lookup for its table or an empty `tabla_`. Any other
            ''' table is queried directly for COD_ARTICULO.
            ''' </summary>
            Function DimeCodArticulo(id As String, Optional tabla_ As String = "") As String
                If tabla_ = "" OrElse tabla_ = Me.Tabla Then
                    Return Me.ValorCampo_s(id, "COD_ARTICULO", False)
                Else
                    Return _DB.DimeValorCampo("SELECT COD_ARTICULO FROM " & tabla_ & " WHERE ID=" & id.SQL_EntreComillas("'"))
                End If
            End Function


        End Class

    End Class
End Class
