Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Fra


        ''' <summary>
        ''' Puts Dia into the month and year of Fecha, stepping the day down until the text parses
        ''' as a date. Day 31 in a 28-day month tries 30, then 29, then 28. If Dia reaches 1 without
        ''' a valid date, the result stays the default Date. Parsing goes through IsDate/DateValue,
        ''' so it follows the current culture's day/month order.
        ''' </summary>
        Private Shared Function Fecha_CambiaDia(ByRef Fecha As Date, ByRef Dia As Integer) As Date
            Try
                Dim Respuesta As String
                Dim FechaReal As Date = Fecha
                Respuesta = Format(Dia, "") & "/" & Format(FechaReal, "MM/yyyy")

                If IsDate(Respuesta) Then
                    Fecha_CambiaDia = DateValue(Respuesta)
                Else
                    If Dia > 1 Then
                        Fecha_CambiaDia = Fecha_CambiaDia(FechaReal, Dia - 1)
                    End If
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        Public Shared Function PantallaCobro(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal Vencimiento As Integer) As Boolean
            Try
                Dim TablaCab As String = ""

                DimeTablas(EsCompra, TablaCab)
                ' Column order matters: Rs(0) to Rs(4) below are read by position in this list.
                Dim Cad As String = "SELECT DIVISA,COD_TERCERO,TIPO_TERCERO,IMPORTE_PENDIENTE,MEDIO_COBRO_PREV"
                Cad &= " FROM " & TablaCab
                Cad &= " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                Dim Rs() = _Sesion.Db.DimeValorCampos(Cad)
                ' Exit Function here returns the default False, as does the Catch block.
                If Rs Is Nothing Then MsgBox("No se ha encontrado la factura " & CodFra) : Exit Function

                Dim CobroPend As Double = _Sesion.Db.A_Double(Rs(3))
                ' A negative pending amount is only warned about; answering anything but Yes
                ' cancels without opening the dialog.
                If CobroPend < 0 Then
                    If MsgBox("El importe pendiente es " & CobroPend & vbCrLf & "¿Abro la pantalla de registro de cobros?",
                        vbYesNo) <> MsgBoxResult.Yes Then Return False
                End If
                Dim FmCobro As New FFraCobro
                FmCobro.z_CodFactura = CodFra
                FmCobro.z_Divisa = Rs(0).ToString
                FmCobro.z_CodTercero = Rs(1).ToString
                FmCobro.z_Tercero = _ST.Core.Empresa.Terceros.DimeNombre(Rs(1).ToString)
                FmCobro.z_TipoTercero = Rs(2).ToString
                FmCobro.z_CobroPendiente = CobroPend
                FmCobro.z_MedioPrevisto = Rs(4).ToString
                ' ShowDialog blocks, so the pending-amount refresh below runs only after the user
                ' closes the payment form.
                FmCobro.ShowDialog()

                ActualizarCobrosPtes(EsCompra, CodFra)
                Return True

            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try

        End Function

        Public Shared Function RegistrarCobro(ByVal CodFactura As String, ByVal Fecha As Date, ByVal MedioCobro As String, ByVal Importe As Double,
                                              ByVal Caja As String, ByRef RespCobroPendiente As Double, ByVal Vencimiento As Date,
                                              ByVal Divisa As String) As Boolean
            Try
                Dim Cad As String

                Dim Nuevo As String
                ' Payment IDs are today's date as ddMMyyyy (8 characters) followed by a per-day
                ' counter, so the LIKE prefix selects only today's IDs.
                Dim Ymd As String = Format(_ST.Core.DimeFecha(), "ddMMyyyy")
                Cad = "SELECT ID_COBRO FROM TB_COBROS WHERE ID_COBRO LIKE '" & Ymd & "%' ORDER BY ID_COBRO DESC"
                Dim dt As DataTable = _Sesion.Db.DataTable(Cad)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    Nuevo = "001"
                Else
                    Dim Rw As DataRow = dt.Rows(0)

                    Nuevo = Rw.Item(0).ToString
                    ' Text ordering puts "999" after "1000", so the highest counter is taken by value.
                    For Each RwC As DataRow In dt.Rows
                        ' Substring(8) drops the date prefix, so only the counter parts are
                        ' compared numerically.
                        If Extensiones.A_Double(RwC.Item(0).ToString.Substring(8)) > Extensiones.A_Double(Nuevo.Substring(8)) Then Nuevo = RwC.Item(0).ToString
                    Next
                    Nuevo = Nuevo.Substring(8)
                    ' Increments the counter while keeping at least its current width. "007"
                    ' becomes "008", while "999" formats as "1000" because the mask "000" only
                    ' pads and never truncates. The first payment of a day starts at "001".
                    Nuevo = Format(Extensiones.A_Double(Nuevo) + 1, StrDup(Len(Nuevo), "0"))
                End If
                Nuevo = Ymd & Nuevo

                Dim EfvoCaja As Boolean = False
                Dim EfvoTarjeta As Boolean = False
                Cad = "SELECT CH_EFECTIVO,CH_TARJETA FROM TB_MEDIOS_PAGO WHERE COD_M_PAGO=" & _Sesion.Db.SQL.PonComillas(MedioCobro)
                Dim Rs() = _Sesion.Db.DimeValorCampos(Cad)
                ' If the payment method is unknown, both flags stay False, so it is treated as
                ' neither cash nor card.
                If Rs IsNot Nothing Then
                    EfvoCaja = _Sesion.Db.A_Boolean(Rs(0))
                    EfvoTarjeta = _Sesion.Db.A_Boolean(Rs(1))
                End If
                ' Cash and card payments are due immediately, so the caller's due date is replaced
                ' with today.
                If EfvoCaja Or EfvoTarjeta Then Vencimiento = _ST.Core.DimeFecha

                Dim CodTerceroFra As String = ""
                Dim RazonSocial As String = ""
                Dim TipoTercero As String = ""
                ' The third party is always read from TablaFraVCab. If the invoice is not found
                ' there, the payment is stored with empty third-party fields.
                Dim CadTercero As String = "SELECT COD_TERCERO,RAZON_SOCIAL,TIPO_TERCERO FROM " & TablaFraVCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura)
                Dim RsT() = _Sesion.Db.DimeValorCampos(CadTercero)
                If RsT IsNot Nothing Then
                    CodTerceroFra = RsT(0).ToString
                    RazonSocial = RsT(1).ToString
                    TipoTercero = RsT(2).ToString
                End If

                Cad = "INSERT INTO TB_COBROS () VALUES ()"
                ' The last argument is True for raw text values and False for values already
                ' formatted by A_Fecha/A_Numero or numeric literals.
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "ID_COBRO", Nuevo, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "EMPRESA", _ST.Core.Sistema.Empresa.Codigo, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "DELEGACION", _ST.Core.Sistema.Empresa.Delegacion, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "FECHA", _Sesion.Db.SQL.A_Fecha(Fecha, True), False)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "IMPORTE", _Sesion.Db.SQL.A_Numero(Importe), False)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "DIVISA", Divisa, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "VENCIMIENTO", _Sesion.Db.SQL.A_Fecha(Vencimiento, False), False)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "COD_CAJA", Caja, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "MEDIO_COBRO", MedioCobro, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "COD_TERCERO", CodTerceroFra, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "TERCERO", RazonSocial, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "TIPO_TERCERO", TipoTercero, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "COD_FACTURA", CodFactura, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "CREADO_POR", _ST.Usuario, True)
                Cad = _Sesion.Db.SQL.ColocarCampoINSERT(Cad, "CH_EXPORTADO", "0", False)
                ' If the insert fails, nothing else runs and the function returns the default
                ' False.
                If _Sesion.Db.EjecutarSql(Cad) Then
                    ' RespCobroPendiente is ByRef, so the caller sees the new balance. For
                    ' example, 100 pending with a payment of 60 leaves 40.
                    RespCobroPendiente = RespCobroPendiente - Importe
                    SW.Util.DarMensaje("OK COBRO")

                    'Si el cobro es en efectivo, registro el movimiento en cajas
                    If Caja <> "" And (EfvoCaja) Then
                        Fra.Caja.RegistrarMov(Caja, Importe, "COBRO FACTURA", CodFactura, Nuevo)
                    End If

                    ' Saving the method as MEDIO_COBRO_PREV means the next PantallaCobro preloads
                    ' it into z_MedioPrevisto.
                    _Sesion.Db.EjecutarSql("UPDATE " & TablaFraVCab & " SET MEDIO_COBRO_PREV=" & _Sesion.Db.SQL.PonComillas(MedioCobro) & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura))
                    ' The 0.01 tolerance absorbs floating-point leftovers. A payment of 60 against
                    ' 60 pending clears the invoice and stamps today as the real due date. Any
                    ' other balance, including a negative one from overpaying, stays flagged as
                    ' pending.
                    If Math.Abs(RespCobroPendiente) < 0.01 Then
                        _Sesion.Db.EjecutarSql("UPDATE " & TablaFraVCab & " SET IMPORTE_PENDIENTE=0,CH_COBROS_PENDIENTES=0,VENCIMIENTO_REAL=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha) & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura))
                    Else
                        _Sesion.Db.EjecutarSql("UPDATE " & TablaFraVCab & " SET IMPORTE_PENDIENTE=" & _Sesion.Db.SQL.A_Numero(RespCobroPendiente) & ",CH_COBROS_PENDIENTES=1 WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura))
                    End If
                    Return True

                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try

        End Function

        Public Shared Function NuevaLinea(ByVal EsCompra As Boolean, ByVal FechaFra As Date, ByRef TablaCab As String, ByRef TablaLin As String, ByRef CodFra As String, ByRef Linea As Integer, ByRef TipoPrecio As Integer,
                                          ByRef DelTercero As String, ByRef Ud As Decimal, ByRef KG As Double, ByRef Codigo As String, ByRef Concepto As String, ByRef Observacion As String, ByRef PrecioDiv As Double, ByRef Divisa As String,
                                          ByRef PDesc1 As Double, ByRef PDesc2 As Double, ByRef pDesc3 As Double, ByRef pDescCab As Double, ByVal TipoIva As String, ByRef PIva As Double, ByRef pRe As Double,
                                          ByRef PIrpf As Double, Optional ByRef Albaran As String = "",
                                          Optional ByRef FraDesde As Date = Nothing,
                                          Optional ByRef FraHasta As Date = Nothing,
                                          Optional ByRef CalcularLinea As Boolean = False, Optional ByRef RefPedido As String = "", Optional ByRef RefAlbaran As String = "",
                                          Optional ByVal CuentaContable As String = "", Optional ByRef EsIvaIncluido As Boolean = False, Optional ByVal Estado As String = "", Optional ByVal CentroCoste As String = "", Optional ByVal CentroCoste2 As String = "", Optional ByVal CentroCoste3 As String = "") As Boolean
            Dim Sql As String = ""
            Try
                If Len(Observacion) > 20 Then Observacion = Microsoft.VisualBasic.Left(Observacion, 20) 'Controlo q no rebase los 20 caracteres max du campo
                ' An empty concept falls back to the article name, which is then cut to the same
                ' 50-character limit.
                If Concepto = "" Then Concepto = _ST.Core.Empresa.Articulos.DimeNombre(Codigo)
                If Len(Concepto) > 50 Then Concepto = Microsoft.VisualBasic.Left(Concepto, 50) 'Controlo q no rebase los caracteres max du campo

                Dim EsInversion As Boolean = False
                Dim OmitirIrpf As Boolean = False
                Dim TipoLiq As String = ""
                ' Articles that are not found keep all three defaults: not an investment, IRPF not
                ' omitted, and an empty TipoLiq.
                Dim Rs() = Datos.Articulos.DimeValorCampos(Codigo, "EsInversion,OmitirIrpf,TipoLiq")
                If Rs IsNot Nothing Then
                    EsInversion = _Sesion.Db.A_Boolean(Rs(0))
                    OmitirIrpf = _Sesion.Db.A_Boolean(Rs(1))
                    TipoLiq = Rs(2).ToString
                End If

                ' VAT is only resolved when the caller passes no type. Otherwise the caller's PIva
                ' and pRe are used as given.
                If TipoIva = "" Then
                    ' Articles with TipoLiq "VT" take the sales-side VAT type even on purchase
                    ' invoices.
                    If TipoLiq = "VT" Then TipoIva = _ST.Core.Empresa.Articulos.DimeTipoIva(False, Codigo) Else TipoIva = _ST.Core.Empresa.Articulos.DimeTipoIva(EsCompra, Codigo)

                    Dim RegIva As String = DimeValorCampo(TablaCab, CodFra, "RegIva")
                    ' On purchases, the header's regime decides the type. "VT" articles under
                    ' REGESP are looked up as VNAC, and articles with no TipoLiq under REGESP are
                    ' forced to type GANPE105.
                    If EsCompra And TipoLiq = "VT" Then
                        If RegIva.ToUpper = "REGESP" Then RegIva = "VNAC"
                    Else
                        If EsCompra And RegIva.ToUpper = "REGESP" And TipoLiq = "" Then TipoIva = "GANPE105"
                    End If

                    ' PIva and pRe are passed here, and the values they hold afterwards drive the
                    ' price calculation and the stored rates below.
                    _ST.Core.Sistema.TiposOperacion.DimeTipos(FechaFra, RegIva, TipoIva, PIva, pRe)
                End If


                Sql = "INSERT INTO " & TablaLin & " () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_FACTURA", CodFra, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUM_LINEA", Format(Linea, ""), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DEL_TERCERO", DelTercero, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UD", _Sesion.Db.SQL.A_Numero(Ud), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DENOM_UD", "UD", True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KG", _Sesion.Db.SQL.A_Numero(KG), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_PR", _Sesion.Db.SQL.A_Numero(TipoPrecio), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CODIGO", Codigo, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", Concepto, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OBSERVACION", Observacion, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CENTRO_COSTE", CentroCoste, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CENTRO_COSTE2", CentroCoste2, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CENTRO_COSTE3", CentroCoste3, True)

                ' CInt(True) is -1 in Visual Basic, so Math.Abs turns the flag into 1 or 0 for the
                ' column.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ES_IVA_INCL", Format(Math.Abs(CInt(EsIvaIncluido)), ""), False)
                ' The factor adds VAT and surcharge together. For PIva 21 and pRe 5.2 it is 1.262.
                Dim fact As Double = 1 + ((PIva + pRe) / 100)
                Dim ptesindto As Double
                Dim ptesDTO As Double
                ' When VAT is included, PrecioDiv is the gross price: 126.2 with factor 1.262
                ' gives a net 100. Otherwise PrecioDiv is net, and 100 becomes a gross 126.2.
                If EsIvaIncluido Then
                    ptesDTO = PrecioDiv
                    ptesindto = ptesDTO / fact
                Else
                    ptesindto = PrecioDiv
                    ptesDTO = PrecioDiv * fact
                End If
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_DIVISA", _Sesion.Db.SQL.A_Numero(ptesindto), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_DIV_II", _Sesion.Db.SQL.A_Numero(ptesDTO), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DIVISA", Divisa, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_DESC1", _Sesion.Db.SQL.A_Numero(PDesc1), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_DESC2", _Sesion.Db.SQL.A_Numero(PDesc2), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_DESC3", _Sesion.Db.SQL.A_Numero(pDesc3), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_DESC_CAB", _Sesion.Db.SQL.A_Numero(pDescCab), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_IVA", _Sesion.Db.SQL.A_Numero(PIva), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_RECARGO", _Sesion.Db.SQL.A_Numero(pRe), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_IRPF", _Sesion.Db.SQL.A_Numero(PIrpf), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodIva", TipoIva, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ALBARAN", Albaran, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "REF_PEDIDO", RefPedido, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "REF_ALBARAN", RefAlbaran, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CUENTA_CONT", CuentaContable, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ESTADO_PR", Estado, True)
                ' An omitted date is Nothing, which is 1 January of year 1. Such dates, and the
                ' 30/12/1899 zero date, are never written, so DESDE/HASTA are only set for real
                ' dates.
                If IsDate(FraDesde) Then If FraDesde > #12/30/1899# Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESDE", _Sesion.Db.SQL.A_Fecha(FraDesde, False), False)
                If IsDate(FraHasta) Then If FraHasta > #12/30/1899# Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "HASTA", _Sesion.Db.SQL.A_Fecha(FraHasta, False), False)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OmitirIrpf", Format(Math.Abs(CInt(OmitirIrpf)), ""), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoLiq", TipoLiq, True)

                If _Sesion.Db.EjecutarSql(Sql) Then
                    ' A single investment article is enough to mark the whole invoice header as
                    ' type 'I'. This happens only after the line insert succeeds.
                    If EsInversion Then
                        Sql = "UPDATE " & TablaCab & " SET TIPO_FRA='I' WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                        _Sesion.Db.EjecutarSql(Sql)
                    End If
                    ' Recalculation is opt-in, so callers inserting many lines can skip it and
                    ' recalculate later.
                    If CalcularLinea Then Fra.CalcularLinea(TablaCab, TablaLin, CodFra, Linea)
                    Return True
                Else
                    ' A failed insert only shows a message, and the function returns the default
                    ' False.
                    MsgBox("Error grabando LÍNEA")
                End If
            Catch ex As Exception
                ' The exception text is shown together with the SQL built so far, which shows how
                ' far the statement got.
                MsgBox(ex.ToString & vbCrLf & Sql)
            End Try
        End Function
    End Class

End Class
End Namespace
