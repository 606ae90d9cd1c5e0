' Creates the header record of a purchase or sales invoice and returns its composite code, or an
' empty string when any check fails, the user stops, or the insert fails. The single shared
' function validates the date and the third party. It then gathers third-party and centre data,
' resolves currency, VAT regime, series, payment due date and document number, and builds one
' INSERT. Many ByRef parameters are rewritten along the way, so callers get back the values
' actually stored. Optional progress text goes to a Label, which is cleared when the function
' ends.
Imports StrExtensiones.Extensiones
Imports CalriRia

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Fra

#Region "Facturas"

        ''' <summary>
        ''' On success the return value is the new COD_FACTURA; every failure path shows a message
        ''' box and returns "". ByRef arguments such as Tercero, Serie, NumeroFra,
        ''' RegIvaPredefinido, RespTipoIrpf, Simplificada, CambioEur and RespPorcRappel may come
        ''' back changed.
        ''' </summary>
        Public Shared Function GrabarCabecera(ByVal EsCompra As Boolean, ByRef TipoDoc As String, _
                                              ByRef Fecha As Date, ByVal Delegacion As String, _
                                              ByRef Serie As String, ByVal Tercero As String, ByRef Centro As String, _
                                              ByRef TipoTercero As String, ByRef Moneda As String, _
                                              ByRef CambioEur As Double, _
                                              ByRef PonerDireccionCentro As Boolean, _
                                              ByRef Origen As String, _
                                              Optional ByRef NumeroFra As String = "", _
                                              Optional ByRef RegIvaPredefinido As String = "", _
                                              Optional ByRef Observacion As String = "", _
                                              Optional ByRef RespPorcRappel As Double = 0, _
                                              Optional ByRef CodPostalCliGen As String = "", _
                                              Optional ByRef EsRectificativa As Boolean = False, _
                                              Optional ByRef Rectifica As String = "", _
                                              Optional ByVal RefTercero As String = "", _
                                              Optional ByVal FechaTercero As String = "", _
                                              Optional ByRef LInfo As Label = Nothing, _
                                              Optional ByRef RespTipoIrpf As Double = 0, _
                                              Optional ByVal ForzarIrpf As Boolean = False, _
                                              Optional ByRef Simplificada As Boolean = False, _
                                              Optional ByVal TipoFra As String = "", _
                                              Optional ByVal bloquearCartera As Boolean = False) As String


            'Nueva función que trata de simplificar la función de generación de la factura.

            Dim DiaVto1, DiaVto2, DiaVto3 As Integer
            ' PorcRappel feeds P_DESC2 and RespPorcRappel. p_Irpf is filled by DimeDatosTercero.
            Dim PorcRappel, p_Irpf As Double
            ' Declared outside the Try so the Catch block can show the last statement that was
            ' built.
            Dim SQL As String = ""

            Try
                Dim NumeroDoc As String = ""
                Dim Codigo As String

                Dim Periodo As String
                Dim Fechavto As Date
                Dim Nc_Tercero As String = ""
                Dim FormaPago As String = ""
                Dim MedioPago As String = ""
                Dim FechaVTOPrev As String = ""
                Dim Ejercicio As String
                Dim Agencia As String = ""
                Dim Representante As String = ""
                Dim RazonSocial As String = ""
                Dim NombreCentro As String = ""
                Dim Nif As String = ""
                Dim Divisa As String = ""
                Dim DivisaCentro As String = ""
                Dim RegIva As String
                Dim Agente As String = ""
                Dim FormaPagoPrev As String = ""
                Dim NC_Centro As String = ""
                Dim NC_Seccion As String = ""
                Dim TablaAct As String = ""
                Dim FechaCrea As Date

                ' The date check runs first, so nothing is looked up or prompted for when the
                ' invoice date is rejected.
                If Not ST.Core.Empresa.Docs.ComprobarFecha(Fecha, "FECHA DE FACTURA") Then Return ""

                If EsCompra Then
                    ' For purchases, a non-empty PRO_FACTURA value replaces the supplier code.
                    ' Every later lookup and the stored COD_TERCERO use that replacement, and the
                    ' caller also receives it.
                    Dim tercerofra As String = Datos.Terceros.DimeDato(Tercero, "PRO_FACTURA")
                    If tercerofra <> "" Then Tercero = tercerofra

                    PorcRappel = 0

                    TablaAct = TablaFraCCab
                    ' Duplicate guard for purchases: the same supplier, the same supplier
                    ' reference and the same calendar year of Fecha count as an existing invoice.
                    SQL = "SELECT COD_FACTURA FROM " & TablaAct & " WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(Tercero) & " AND REF_TERCERO=" & Sesion.Db.SQL.PonComillas(RefTercero) & " AND YEAR(FECHA)=" & Format(Fecha, "yyyy")
                    Dim CodigoExt As String = Sesion.Db.DimeValorCampo(SQL)
                    If CodigoExt <> "" Then
                        If MsgBox("La factura ya existía" & vbCrLf & CodigoExt & vbCrLf & _
                               "¿Desea editarla?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then PantallaEditar(Nothing, True, CodigoExt)

                        ' Whether or not the user chooses to edit the existing invoice, no new
                        ' header is created.
                        Return ""
                    End If

                Else
                    TablaAct = TablaFraVCab
                    ' This zero is provisional. When the tercero/centre row is found further down,
                    ' PorcRappel is overwritten from PORC_RAPPEL.
                    If ST.Core.ParametroConfiguracion("RappelEnFrav").A_Integer = 0 Then
                        PorcRappel = 0
                    End If
                End If

                If Delegacion = "" Then Delegacion = ST.Core.Sistema.Empresa.Delegacion
                ' Sets a flag that is shared outside this method; it is never cleared here.
                If Not bCargarPedMarcado Then bCargarPedMarcado = True

                Dim Arg0 As String = "0"
                If TipoTercero = "" Then
                    MsgBox("NO SE PUEDE GRABAR. NO SE HA DEFINIDO EL TIPO DE TERCERO")
                    Return ""
                End If

                Dim bInfo As Boolean = False
                If LInfo IsNot Nothing Then
                    bInfo = True
                    LInfo.Text = "Compr.tercero"
                    LInfo.Refresh()
                End If

                ' Centro is passed by reference to the check, so it may be changed before it is
                ' used for centre data and stored in DEL_TERCERO.
                If Not Datos.Terceros.ComprobarTercero(Tercero, TipoTercero, Centro) Then
                    MsgBox("Tercero incorrecto " & Tercero & "-" & TipoTercero & "-" & Centro)
                    Return ""
                End If
                Arg0 = "1"

                ' Periodo holds the four-digit year and Ejercicio the two-digit month. Later
                ' Periodo is written to EJERCICIO, is used in the code, and goes to
                ' DimeNuevoCodigo, while Ejercicio is written to PERIODO.
                Periodo = Format(Fecha, "yyyy")
                Ejercicio = Format(Fecha, "MM")

                'Obtener los datos del tercero'

                'Datos varios tercero
                Dim CodCooperativa As String = ""

                If bInfo Then
                    LInfo.Text = "Datos.tercero"
                    LInfo.Refresh()
                End If
                Dim AlarmaFra As String = ""

                ' Positional ByRef call. The slots used afterwards are RazonSocial, Representante,
                ' FormaPago, Nif, Nc_Tercero, Divisa, p_Irpf, CodCooperativa, AlarmaFra and
                ' Simplificada, so moving any argument changes which value lands where.
                ModFunciones.DimeDatosTercero(EsCompra, Tercero, RazonSocial, "", "", "", Representante, FormaPago, "", "", "", "", "", "", "", Nif, False, Nc_Tercero, "", "", "", "", "", Divisa, "", "", False, p_Irpf, CodCooperativa, "", "", "", "", "", "", "", AlarmaFra, Simplificada)
                ' With ForzarIrpf the caller's rate wins. Otherwise the caller receives the third
                ' party's rate through RespTipoIrpf, and that is the value stored in P_IRPF.
                If ForzarIrpf Then
                    p_Irpf = RespTipoIrpf
                Else
                    RespTipoIrpf = p_Irpf
                End If

                If AlarmaFra <> "" Then MsgBox(AlarmaFra, , "Alarma nueva factura de " & Tercero)

                'Que no haga caso de retención para clientes
                If (Origen = "M" Or Origen = "Q") And Not EsCompra Then
                    p_Irpf = 0
                    RespTipoIrpf = 0
                End If

                ' A non-empty CodCooperativa becomes the stored RAZON_SOCIAL. When it is empty, it
                ' just mirrors the business name.
                If CodCooperativa <> "" Then
                    RazonSocial = CodCooperativa
                Else
                    CodCooperativa = RazonSocial
                End If

                If Centro <> "" Then
                    If bInfo Then
                        LInfo.Text = "Datos.centro"
                        LInfo.Refresh()
                    End If

                    Dim bCentroSimplificado As Boolean
                    ' Centre data can supply a payment method, an agent and a currency that take
                    ' priority over the third party's, and it can force a simplified invoice.
                    NombreCentro = Datos.Terceros.Centros.DimeDatos(Tercero, Centro, TipoTercero, "", "", FormaPagoPrev, Agente, "", "", "", "", "", "", "", DivisaCentro, "", False, "", "", "", "", "", bCentroSimplificado)

                    ' This can only switch Simplificada on. A centre never turns off a simplified
                    ' flag set by the third party.
                    If bCentroSimplificado Then Simplificada = True

                End If

                Arg0 = "2"
                ' Currency precedence: the Moneda argument beats the centre currency, which beats
                ' the third-party currency, which beats the company default. Example: third party
                ' USD, centre empty, Moneda "" gives USD.
                If DivisaCentro <> "" Then
                    Divisa = DivisaCentro
                End If

                If Divisa = "" Then
                    Divisa = ST.Core.Empresa.Moneda
                End If

                If Moneda <> "" Then Divisa = Moneda

                ' When a foreign-currency series is configured and the resolved currency is not
                ' EUR, EURO or blank, the chosen series is replaced. Rectifying invoices use the
                ' ...R parameter and fall back to the plain one.
                Dim SerieMoneda As String = ST.Core.ParametroConfiguracion("FraVSerieMonedaExt")
                If SerieMoneda <> "" Then
                    Dim divisarev As String = Divisa.ToUpper
                    If divisarev = "" OrElse divisarev = "EUR" OrElse divisarev = "EURO" Then
                        'No toco la serie
                    Else
                        'Hay que coger una serie diferente
                        Dim serieext As String = ST.Core.ParametroConfiguracion("FraVSerieMonedaExtR")
                        If serieext = "" Then serieext = SerieMoneda
                        If EsRectificativa Then
                            Serie = serieext
                        Else
                            Serie = SerieMoneda
                        End If
                    End If
                End If

                If Agente <> "" Then
                    Representante = Agente
                End If

                ' An explicit regime skips the lookup. Either way the resolved value is handed
                ' back through RegIvaPredefinido.
                If RegIvaPredefinido <> "" Then
                    RegIva = RegIvaPredefinido
                Else
                    RegIva = ST.Core.Empresa.Terceros.DimeRegIva(EsCompra, Tercero, Centro, TipoTercero)
                End If
                If RegIva = "" Then
                    MsgBox("REGIMEN DE IVA NO DEFINIDA EN TERCERO " & Tercero)
                    Return ""
                End If
                RegIvaPredefinido = RegIva

                If FormaPagoPrev <> "" Then
                    FormaPago = FormaPagoPrev
                End If

                Arg0 = "3"

                'Obtener la dirección y el centro:'
                Dim cCentro As String = ""
                Dim cDireccion As String = ""
                Dim cCodPostal As String = ""
                Dim cPoblacion As String = ""
                Dim cProvincia As String = ""
                Dim cPais As String = ""


                ' The address comes from the centre table when requested, otherwise from the
                ' third-party table. If no row is found, every address field stays blank.
                If PonerDireccionCentro Then
                    If bInfo Then
                        LInfo.Text = "Dir.centro"
                        LInfo.Refresh()
                    End If

                    SQL = "SELECT SIGLA,DIRECCION,CDPOSTAL,POBLACION,PROVINCIA,COD_PAIS,NUMERO " _
                     & "FROM " & ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(Tercero) & " AND COD_CENTRO=" & Sesion.Db.SQL.PonComillas(Centro)
                    Dim Dr As Object() = Sesion.Db.DimeValorCampos(SQL)
                    If Dr IsNot Nothing Then
                        cCentro = Dr(0).ToString
                        ' Street and number are joined with a space and trimmed, so a blank NUMERO
                        ' leaves no trailing space.
                        cDireccion = Trim(Dr(1).ToString & " " & Dr(6).ToString)
                        cCodPostal = Dr(2).ToString
                        cPoblacion = Dr(3).ToString
                        cProvincia = Dr(4).ToString
                        cPais = Dr(5).ToString
                    End If
                Else

                    If bInfo Then
                        LInfo.Text = "Dir.tercero"
                        LInfo.Refresh()
                    End If

                    SQL = "SELECT SIGLA,DIRECCION,CDPOSTAL,POBLACION,PROVINCIA,COD_PAIS,NUMERO " _
                    & "FROM " & ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & Sesion.Db.SQL.PonComillas(Tercero)
                    Dim Dr As Object() = Sesion.Db.DimeValorCampos(SQL)
                    If Dr IsNot Nothing Then
                        cCentro = Dr(0).ToString
                        cDireccion = Trim(Dr(1).ToString & " " & Dr(6).ToString)
                        cCodPostal = Dr(2).ToString
                        cPoblacion = Dr(3).ToString
                        cProvincia = Dr(4).ToString
                        cPais = Dr(5).ToString
                    End If

                End If

                ' A blank postal code falls back to the one supplied by the caller.
                If cCodPostal = "" Then cCodPostal = CodPostalCliGen

                Arg0 = "4"
                'Obtener datos variosd del tercero:'
                If bInfo Then
                    LInfo.Text = "Datos.varios"
                    LInfo.Refresh()
                End If

                Dim Campos As String
                ' The column list is read by position below (0 payment days, 1 rappel, 2 agency,
                ' 3..5 own codes, 6 series). Columns must be appended in this exact order, and
                ' purchase and sale swap only the first and last.
                If EsCompra Then
                    Campos = "DIA_PAGO_PRO"
                Else
                    Campos = "DIA_PAGO"
                End If
                Campos &= ",PORC_RAPPEL,AGENCIA,NUESTRO_CODIGO,NC_CENTRO,NC_SECCION"

                If EsCompra Then
                    Campos &= ",SERIE_FRAC"
                Else
                    Campos &= ",SERIE_FRAV"
                End If
                Dim serieTercero As String = ""

                Dim Dr0() As Object = ST.Core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, Tercero, Centro, "", "", Campos)
                If Dr0 IsNot Nothing Then
                    Dim DiasPago As String = Dr0(0).ToString
                    ' The dash-separated payment days are read into three values. These are then
                    ' sorted ascending by three compare-and-swaps; for example 25, 5, 15 becomes
                    ' 5, 15, 25. Missing values read as 0 and sort first, which is why each
                    ' due-date branch below checks for a value above zero.
                    DiaVto1 = SL.Datos.VCad(DiasPago, "-").A_Integer
                    DiaVto2 = SL.Datos.VCad(DiasPago, "-").A_Integer
                    DiaVto3 = SL.Datos.VCad(DiasPago, "-").A_Integer
                    If DiaVto1 > DiaVto2 Then ModFunciones.Swap(DiaVto1, DiaVto2)
                    If DiaVto1 > DiaVto3 Then ModFunciones.Swap(DiaVto1, DiaVto3)
                    If DiaVto2 > DiaVto3 Then ModFunciones.Swap(DiaVto2, DiaVto3)

                    PorcRappel = Sesion.Db.A_Double(Dr0(1))
                    Agencia = Dr0(2).ToString
                    Nc_Tercero = Dr0(3).ToString
                    NC_Centro = Dr0(4).ToString
                    NC_Seccion = Dr0(5).ToString
                    serieTercero = Dr0(6).ToString

                End If

                ' A rectifying invoice uses the configured rectifying series when there is one.
                ' Otherwise the placeholders "", "{}" and "." are reduced to blank, and the
                ' caller's series or the prompt below has to supply it.
                If EsRectificativa Then
                    Dim serieRectificativa As String = ST.Core.ParametroConfiguracion("FraVSerieRectificat")
                    If serieRectificativa = "" Then
                        If Serie = "" Or Serie = "{}" Or Serie = "." Then Serie = ""
                    Else
                        Serie = serieRectificativa

                    End If
                Else
                    'Sino ha elegido serie 
                    If Serie = "" Or Serie = "{}" Or Serie = "." Then
                        '... la buscamos en el cliente'
                        Serie = ""
                        Serie = serieTercero

                        '... La buscamos a nivel de tipo solicitante
                        If Serie = "" Then
                            Serie = ST.Core.Empresa.TiposTercero.ValorCampo(TipoTercero, "SERIE_FRA").ToString
                        End If

                        '... Si no la hemos encontrado directamente
                        If Serie = "" Then
                            Serie = ST.Core.ParametroConfiguracion("FraVentasSerie")
                            If Serie = "{}" Then Serie = ""
                        End If
                    End If
                End If

                ' This repeats until a non-empty series is typed. Cancelling InputBox returns "",
                ' so the prompt simply reappears.
                While Serie = ""
                    Dim msg As String = "Serie de factura" & vbCrLf & TipoTercero & "-" & Tercero & "-" & Centro

                    If EsRectificativa Then msg &= vbCrLf & "Es rectificativa"
                    Serie = InputBox(msg)
                End While

                Arg0 = "5"

                'Obtener el vencimiento de pago:'
                If FormaPago <> "" Then
                    If bInfo Then
                        LInfo.Text = "F.Pago"
                        LInfo.Refresh()
                    End If

                    ' Sorting by DIAS_VTO descending makes the first returned line the one with
                    ' the longest term. That term sets the single forecast due date, and its
                    ' payment medium is the one stored.
                    SQL = "SELECT MEDIO_PAGO,DIAS_VTO FROM TB_FPAGO_LIN WHERE FORMA_PAGO=" & Sesion.Db.SQL.PonComillas(FormaPago) & " ORDER BY DIAS_VTO DESC"
                    Dim Dr() As Object = Sesion.Db.DimeValorCampos(SQL)
                    If Dr IsNot Nothing Then
                        MedioPago = Dr(0).ToString
                        Dim Dias As Integer = Sesion.Db.A_Integer(Dr(1))

                        ' With this parameter set, the third party's own days replace the days of
                        ' the payment method.
                        If ST.Core.ParametroConfiguracion("TerceroUsarDiasVto").A_Integer <> 0 Then
                            Dias = Datos.Terceros.DimeDiasVto(Tercero)
                        End If

                        Dim FechaFra As Date = Fecha

                        ' A valid supplier invoice date, rather than Fecha, is the base the days
                        ' are counted from.
                        If IsDate(FechaTercero) Then FechaFra = CDate(FechaTercero)

                        Fechavto = DateAdd(DateInterval.Day, Dias, FechaFra)
                        Dim DiaFech As Integer = Format(Fechavto, "dd").A_Integer

                        ' The due date is moved forward to the first payment day that is on or
                        ' after its day of the month, staying in the same month. Example: days 5
                        ' and 20, invoice 10 March plus 30 days gives 9 April, which becomes 20
                        ' April. If it is past every payment day, it moves to the next month on
                        ' the first one: 25 April becomes 5 May.
                        If DiaVto1 > 0 And DiaFech < DiaVto1 Then
                            Fechavto = Fecha_CambiaDia(Fechavto, DiaVto1)
                        ElseIf DiaVto1 > 0 And DiaFech = DiaVto1 Then

                        ElseIf DiaVto2 > 0 And DiaFech < DiaVto2 Then
                            Fechavto = Fecha_CambiaDia(Fechavto, DiaVto2)
                        ElseIf DiaVto2 > 0 And DiaFech = DiaVto2 Then

                        ElseIf DiaVto3 > 0 And DiaFech < DiaVto3 Then
                            Fechavto = Fecha_CambiaDia(Fechavto, DiaVto3)
                        ElseIf DiaVto3 > 0 And DiaFech = DiaVto3 Then

                        Else
                            ' Since the days are sorted ascending and zeros are skipped, this
                            ' picks the earliest configured payment day.
                            If DiaVto1 > 0 Then
                                Fechavto = DateAdd(DateInterval.Month, 1, Fechavto)
                                Fechavto = Fecha_CambiaDia(Fechavto, DiaVto1)
                            ElseIf DiaVto2 > 0 Then
                                Fechavto = DateAdd(DateInterval.Month, 1, Fechavto)
                                Fechavto = Fecha_CambiaDia(Fechavto, DiaVto2)
                            ElseIf DiaVto3 > 0 Then
                                Fechavto = DateAdd(DateInterval.Month, 1, Fechavto)
                                Fechavto = Fecha_CambiaDia(Fechavto, DiaVto3)
                            End If

                        End If

                        ' When the payment method is blank or has no lines, FechaVTOPrev stays ""
                        ' and VENCIMIENTO_PREV is written from that empty value.
                        FechaVTOPrev = Sesion.Db.SQL.A_Fecha(Fechavto)

                    End If
                End If

                Arg0 = "6"
                If bInfo Then
                    LInfo.Text = "Nºfra"
                    LInfo.Refresh()
                End If

                ' A numeric number supplied by the caller is used as is, or is padded to the
                ' configured length using the returned format when it is shorter. The code is then
                ' assembled as Company~Delegation~Year~Series~Number. A non-numeric value is
                ' ignored and a new code is requested instead.
                If NumeroFra <> "" AndAlso IsNumeric(NumeroFra) Then
                    Dim Fmt As String = ""
                    Dim NLong As Integer = DimeLongitudNumero(EsCompra, False, Fmt)
                    If NLong > 0 Then
                        If NumeroFra.Length < NLong Then
                            NumeroFra = Format(CLng(NumeroFra), Fmt)
                        End If
                    End If
                    NumeroDoc = NumeroFra
                    Codigo = ST.Core.Sistema.Empresa.Codigo & "~" & Delegacion & "~" & Periodo & "~" & Serie & "~" & NumeroDoc
                Else
                    ' NumeroDoc is passed along, and the value it holds after this call is what is
                    ' written to NUMERO.
                    Codigo = DimeNuevoCodigo(EsCompra, Delegacion, Periodo, Serie, Fecha, NumeroDoc)
                End If

                ST.Core.Empresa.Terceros.Alarma(Tercero, "ALAR_FRA")

                Arg0 = "7"
                'Obtener la divisa:'
                If bInfo Then
                    LInfo.Text = "Divisa"
                    LInfo.Refresh()
                End If

                ' For euros the rate is fixed at 1 and CambioPTS at 166.386. For another currency
                ' a rate of 0 triggers a lookup, which may also fill CambioEur. A given rate is
                ' multiplied instead: 0.9 gives 149.7474.
                Dim CambioPTS As Double
                If Divisa = ST.Core.MonedaEur Then
                    CambioEur = 1
                    CambioPTS = 166.386
                Else
                    If CambioEur = 0 Then
                        CambioPTS = ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, CambioEur)
                    Else
                        CambioPTS = CambioEur * 166.386
                    End If
                End If

                If bInfo Then
                    LInfo.Text = "SQL"
                    LInfo.Refresh()
                End If

                ' The statement starts with empty column and value lists, and each
                ' ColocarCampoINSERT call adds one pair. The calls passing False are the numeric,
                ' date and flag values.
                SQL = "INSERT INTO " & TablaAct & " () VALUES ()"
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_FACTURA", Codigo)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "EMPRESA", ST.Core.Sistema.Empresa.Codigo)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DELEGACION", Delegacion)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "SERIE", Serie)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "NUMERO", NumeroDoc, False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "EJERCICIO", Periodo)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PERIODO", Ejercicio)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA", Sesion.Db.SQL.A_Fecha(Fecha), False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_TERCERO", Tercero)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DEL_TERCERO", Centro)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_TERCERO", TipoTercero)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RAZON_SOCIAL", RazonSocial)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "NOMBRE_CENTRO", NombreCentro)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "SIGLA", cCentro)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIRECCION", cDireccion)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_POSTAL", cCodPostal)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "LOCALIDAD", cPoblacion)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PROVINCIA", cProvincia)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PAIS", cPais)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "NIF", Nif)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIVISA", Divisa)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CAMBIO_PTS", Sesion.Db.SQL.A_Numero(CambioPTS), False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CAMBIO_EUR", Sesion.Db.SQL.A_Numero(CambioEur), False)
                If Simplificada Then
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "SIMPLIFICADA", "1", False)
                Else
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "SIMPLIFICADA", "0", False)
                End If
                If bloquearCartera Then
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BloquearCartera", "1", False)
                Else
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BloquearCartera", "0", False)
                End If

                If EsRectificativa Then
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CH_RECTIFICATIVA", "1", False)
                Else
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CH_RECTIFICATIVA", "0", False)
                End If

                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RECTIFICA_A", Rectifica)
                ' With this parameter the creation stamp is the invoice date itself. Otherwise it
                ' is the current moment, including the time.
                If ST.Core.ParametroConfiguracion("FraVFechaCreaTelbera").A_Boolean Then
                    FechaCrea = Fecha
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_CREA", Sesion.Db.SQL.A_Fecha(FechaCrea), False)
                Else
                    FechaCrea = Now
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_CREA", Sesion.Db.SQL.A_Fecha(FechaCrea, True), False)
                End If
                Dim TramoHora As String = Format(FechaCrea, "HH:mm")

                ' The creation time is bucketed into half hours: 14:47 becomes 14:30 and 09:12
                ' becomes 09:00.
                If Right(TramoHora, 2).A_Double >= 30 Then
                    TramoHora = Left(TramoHora, 3) & "30"
                Else
                    TramoHora = Left(TramoHora, 3) & "00"
                End If

                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TRAMO_HORA", TramoHora)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "USU_CREA", ST.Usuario)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "REF_TERCERO", RefTercero)
                If IsDate(FechaTercero) Then SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_TERCERO", Sesion.Db.SQL.A_Fecha(CDate(FechaTercero)), False)
                ' Every new header starts in state P.
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ESTADO", "P")


                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RegIva", RegIva)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "AGENTE", Representante)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FORMA_COBRO_PREV", FormaPago)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "MEDIO_COBRO_PREV", MedioPago)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "VENCIMIENTO_PREV", FechaVTOPrev, False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ORIGEN", Origen)

                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IMP_P_VERDE", "0", False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IMP_P_VERDE_DIV", "0", False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "P_DESC2", Sesion.Db.SQL.A_Numero(PorcRappel), False)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_DOC", TipoDoc)
                If Observacion <> "" Then SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "OBSERVACION", Observacion)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "AGENCIA", Agencia)

                ' This stores the rate after forcing and after the M/Q sales zeroing, not the raw
                ' p_Irpf.
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "P_IRPF", Sesion.Db.SQL.A_Numero(RespTipoIrpf), False)

                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "NC_TERCERO", Nc_Tercero)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "NC_CENTRO", NC_Centro)
                SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "NC_SECCION", NC_Seccion)

                ' When no invoice type is given it is taken from the third-party type. Only its
                ' first character is kept ("AB" stores "A"), and the column is omitted when the
                ' type is still blank.
                If TipoFra = "" Then TipoFra = ST.Core.Empresa.TiposTercero.DimeTipoFactura(TipoTercero)
                If TipoFra <> "" Then
                    If TipoFra.Length > 1 Then TipoFra = TipoFra.Substring(0, 1)
                    SQL = Sesion.Db.SQL.ColocarCampoINSERT(SQL, "TIPO_FRA", TipoFra)
                End If

                If bInfo Then
                    LInfo.Text = "Grabando.Cab"
                    LInfo.Refresh()
                End If

                ' RespPorcRappel is updated only when the insert succeeds, so on failure the
                ' caller keeps its previous value.
                If Sesion.Db.EjecutarSql(SQL) Then
                    RespPorcRappel = PorcRappel
                    Return Codigo
                Else
                    ' After a failed insert, the code checks whether the code already exists, so
                    ' it can tell a duplicate-code clash apart from other failures. Other failures
                    ' show the full statement.
                    Dim Cod As String = DimeValorCampo(TablaAct, Codigo, "COD_FACTURA")
                    If Cod <> "" Then
                        MsgBox("Ya existía una factura con el código " & Codigo)
                    Else
                        MsgBox("No se grabó la factura" & vbCrLf & SQL)
                    End If
                End If


                Return ""
            Catch ex As Exception
                ' Any exception is shown together with the last SQL text built, and the caller
                ' gets "" like every other failure.
                SW.Util.MostrarError(ex, "Error grabando cabecera" & vbCrLf & SQL)
                Return ""
            Finally
                ' The progress label is cleared on every exit path, including the early returns.
                If LInfo IsNot Nothing Then LInfo.Text = ""
            End Try
        End Function

#End Region

    End Class

End Class
End Namespace
