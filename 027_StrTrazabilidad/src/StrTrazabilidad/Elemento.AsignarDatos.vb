' Fills an element's traceability, purchase and counter data and checks it before it is saved.
' AsignarDatosParte reads the header of the source parte and then one of its lines. It overwrites
' a property only when the value read is non-empty, and it passes second-lot values through
' ArreglaLote2. AsignarDatosTrazabilidad_ and AsignarDatosCompra set the same state from
' arguments. PasarADeposito copies the element into a deposit document and then marks its
' reception row as moved. PuedoGrabar checks the article, the closing date and the weight limits,
' keeping article limits in static variables between calls. SH_CodArticuloRango picks a
' replacement article code from the net weight.
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Class Elemento

    ''' <summary>
    ''' When a source parte exists, a two-character second lot ending in "P" or "p" becomes the
    ''' parte number padded to five digits. That number is the integer value of ParteOrigen without
    ''' its first three characters. For example, ParteOrigen "PR-123" with "1p" gives "00123". Any
    ''' other value is returned unchanged, and any exception also returns the input unchanged.
    ''' </summary>
    Private Function ArreglaLote2(ValorLote2 As String) As String
        Try
            Dim X As String
            X = ValorLote2
            If ParteOrigen <> "" Then
                Dim Np As Integer
                ' If ParteOrigen has fewer than three characters, the negative length makes Right
                ' throw, and the Catch then returns the original value.
                Np = _Sesion.Db.A_Integer(Microsoft.VisualBasic.Right(ParteOrigen, Len(ParteOrigen) - 3))
                If Len(ValorLote2) = 2 Then
                    If Microsoft.VisualBasic.Right(UCase(ValorLote2), 1) = "P" Then

                        X = Format(Np, "00000")

                    End If
                End If
            End If
            Return X
        Catch ex As Exception
            Return ValorLote2

        End Try
    End Function

#Region "Asignar Datos"

    Public Function AsignarDatosParte() As Boolean
        Try
            ' With no source parte, or one containing "#", nothing is assigned and the function
            ' still returns True.
            If ParteOrigen <> "" And InStr(ParteOrigen, "#") = 0 Then
                Dim Cs As String
                Cs = "FECHA_DESPIECE,LOTE,SERIE,PARTIDA,FECHA_SACRIFICIO,NRS_MATADERO,NRS_SALA,PAIS_ORIGEN,PAIS_CRIANZA,PAIS_MATANZA,PAIS_DESPIECE,COD_CLIENTE,COD_GANADERO,COD_PEDIDO,COD_PEDIDO_COMPRA,CH_AGRUPAR_CAJAS,NUMERO_ACTA,LOTE2"
                Dim Vr() As Object
                ' Values come back in the order of Cs, so Vr(0) is FECHA_DESPIECE, Vr(1) is LOTE
                ' and Vr(17) is LOTE2. Reordering or inserting names in Cs shifts every index used
                ' below.
                Vr = Doc.Partes.DimeValorCampos(ParteOrigen, Cs)
                ' The header cutting date sets both the source and destination dates. A date found
                ' on the parte line further down replaces it.
                If IsDate(Vr(0)) Then
                    mvarFechaOrigen = Vr(0)
                    mvarFechaDestino = Vr(0)
                End If
                Dim n As Integer
                ' The lot is applied only when it converts to a positive integer, so zero or
                ' non-numeric values keep the current LoteOrigen.
                n = _Sesion.Db.A_Integer(Vr(1))
                If n > 0 Then
                    LoteOrigen = n.ToString
                End If
                Dim Serie As String
                Serie = Vr(2).ToString
                If Serie <> "" Then
                    _SeriePrOrigen = Serie
                    _SeriePrDestino = Serie
                End If

                Dim PartidaT As String
                PartidaT = Vr(3).ToString
                If PartidaT <> "" Then mvarPartidaT = PartidaT

                ' Format "d" stores the slaughter date as a short date string in the current
                ' culture.
                If IsDate(Vr(4)) Then FechaMatanza = Format(Vr(4), "d")
                Dim NrsMatadero_ As String
                NrsMatadero_ = Vr(5).ToString
                If NrsMatadero_ <> "" Then NrsMatadero = NrsMatadero_
                Dim NrsDespiece_ As String
                NrsDespiece_ = Vr(6).ToString
                If NrsDespiece_ <> "" Then NrsDespiece = NrsDespiece_


#Region "Campos trazabilidad"
                Dim PaisOrigen_ As String
                PaisOrigen_ = Vr(7).ToString
                If PaisOrigen_ <> "" Then PaisOrigen = PaisOrigen_

                Dim PaisCrianza_ As String
                PaisCrianza_ = Vr(8).ToString
                If PaisCrianza_ <> "" Then PaisCrianza = PaisCrianza_

                Dim PaisMatanza_ As String
                PaisMatanza_ = Vr(9).ToString
                If PaisMatanza_ <> "" Then PaisMatanza = PaisMatanza_

                Dim PaisDespiece_ As String
                PaisDespiece_ = Vr(10).ToString
                If PaisDespiece_ <> "" Then PaisDespiece = PaisDespiece_

                Dim CodCte As String
                CodCte = Vr(11).ToString
                If CodCte <> "" Then CodCliente = CodCte

                ' The header LOTE2 is kept only as a fallback for when the parte line gives no
                ' second lot.
                Dim Lote2Ori As String
                Lote2Ori = Vr(17).ToString
                If Lote2Ori <> "" Then
                    Lote2Ori = ArreglaLote2(Lote2Ori)
                End If

                Dim Lote2De_ As String
                '28/07/2021
                Lote2De_ = ""
                Vr = Nothing
                Cs = "FECHA_DESPIECE,LOTE2,MARCA"
                ' The line is located by its line number when one is known, and otherwise by the
                ' element's article code.
                If Me.LineaParteOrigen > 0 Then
                    Vr = Doc.Partes.DimeValorCamposL(ParteOrigen, Me.LineaParteOrigen, Cs, True)
                Else
                    Vr = Doc.Partes.DimeValorCamposL(ParteOrigen, Me.Logistica.CodArticulo, Cs, True)
                End If
                ' Nothing means no matching line, so the header values read above stand.
                If Not Vr Is Nothing Then
                    If IsDate(Vr(0)) Then
                        mvarFechaOrigen = Vr(0)
                        mvarFechaDestino = Vr(0)

                    End If
                    Dim X1 As String
                    X1 = Vr(1).ToString
                    If X1 <> "" Then
                        X1 = ArreglaLote2(X1)
                    End If
                    ' An empty LOTE2 on the line leaves Lote2De_ empty, which makes the header
                    ' value apply below.
                    Lote2De_ = X1
                    ' Marca is filled from the line only if the element has none yet.
                    If Marca = "" Then
                        Marca = Vr(2).ToString
                    End If
                End If
                If Lote2De_ = "" Then
                    Lote2De_ = Lote2Ori
                End If
                ' An existing Lote2Origen is never replaced here; only an empty one takes the line
                ' or header value.
                If Lote2Origen = "" Then Lote2Origen = Lote2De_


#End Region
            End If
            ' On an exception the error is shown and the function falls through, returning False.
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Unlike the traceability setter, every purchase field is overwritten unconditionally.
    ''' Omitting the optionals therefore resets the partida and classification to "" and the price
    ''' to 0.
    ''' </summary>
    Public Function AsignarDatosCompra(FechaRec As Date, CodProve As String, CodPedido As String, LinPedido As Integer, Optional PrecioCompra As Double = 0, Optional PartidaT As String = "", Optional Clasificacion As String = "") As Boolean
        Try
            mvarFechaRec = FechaRec
            mvarCodProveedor = CodProve
            CodPedidoCompra = CodPedido
            _LinPedidoCompra = LinPedido
            mvarPrecioCompra = PrecioCompra
            mvarPartidaT = PartidaT
            mvarClasificacion = Clasificacion

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Each argument replaces its property only when it is non-empty, or non-zero for the slaughter
    ''' order. Callers can pass "" to keep the current value.
    ''' </summary>
    Public Function AsignarDatosTrazabilidad_(PaisOrigen_ As String, PaisCrianza_ As String, PaisDeMatanza As String, NRS_Matadero As String, PaisDeDespiece As String, NRS_Despiece As String,
                                              Lote2Origen_ As String, Lote2Destino_ As String,
                                              Optional FechaDeMatanza As String = "", Optional OrdenMatanza As Integer = 0,
                                              Optional Crotal_ As String = "", Optional CrotalPropio_ As String = "",
                                              Optional FeDespiece As String = "", Optional FeCaducidad As String = "", Optional feCongelacion As String = "") As Boolean
        Try

            If PaisOrigen_ <> "" Then PaisOrigen = PaisOrigen_
            If PaisCrianza_ <> "" Then PaisCrianza = PaisCrianza_
            If PaisDeMatanza <> "" Then PaisMatanza = PaisDeMatanza
            If PaisDeDespiece <> "" Then PaisDespiece = PaisDeDespiece


            If NRS_Matadero <> "" Then NrsMatadero = NRS_Matadero
            If NRS_Despiece <> "" Then NrsDespiece = NRS_Despiece


            If FechaDeMatanza <> "" Then FechaMatanza = FechaDeMatanza
            If OrdenMatanza <> 0 Then NumeroMatanza = OrdenMatanza
            If FeDespiece <> "" Then FechaDespiece = FeDespiece
            If FeCaducidad <> "" Then
                ' For state "C" the expiry date is stored both as the frozen expiry and as the
                ' normal expiry. Other states set only the normal expiry.
                If Me.Estado = "C" Then
                    FechaCaducidadCong = FeCaducidad
                    FechaCaducidad = FeCaducidad
                Else
                    FechaCaducidad = FeCaducidad
                End If

            End If
            If feCongelacion <> "" Then FechaCongelacion = feCongelacion

            If Lote2Origen_ <> "" Then Lote2Origen = Lote2Origen_
            If Lote2Destino_ <> "" Then Lote2Destino = Lote2Destino_
            If Crotal_ <> "" Then Crotal = Crotal_
            If CrotalPropio_ <> "" Then CrotalPropio = CrotalPropio_

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Stores the element's position within a counted series, e.g. 3 of 10.
    ''' </summary>
    Public Function AsignarOtrosDatos(NumContador As Integer, TotalNumContador As Integer) As Boolean
        Try
            Me.Contador = NumContador
            Me.TotalContador = TotalNumContador
            Return True
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Asks the production-elements service for a new id in the given table after the table prefix
    ''' is applied. On failure it returns "", and shows the error only when DarMensajesError is set.
    ''' </summary>
    Private Function DimeId(Optional tablaDatos As String = "ELEM_RECEPCION") As String
        Dim NuevoId As String
        Try
            NuevoId = _ST.Core.Empresa.ProduccionElementos.NuevoIdElemento(_Sesion.Db.SQL.ColocarPrefijoTabla(tablaDatos))
        Catch ex As Exception
            If DarMensajesError Then MostrarError(ex, "")
            NuevoId = ""
        End Try
        Return NuevoId
    End Function
    ' PASAR DEL ALMACEN AL DEPOSITO
    Friend Function PasarADeposito(CodDepo As String, FLog As FListaMensajes) As Boolean
        Try
            ' Both preconditions, a deposit document and an element currently in "Almacen", log a
            ' message and return False without writing anything.
            If CodDepo = "" Then
                FLog.NuevaLinea("NO SE HA INDICADO EL DOCUMENTO DE DEPOSITO")
                Return False
            End If
            If _Destino <> "Almacen" Then
                FLog.NuevaLinea("El elemento " & _Id & " no está en el almacén")
                Return False
            End If
            Dim FEcha As Date, X As String
            X = FechaDespiece
            ' The cutting date is used as the deposit date when it parses, otherwise the current
            ' time is used.
            If IsDate(X) Then FEcha = X Else FEcha = Now
            Dim _DUA As String
            _DUA = _Sesion.Depositos.DepCli.ValorCampo_s(CodDepo, "DUA", False)
            Dim NombreArticulo As String
            NombreArticulo = _ST.Core.Empresa.Articulos.DimeNombre(Me.Logistica.CodArticulo)
            Dim FAMILIA As String, Envase As String
            FAMILIA = _ST.Core.Empresa.Articulos.ValorCampo(Me.Logistica.CodArticulo, "FAMILIA", False).ToString
            Envase = _ST.Core.Empresa.Articulos.ValorCampo(Me.Logistica.CodArticulo, "ENVASE", False).ToString
            Dim CampoMemo As String

            ' The memo records the source element id so the deposit entry can be traced back to
            ' this element.
            CampoMemo = "IdOrigen=" & Me._Id


            Dim CodigoAduana As String
            CodigoAduana = _ST.Core.Empresa.Articulos.ValorCampo(Me.Logistica.CodArticulo, "CODIGO_ADUANA", False).ToString


            ' This local shadows the property, hence Me.LoteOrigen on the right. A non-numeric lot
            ' is sent as 0.
            Dim LoteOrigen As Long
            If IsNumeric(Me.LoteOrigen) Then
                LoteOrigen = Me.LoteOrigen
            End If
            ' A non-empty result from GrabarElemDeposito counts as success. The reception row's
            ' destination is changed to 'Deposito' only after that write succeeds.
            If Doc.Depo.GrabarElemDeposito(CodDepo, FEcha, Me.Logistica.CodArticulo, NombreArticulo, Me.TaraOrigen, CDbl(Me.Logistica.PesoBrutoConTapas), Me.Logistica.NumBultos, Me.Ubicacion,
                                        Envase, CampoMemo, "", True, _DUA, "", LoteOrigen, Me.Lote2Origen, 0, FAMILIA, CodigoAduana, 0, 0, Me._Id, 0, 0) <> "" Then
                If _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET Destino='Deposito' WHERE ID=" & _Sesion.Db.SQL.PonComillas(_Id), False) Then
                    DarMensaje("OK")
                    Return True
                Else
                    FLog.NuevaLinea("Error actualizando pesada ID " & _Id)
                End If
            Else
                FLog.NuevaLinea("Error grabando ID " & _Id & vbCrLf & "Compruebe que no existía")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

#Region "ValoresMinimoMax"
    ''' <summary>
    ''' Checks run in order: article set, closing date, maximum weight, minimum weight. The first
    ''' failure returns False. On success, empty series and state are filled from the article.
    ''' </summary>
    Public Function PuedoGrabar(Optional IdForzado As String = "") As Boolean
        If Me.Logistica.CodArticulo = "" Then
            If DarMensajesError Then MsgBox("No se ha definido el artículo")
            Return False
        End If

        ' Dates before 1970, such as an unset Date, are replaced by the current time before the
        ' closing-date check.
        If mvarFechaOrigen.Year < 1970 Then mvarFechaOrigen = Now
        If IsDate(mvarFechaOrigen) Then
            Dim NoUsarFechaCierre As Boolean
            ' PT_NoUsarFechaCierre skips the closing-date check. Otherwise ComprobarFecha decides,
            ' and stays silent when DarMensajesError is off.
            NoUsarFechaCierre = _ST.Core.ParametroConfiguracion("PT_NoUsarFechaCierre").A_Boolean
            If NoUsarFechaCierre Then
                ' no comprobarla
            Else
                If Not _ST.Core.Empresa.Docs.ComprobarFecha(mvarFechaOrigen, "", Not DarMensajesError) Then
                    Return False
                End If
            End If
        End If
        ' Static locals are shared by all calls in the process. ARTICULOS and the weight
        ' parameters are read again only when the article differs from the previous call, so later
        ' changes for the same article are not seen.
        Static IdArticuloAnterior As String, SeriePrAnterior As String, PesoMaximoAnterior As Double, PesoMinimoAnterior As Double, EstadoAnterior As String
        Dim PesoMaximo As Double, PesoMinimo As Double
        Dim SeriePr As String, Estado As String
        If IdArticuloAnterior = Me.Logistica.CodArticulo Then
            PesoMaximo = PesoMaximoAnterior
            PesoMinimo = PesoMinimoAnterior
            SeriePr = SeriePrAnterior
            Estado = EstadoAnterior
        Else
            Dim VrArt() As Object
            VrArt = _Sesion.Db.DimeValorCampos("SELECT SERIE_PR,PESO_MAX,PESO_MIN,ESTADO FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Me.Logistica.CodArticulo))
            If VrArt Is Nothing Then
                MsgBox("No encontrado el artículo " & Me.Logistica.CodArticulo)
                Return False
            End If
            IdArticuloAnterior = Me.Logistica.CodArticulo
            PesoMaximoAnterior = _Sesion.Db.A_Double(VrArt(1))
            PesoMinimoAnterior = _Sesion.Db.A_Double(VrArt(2))
            SeriePrAnterior = VrArt(0).ToString
            ' PesoMaxSoloParametro ignores the article limits. Any zero limit then falls back to
            ' the global PesoMaximo or PesoMinimo, and a limit still zero disables that check.
            If _ST.Core.ParametroConfiguracion("PesoMaxSoloParametro").A_Boolean Then
                PesoMaximoAnterior = 0
                PesoMinimoAnterior = 0
            End If
            If PesoMaximoAnterior = 0 Then PesoMaximoAnterior = _ST.Core.ParametroConfiguracion("PesoMaximo").A_Double
            If PesoMinimoAnterior = 0 Then PesoMinimoAnterior = _ST.Core.ParametroConfiguracion("PesoMinimo").A_Double
            EstadoAnterior = VrArt(3).ToString
            PesoMaximo = PesoMaximoAnterior
            PesoMinimo = PesoMinimoAnterior
            SeriePr = SeriePrAnterior
            Estado = EstadoAnterior
        End If
        If _SeriePrOrigen = "" Then _SeriePrOrigen = SeriePr

        Dim DivisorCajas As Double
        DivisorCajas = 1
        ' With PesoMaxPorUd, both limits are multiplied by the larger of units and packages, never
        ' less than 1. For example, PesoMaximo 25 with 4 packages and 6 units gives a limit of
        ' 150.
        If _ST.Core.ParametroConfiguracion("PesoMaxPorUd").A_Boolean Then
            DivisorCajas = Math.Max(DivisorCajas, CType(Math.Max(Me.Logistica.NumeroUnidades, Me.Logistica.NumBultos), Double))
        End If
        If Not _ST.Core.ParametroConfiguracion("NoComprobPesosMinMax").A_Boolean Then

            If PesoMaximo <> 0 Then
                If Me.NetoDestino > (PesoMaximo * DivisorCajas) Then
                    MsgBox("Se ha superado el peso máximo: " & Me.NetoDestino & " > " & PesoMaximo * DivisorCajas & vbCrLf & "-OPERACION CANCELADA-")
                    Return False
                End If
            End If


            ' A forced id of one to three characters skips only the minimum-weight check; the
            ' maximum is still enforced above.
            If IdForzado <> "" AndAlso IdForzado.Length <= 3 Then
                '(ej. no obligarlo en devoluciones)
            ElseIf PesoMinimo <> 0 Then
                If Me.NetoDestino < PesoMinimo * DivisorCajas Then
                    MsgBox("No se ha llegado al peso mínimo: " & Me.NetoDestino & " < " & PesoMinimo * DivisorCajas & vbCrLf & "-OPERACION CANCELADA-")
                    Return False

                End If
            End If
        End If
        If _Estado = "" Then _Estado = Estado

        Return True
    End Function


    ''' <summary>
    ''' Resolves the article code in this order: weight ranges (unless OmitirRangos is set), then
    ''' the weight-equivalence table (unless OmitirArtEqPeso is set), then the out-of-range rule.
    ''' Zero weight or an empty code returns the input unchanged.
    ''' </summary>
    Public Shared Function SH_CodArticuloRango(CodArticuloIni As String, PesoNeto As Double) As String
        If PesoNeto = 0 Or CodArticuloIni = "" Then Return CodArticuloIni
        If _ST.Core.ParametroConfiguracion("OmitirRangos").A_Boolean = False Then
            Dim Rango As String = "", ValorMinimo As String = "", ValorMaximo As String = "", CodArticulo_Mios As String = ""

            ' When a range is found and its maximum value is a non-empty code different from the
            ' input, that code is returned.
            If StrT.Datos.Articulos.Rangos.DimeRango(CodArticuloIni, PesoNeto, Rango, ValorMinimo, ValorMaximo, CodArticulo_Mios) = True Then
                If ValorMaximo <> "" And ValorMaximo <> CodArticuloIni Then
                    Return ValorMaximo
                End If

            End If
        End If

        If _ST.Core.ParametroConfiguracion("OmitirArtEqPeso").A_Boolean Then Return CodArticuloIni

        Dim ValArticulo1 As String


        Dim Condicion As String = _Sesion.Db.SQL.PonComillas(CodArticuloIni)
        Condicion = "(ART_INI=" & Condicion & " OR ART_FIN=" & Condicion & ")"
        Dim Sql As String = "SELECT TOP 1 ART_FIN,Mensaje FROM TB_EQUIV_ART_PESO WHERE " & Condicion
        ' This first query only tests whether the article appears as ART_INI or ART_FIN. No row
        ' means the table does not apply, and the input code is returned.
        ValArticulo1 = _Sesion.Db.DimeValorCampo(Sql)
        If ValArticulo1 = "" Then Return CodArticuloIni

        ' The weight is rounded through FormatoPeso before comparing. TOP 1 with ORDER BY
        ' PESO_HASTA picks the smallest band that still covers it. For example, bands up to 10 and
        ' up to 20 with weight 12.3 give the 20 row.
        Sql = Sql & " AND PESO_HASTA>=" & _Sesion.Db.SQL.A_Numero(CDbl(Format(PesoNeto, _ST.Core.FormatoPeso)))
        Sql = Sql & " ORDER BY PESO_HASTA"
        Dim Vr() As Object
        Vr = _Sesion.Db.DimeValorCampos(Sql)
        Dim Mensaje As String
        ' If the chosen row carries a message, it is shown together with the net weight before
        ' that row's ART_FIN is returned.
        If Not Vr Is Nothing Then
            Mensaje = Vr(1).ToString
            If Mensaje <> "" Then
                Mensaje = Mensaje & vbCrLf & "Peso neto: " & Format(PesoNeto, _ST.Core.FormatoPeso)
                MsgBox(Mensaje)
            End If
            Return Vr(0).ToString
        End If
        ' No band covers the weight. If ArtFueraRango is empty the original code is kept;
        ' otherwise "" is returned.
        DarMensaje("Fuera de RANGO:" & Format(PesoNeto, _ST.Core.FormatoPeso))
        Dim ArtFueraRango As String = _ST.Core.ParametroConfiguracion("ArtFueraRango")
        If ArtFueraRango = "" Then Return CodArticuloIni
        Return ""

    End Function
#End Region
End Class
End Namespace
