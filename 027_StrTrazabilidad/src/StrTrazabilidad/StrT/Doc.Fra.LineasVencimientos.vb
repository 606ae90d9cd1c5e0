' Recalculates and stores the amounts of a single invoice line, assigns ledger accounts to an
' invoice header and its lines, deletes and inserts due-date rows, and passes invoice printing to
' ImprimirDX. Every database read and write goes through the shared _Sesion.Db, on table names
' that the caller passes in or that VencimientoNuevo picks. CalcularLinea relies on DimeDivisaFra
' for the currency, exchange rates and rounding format. These come back through ByRef parameters,
' so later calls can reuse them. Methods that catch an exception show it with MostrarError; the
' Boolean ones then return False.
Option Strict Off
Imports NorsaNia.StrMaestro
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Access
Imports DevExpress.XtraEditors.Mask
Imports StrControlesDX
Imports DevExpress.XtraBars.Docking2010.Views.Tabbed
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports NorsaNia


Imports StrMenuDesign.ModuloTPV
Imports StrMenuDesign
Imports DrameZa
Imports StrExtensiones
Imports SW.Util
Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Fra


        ''' <summary>
        ''' Reads one invoice line and derives its gross, discounted, net, tax and withholding
        ''' amounts, plus peseta and euro equivalents. It writes them all back in one UPDATE keyed
        ''' by COD_FACTURA and NUM_LINEA. Returns True only when EjecutarSql gives a nonzero result;
        ''' a missing line or an exception leaves the default False.
        ''' </summary>
        Public Shared Function CalcularLinea(ByRef TablaCab As String, ByRef TablaLin As String,
                    ByRef CodFactura As String, ByRef Linea As Integer,
                    Optional ByRef Divisa As String = "", Optional ByRef CambioPts As Double = 0, Optional ByRef CambioEur As Double = 0,
                    Optional ByRef FormatoDivisa As String = "", Optional ByRef FormatoPrecios As String = "") _
                                            As Boolean
            Try
                Dim CantCompra As Double
                Dim PrecioBrutoDiv As Double
                Dim ImporteBrutoDif As Double
                Dim SQL As String
                Dim Campos() As Object
                Dim CuotaIVA As Double
                Dim CuotaRecargo As Double
                Dim IRPF As Double
                Dim ImporteBaseDif As Double
                Dim ImporteDD As Double
                Dim Liquido As Double
                Dim Importe_pts As Double
                Dim PrecioPts As Double
                Dim ImporteEur As Double
                Dim PrecioEur As Double
                Dim PIva As Double
                Dim PRecargo As Double
                Dim PIrpf As Double
                Dim IvaIncl As Boolean
                Dim Xiva As String
                Dim PDto, PrecioBrutoDivII, ImporteBrutoDivII, Dto1, Dto2, Dto3, Dto4, Dto5 As Double
                Dim PDtoLin As Double
                Dim DescLinea As Double
                Dim DescCabecera As Double
                Dim DescCabecera1 As Double

                ' Divisa, both rates and the formats are ByRef, so when the header is read here
                ' the caller gets them back. It can pass them in for the next line of the same
                ' invoice and skip this query.
                If Divisa = "" Then
                    Divisa = DimeDivisaFra(TablaCab, CodFactura, CambioPts, CambioEur, FormatoDivisa, FormatoPrecios)
                End If

                ' The Campos indexes below follow this column order, e.g. Campos(12) is
                ' ES_IVA_INCL and Campos(13) is PRECIO_DIV_II.
                SQL = "SELECT UD,KG,TIPO_PR,PRECIO_DIVISA,DIVISA,P_DESC1,P_DESC2,P_DESC3,P_DESC_CAB,P_IVA,P_RECARGO,P_IRPF,ES_IVA_INCL," _
                    & "PRECIO_DIV_II,P_DESC4,P_DESC5 " _
                    & "FROM " & TablaLin & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura) & " AND NUM_LINEA=" & Linea
                Campos = _Sesion.Db.DimeValorCampos(SQL)
                If Campos Is Nothing Then Exit Function


                ' Any TIPO_PR other than 1 takes the quantity from KG instead of UD.
                If _Sesion.Db.A_Integer(Campos(2)) = 1 Then
                    '---por unidades
                    CantCompra = _Sesion.Db.A_Double(Campos(0))
                Else
                    CantCompra = _Sesion.Db.A_Double(Campos(1))
                End If
                ' Under Option Strict Off, any nonzero ES_IVA_INCL converts to True.
                IvaIncl = _Sesion.Db.A_Integer(Campos(12))
                PIva = _Sesion.Db.A_Double(Campos(9))
                PRecargo = _Sesion.Db.A_Double(Campos(10))
                PIrpf = _Sesion.Db.A_Double(Campos(11))

                ' PCuota converts between net and VAT-plus-surcharge prices: with P_IVA 21 and
                ' P_RECARGO 5.2 it is 1.262.
                Dim PCuota As Double = 1 + (PIva + PRecargo) / 100

                ' When the stored price includes taxes, PRECIO_DIV_II is the input and the net
                ' price is derived from it (12.62 / 1.262 = 10). No line or header discounts are
                ' applied in this branch, so DescLinea and DescCabecera1 stay 0 and the base is
                ' quantity times net price.
                If IvaIncl Then
                    PrecioBrutoDivII = _Sesion.Db.A_Double(Campos(13))
                    PrecioBrutoDiv = PrecioBrutoDivII / PCuota
                    ' Xiva carries whichever price was derived, so the UPDATE keeps PRECIO_DIVISA
                    ' and PRECIO_DIV_II consistent with each other.
                    Xiva = ",PRECIO_DIVISA=" & _Sesion.Db.SQL.A_Numero(PrecioBrutoDiv)
                    ImporteBrutoDivII = CantCompra * PrecioBrutoDivII
                    ' In this branch only the tax-included total is rounded to the currency
                    ' format; the net gross amount keeps full precision.
                    ImporteBrutoDivII = Format(ImporteBrutoDivII, FormatoDivisa).A_Double
                    ImporteBrutoDif = CantCompra * PrecioBrutoDiv
                    ImporteDD = ImporteBrutoDif
                    DescCabecera1 = 0
                    ImporteBaseDif = ImporteDD
                Else
                    ' Otherwise PRECIO_DIVISA is the input, and the tax-included price is derived
                    ' by multiplying it by PCuota.
                    PrecioBrutoDiv = _Sesion.Db.A_Double(Campos(3))
                    PrecioBrutoDivII = PrecioBrutoDiv * PCuota
                    ImporteBrutoDif = CantCompra * PrecioBrutoDiv
                    ImporteBrutoDivII = CantCompra * PrecioBrutoDivII
                    ' Rounded before discounts are taken, so the discount is computed on the
                    ' amount that will be stored as IMPORTE_BRUTO.
                    ImporteBrutoDif = Format(ImporteBrutoDif, FormatoDivisa).A_Double

                    Xiva = ",PRECIO_DIV_II=" & _Sesion.Db.SQL.A_Numero(PrecioBrutoDivII)

                    PDto = _Sesion.Db.A_Double(Campos(5)) '---p_desc 1
                    Dto1 = _Sesion.Db.A_Double(Campos(6)) '---p_desc 2
                    Dto2 = _Sesion.Db.A_Double(Campos(7)) '---p_desc 3

                    Dto3 = _Sesion.Db.A_Double(Campos(14)) '---p_desc 4
                    Dto4 = _Sesion.Db.A_Double(Campos(15)) '---p_desc 5


                    ' The five line discounts compound rather than add: 10% and 5% give 100 - 0.90
                    ' * 0.95 * 100 = 14.5%, not 15%.
                    PDtoLin = 100 - (1 - PDto / 100) * (1 - Dto1 / 100) * (1 - Dto2 / 100) * (1 - Dto3 / 100) * (1 - Dto4 / 100) * 100
                    If PDtoLin <> 0 Then
                        DescLinea = PDtoLin * ImporteBrutoDif / 100
                        DescLinea = Format(DescLinea, FormatoDivisa).A_Double
                    End If

                    ' Net after the line discount, e.g. a gross of 100 with 14.5% gives 85.5.
                    ImporteDD = ImporteBrutoDif - DescLinea

                    ImporteDD = Format(ImporteDD, FormatoDivisa).A_Double
                    DescCabecera = _Sesion.Db.A_Double(Campos(8))

                    ' The header discount applies to the line net after its own discounts. For
                    ' example, 2% of 85.5 is 1.71, giving a base of 83.79; this value is stored
                    ' without rounding.
                    If DescCabecera <> 0 Then
                        DescCabecera1 = DescCabecera * ImporteDD / 100
                    End If

                    ImporteBaseDif = ImporteDD - DescCabecera1

                End If


                ' Taxes and withholding all work on the same base. Base 100 with 21% VAT, 5.2%
                ' surcharge and 15% withholding gives 21, 5.2 and 15, so LIQUIDO is 111.2.
                CuotaIVA = ImporteBaseDif * PIva / 100
                CuotaRecargo = ImporteBaseDif * PRecargo / 100
                IRPF = ImporteBaseDif * PIrpf / 100
                Liquido = ImporteBaseDif + CuotaIVA + CuotaRecargo - IRPF

                ' Peseta and euro figures are the base times the header rates, so a zero rate
                ' stores zero.
                Importe_pts = ImporteBaseDif * CambioPts
                ImporteEur = ImporteBaseDif * CambioEur

                ' Unit prices are the discounted base divided by quantity: a base of 90 over 3
                ' units at rate 1 gives 30. With zero or negative quantity they fall back to the
                ' undiscounted net price times the rate, which also avoids dividing by zero.
                If CantCompra > 0 Then
                    PrecioPts = Importe_pts / CantCompra
                    PrecioEur = ImporteEur / CantCompra
                Else
                    PrecioPts = PrecioBrutoDiv * CambioPts
                    PrecioEur = PrecioBrutoDiv * CambioEur
                End If


                SQL = "UPDATE " & TablaLin
                SQL = SQL & " SET DIVISA=" & _Sesion.Db.SQL.PonComillas(Divisa)
                SQL = SQL & ",IMPORTE_BRUTO=" & _Sesion.Db.SQL.A_Numero(ImporteBrutoDif)
                SQL = SQL & ",IMPORTE_DD=" & _Sesion.Db.SQL.A_Numero(ImporteDD)
                SQL = SQL & ",DESC_CAB=" & _Sesion.Db.SQL.A_Numero(DescCabecera1)
                SQL = SQL & ",DESC_LIN=" & _Sesion.Db.SQL.A_Numero(DescLinea)
                SQL = SQL & ",IMPORTE_BASE=" & _Sesion.Db.SQL.A_Numero(ImporteBaseDif)
                SQL = SQL & ",CUOTA_IVA=" & _Sesion.Db.SQL.A_Numero(CuotaIVA)
                SQL = SQL & ",CUOTA_RECARGO=" & _Sesion.Db.SQL.A_Numero(CuotaRecargo)
                SQL = SQL & ",IRPF=" & _Sesion.Db.SQL.A_Numero(IRPF)
                SQL = SQL & ",LIQUIDO=" & _Sesion.Db.SQL.A_Numero(Liquido)
                SQL = SQL & ",BASE_PTS=" & _Sesion.Db.SQL.A_Numero(Importe_pts)
                SQL = SQL & ",BASE_EUR=" & _Sesion.Db.SQL.A_Numero(ImporteEur)
                SQL = SQL & ",PRECIO_PTS=" & _Sesion.Db.SQL.A_Numero(PrecioPts)
                SQL = SQL & ",PRECIO_EUR=" & _Sesion.Db.SQL.A_Numero(PrecioEur)
                SQL = SQL & ",IMPORTE_DIV_II=" & _Sesion.Db.SQL.A_Numero(ImporteBrutoDivII)
                ' The tax-included total and price are converted with the same header rates as the
                ' base.
                SQL = SQL & ",IMPORTE_EUR_II=" & _Sesion.Db.SQL.A_Numero(ImporteBrutoDivII * CambioEur)
                SQL = SQL & ",IMPORTE_PTS_II=" & _Sesion.Db.SQL.A_Numero(ImporteBrutoDivII * CambioPts)


                SQL = SQL & Xiva
                SQL = SQL & ",PRECIO_EUR_II=" & _Sesion.Db.SQL.A_Numero(PrecioBrutoDivII * CambioEur)
                SQL = SQL & ",PRECIO_PTS_II=" & _Sesion.Db.SQL.A_Numero(PrecioBrutoDivII * CambioPts)
                SQL = SQL & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFactura) & " AND NUM_LINEA=" & Linea
                If _Sesion.Db.EjecutarSql(SQL, False) <> 0 Then
                    Return True
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Sets the third party's account on the invoice header and gives each line an account,
        ''' from its article or, for purchases, from the expediente linked to its order. It then
        ''' stores one article account on the header when all lines with a euro base agree. Returns
        ''' False when the header row is missing, the header update fails, the account parameter is
        ''' empty, a line gets no account or a line update fails.
        ''' </summary>
        Public Shared Function ColocarCuentas(ByRef TablaCab As String, ByRef TablaLin As String,
                    ByRef CodFra As String, ByRef EsCompras As Boolean,
                    Optional ByRef CuentaTercero As String = "", Optional ByRef ContraPartida As String = "",
                    Optional ByRef RespCodTercero As String = "") As Boolean
            Try
                Dim SQL As String
                Dim Campos() As Object
                Dim Codtercero As String
                Dim DelTercero As String
                Dim TipoTercero As String
                Dim CuentaCont As String
                Dim Cuenta As String
                Dim RsL As DataTable
                Dim Linea As Integer
                Dim TipoLin As String
                Dim CodArtLin As String
                Dim CuentaLin As String
                Dim CtaMercaderias As String
                Dim Origen As String

                Dim TipoDoc As String
                Dim EsProduct As Boolean
                Dim CtaArtCab As String = ""
                Dim CuentaOrigen As String
                Dim CuentaLinea As String
                Dim CtaDestino As String = ""
                Dim RefPedido As String

                SQL = "SELECT COD_TERCERO,DEL_TERCERO,TIPO_TERCERO,TIPO_DOC FROM " & TablaCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                Campos = _Sesion.Db.DimeValorCampos(SQL)
                If Campos Is Nothing Then Exit Function

                ' RespCodTercero is filled before any check, so the caller sees the third-party
                ' code even when the function later returns False.
                Codtercero = Campos(0).ToString
                RespCodTercero = Codtercero
                DelTercero = Campos(1).ToString
                TipoTercero = Campos(2).ToString
                TipoDoc = Campos(3).ToString

                Dim TablaCodCta As String = ""
                ' TablaCodCta is passed to this lookup and later to each article account lookup.
                Cuenta = Datos.Terceros.DimeCuentaCliente(EsCompras, TipoTercero, Codtercero, DelTercero, TablaCodCta)
                ' A missing account only shows a message; processing goes on and the header keeps
                ' its previous CUENTA_CONT.
                If Cuenta = "" Then MsgBox("El tercero " & Codtercero & " no tiene cuenta contable")
                If Cuenta <> "" Then
                    Dim Fix As String
                    SQL = "UPDATE " & TablaCab & " SET CUENTA_CONT=" & _Sesion.Db.SQL.PonComillas(Cuenta)
                    ' CUENTA_ART is cleared here and set again at the end only when the lines
                    ' share one account, so an invoice with mixed accounts ends with it NULL.
                    SQL = SQL & ",CUENTA_ART=NULL"
                    Fix = SQL & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                    If _Sesion.Db.EjecutarSql(Fix, False) <> 0 Then
                    Else
                        Return False
                        Exit Function
                    End If
                End If
                ' EsProduct is True only for document type A and is passed to the article account
                ' lookup.
                EsProduct = TipoDoc = "A"

                If EsCompras Then
                    ' Purchases and sales read different configuration keys for the default goods
                    ' account, which each line starts from.
                    CtaMercaderias = _ST.Core.ParametroConfiguracion("ContabCuentaCompras")
                Else
                    CtaMercaderias = _ST.Core.ParametroConfiguracion("ContabCuentaVentas")
                End If
                If CtaMercaderias = "" Then
                    MsgBox("No están definidos los parámetros ContabCuentaCompras-ContabCuentaVentas")
                    Return False : Exit Function
                End If

                CuentaOrigen = CtaMercaderias

                ' Lines are read in NUM_LINEA order, so ContraPartida ends up with the account of
                ' the last line.
                SQL = "SELECT NUM_LINEA,CODIGO,CUENTA_CONT,BASE_EUR,REF_PEDIDO FROM " & TablaLin _
                                    & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) _
                                    & " ORDER BY NUM_LINEA"
                RsL = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
                If Not RsL Is Nothing Then
                    For Each row As DataRow In RsL.Rows
                        ' Reset for each line so an account found for one line does not carry into
                        ' the next.
                        CuentaOrigen = CtaMercaderias

                        Linea = row(0).ToString
                        CodArtLin = row(1).ToString
                        CuentaLin = row(2).ToString
                        ' Lines with code ALB keep their stored account instead of being looked
                        ' up, and are never written.
                        If CodArtLin <> "ALB" Then
                            Dim CtaFix = False
                            If EsCompras Then
                                RefPedido = row(4).ToString
                                ' For purchase lines tied to an order, the Expediente value looked
                                ' up for that order leads to its CtaInversionEnCurso. When that is
                                ' not empty, it replaces the article account.
                                If RefPedido <> "" Then
                                    Dim c As String = AlbC.DimeValorCampo(RefPedido, "Expediente")
                                    If c <> "" Then
                                        Dim Ctatmp As String = _Sesion.Expedientes.ValorCampo_s(c,
                                                         "CtaInversionEnCurso", False)
                                        If Ctatmp <> "" Then CuentaOrigen = Ctatmp : CtaFix = True
                                    End If
                                End If
                            End If
                            If CtaFix = False Then _
                                CuentaOrigen = Datos.Articulos.DimeCuentaContable(CodArtLin,
                                EsCompras, EsProduct, TablaCodCta)

                            If CuentaOrigen = "" Then
                                MsgBox("No se han definido cuentas contables para el artículo: " & CodArtLin)
                                Return False
                                Exit Function
                            End If
                            ' The line is written only when its account actually changes.
                            If CuentaOrigen <> CuentaLin Then
                                Dim SQL1 As String = "UPDATE " & TablaLin & " SET CUENTA_CONT=" & _Sesion.Db.SQL.PonComillas(CuentaOrigen) _
                                                    & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) _
                                                    & " AND NUM_LINEA=" & (row(0).ToString)
                                If _Sesion.Db.EjecutarSql(SQL1, False) <> 0 Then
                                Else
                                    MsgBox("Error colocando cuenta contable en factura " & CodFra _
                                                & " línea " & (row(0).ToString))
                                    Return False
                                    Exit Function
                                End If
                            End If
                        Else
                            'hay facturas viejas que no lo tienen
                            If CuentaLin <> "" Then CuentaOrigen = CuentaLin
                        End If
                        ' Only lines with a nonzero BASE_EUR decide the header account: accounts
                        ' 600 and 600 give 600, while a later 601 turns it into VARIAS. A
                        ' differing ALB line does not.
                        If Not _Sesion.Db.A_Double(row(3)) = 0 Then
                            If CtaDestino = "" Then
                                CtaDestino = CuentaOrigen
                            Else
                                If CtaDestino <> CuentaOrigen And (Not CodArtLin = "ALB") Then CtaDestino = "VARIAS"
                            End If
                        End If
                    Next
                End If
                ' When no line has a euro base, the header gets the account of the last line
                ' processed, or the configured default when there are no lines.
                If CtaDestino = "" Then
                    CtaDestino = CuentaOrigen
                End If

                ' With VARIAS, CUENTA_ART keeps the NULL set by the earlier header update.
                If CtaDestino <> "VARIAS" Then _
                _Sesion.Db.EjecutarSql("UPDATE " & TablaCab & " SET CUENTA_ART=" & _Sesion.Db.SQL.PonComillas(CtaDestino) & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra), False)


                CuentaTercero = Cuenta
                ' ContraPartida is the last line's account, not the header summary held in
                ' CtaDestino.
                ContraPartida = CuentaOrigen
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
            End Try

        End Function

        ''' <summary>
        ''' Deletes an invoice's due-date rows from TablaV. With InclusoPagados False, rows linked
        ''' to a payment or marked PAGADO are kept, and a null PAGADO counts as unpaid. Returns True
        ''' on a nonzero EjecutarSql result.
        ''' </summary>
        Private Shared Function VencimientosBorrar(CodFra As String, TablaV As String, InclusoPagados As Boolean) As Boolean
            Try
                Dim SQL As String = "DELETE FROM " & TablaV & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                If InclusoPagados Then
                Else
                    SQL = SQL & " AND ID_PAGO IS NULL AND COALESCE(PAGADO,0)=0 "
                End If
                If _Sesion.Db.EjecutarSql(SQL, False) <> 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Reads the currency code and the peseta and euro rates from the invoice header; the rates
        ''' come back through ByRef parameters. RespFormatoDiv and RespFormatoPrecios are passed to
        ''' Monedas.DimeCambioPTS, whose return value is discarded. Returns an empty string when
        ''' there is no header row or an error occurs.
        ''' </summary>
        Private Shared Function DimeDivisaFra(ByVal TablaCab As String,
                                        ByVal CodFra As String, ByRef RespCambioPts As Double, Optional ByRef RespCambioEur As Double = 0, Optional ByRef RespFormatoDiv As String = "", Optional ByRef RespFormatoPrecios As String = "") As String
            Try
                Dim Divisa As String
                Dim SQL As String
                SQL = "SELECT DIVISA,CAMBIO_PTS,CAMBIO_EUR FROM " & TablaCab & " WHERE COD_FACTURA=" & CodFra.SQL_EntreComillas("'")
                Dim Campos() As Object = _Sesion.Db.DimeValorCampos(SQL)
                If Not Campos Is Nothing Then
                    Divisa = Campos(0).ToString
                    RespCambioPts = _Sesion.Db.A_Double(Campos(1))
                    RespCambioEur = _Sesion.Db.A_Double(Campos(2))
                    _ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, 0, RespFormatoDiv, RespFormatoPrecios)
                    Return Divisa
                End If
                Return ""
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' Inserts one due-date row for an invoice, choosing the purchases or sales table when
        ''' TablaV is not given. RespLinea and RespImporteEur are ByRef, so the caller learns the
        ''' line number and euro amount actually stored. A failed insert is shown as an error and
        ''' returns False.
        ''' </summary>
        Private Shared Function VencimientoNuevo(EsCompra As Boolean, CodFra As String, ByRef RespLinea As Integer, Descripcion As String,
                                           Fecha As Date, Importe As Double, Divisa As String, ByRef RespImporteEur As Double,
                                           Optional IdPago As String = "",
                                           Optional ByVal TablaV As String = "") As Boolean
            Try
                Dim SQL As String
                Dim Tabla As String
                Dim Campos() As Object
                Dim Linea As Integer
                If TablaV = "" Then
                    If EsCompra Then
                        TablaV = "TB_FRAC_VENC"
                    Else
                        TablaV = "TB_FRAV_VENC"
                    End If
                End If
                ' A RespLinea of zero or less asks for the next number, taken from the first value
                ' of the descending query: existing lines up to 3 give 4.
                If RespLinea <= 0 Then
                    SQL = "SELECT LINEA FROM " & TablaV & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) & " ORDER BY LINEA DESC"
                    Dim s As String = _Sesion.Db.DimeValorCampo(SQL)
                    RespLinea = s.A_Integer + 1
                End If
                SQL = "INSERT INTO " & TablaV & " () VALUES ()"
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_FACTURA", CodFra, True)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "LINEA", Format(RespLinea), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DESCRIPCION", Descripcion, True)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA", _Sesion.Db.SQL.A_Fecha(Fecha, False), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IMPORTE", _Sesion.Db.SQL.A_Numero(Importe), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIVISA", Divisa, True)
                ' A preset RespImporteEur is used as given. Only a zero value with a nonzero
                ' amount is converted from Divisa to euros through Monedas.DimeCambio.
                If RespImporteEur = 0 Then
                    If Not Importe = 0 Then
                        RespImporteEur = _ST.Core.Sistema.Monedas.DimeCambio(Divisa, _ST.Core.MonedaEur, Importe, True, False)
                    End If
                End If
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "IMPORTE_EUR", _Sesion.Db.SQL.A_Numero(RespImporteEur), False)
                SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ID_PAGO", IdPago, True)
                If _Sesion.Db.EjecutarSql(SQL, False) <> 0 Then
                    Return True
                Else
                    MostrarError(New Exception("Error grabando vencimiento"), "")
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Prints a receipt through ImprimirDX, filling an empty Conf.Formato from the
        ''' FraVCodImprRecibo parameter. If the parameter is empty too, it shows a message and
        ''' returns False.
        ''' </summary>
        Public Shared Function ImprimirReciboDX(ByVal EsCompra As Boolean,
                                ByVal CodFra As String, Optional Conf As ControlImpresion.ConfiguracionImpresion = Nothing,
                                Optional ByVal NoFinalizarImpresion As Boolean = False,
                                Optional ByRef StrInf As ControlImpresion = Nothing) As Boolean
            Try
                If Conf.Formato = "" Then Conf.Formato = _ST.Core.ParametroConfiguracion("FraVCodImprRecibo")
                If Conf.Formato = "" Then MsgBox("No se ha definido el parámetro: FraVCodImprRecibo") : Return False : Exit Function
                Return ImprimirDX(EsCompra, CodFra, Conf, NoFinalizarImpresion, StrInf)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Builds a fresh print configuration with the preview flag and, for sales only, the buffer
        ''' option read from the ImprFravBuffer parameter. It then delegates to ImprimirDX with
        ''' NoFinalizarImpresion False and no ControlImpresion.
        ''' </summary>
        Public Shared Function Imprimir(EsCompra As Boolean, CodFra As String, Optional vistaPrevia As Boolean = False) As Boolean
            If (_ST.Core.Herramientas.StrInformes.MotorInformes = "DX") Or True Then
                Dim ConfS As New ControlImpresion.ConfiguracionImpresion
                ConfS.VistaPrevia = vistaPrevia
                If EsCompra Then
                Else
                    ConfS.ImprimirEnBuffer = _ST.Core.ParametroConfiguracion("ImprFravBuffer").A_Integer
                End If
                Return StrTrazabilidad.StrT.Doc.Fra.ImprimirDX(EsCompra, CodFra, ConfS, False, Nothing)
            End If
        End Function

    End Class

End Class
End Namespace
