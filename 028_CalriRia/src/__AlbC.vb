' Handles purchase documents: header operations on TB_ALBC_CAB and line creation in TB_ALBC_LIN,
' built on the NorsaNia.__Maestro record base. A line is added by Nuevo, which reads the header's
' delivery date, VAT regime and currency, numbers the line and works out the VAT rate. PreciosOK
' checks each line's price and discounts against the supplier tariff or the linked contract, and
' stores the outcome in the header. Cerrar stamps the closing date and EstaCerrado reads it back.
' ActualizarPreciosDetalle copies line euro prices onto rows of a detail table that point at the
' order. Most failures are shown through SW.Util.MostrarError and returned as False.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs

            Partial Public Class __AlbC

                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Source of configuration flags, the working date and the related centre,
                ''' supplier, contract, tariff and article tables.
                ''' </summary>
                Private _core As __Core

                Public Function ActualizarPreciosDetalle(codPedido As String,
                                                         Optional linea As Integer = 0,
                                                         Optional tablaDetalle As String = "") As Boolean

                    Try

                        ' An empty table name falls back to the production elements table.
                        If tablaDetalle = "" Then tablaDetalle = _core.Empresa.ProduccionElementos.Tabla

                        Dim sql As String = "UPDATE E SET PRECIO_COMPRA=L.PRECIO_EUR"
                        sql &= " FROM " & tablaDetalle & " E JOIN TB_ALBC_LIN L ON E.CodPedidoCompra=L.COD_PEDIDO AND E.LinPedidoCompra=L.NUM_LINEA"
                        ' Lines with a zero euro price are skipped, so an existing purchase price
                        ' is not overwritten with 0.
                        sql &= " WHERE L.PRECIO_EUR<>0 AND E.CodPedidoCompra=" & _DB.SQL.PonComillas(codPedido)
                        If linea > 0 Then sql &= " AND E.LinPedidoCompra=" & linea.ToString

                        _DB.EjecutarSql(sql)

                        Return True

                    Catch ex As Exception

                        SW.Util.MostrarError(ex)
                        Return False

                    End Try

                End Function

                ''' <summary>
                ''' A document counts as closed when FECHA_CIERRE holds a date, which is also passed
                ''' out through respFechaCierre. An empty code returns Nothing, which becomes False
                ''' for a Boolean. reiniciar is passed straight to ValorCampo.
                ''' </summary>
                Public Function EstaCerrado(codPedido As String, Optional ByRef respFechaCierre As Date = Nothing, Optional reiniciar As Boolean = Nothing) As Boolean

                    If codPedido = "" Then Return Nothing

                    Dim res = ValorCampo(codPedido, "FECHA_CIERRE", reiniciar)

                    If IsDate(res) Then
                        respFechaCierre = CDate(res)
                        Return True
                    Else
                        Return False
                    End If

                End Function

                ''' <summary>
                ''' Closes the document by setting FECHA_CIERRE and, when given, the supplier's
                ''' delivery note number (REF_TERCERO) and REF_SGI, all in one UPDATE.
                ''' </summary>
                Public Function Cerrar(codPedido As String,
                                       Optional NoDarMensajes As Boolean = False,
                                       Optional fechaCierreDada As String = "",
                                       Optional numAlbaran As String = "",
                                       Optional Ref_SGI As Integer = Nothing) As Boolean

                    Try

                        Dim fechaCierre As String

                        ' The closing date comes from the first source available: a parseable
                        ' fechaCierreDada, then the application date when AlbCFechaCierreSTR is
                        ' set, otherwise the database server's own GETDATE().
                        If IsDate(fechaCierreDada) Then
                            fechaCierre = _DB.SQL.A_Fecha(CDate(fechaCierreDada))
                        Else
                            If _core.ParametroConfiguracion("AlbCFechaCierreSTR").A_Boolean Then
                                fechaCierre = _DB.SQL.A_Fecha(_core.DimeFecha)
                            Else
                                ' Left unquoted so SQL Server evaluates it when the UPDATE runs.
                                fechaCierre = "GETDATE()"
                            End If
                        End If

                        Dim numAsig As String = "", sqlExtra As String

                        ' An empty number or "0" leaves REF_TERCERO as it is.
                        Select Case numAlbaran
                            Case "", "0"
                            Case Else
                                numAsig = ",REF_TERCERO=" & _DB.SQL.PonComillas(numAlbaran)
                        End Select

                        ' An Integer used as a condition is True when non-zero, so REF_SGI is
                        ' written only for a non-zero value.
                        If Ref_SGI Then
                            sqlExtra = ",REF_SGI=" & Ref_SGI.ToString
                        End If

                        Dim sql As String = "UPDATE TB_ALBC_CAB SET FECHA_CIERRE=" & fechaCierre & numAsig
                        sql &= sqlExtra
                        sql &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)

                        If _DB.EjecutarSql(sql) Then
                            ' The "CERRADO" message appears only on success and only when
                            ' NoDarMensajes is False.
                            If NoDarMensajes = False Then SW.Util.DarMensaje("CERRADO")
                            Return True
                        Else
                            Return False
                        End If

                    Catch ex As Exception

                        SW.Util.MostrarError(ex)
                        Return False

                    End Try

                End Function

                ''' <summary>
                ''' Returns the supplier code and passes out the party type and centre. The indexes
                ''' follow the field list: 0 COD_TERCERO, 1 COD_CENTRO, 2 TIPO_TERCERO. A missing
                ''' document returns "" and leaves both outputs untouched.
                ''' </summary>
                Public Function DimeTercero(codPedido As String,
                                            Optional ByRef respTipoTercero As String = "",
                                            Optional ByRef respCodCentro As String = "") As String

                    Dim datos = ValorCampos(codPedido, "COD_TERCERO,COD_CENTRO,TIPO_TERCERO")
                    If datos Is Nothing Then Return ""

                    respTipoTercero = datos(2).ToString
                    respCodCentro = datos(1).ToString
                    Return datos(0).ToString

                End Function

                ''' <summary>
                ''' Checks whether every line with a quantity has the expected price and discounts.
                ''' The result is written to the header's PreciosOK field in Finally, on every exit
                ''' from the Try.
                ''' </summary>
                Public Function PreciosOK(codPedido As String) As Boolean

                    Dim campoFecha As String

                    ' The tariff date is the delivery date when TarifaCFechaEntrega is set, and
                    ' the order date otherwise.
                    If _core.ParametroConfiguracion("TarifaCFechaEntrega").A_Boolean Then
                        campoFecha = "FECHA_ENTREGA"
                    Else
                        campoFecha = "FECHA_PEDIDO"
                    End If

                    Dim datos = ValorCampos(codPedido, "Tarifa,IdContrato,Divisa,FECHA_CIERRE," & campoFecha & ",TIPO_TERCERO,COD_TERCERO,COD_CENTRO")

                    ' Raised before the Try, so a missing document propagates to the caller and
                    ' PreciosOK is not written.
                    If datos Is Nothing Then Throw New Exception("Documento no encontrado: " & codPedido)

                    Dim resp As Boolean = True

                    Try

                        Dim tarifa As String = datos(0).ToString
                        Dim contrato As Integer = _DB.A_Integer(datos(1))
                        Dim monedaDoc As String = datos(2).ToString
                        Dim cerrado As Boolean

                        If IsDate(datos(3)) Then
                            cerrado = True
                        Else
                            cerrado = False
                        End If

                        Dim fechaDoc As Date = datos(4)

                        Dim tipoTercero As String = datos(5).ToString
                        Dim codTercero As String = datos(6).ToString
                        Dim codCentro As String = datos(7).ToString

                        ' A missing header tariff is looked up first on the supplier's centre
                        ' (only if the document has one) and then on the supplier's TARIFA_PRO. A
                        ' tariff found this way is saved back on the document.
                        If tarifa = "" Then
                            If codCentro <> "" Then tarifa = _core.Empresa.Centros.DimeDatoCentro_s(tipoTercero, codTercero, codCentro, "TARIFA")
                            If tarifa = "" Then tarifa = _core.Empresa.Terceros.ValorCampo_s(codTercero, "TARIFA_PRO")
                            If tarifa <> "" Then Actualizar(codPedido, "Tarifa", tarifa)
                        End If

                        ' With neither a tariff nor a contract there is nothing to check prices
                        ' against, so the result is False.
                        If tarifa = "" AndAlso contrato = 0 Then
                            resp = False
                            Exit Try
                        End If

                        Dim SQL As String
                        Dim dt As DataTable

                        Dim tarifa_cnt As String

                        ' A non-zero contract id is True. A contract whose tariff or currency
                        ' differs from the document's gets a message and returns False. An empty
                        ' contract value is not treated as a difference.
                        If contrato Then
                            tarifa_cnt = _core.Empresa.Contratos.ValorCampo_s(contrato, "Tarifa")
                            If tarifa <> tarifa_cnt And tarifa_cnt <> "" Then
                                MsgBox("No coincide la tarifa del documento (" & tarifa & ") con la tarifa del contrato (" & tarifa_cnt & ")")
                                resp = False
                                Return False
                            End If

                            Dim div_cnt = _core.Empresa.Contratos.ValorCampo_s(contrato, "Moneda")
                            If monedaDoc <> div_cnt AndAlso div_cnt <> "" Then
                                MsgBox("No coincide la moneda del documento (" & monedaDoc & ") con la moneda del contrato (" & div_cnt & ")")
                                resp = False
                                Return False
                            End If
                        End If

                        ' The LEFT JOIN keeps lines whose article has no contract line. Contract
                        ' price, discounts and price origin are matched by article code.
                        SQL = "SELECT L.UDS,L.KGS,L.COD_ARTICULO,L.PRECIO_DIV,L.P_DESC1,L.P_DESC2, L.P_DESC3 ,CL.PrecioMon,CL.PDto1,CL.PDto2,CL.PDto3,CL.OriPrecio,L.UD_REAL,L.KG_REAL" &
                               " FROM TB_ALBC_CAB C JOIN TB_ALBC_LIN L ON L.COD_PEDIDO=C.COD_PEDIDO" &
                               " LEFT JOIN ContratosLin CL ON CL.IdContrato=C.IdContrato AND CL.CodArticulo=L.COD_ARTICULO" &
                               " WHERE C.COD_PEDIDO=" & codPedido.SQL_EntreComillas

                        dt = _DB.DataTable(SQL)

                        For Each dr In dt.Rows

                            Dim uds As Double = _DB.A_Double(dr("UDS"))
                            Dim kgs As Double = _DB.A_Double(dr("KGS"))
                            Dim udsReal As Double = _DB.A_Double(dr("UD_REAL"))
                            Dim kgsReal As Double = _DB.A_Double(dr("KG_REAL"))

                            ' Lines with all four quantities at zero are ignored.
                            If udsReal <> 0 Or kgsReal <> 0 Or uds <> 0 Or kgs <> 0 Then

                                Dim oriPrecio As String
                                ' Without a contract the price always comes from the tariff ("T").
                                ' With a contract the contract line's OriPrecio decides, but a
                                ' zero contract price also falls back to the tariff.
                                If contrato Then
                                    oriPrecio = dr("OriPrecio").ToString
                                Else
                                    oriPrecio = "T"
                                End If

                                Dim PrecioMon = _DB.A_Decimal(dr("PrecioMon"))
                                If PrecioMon = 0 Then oriPrecio = "T"

                                Dim precioCalculado As Decimal
                                If oriPrecio = "T" Then
                                    Dim codArticulo As String = dr("COD_ARTICULO").ToString
                                    ' The tariff is priced on the larger of ordered and received
                                    ' quantities, for example 10 ordered and 12 received gives 12.
                                    ' The date is passed as dd/MM/yyyy text.
                                    precioCalculado = _core.Empresa.Tarifas.DimePrecio(True, tarifa, codArticulo, Math.Max(uds, udsReal), Math.Max(kgs, kgsReal), monedaDoc, Format(fechaDoc, "dd/MM/yyyy"))
                                Else
                                    precioCalculado = PrecioMon
                                End If

                                Dim PRECIO_DIV As Double = _DB.A_Double(dr("PRECIO_DIV"))
                                ' A line passes only when PRECIO_DIV equals the computed price and
                                ' all three discounts equal the contract's PDto1-3. The first
                                ' mismatch sets resp to False and leaves the loop.
                                If PRECIO_DIV = precioCalculado Then
                                    If _DB.A_Double(dr("P_desc1")) <> _DB.A_Double(dr("PDto1")) Then
                                        resp = False
                                        Exit Try
                                    End If
                                    If _DB.A_Double(dr("P_desc2")) <> _DB.A_Double(dr("PDto2")) Then
                                        resp = False
                                        Exit Try
                                    End If
                                    If _DB.A_Double(dr("P_desc3")) <> _DB.A_Double(dr("PDto3")) Then
                                        resp = False
                                        Exit Try
                                    End If
                                Else
                                    resp = False
                                    Exit Try
                                End If

                            End If

                        Next

                        Return resp

                    Catch ex As Exception

                        SW.Util.MostrarError(ex)
                        resp = False
                        Return False

                    Finally

                        ' CInt(True) is -1 in VB, so Abs turns True into 1 and False into 0.
                        Actualizar(codPedido, "PreciosOK", Math.Abs(CInt(resp)))

                    End Try

                End Function

            End Class

            ''' <summary>
            ''' Purchase document lines stored in TB_ALBC_LIN, keyed by COD_PEDIDO and NUM_LINEA.
            ''' </summary>
            Public Class __LineasAlbC

                Inherits NorsaNia.__Maestro

                Private _core As __Core

                Public Sub New(core_ As __Core)

                    MyBase.New(core_.Conexion, "LineasAlbC", NorsaNia.__Maestro.Crear_DD("TB_ALBC_LIN", "L", "", "COD_PEDIDO,NUM_LINEA", "", "", "", "", "", "", "", "", True, 0), "Línea de doc de compra", 0)
                    _core = core_

                End Sub

                Public Function DimeSiguienteNumeroLinea(codPedido As String) As Integer

                    Try

                        Dim sql = "SELECT NUM_LINEA FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & codPedido.SQL_EntreComillas & " ORDER BY NUM_LINEA DESC"

                        Dim dv = _DB.DimeValorCampos(sql)

                        If dv Is Nothing Then
                            Return 1
                        Else
                            Dim maxima As Integer = _DB.A_Integer(dv(0))
                            Return maxima + 1
                        End If

                    Catch ex As Exception

                        SW.Util.MostrarError(ex)
                        Return Nothing

                    End Try

                End Function

                ''' <summary>
                ''' Adds a line to an existing purchase document. Fields are added to the caller's
                ''' campos/valores through CV_Incrementar before MyBase.Nuevo writes the record, so
                ''' extra fields passed in are saved with the line.
                ''' </summary>
                Public Function Nuevo(codPedido As String,
                                      ByRef linea As Integer,
                                      codArticulo As String,
                                      ByRef concepto As String,
                                      descripcion As String,
                                      udPed As Double,
                                      kgPed As Double,
                                      udAlb As Double,
                                      Optional kgAlb As Double = 0,
                                      Optional udPrecio As String = "",
                                      Optional precioDiv As Double = 0,
                                      Optional ByRef respPrecioEur As Double = Nothing,
                                      Optional campos As String() = Nothing,
                                      Optional valores As Object() = Nothing) As Boolean

                    Try

                        Dim datos = _DB.DimeValorCampos("SELECT FECHA_ENTREGA,RegIva,DIVISA FROM TB_ALBC_CAB WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido))

                        If datos Is Nothing Then
                            MsgBox("NO SE HA ENCONTRADO EL PEDIDO " & codPedido)
                            Return False
                        End If

                        Dim fecha As Date = CDate(datos(0))
                        Dim regimenIva As String = datos(1).ToString
                        Dim divisa As String = datos(2).ToString

                        ' A header without a currency uses the company currency.
                        If divisa = "" Then divisa = _core.Sistema.Empresa.Moneda

                        If regimenIva = "" Then
                            MsgBox("EL DOCUMENTO " & codPedido & " NO TIENE REGIMEN DE IVA")
                            Return False
                        End If

                        ' Rounds the received kilos to the application's weight format before
                        ' storing them.
                        kgAlb = Format(kgAlb, _core.FormatoPeso).A_Double

                        If concepto = "" Then concepto = _core.Empresa.Articulos.DimeNombre(codArticulo)

                        Dim codIva = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "TIPOIVACOMPRA")

                        Dim tasaIva As Double
                        Dim tasaReq As Double

                        _core.Sistema.TiposOperacion.DimeTipos(fecha, regimenIva, codIva, tasaIva, tasaReq)

                        ' The stored VAT rate is the VAT plus the surcharge, for example 21 + 5.2
                        ' = 26.2.
                        Dim tipoIva As Double = tasaIva
                        tipoIva += tasaReq

                        ' A linea of 0 means no number was given. The next free number is used and
                        ' passed back to the caller by reference.
                        If linea = Nothing Then linea = Me.DimeSiguienteNumeroLinea(codPedido)

                        Dim precioPTS = _core.Sistema.Monedas.DimeValorPTS(divisa, precioDiv, respPrecioEur)
                        Dim tipoPrecio = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "TIPO_PRECIO").A_Integer

                        _DB.CV_Incrementar(campos, valores, "COD_PEDIDO", codPedido)
                        _DB.CV_Incrementar(campos, valores, "NUM_LINEA", Format(linea, ""))
                        _DB.CV_Incrementar(campos, valores, "UDS", udPed)
                        _DB.CV_Incrementar(campos, valores, "KGS", kgPed)
                        _DB.CV_Incrementar(campos, valores, "COD_ARTICULO", codArticulo)
                        _DB.CV_Incrementar(campos, valores, "CONCEPTO", concepto)
                        _DB.CV_Incrementar(campos, valores, "DESCRIPCION", descripcion)
                        _DB.CV_Incrementar(campos, valores, "TIPO_PRECIO", tipoPrecio)
                        _DB.CV_Incrementar(campos, valores, "UD_REAL", udAlb)
                        _DB.CV_Incrementar(campos, valores, "KG_REAL", kgAlb)
                        _DB.CV_Incrementar(campos, valores, "PRECIO_DIV", precioDiv)
                        _DB.CV_Incrementar(campos, valores, "CodIva", codIva)
                        _DB.CV_Incrementar(campos, valores, "TIPO_IVA", tipoIva)
                        _DB.CV_Incrementar(campos, valores, "PRECIO_PTS", precioPTS)
                        _DB.CV_Incrementar(campos, valores, "PRECIO_EUR", respPrecioEur)

                        ' With no price unit given, articles with TIPO_PRECIO 0 are priced per kg
                        ' and all others per unit.
                        If udPrecio = "" Then
                            If tipoPrecio = 0 Then
                                udPrecio = "kg"
                            Else
                                udPrecio = "ud"
                            End If
                        End If

                        _DB.CV_Incrementar(campos, valores, "UD", udPrecio)

                        Dim res = MyBase.Nuevo(campos, valores)
                        ' A Nothing result from the base insert is reported as a failed save.
                        If res Is Nothing Then
                            MsgBox("Error grabando línea")
                            Return False
                        End If

                        Return True

                    Catch ex As Exception

                        SW.Util.MostrarError(ex)
                        Return False

                    End Try

                End Function

            End Class

        End Class

    End Class
End Class
