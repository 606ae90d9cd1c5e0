' Gathers the articles a third party usually buys or sells, either from its recent documents or
' from the stored table TB_ART_TIPICOS, and lists them in a ListBox with optional tariff prices.
' The same partial class also loads a document into _DRC, _DTL and _DTR, recalculates the money
' columns of its lines with a chain of UPDATE statements, and annuls or deletes OfeC/OfeV
' documents behind a permission check. FraV and FraC documents use tables with their own column
' names and the string key _sId, so their queries alias columns to the generic names that the
' Id-keyed tables use. All SQL goes through _Sesion.Db, and exceptions are shown through
' MostrarError.
Imports SW
Imports NorsaNia
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.SqlClient
Imports CalriRia
Imports StrExtensiones

Imports StrTrazabilidad.StrT

Namespace StrTrazabilidad.StrT

Partial Public Class Doc

    ''' <summary>
    ''' Returns one row per distinct article, with columns CodArticulo and Concepto, or Nothing
    ''' after showing an error. With Recalcular the list comes from the third party's own documents
    ''' within a recent window. Without it, the list is read from TB_ART_TIPICOS. In both cases each
    ''' article must pass CondicionCH.
    ''' </summary>
    Public Shared Function DT_ArticulosTipicos(
                                            ByVal TipoDoc As Doc.TiposDocumentos,
                                            ByVal EsCompra As Boolean,
                                            ByVal Tercero As String,
                                            ByVal Centro As String,
                                            ByVal TipoTercero As String,
                                            Optional ByVal Recalcular As Boolean = False,
                                            Optional ByVal Dias As Integer = 60
                                            ) As DataTable
        Try

            Dim sSql As String

            Dim CondicionCH As String

            ' CondicionCH keeps only articles flagged for the side of the operation: CH_RECEPCION
            ' when EsCompra, CH_VENTAS otherwise. It is then extended so that blocked or annulled
            ' articles are left out.
            If EsCompra Then
                CondicionCH = "A.CH_RECEPCION=1"
            Else
                CondicionCH = "A.CH_VENTAS=1"
            End If

            CondicionCH = CondicionCH & " AND A.FECHA_BLOQUEO IS NULL"
            CondicionCH = CondicionCH & " AND A.FechaAnulacion IS NULL"

            If Recalcular Then

                ' Minimum window in days, read from configuration. It can widen the Dias window
                ' but never narrow it, as the date filter below shows.
                Dim Min As Integer = ModGlobal._ST.Core.ParametroConfiguracion("ArtTipicosDiasMin").A_Integer

                Select Case TipoDoc
                    ' PedV and AlbV read the company's AlbV header and line tables. PedC and AlbC
                    ' take theirs from Doc.AlbC.Tabla, with "C" for the header and "L" for the
                    ' lines.
                    Case Doc.TiposDocumentos.PedC, Doc.TiposDocumentos.AlbC, Doc.TiposDocumentos.PedV, Doc.TiposDocumentos.AlbV

                        Dim TipoCab As String
                        Dim TipoLin As String
                        Select Case TipoDoc
                            Case Doc.TiposDocumentos.PedV, Doc.TiposDocumentos.AlbV
                                TipoCab = ModGlobal._ST.Core.Empresa.Docs.AlbV.Tabla
                                TipoLin = ModGlobal._ST.Core.Empresa.Docs.AlbV.Lineas.Tabla
                            Case Else
                                TipoCab = Doc.AlbC.Tabla("C", False)
                                TipoLin = Doc.AlbC.Tabla("L", False)
                        End Select

                        sSql = "SELECT DISTINCT L.COD_ARTICULO CodArticulo,L.CONCEPTO Concepto"
                        sSql = sSql & " FROM " & TipoLin & " L JOIN " & TipoCab & " C"
                        sSql = sSql & " ON C.COD_PEDIDO=L.COD_PEDIDO"
                        sSql = sSql & " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                        ' Third party and its type are always filtered. The centre condition is
                        ' added only when Centro is non-empty, so an empty Centro matches every
                        ' centre.
                        sSql = sSql & " WHERE C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero)
                        sSql = sSql & " AND C.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                        If Centro <> "" Then
                            sSql = sSql & " AND C.COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(Centro)
                        End If
                        ' Article codes starting with TAS are excluded in this branch only.
                        sSql = sSql & " AND L.COD_ARTICULO NOT LIKE 'TAS%'"
                        sSql = sSql & " AND " & CondicionCH
                        ' The window is the larger of Min and Dias, counted back from now. For
                        ' example, Min 90 with Dias 60 gives GETDATE()-90, while Min 30 with Dias
                        ' 60 gives GETDATE()-60.
                        sSql = sSql & " AND FECHA_ENTREGA>=GETDATE()-" & Math.Max(Min, Dias).ToString
                        sSql = sSql & " ORDER BY L.COD_ARTICULO"

                    Case Doc.TiposDocumentos.FraV, Doc.TiposDocumentos.FraC

                        Dim TablaCab As String = ""
                        Dim TablaLin As String = ""
                        Select Case TipoDoc
                            Case Doc.TiposDocumentos.FraV
                                ' The Boolean picks the table pair: False for FraV, True for FraC.
                                ' TablaCab and TablaLin start empty and are used afterwards as
                                ' table names, so DimeTablas supplies them.
                                Doc.Fra.DimeTablas(False, TablaCab, TablaLin, "", "")
                            Case Else
                                Doc.Fra.DimeTablas(True, TablaCab, TablaLin, "", "")
                        End Select

                        sSql = "SELECT DISTINCT L.CODIGO CodArticulo,L.CONCEPTO Concepto"
                        sSql = sSql & " FROM " & TablaLin & " L"
                        sSql = sSql & " JOIN " & TablaCab & " C ON C.COD_FACTURA=L.COD_FACTURA"
                        sSql = sSql & " JOIN ARTICULOS A ON A.COD_ARTICULO=L.CODIGO"
                        sSql = sSql & " WHERE C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero)
                        sSql = sSql & " AND C.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                        If Centro <> "" Then
                            ' In these tables the centre is held in DEL_TERCERO, not COD_CENTRO.
                            sSql = sSql & " AND C.DEL_TERCERO=" & _Sesion.Db.SQL.PonComillas(Centro)
                        End If
                        sSql = sSql & " AND " & CondicionCH
                        ' This window is fixed at 60 days. Dias and the configured minimum do not
                        ' affect it.
                        sSql = sSql & " AND C.FECHA>=GETDATE()-60"
                        sSql = sSql & " ORDER BY L.CODIGO"

                    Case Else

                        ' Any other type uses the Id-keyed header and line tables returned by
                        ' DimeTabla, which have CamelCase columns.
                        Dim TablaCab As String = DimeTabla(TipoDoc, "C")
                        Dim TablaLin As String = DimeTabla(TipoDoc, "L")

                        sSql = "SELECT DISTINCT L.CodArticulo,L.Concepto "
                        sSql = sSql & " FROM " & TablaLin & " L"
                        sSql = sSql & " JOIN " & TablaCab & " C ON C.Id=L.Id"
                        sSql = sSql & " JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo"
                        sSql = sSql & " WHERE C.CodTercero=" & _Sesion.Db.SQL.PonComillas(Tercero)
                        sSql = sSql & " AND C.TipoTercero=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                        If Centro <> "" Then
                            sSql = sSql & " AND C.CodCentro=" & _Sesion.Db.SQL.PonComillas(Centro)
                        End If
                        sSql = sSql & " AND " & CondicionCH
                        ' Here too the window is a fixed 60 days, whatever Dias holds.
                        sSql = sSql & " AND C.Fecha>=GETDATE()-60"
                        sSql = sSql & " ORDER BY L.CodArticulo"

                End Select

            Else

                ' A '~' in COD_TERCERO, COD_CENTRO or TIPO_TERCERO works as a wildcard, so a row
                ' with '~' there applies to every value. Unlike the recalculating branches, the
                ' centre condition is always present, so rows match only the quoted Centro or '~'.
                sSql = "SELECT DISTINCT TI.COD_ARTICULO CodArticulo,TI.CONCEPTO Concepto"
                sSql = sSql & " FROM TB_ART_TIPICOS TI"
                sSql = sSql & " JOIN ARTICULOS A ON A.COD_ARTICULO=TI.COD_ARTICULO"
                sSql = sSql & " WHERE (TI.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero) & " OR TI.COD_TERCERO ='~') "
                sSql = sSql & " AND (TI.COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(Centro) & " OR TI.COD_CENTRO ='~') "
                sSql = sSql & " AND (TI.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero) & " OR TI.TIPO_TERCERO ='~') "
                sSql = sSql & " AND " & CondicionCH
                sSql = sSql & " ORDER BY TI.COD_ARTICULO"

            End If

            Return _Sesion.Db.DataTable(sSql)

        Catch ex As Exception
            ' Errors are shown to the user and Nothing is returned. RellenaListaArticulosTipicos
            ' treats Nothing the same as an empty table.
            MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Fills the ListBox with one text line per typical article and returns True when at least one
    ''' row was added. It returns False when there are no rows. An exception also yields False,
    ''' because Return Nothing in a Boolean function gives False.
    ''' </summary>
    Public Shared Function RellenaListaArticulosTipicos(ByRef ListaArticulos As ListBox,
                                                        ByVal TipoDoc As Doc.TiposDocumentos,
                                                        ByVal EsCompra As Boolean,
                                                        ByVal Tercero As String,
                                                        ByVal Centro As String,
                                                        ByVal TipoTercero As String,
                                                        Optional VerPrecios As Boolean = False,
                                                        Optional Recalcular As Boolean = False,
                                                        Optional Dias As Integer = 60
                                                        ) As Boolean
        Try

            ' The list is cleared first, so a no-rows result leaves it empty instead of showing
            ' the articles of a previous search.
            ListaArticulos.Items.Clear()

            Dim DT As DataTable = DT_ArticulosTipicos(TipoDoc, EsCompra, Tercero, Centro, TipoTercero, Recalcular, Dias)

            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                Return False
            End If

            Dim Tarifa As String = ""

            ' The tariff is looked up once for the third party and centre, then reused for each
            ' row's price.
            If VerPrecios Then
                Tarifa = ModGlobal._ST.Core.Empresa.Tarifas.DimeTarifa(EsCompra, TipoTercero, Tercero, Centro)
            End If

            For Each DR As DataRow In DT.Rows

                Dim Linea As String
                Dim Codigo As String = DR.Item(0).ToString
                ' The code gets a fixed width of 8 from STR_PonEspacios, so the concepts after it
                ' line up.
                Linea = Codigo.STR_PonEspacios(8)
                Dim Concepto As String = DR.Item(1).ToString

                If VerPrecios Then
                    ' With prices, the concept is cut to 20 characters and then padded to 20. It
                    ' is followed by a space and the price in a 7-wide field, where True is passed
                    ' to STR_PonEspacios. For example, a 25-character concept keeps only its first
                    ' 20.
                    If Len(Concepto) > 20 Then Concepto = Left(Concepto, 20)
                    Linea = Linea & Concepto.STR_PonEspacios(20) & " "
                    Dim Precio As Double = ModGlobal._ST.Core.Empresa.Tarifas.DimePrecio(EsCompra, Tarifa, Codigo)
                    Linea = Linea & Format(Precio, "").STR_PonEspacios(7, True)
                Else
                    ' Without prices, the whole concept is appended with no cut or padding.
                    Linea = Linea & Concepto
                End If

                ListaArticulos.Items.Add(Linea)

            Next

            Return True

        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Recomputes every money column of this document's lines in the database, in the document
    ''' currency (Mon) and in Eur. The inputs are quantity, price, five line discounts, the header
    ''' discount PDtoCab and the tax rates. It returns True on success, and False by default when
    ''' _Id is 0 or after an error. The UPDATEs must keep this order: in SQL Server each SET
    ''' expression reads the row as it was before the statement, so a column computed in one
    ''' statement can only be used in a later one.
    ''' </summary>
    Private Function CalcularLineas(ByVal PDtoCab As Double,
                                    Optional ByVal CambioEur As Double = 0,
                                    Optional ByVal FormatoMon As String = "",
                                    Optional ByVal FormatoPrecioMon As String = "",
                                    Optional ByVal NDecimalesMon As Integer = 0,
                                    Optional ByVal NDecPrecioMon As Integer = 0
                                    ) As Boolean
        Dim sSql As String
        Try

            ' An unsaved document has no lines to update.
            If _Id = 0 Then Exit Try

            ColocarOrdenLineas()

            ' A zero rate means none was passed. DimeMoneda is then called with the same rate,
            ' formats and decimal counts before they are used in the statements below.
            If CambioEur = 0 Then
                Dim FM As String = DimeMoneda(CambioEur, FormatoMon, FormatoPrecioMon, NDecimalesMon, NDecPrecioMon)
            End If

            ' The rate is formatted once as an SQL number and reused in every euro conversion.
            Dim sCambio As String = _Sesion.Db.SQL.A_Numero(CambioEur)

            Dim sLin As String = Me.DimeTabla("L")

            sSql = "UPDATE " & sLin & " SET"
            sSql = sSql & " PrecioEur=PrecioMon*" & sCambio
            ' The gross amount is rounded to the currency's decimals. For example, Cantidad 4 at
            ' PrecioMon 50 with NDecimalesMon 2 gives ImpBrutoMon 200.00.
            sSql = sSql & ",ImpBrutoMon=ROUND(Cantidad*PrecioMon," & NDecimalesMon.ToString & ")"
            ' Line discounts compound rather than add, and a NULL discount counts as 0. For
            ' example, PDto1 10 and PDto2 5 give (1 - 0.90*0.95)*100 = 14.5, not 15.
            sSql = sSql & ",PDtoLin=(1-(1-COALESCE(PDto1,0)/100)*(1-COALESCE(PDto2,0)/100)*(1-COALESCE(PDto3,0)/100)*(1-COALESCE(PDto4,0)/100)*(1-COALESCE(PDto5,0)/100))*100"
            sSql = sSql & ",PDtoCab=" & _Sesion.Db.SQL.A_Numero(PDtoCab)
            sSql = sSql & " WHERE Id=" & Me.Id.ToString
            _Sesion.Db.EjecutarSql(sSql)

            sSql = "UPDATE " & sLin & " SET"
            ' Both discounts are taken from the gross amount, not one after the other. With
            ' ImpBrutoMon 200, PDtoLin 14.5 and PDtoCab 2, the line discount is 29.00 and the
            ' header discount is 4.00.
            sSql = sSql & " ImpDescLinMon=ROUND(ImpBrutoMon*(PDtoLin/100)," & NDecimalesMon.ToString & ")"
            sSql = sSql & ",ImpDescCabMon=ROUND(ImpBrutoMon*(PDtoCab/100)," & NDecimalesMon.ToString & ")"
            sSql = sSql & " WHERE ID=" & _Id.ToString
            _Sesion.Db.EjecutarSql(sSql)

            sSql = "UPDATE " & sLin & " SET"
            ' Continuing the example, ImpNetoLinMon is 171.00, ImpDescMon is 33.00 and ImpBaseMon
            ' is 167.00, and with Cantidad 4 PrecioNetoMon is 41.75. NULLIF turns a zero quantity
            ' into NULL, so the unit price becomes NULL instead of raising a division error.
            sSql = sSql & " ImpNetoLinMon=ROUND(ImpBrutoMon-ImpDescLinMon," & NDecimalesMon.ToString & ")"
            sSql = sSql & ",ImpDescMon=ROUND(ImpDescCabMon+ImpDescLinMon," & NDecimalesMon.ToString & ")"
            sSql = sSql & ",ImpBaseMon=ROUND(ImpBrutoMon-ImpDescCabMon-ImpDescLinMon," & NDecimalesMon.ToString & ")"
            sSql = sSql & ",PrecioNetoMon=(ImpBrutoMon-ImpDescCabMon-ImpDescLinMon)/NULLIF(Cantidad,0)"
            sSql = sSql & " WHERE ID=" & _Id.ToString
            _Sesion.Db.EjecutarSql(sSql)

            sSql = "UPDATE " & sLin & " SET"
            ' Taxes are percentages of the base and are not rounded at this step. For example,
            ' TipoIva 21 on a base of 167 gives ImpIvaMon 35.07.
            sSql = sSql & " ImpIvaMon=TipoIva*ImpBaseMon/100"
            sSql = sSql & ",ImpReMon=TipoRe*ImpBaseMon/100"
            sSql = sSql & ",ImpIrpfMon=TipoIrpf*ImpBaseMon/100"
            sSql = sSql & " WHERE ID=" & _Id.ToString
            _Sesion.Db.EjecutarSql(sSql)

            sSql = "UPDATE " & sLin & " SET"
            ' ImpIvaMon and ImpReMon are added and ImpIrpfMon is subtracted, with the total and
            ' the tax-inclusive unit price rounded to 4 decimals. With no Re or Irpf, the example
            ' gives a total of 202.07 and a PrecioIIMon of 202.07/4 = 50.5175.
            sSql = sSql & " ImpTotalMon=ROUND(ImpBaseMon+ImpIvaMon+ImpReMon-ImpIrpfMon,4)"
            sSql = sSql & ",PrecioIIMon=ROUND((ImpBaseMon+ImpIvaMon+ImpReMon-ImpIrpfMon)/NULLIF(Cantidad,0),4)"
            sSql = sSql & " WHERE ID=" & _Id.ToString
            _Sesion.Db.EjecutarSql(sSql)

            sSql = "UPDATE " & sLin & " SET"
            ' A rate of exactly 1 copies the currency amounts as they are. Any other rate
            ' multiplies each amount by the rate and rounds to 4 decimals, so 202.07 at rate 0.9
            ' becomes 181.863.
            If CambioEur = 1 Then
                sSql = sSql & " ImpBrutoEur=ImpBrutoMon"
                sSql = sSql & ",ImpDescLinEur=ImpDescLinMon"
                sSql = sSql & ",ImpDescCabEur=ImpDescCabMon"
                sSql = sSql & ",ImpNetoLinEur=ImpNetoLinMon"
                sSql = sSql & ",ImpDescEur=ImpDescMon"
                sSql = sSql & ",ImpBaseEur=ImpBaseMon"
                sSql = sSql & ",PrecioNetoEur=PrecioNetoMon"
                sSql = sSql & ",ImpIvaEur=ImpIvaMon"
                sSql = sSql & ",ImpReEur=ImpReMon"
                sSql = sSql & ",ImpIrpfEur=ImpIrpfMon"
                sSql = sSql & ",ImpTotalEur=ImpTotalMon"
                sSql = sSql & ",PrecioIIEur=PrecioIIMon"
            Else
                sSql = sSql & " ImpBrutoEur=ROUND(ImpBrutoMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpDescLinEur=ROUND(ImpDescLinMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpDescCabEur=ROUND(ImpDescCabMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpNetoLinEur=ROUND(ImpNetoLinMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpDescEur=ROUND(ImpDescMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpBaseEur=ROUND(ImpBaseMon*" & sCambio & ",4)"
                sSql = sSql & ",PrecioNetoEur=ROUND(PrecioNetoMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpIvaEur=ROUND(ImpIvaMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpReEur=ROUND(ImpReMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpIrpfEur=ROUND(ImpIrpfMon*" & sCambio & ",4)"
                sSql = sSql & ",ImpTotalEur=ROUND(ImpTotalMon*" & sCambio & ",4)"
                sSql = sSql & ",PrecioIIEur=ROUND(PrecioIIMon*" & sCambio & ",4)"
            End If
            sSql = sSql & " WHERE ID=" & _Id.ToString
            _Sesion.Db.EjecutarSql(sSql)

            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Loads the header row into _DRC, the lines into _DTL and the rows of the "R" table into _DTR,
    ''' each from the table DimeTabla gives for _Tipo. A part whose table name is empty is skipped.
    ''' FraV and FraC are read by the string key _sId with their columns renamed to the generic
    ''' names; other types are read by numeric _Id with SELECT *. Returns False when _Id is 0 or on
    ''' error, and True otherwise.
    ''' </summary>
    Private Function CargarDatos() As Boolean
        Try

            ' Nothing can be loaded for an unsaved document, so the function falls through and
            ' returns False.
            If _Id = 0 Then Exit Try

            Dim sCab As String = DimeTabla(_Tipo, "C")

            If sCab <> "" Then
                Dim sSql As String
                Select Case _Tipo
                    Case Doc.TiposDocumentos.FraV, Doc.TiposDocumentos.FraC
                        sSql = "SELECT"
                        sSql = sSql & " COD_FACTURA Id"
                        ' TipoDoc and EsCompra are built as constants from _Tipo. EsCompra is 1
                        ' for FraC and 0 for FraV.
                        sSql = sSql & "," & _Sesion.Db.SQL.PonComillas(_Tipo.ToString) & " TipoDoc"
                        sSql = sSql & ",NULL SubTipo"
                        Select Case _Tipo
                            Case Doc.TiposDocumentos.FraC
                                sSql = sSql & ",1 EsCompra"
                            Case Doc.TiposDocumentos.FraV
                                sSql = sSql & ",0 EsCompra"
                        End Select
                        sSql = sSql & ",COD_TERCERO CodTercero"
                        sSql = sSql & ",TIPO_TERCERO TipoTercero"
                        sSql = sSql & ",DEL_TERCERO CodCentro"
                        sSql = sSql & ",RAZON_SOCIAL NombreTercero"
                        sSql = sSql & ",NOMBRE_CENTRO NombreCentro"
                        sSql = sSql & ",FECHA Fecha"
                        sSql = sSql & ",REF_TERCERO Referencia"
                        sSql = sSql & ",ESTADO Estado"
                        sSql = sSql & ",Delegacion,Ejercicio,Serie,Numero"
                        ' Fields with no counterpart in these tables, such as SubTipo and
                        ' FechaPedido, are returned as NULL. This gives the row the same column
                        ' names as other document types.
                        sSql = sSql & ",NULL FechaPedido"
                        sSql = sSql & ",REF_PEDIDO RefPedido"
                        sSql = sSql & ",DIVISA Moneda"
                        sSql = sSql & ",CAMBIO_EUR CambioEur"
                        sSql = sSql & ",BASE_EUR ImpBaseEur"
                        sSql = sSql & ",BASE_DIV ImpBaseMon"
                        sSql = sSql & ",IRPF_EUR ImpIrpfEur"
                        sSql = sSql & ",IRPF_DIV ImpIrpfMon"
                        sSql = sSql & ",IVA_EUR ImpIvaEur"
                        sSql = sSql & ",IVA_DIV ImpIvaMon"
                        sSql = sSql & ",RE_EUR ImpReEur"
                        sSql = sSql & ",RE_DIV ImpReMon"
                        sSql = sSql & ",TOTAL_EUR ImpTotalEur"
                        sSql = sSql & ",TOTAL_DIV ImpTotalMon"
                        sSql = sSql & " FROM " & sCab
                        sSql = sSql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(_sId)


                    Case Else
                        sSql = "SELECT * FROM " & sCab
                        sSql = sSql & " WHERE ID=" & _Id.ToString

                End Select
                Dim DT As DataTable = _Sesion.Db.DataTable(sSql)
                If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                    ' A missing header is reported, but loading continues with the lines and the
                    ' result can still be True.
                    MsgBox("Documento no encontrado" & vbCrLf & "Id:" & _Id.ToString)
                Else
                    _DRC = DT.Rows(0)
                    ' Estado codes P, D and S map to Provisional, Definitivo and Servido. Any
                    ' other code leaves Me.Estado unchanged.
                    Select Case _DRC.Item("Estado").ToString.ToUpper
                        Case "P"
                            Me.Estado = Doc.Estados.Provisional
                        Case "D"
                            Me.Estado = Doc.Estados.Definitivo
                        Case "S"
                            Me.Estado = Doc.Estados.Servido
                    End Select
                End If
            End If

            Dim sLin As String = DimeTabla(_Tipo, "L")

            If sLin <> "" Then
                Dim sSql As String
                Select Case Tipo
                    Case Doc.TiposDocumentos.FraV, Doc.TiposDocumentos.FraC
                        sSql = "SELECT"
                        sSql = sSql & " COD_FACTURA AS ID"
                        sSql = sSql & ",NUM_LINEA AS Linea"
                        sSql = sSql & ",NUM_LINEA AS Orden"
                        sSql = sSql & ",CODIGO AS CodArticulo"
                        sSql = sSql & ",CONCEPTO AS Concepto"
                        sSql = sSql & ",OBSERVACION AS Descripcion"
                        sSql = sSql & ",TIPO_PR AS TipoPrecio"
                        sSql = sSql & ",UD AS Unidades"
                        sSql = sSql & ",DENOM_UD AS TipoUd"
                        sSql = sSql & ",KG AS Kg"
                        ' Cantidad and Ud follow the price type. When TIPO_PR is 1, Cantidad is UD
                        ' with DENOM_UD as the unit; any other value uses KG with unit 'KG'. For
                        ' example, UD 10, KG 12.5 and TIPO_PR 2 give Cantidad 12.5 and Ud 'KG'.
                        sSql = sSql & ",CASE WHEN TIPO_PR=1 THEN UD ELSE KG END AS Cantidad"
                        sSql = sSql & ",CASE WHEN TIPO_PR=1 THEN DENOM_UD ELSE 'KG' END AS Ud"
                        sSql = sSql & ",PRECIO_DIVISA AS PrecioMon"
                        sSql = sSql & ",PRECIO_EUR AS PrecioEur"
                        sSql = sSql & ",P_DESC1 AS PDto1"
                        sSql = sSql & ",P_DESC2 AS PDto2"
                        sSql = sSql & ",P_DESC3 AS PDto3"
                        sSql = sSql & ",P_DESC4 AS PDto4"
                        sSql = sSql & ",P_DESC5 AS PDto5"
                        sSql = sSql & ",CodIva AS CodIva"
                        sSql = sSql & ",P_IVA AS TipoIva"
                        sSql = sSql & ",P_RECARGO AS TipoRe"
                        sSql = sSql & ",P_IRPF AS TipoIrpf"
                        sSql = sSql & ",ESTADO_PR AS Estado"
                        sSql = sSql & ",CENTRO_COSTE AS CentroCoste"
                        sSql = sSql & ",CENTRO_COSTE2 AS CentroCoste2"
                        sSql = sSql & ",CENTRO_COSTE3 AS CentroCoste3"
                        ' Marca, Lote and Observacion are returned as NULL so the result keeps the
                        ' column set of the generic line tables.
                        sSql = sSql & ",NULL AS Marca"
                        sSql = sSql & ",NULL AS Lote"
                        sSql = sSql & ",NULL AS Observacion"
                        sSql = sSql & " FROM " & sLin
                        sSql = sSql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(_sId)

                    Case Else
                        sSql = "SELECT * FROM " & sLin
                        sSql = sSql & " WHERE Id=" & _Id.ToString
                        ' Generic lines are sorted by Orden and then Linea. FraV and FraC lines
                        ' take both Linea and Orden from NUM_LINEA and have no ORDER BY.
                        sSql = sSql & " ORDER BY Orden,Linea"

                End Select
                Dim DTL As DataTable = _Sesion.Db.DataTable(sSql)
                ' With no lines the function returns True at once. _DTL and _DTR keep whatever
                ' they held before, and the "R" rows are not read.
                If DTL Is Nothing OrElse DTL.Rows.Count = 0 Then
                    Return True
                End If
                _DTL = DTL
            End If

            ' The "R" table holds one row per Linea, each with a rate set (CodIva, TipoIva,
            ' TipoRe, TipoIrpf) and its amounts in both currencies.
            Dim sRe As String = DimeTabla(_Tipo, "R")

            If sRe <> "" Then
                Dim sSql As String
                Select Case Tipo
                    Case Doc.TiposDocumentos.FraV, Doc.TiposDocumentos.FraC
                        sSql = "SELECT"
                        sSql = sSql & " COD_FACTURA Id"
                        sSql = sSql & ",Linea"
                        sSql = sSql & ",CodIva CodIva"
                        sSql = sSql & ",TIPO_IVA TipoIva"
                        sSql = sSql & ",TIPO_RE TipoRe"
                        sSql = sSql & ",TIPO_IRPF TipoIrpf"
                        sSql = sSql & ",BRUTO_DIV ImpBrutoLinMon"
                        sSql = sSql & ",BRUTO_EUR ImpBrutoLinEur"
                        sSql = sSql & ",DESC_LIN ImpDescLinMon"
                        sSql = sSql & ",DESC_CAB ImpDescCabMon"
                        sSql = sSql & ",DESC_DIV ImpDescMon"
                        sSql = sSql & ",DESC_EUR ImpDescEur"
                        sSql = sSql & ",BASE_DIV ImpBaseMon"
                        sSql = sSql & ",BASE_EUR ImpBaseEur"
                        sSql = sSql & ",IVA_DIV ImpIvaMon"
                        sSql = sSql & ",IVA_EUR ImpIvaEur"
                        sSql = sSql & ",RE_DIV ImpReMon"
                        sSql = sSql & ",RE_EUR ImpReEur"
                        sSql = sSql & ",IRPF_DIV ImpIrpfMon"
                        sSql = sSql & ",IRPF_EUR ImpIrpfEur"
                        sSql = sSql & ",TOTAL_DIV ImpTotalMon"
                        sSql = sSql & ",TOTAL_EUR ImpTotalEur"
                        sSql = sSql & " FROM " & sRe
                        sSql = sSql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(sId)
                        sSql = sSql & " ORDER BY Linea"

                    Case Else
                        sSql = "SELECT * FROM " & sRe
                        sSql = sSql & " WHERE Id=" & _Id.ToString
                        sSql = sSql & " ORDER BY Linea"

                End Select
                Dim DTR As DataTable = _Sesion.Db.DataTable(sSql)
                ' An empty result leaves _DTR as it was.
                If DTR Is Nothing OrElse DTR.Rows.Count = 0 Then
                    Return True
                End If
                _DTR = DTR
            End If

            Return True

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Public Function Borrar() As Boolean
        Return Borrar(_Id, _Tipo)
    End Function

    ''' <summary>
    ''' MotivoAnulacion is passed on by reference, so a reason typed at the prompt reaches the
    ''' caller.
    ''' </summary>
    Public Function Anular(ByRef MotivoAnulacion As String) As Boolean
        Return Anular(_Id, _Tipo, MotivoAnulacion)
    End Function

    ''' <summary>
    ''' Marks the header of an OfeC or OfeV document as annulled by writing the user, the current
    ''' time and a reason; the row itself is kept. Annulment uses the same OFEC_BORRAR and
    ''' OFEV_BORRAR permissions as deletion. It returns True only when the UPDATE succeeds. IdDoc 0,
    ''' missing permission, a failed statement or an exception all end in False, the function's
    ''' default.
    ''' </summary>
    Public Shared Function Anular(IdDoc As Integer, TipoDoc As Doc.TiposDocumentos, ByRef MotivoAnulacion As String) As Boolean
        Try

            If IdDoc = 0 Then Exit Try

            Dim sPermiso As String

            Select Case TipoDoc
                Case Doc.TiposDocumentos.OfeC
                    sPermiso = "OFEC_BORRAR"

                Case Doc.TiposDocumentos.OfeV
                    sPermiso = "OFEV_BORRAR"

                Case Else
                    MsgBox("No disponible para este tipo de documento")
                    Return False

            End Select

            If _ST.Core.Permisos.TienePermisos(sPermiso) Then

                Dim sSql As String = ""

                ' A reason is required. If the caller passes none, the user is asked for one, and
                ' cancelling stops before the database is touched.
                If MotivoAnulacion = "" Then
                    If Not StrInputBox("Motivo de anulación:", MotivoAnulacion) Then
                        MsgBox("Anulación cancelada. No se ha indicado el motivo.")
                        Return False
                    End If
                End If

                sSql = "UPDATE " & Doc.DimeTabla(TipoDoc, "C")
                sSql = sSql & " SET UsuarioAnulacion=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                sSql = sSql & ",FechaAnulacion=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                sSql = sSql & ",MotivoAnulacion=" & _Sesion.Db.SQL.PonComillas(MotivoAnulacion)
                sSql = sSql & " WHERE Id=" & IdDoc.ToString
                If _Sesion.Db.EjecutarSql(sSql) Then
                    Return True
                Else
                    MsgBox("Error anulando")
                End If

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes the header of an OfeC or OfeV document after checking the matching permission. An
    ''' IdDoc of 0 means the document was never saved, so the user is told and True is returned,
    ''' since there is nothing to delete. Other types are refused with False, and missing
    ''' permission, a failed DELETE or an exception also give False.
    ''' </summary>
    Public Shared Function Borrar(IdDoc As Integer, TipoDoc As Doc.TiposDocumentos) As Boolean
        Try

            If IdDoc = 0 Then
                MsgBox("El documento todavía no estaba grabado")
                Return True
            End If

            Dim sPermiso As String

            Select Case TipoDoc
                Case Doc.TiposDocumentos.OfeC
                    sPermiso = "OFEC_BORRAR"

                Case Doc.TiposDocumentos.OfeV
                    sPermiso = "OFEV_BORRAR"

                Case Else
                    MsgBox("No disponible para este tipo de documento")
                    Return False

            End Select

            If _ST.Core.Permisos.TienePermisos(sPermiso) Then

                Dim sSql As String = ""

                ' This statement targets only the header table that DimeTabla returns for "C".
                sSql = "DELETE FROM " & Doc.DimeTabla(TipoDoc, "C")
                sSql = sSql & " WHERE Id=" & IdDoc.ToString
                If _Sesion.Db.EjecutarSql(sSql) Then
                    Return True
                Else
                    MsgBox("Error borrando cabecera")
                End If

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class

End Namespace
