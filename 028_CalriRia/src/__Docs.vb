' Handles sales orders and delivery notes. It prints an order's packing list, joins a line's
' incidents into one text, adds fee lines grouped by family rate, and writes new order lines. It
' also raises configurable events before and after orders and delivery notes are created or
' updated. Every method works through the shared _core object (configuration, articles, third
' parties, tax types, events) and the _DB data layer. GrabarLinea is the central writer: it fills
' in header data, article name, VAT, discounts and the missing units or kilos, then builds one
' INSERT field by field. The Iniciar* hooks are meant to run before an edit and the Finalizar*
' hooks after it.
Imports NorsaNia
Imports SW.Util
Imports DorraLor
Imports StrExtensiones

Partial Public Class __Core
Partial Public Class __Empresa
Partial Public Class __Docs
    
    Partial Public Class __AlbV
        Inherits __Maestro

        ''' <summary>
        ''' Returns False on an empty code, an unknown order or any exception. The report is picked
        ''' in this order: informeForzado, then the "PTInformePacking" configuration value, then the
        ''' user's choice among the "PT" reports. Because CodPedido is ByRef, the code typed at the
        ''' prompt is passed back to the caller.
        ''' </summary>
        Public Function ImprimirPackingListPT(ByRef CodPedido As String, Optional vistaPrevia As Boolean = False, Optional informeForzado As String = "") As Boolean
            Try
                If CodPedido = "" Then
                    ' The typed text is upper-cased first, so both cases of S and C are turned
                    ' into 5 and 0 below; for example "s12c" becomes "S12C" and then "5120".
                    CodPedido = UCase(InputBox("Codigo largo de pedido:"))
                    CodPedido = CodPedido.Replace("S", "5")
                    CodPedido = CodPedido.Replace("C", "0")
                End If

                ' A cancelled or empty prompt leaves CodPedido empty and ends here without a
                ' message.
                If CodPedido <> "" Then
                    ' A non-empty third party is what counts as proof that the order exists.
                    If _core.Empresa.Docs.AlbV.DimeTercero(CodPedido) <> "" Then

                        Dim informe As String = informeForzado
                        If informe = "" Then
                            informe = _core.ParametroConfiguracion("PTInformePacking")
                        End If

                        ' The packing-list report is filtered on the order code, quoted with
                        ' single quotes.
                        Dim Filtro As String = "PT.COD_PEDIDO_VENTA=" & CodPedido.SQL_EntreComillas("'")
                        If informe = "" Then
                            Return _core.Herramientas.StrInformes.SeleccionarImprimirInforme("PT", Filtro)
                        Else
                            Return _core.Herramientas.StrInformes.ImprimirInforme(informe, Filtro, vistaPrevia)
                        End If

                    Else
                        MsgBox("No encuentro el pedido/albarán " & CodPedido)
                        Return False
                    End If
                Else
                    Return False
                End If

            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Builds one text from all incidents of an order line, in NUM_INCIDENCIA order and joined
        ''' by "-". For example, rows ("A","Roto") and ("B","") give "Roto-B". Returns "" when there
        ''' are no rows or an error occurs.
        ''' </summary>
        Private Function DimeIncidencia(CodPedido As String, Linea As Integer) As String
            Try
                Dim NumInc As String = ""
                Dim Sql As String = "SELECT COD_INCIDENCIA,INCIDENCIA FROM TB_INCIDENCIAS WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'") & " AND LINEA=" & Linea & " ORDER BY NUM_INCIDENCIA"
                Dim Dt As DataTable = _DB.DataTable(Sql)
                ' No incidents gives an empty string rather than Nothing, so callers can
                ' concatenate the result directly.
                If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then Return ""
                For Each Rw As DataRow In Dt.Rows
                    ' The separator goes only between items, never before the first one.
                    If NumInc <> "" Then
                        NumInc += "-"
                    End If
                    Dim Inc As String = Rw(1).ToString
                    ' When the incident text is empty, its code is shown instead.
                    If Inc = "" Then
                        Inc = Rw(0).ToString
                    End If
                    NumInc += Inc
                Next
                Return NumInc

            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try

        End Function


        ''' <summary>
        ''' Adds one fee line per family rate when the "AlbVArtTasaInterporc" article is configured
        ''' and the third party has CH_APLICAR_TASAS_INTERPORC set. There is no Try, so errors reach
        ''' the caller. Every return path gives True. CodTercero, CodCentro and TipoTercero are
        ''' filled from the order when CodTercero arrives empty.
        ''' </summary>
        Private Function AplicarTasasInterporc(ByVal CodPedido As String, ByRef CodTercero As String,
                                                ByRef CodCentro As String,
                                                ByRef TipoTercero As String) As Boolean
            Dim Art As String = _core.ParametroConfiguracion("AlbVArtTasaInterporc")
            ' An empty fee article turns the whole feature off.
            If Art = "" Then Return True
            If CodTercero = "" Then
                CodTercero = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido, TipoTercero, CodCentro)
            End If
            If _core.Empresa.Terceros.ValorCampo_bool(CodTercero, "CH_APLICAR_TASAS_INTERPORC") Then
                ' Earlier fee lines for this order are deleted first, so running this again
                ' replaces them instead of adding a second set.
                _DB.EjecutarSql("DELETE FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_ARTICULO=" & _DB.SQL.PonComillas(Art) & " AND COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido))
                _core.Empresa.Docs.AlbV.Lineas.RecalculaLineas(CodPedido) 'Para eliminar tasas interporc. despues de eliminarlas igual hay que recalcular
                Dim Sql As String = "SELECT SUM(L.KG_REAL),F.TASA_INTERPORC "
                Sql += "FROM " & _core.Empresa.Docs.TablaAlbVLin & " AS L"
                Sql += " JOIN ARTICULOS A ON L.COD_ARTICULO=A.COD_ARTICULO"
                Sql += " JOIN TB_FAMILIAS F ON A.FAMILIA=F.CODIGO"
                Sql += " WHERE L.COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                ' Real kilos are summed per family rate. For example, 100 kg and 40 kg at rate 0.5
                ' plus 60 kg at rate 0.2 give two rows, (140, 0.5) and (60, 0.2), and so two fee
                ' lines.
                Sql += " GROUP BY F.TASA_INTERPORC"
                Dim Dt As DataTable = _DB.DataTable(Sql)
                ' An order with no lines, or a failed query, adds nothing and still returns True.
                If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then Return True
                For Each Rw As DataRow In Dt.Rows
                    Dim Peso As Double = _DB.A_Double(Rw(0))
                    Dim Tasa As Double = _DB.A_Double(Rw(1))
                    Dim FechaEntrega As DateTime = _core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)
                    Dim RegIva As String = ValorCampo_s(CodPedido, "RegIva")
                    If GrabarLineaPedido(CodPedido, FechaEntrega, Art, CodTercero, CodCentro, TipoTercero, Peso, , Tasa,
                                          RegIva, Peso, , Peso, , "VARIOS", "Tasa") > 0 Then
                    End If
                Next

            End If
            Return True

        End Function

        ''' <summary>
        ''' Inserts one order line and returns its SIGES_NMLINEA number, or 0 when the header, the
        ''' article or the insert fails. Several ByRef arguments come back changed. These are
        ''' CodTercero/CodCentro (from the header), RegIva, CodArt (the fallback article),
        ''' ConceptoPredefinido, Precio (net of VAT when EsIvaIncluido) and the derived
        ''' UdsPedido/KgsPedido. TipoTercero and Fecha are ByVal, so values found for them stay
        ''' local.
        ''' </summary>
        Public Function GrabarLinea(ByRef CodPedido As String,
                                    Optional Fecha As DateTime = Nothing,
                                    Optional ByRef CodArt As String = "",
                                    Optional ByRef CodTercero As String = "",
                                    Optional ByRef CodCentro As String = "",
                                    Optional TipoTercero As String = "",
                                    Optional ByRef RegIva As String = "",
                                    Optional ByRef UdsPedido As Decimal = 0,
                                    Optional ByRef KgsPedido As Double = 0,
                                    Optional ByRef Precio As Double = 0,
                                    Optional ByRef UdReal As Decimal = Nothing,
                                    Optional ByRef KgReal As Double = Nothing,
                                    Optional ByRef UdServidas As Decimal = Nothing,
                                    Optional ByRef KgServidos As Double = Nothing,
                                    Optional ByRef IdPt As String = "",
                                    Optional ByRef Descripcion As String = "",
                                    Optional ByRef ConceptoPredefinido As String = "",
                                    Optional ByRef EsIvaIncluido As Boolean = False,
                                    Optional ByRef NumeroLineaForzado As Integer = 0,
                                    Optional Estado As String = "",
                                    Optional Lote As String = "") As Integer

            Try
                Dim Sql As String
                Dim CodIva As String
                Dim PorIva As Double
                Dim PorRec As Double

                Dim LineID As Integer

                ' A forced number is used as given, with no check against existing lines.
                If NumeroLineaForzado > 0 Then
                    LineID = NumeroLineaForzado
                Else
                    'NUEVO METODO
                    Dim LINEID_MAX As String = _DB.DimeValorCampo("SELECT SIGES_NMLINEA FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " ORDER BY SIGES_NMLINEA DESC")

                    If IsNumeric(LINEID_MAX) Then
                        LineID = CInt(LINEID_MAX) + 1
                    Else
                        LineID = 1
                    End If
                End If

                ' The display order starts equal to the line number.
                Dim Orden As Integer = LineID

                Dim NumeroLinea As Integer
                Dim PrecioFijo As Boolean
                Dim UdSonCalculadas As Boolean
                Dim KgSonCalculados As Boolean


                ' The header is read only when the caller gave no third party; in that case a
                ' header that is not found stops the insert with 0.
                If CodTercero = "" Then
                    Sql = "SELECT COD_TERCERO,COD_CENTRO,TIPO_TERCERO,FECHA_ENTREGA FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                    Dim V() As Object = _DB.DimeValorCampos(Sql)
                    If V Is Nothing Then
                        MsgBox("Cliente no encontrado:" & Sql)
                        Return 0
                    End If
                    CodTercero = V(0).ToString
                    CodCentro = V(1).ToString
                    TipoTercero = V(2).ToString
                    ' An omitted Fecha is DateTime's default, year 1, so a year before 1900 means
                    ' "not supplied". The header's delivery date is then used if it is a valid
                    ' date.
                    If Fecha.Year < 1900 Then
                        If IsDate(V(3)) Then
                            Fecha = V(3)
                        End If
                    End If

                End If

                ' This still applies when the caller gave the third party, or when the header date
                ' was not usable.
                If Fecha.Year < 1900 Then
                    Fecha = _core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)
                End If

                ' The VAT regime comes from the third party's settings unless the caller passed
                ' one.
                If RegIva = "" Then
                    RegIva = _core.Empresa.Terceros.DimeRegIva(False, CodTercero, CodCentro, TipoTercero)
                End If

                'Es dificil que salga el TipoMP para los pedidos de granulados como pedidos
                Dim TipoMp As String = ""

                ' PesoMedio, TipoMp and NumeroLinea go through DimeNombreArti. Whatever they hold
                ' afterwards is written to PRECIO_REF, TIPO_MP and TIPO_PRECIO.
                Dim PesoMedio As Double = 0


                'TIPO MP COMO NO SE USA, LO APROVECHO PARA EL TIPO DE ANALISIS
                Dim Nombre As String = _core.Empresa.Articulos.DimeNombreArti(CodArt, CodTercero, CodCentro, NumeroLinea, , , , , , PesoMedio, TipoMp)

                ' A caller-supplied concept replaces the article name; otherwise the article name
                ' is handed back through ConceptoPredefinido.
                If Nombre <> "" Then
                    If ConceptoPredefinido <> "" Then
                        Nombre = ConceptoPredefinido
                    Else
                        ConceptoPredefinido = Nombre
                    End If
                Else
                    'SI SE ENTRA AQUI ES PORQUE NO HAY NOMBRE DEL ARTI ,MAL DEFINIDO EN LA TABLA

                    Dim art_original As String = CodArt
                    ' CodArt is replaced by the configured fallback article, and the caller sees
                    ' the change through ByRef. When that article has a name, CONCEPTO stores the
                    ' original code so the requested article remains visible.
                    CodArt = _core.ParametroConfiguracion("AlbVArticuloFalloImp")
                    If CodArt = "" Then
                        MsgBox("ARTICULO MAL DEFINIDO AlbVArticuloFalloImp")
                    Else
                        Nombre = _core.Empresa.Articulos.DimeNombreArti(CodArt, CodTercero, CodCentro, NumeroLinea, , , , , , , TipoMp)

                        If Nombre = "" Then
                            MsgBox("ARTICULO MAL DEFINIDO: " & art_original)
                        Else
                            Nombre = art_original
                        End If

                    End If
                    ' When no usable fallback article is found, no line is written here and 0 is
                    ' returned; otherwise the line is written with the fallback article.
                    If Nombre = "" Then Return 0
                End If

                ' "TASAS" is matched exactly. Any other description has its markers expanded, for
                ' example "Lomo%GR" becomes "Lomo-Grande". The %PF marker itself stays in the
                ' stored text.
                If Descripcion <> "" Then
                    If Descripcion = "TASAS" Then
                        NumeroLinea = 1 'DESCUENTOS en la matriz para Siges
                    Else
                        Descripcion = Descripcion.Replace("%GR", "-Grande")
                        Descripcion = Descripcion.Replace("%PQ", "-Pequeño")
                        If InStr(Descripcion, "%PF") > 0 Then
                            'En vez de precio fijo se mantiene el precio y se genera una incidencia
                            PrecioFijo = True
                        End If
                    End If
                End If
                ' The VAT type comes from the article actually written, which is the fallback
                ' article if one replaced the original.
                CodIva = _core.Empresa.Articulos.DimeTipoIva(False, CodArt)

                Dim Desc2 As Double
                Dim Desc3 As Double
                Dim Desc4 As Double
                Dim Desc5 As Double
                ' DESC1 is the returned value. Desc2 to Desc5 start at 0 and are stored as
                ' DimeDescuentoLinea leaves them.
                Dim Descuento As Double = _core.Empresa.Terceros.DimeDescuentoLinea(CodTercero, CodCentro, TipoTercero, CodArt, Desc2, Desc3, Desc4, Desc5)

                ' PorIva and PorRec depend on the date, the VAT regime and the article's VAT type,
                ' so each of these must already be settled.
                _core.Sistema.TiposOperacion.DimeTipos(Fecha, RegIva, CodIva, PorIva, PorRec)

                Dim PrecioIvaIncluido As Double
                ' With VAT 21 and surcharge 0, an inclusive 121 becomes a net Precio of 100. In
                ' the other branch, a net 100 with 21 and 5.2 gives 126.2 inclusive. Both prices
                ' are stored.
                If EsIvaIncluido Then
                    PrecioIvaIncluido = Precio
                    Precio = Precio / (1 + (PorIva + PorRec) / 100) 'Precio sin iva ni recargo
                Else
                    PrecioIvaIncluido = Precio * (1 + (PorIva + PorRec) / 100) 'Precio + iva + recargo
                End If

                ' Units or kilos are derived only for articles of type "C", and only when exactly
                ' one of the two is non-zero; if both are given or both are zero, nothing changes.
                Dim VArt = _core.Empresa.Articulos.ValorCampos(CodArt, "TIPO_UD,PESO_MEDIO,FactorCalculoUd")
                If VArt IsNot Nothing Then
                    Dim TipoUd As String = VArt(0).ToString

                    If TipoUd = "C" Then 'Kilos
                        Dim PesoMedio2 As Double = _DB.A_Double(VArt(1))

                        If UdsPedido = 0 And KgsPedido <> 0 Then
                            Dim FactorCalculo = _DB.A_Double(VArt(2))
                            ' With no factor, units are kilos divided by the average weight: 25 kg
                            ' / 2.5 gives 10. With a factor, units are kilos times the factor: 25
                            ' × 0.4 gives 10. CInt rounds to the nearest even number on halves, so
                            ' 10.5 becomes 10. When both the factor and the average weight are 0,
                            ' units stay 0 and the flag stays False.
                            If FactorCalculo = 0 Then

                                If PesoMedio2 <> 0 Then
                                    UdsPedido = CInt(KgsPedido / PesoMedio2)
                                    UdSonCalculadas = True
                                End If
                            Else
                                UdsPedido = CInt(KgsPedido * FactorCalculo)
                                UdSonCalculadas = True
                            End If

                        ElseIf UdsPedido <> 0 And KgsPedido = 0 Then
                            ' Kilos are derived from units times the average weight: 4 units × 2.5
                            ' gives 10 kg, and the line is flagged as calculated.
                            KgsPedido = CDbl(UdsPedido * PesoMedio2)
                            KgSonCalculados = True
                        End If

                    End If

                End If

                ' The INSERT starts with empty column and value lists, and ColocarCampoINSERT adds
                ' one column per call. The last argument is True for the text columns and False
                ' for the numeric ones.
                Sql = "INSERT INTO " & _core.Empresa.Docs.TablaAlbVLin & " () VALUES ()"
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", CodPedido, True)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "SIGES_NMLINEA", Format(LineID), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "Orden", Format(Orden), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArt, True)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "UDS", _DB.SQL.A_Numero(UdsPedido), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "PESO", _DB.SQL.A_Numero(KgsPedido), False)
                ' In VB, CInt(True) is -1, so Math.Abs stores the flags as 1 or 0.
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "UdSonCalculadas", Math.Abs(CInt(UdSonCalculadas)).ToString, False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "kgSonCalculados", Math.Abs(CInt(KgSonCalculados)).ToString, False)
                ' The "0.0####" format rounds the price to at most five decimals before storing
                ' it, for example 1.2345678 becomes 1.23457.
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "PRECIO", _DB.SQL.A_Numero(Format(Precio, "0.0####").A_Double), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TIPO_PRECIO", Format(NumeroLinea), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "CodIva", CodIva, True)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", Nombre, True)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESCRIPCION", Descripcion, True)

                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "PORC_IVA", _DB.SQL.A_Numero(PorIva), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "PORC_RECARGO", _DB.SQL.A_Numero(PorRec), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "PRECIO_IVA_INCLUIDO", _DB.SQL.A_Numero(Format(PrecioIvaIncluido, "0.0####").A_Double), False)

                ' When these optional values are omitted, their Nothing defaults become 0.
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "UD_REAL", _DB.SQL.A_Numero(UdReal), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "KG_REAL", _DB.SQL.A_Numero(KgReal), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "UD_SERV", _DB.SQL.A_Numero(UdServidas), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "KG_SERV", _DB.SQL.A_Numero(KgServidos), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC1", _DB.SQL.A_Numero(Descuento), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC2", _DB.SQL.A_Numero(Desc2), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC3", _DB.SQL.A_Numero(Desc3), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC4", _DB.SQL.A_Numero(Desc4), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "DESC5", _DB.SQL.A_Numero(Desc5), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TOTAL_PIEZAS", "0", False)

                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "PRECIO_REF", _DB.SQL.A_Numero(PesoMedio), False)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "ID_PT", IdPt, True)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "LOTE", Lote, True)
                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "ESTADO", Estado, True)

                Sql = _DB.SQL.ColocarCampoINSERT(Sql, "TIPO_MP", TipoMp, True)


                ' The fixed-price incident is written only after the line insert succeeds. It is
                ' keyed by the same LineID, so DimeIncidencia for this line includes it.
                If _DB.EjecutarSql(Sql) Then
                    If PrecioFijo Then
                        'inserto la incidencia de precio fijo
                        Sql = "INSERT INTO TB_INCIDENCIAS () VALUES ()"
                        Sql = _DB.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", CodPedido, True)
                        Sql = _DB.SQL.ColocarCampoINSERT(Sql, "LINEA", Format(LineID), False)
                        Sql = _DB.SQL.ColocarCampoINSERT(Sql, "COD_INCIDENCIA", "12", True)
                        Sql = _DB.SQL.ColocarCampoINSERT(Sql, "NUM_INCIDENCIA", "1", False)
                        Sql = _DB.SQL.ColocarCampoINSERT(Sql, "INCIDENCIA", "Precio fijo PocketPC", True)
                        _DB.EjecutarSql(Sql)
                    End If
                    Return LineID
                Else
                    MsgBox("Fallo al grabar linea " & LineID)
                    Return 0
                End If

            Catch ex As Exception
                MostrarError(ex)
                Return 0
            End Try

        End Function

        ''' <summary>
        ''' Runs the "CrearAntes" handlers for orders, if any are registered. No row exists yet, so
        ''' Nothing is passed. Returns True.
        ''' </summary>
        Public Function IniciarNuevo_PedV() As Boolean

            If _core.Conexion.Eventos_P.ExistenEventos("Doc_PedV", "CrearAntes") Then
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_PedV", "CrearAntes", Nothing)
            End If
            Return True
        End Function
        ''' <summary>
        ''' After a new order is saved, sets its planned dates and raises the "ALAR_PEDIDO_FIN"
        ''' alarm for its third party. It then passes the order's row to any "CrearDespues"
        ''' handlers.
        ''' </summary>
        Public Function FinalizarNuevo_PedV(CodPedido As String) As Boolean

            'aqui colocamos las fechas previstas de los pedidos
            _core.Empresa.Docs.AlbV.ColocarFechasPrevistas(CodPedido)
            Dim CodTercero As String = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido)

            _core.Empresa.Terceros.Alarma(CodTercero, "ALAR_PEDIDO_FIN")

            If _core.Conexion.Eventos_P.ExistenEventos("Doc_PedV", "CrearDespues") Then
                Dim DrPedV As DataRow = DataRow(CodPedido)
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_PedV", "CrearDespues", DrPedV)
            End If

            Return True
        End Function
        ''' <summary>
        ''' Runs the order "ActualizarAntes" handlers, if any are registered. Returns True.
        ''' </summary>
        Public Function IniciarActualizar_PedV(CodPedido As String) As Boolean

            If _core.Conexion.Eventos_P.ExistenEventos("Doc_PedV", "ActualizarAntes") Then
                Dim DrPedV As DataRow = DataRow(CodPedido)
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_PedV", "ActualizarAntes", Nothing)
            End If
            Return True
        End Function
        ''' <summary>
        ''' After an order update, passes the order's current row to any "ActualizarDespues"
        ''' handlers.
        ''' </summary>
        Public Function FinalizarActualizar_PedV(CodPedido As String) As Boolean

            If _core.Conexion.Eventos_P.ExistenEventos("Doc_PedV", "ActualizarDespues") Then
                Dim DrPedV As DataRow = DataRow(CodPedido)
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_PedV", "ActualizarDespues", DrPedV)
            End If
            Return True
        End Function
        ''' <summary>
        ''' Delivery-note counterpart of IniciarNuevo_PedV: it raises "CrearAntes" under "Doc_AlbV"
        ''' with no row.
        ''' </summary>
        Public Function IniciarNuevo() As Boolean

            If _core.Conexion.Eventos_P.ExistenEventos("Doc_AlbV", "CrearAntes") Then
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_AlbV", "CrearAntes", Nothing)
            End If
            Return True

        End Function

        ''' <summary>
        ''' Runs the delivery-note "ActualizarAntes" handlers, if any are registered. Returns True.
        ''' </summary>
        Public Function IniciarActualizar(CodPedido As String) As Boolean

            If _core.Conexion.Eventos_P.ExistenEventos("Doc_AlbV", "ActualizarAntes") Then
                Dim DrAlbV As DataRow = DataRow(CodPedido)
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_AlbV", "ActualizarAntes", Nothing)
            End If
            Return True
        End Function
        ''' <summary>
        ''' After a delivery-note update, passes the document's row to any "ActualizarDespues"
        ''' handlers under "Doc_AlbV".
        ''' </summary>
        Public Function FinalizarActualizar(CodPedido As String) As Boolean
            If _core.Conexion.Eventos_P.ExistenEventos("Doc_AlbV", "ActualizarDespues") Then
                Dim DrAlbV As DataRow = DataRow(CodPedido)
                _core.Conexion.Eventos_P.EjecutarEvento("Doc_AlbV", "ActualizarDespues", DrAlbV)
            End If
            Return True
        End Function


    End Class


End Class
End Class
End Class
