' Turns one slaughter batch (partida) into settlement documents, either for purchase ("C") or for
' maquila ("M"). It first checks permission, intervened carcasses, status and whether the batch
' was already settled. It then resolves the party to bill, the settlement type and the document
' kind (invoice or albarán), and walks the type's configured line rules, writing one line per rule
' or per group of batch lines. Rules are grouped by TipoFra: each change of TipoFra marks the
' current document as settled and opens a new header. The ByRef arguments carry the open document,
' its invoice type and its party between calls, so a caller settling several batches can append to
' one document when the type allows grouping. Option Strict Off matters here, because several
' tests use Integer, Double and Object values as Boolean or Date implicitly.
Option Strict Off
Imports System.Data.SqlClient
Imports SW
Imports CalriRia.Doc.Util
Imports CalriRia.Docs
Imports CalriRia.StrT.Doc
Imports CalriRia.StrT.Doc.Util


Imports NorsaNia
Imports CalriRia.StrT.Doc.Liq
Imports CalriRia.StrT.Doc.MatV
Imports StrExtensiones


Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class MatV
        Partial Public Class Partidas

            ''' <summary>
            ''' Returns True only when at least one document was marked as settled. Every Exit
            ''' Function, early return or caught exception yields the default False. Tipo_CM selects
            ''' the purchase ("C") or maquila ("M") path; any other value passes the first checks
            ''' but then ends with False and no message. Diagnostic text is appended to FF for the
            ''' caller.
            ''' </summary>
            Public Shared Function GenerarLiquidacion(Tipo_CM$, Id%, ByRef FF As FListaMensajes, Optional ByRef FechaLiquidacion$ = "", Optional MostrarLiquidacion As Boolean = False, Optional ByRef RespCodDocumento$ = "", Optional ByRef TipoTerceroFra$ = "", Optional ByRef CodTerceroFra$ = "", Optional ByRef CodCentroFra$ = "", Optional ByRef RespTipoFra$ = "") As Boolean
                Try
                    ' Without the settlement permission the call stops before any prompt or query.
                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Liq", True) Then Return False

                    ' An empty date triggers a prompt, and the answer is written back through
                    ' ByRef. A caller that reuses the same variable for the next batch is
                    ' therefore not asked again. "FechaPartida" is a marker meaning "use the batch
                    ' date", not a date itself.
                    If FechaLiquidacion = "" Then
                        If MsgBox("¿Asigno a las liquidaciones la fecha de la partida?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            FechaLiquidacion = "FechaPartida"
                        Else
                            FechaLiquidacion = Format(Now, "d")
                            ' Cancelling the input box aborts with False. The typed text is only
                            ' validated later, when the line date is resolved.
                            If Not SW.Util.StrInputBox("Fecha de las liquidaciones:", FechaLiquidacion, False, True, "", False, False, False, False) Then Return False
                        End If
                    End If
                    ' Counts documents successfully marked as settled; the return value depends
                    ' only on this counter.
                    Dim RegistrosInsertados% = 0
                    If Id <= 0 Then
                        ' Ids of zero or less end the call with a message and False.
                        FF.NuevaLinea("Id de partida incorrecto: " & Id.ToString) : Exit Function
                    End If

                    ' TipoFac is passed to Fra.GrabarCabecera whenever an invoice header is
                    ' created. "C" maps to "M", "M" maps to "MQ", and any other value leaves it
                    ' empty.
                    Dim TipoFac$ = ""
                    Select Case Tipo_CM
                        Case "C" : TipoFac = "M"
                        Case "M" : TipoFac = "MQ"
                    End Select
                    '___________________________________________________________________________________
                    '   COMPROBACIONES PREVIAS AL GENERACIÓN DE LINEAS
                    '___________________________________________________________________________________
                    Dim SQ$ = "SELECT COUNT(Id) " _
                    & " FROM MV_PARTIDASLIN" _
                    & " WHERE Id=" & Id _
                    & " AND FechaIntervencion IS NOT NULL" _
                    & " AND FechaLiberacion IS NULL"
                    ' Counts batch lines that are intervened (FechaIntervencion set) and not yet
                    ' released. A single such carcass blocks settlement of the whole batch.
                    Dim NL% = _Sesion.Db.DimeValorCampo(SQ).A_Integer

                    If NL > 0 Then
                        MsgBox("La partida " & Id & " no se puede liquidar ya que tiene " & NL & " canales intervenidas")
                        Return False
                    End If

                    ' DV is read by position, so the field order is fixed. Positions: 0 EsMaquila,
                    ' 1 RealizarCompra, 2/3 purchase settlement date/user, 4–6 entrador, 7 batch
                    ' date, 8 tercero type, 9 billing party (falling back to CodTercero), 10
                    ' centre, 11 Estado, 12/13 maquila settlement date/user, 14 explicit billing
                    ' party. Inserting a field anywhere but the end shifts every index after it.
                    Dim Campos$ = "EsMaquila,RealizarCompra,FechaLiquidacionC,UsuarioLiquidacionC"
                    Campos &= ",EntradorTipo,EntradorCodigo,EntradorCentro"
                    Campos &= ",Fecha"
                    Campos &= ",TipoTercero,COALESCE(CodTerceroFact,CodTercero),CodCentro,Estado"
                    Campos &= ",FechaLiquidacion,UsuarioLiquidacion"
                    Campos &= ",CodTerceroFact"
                    ' DimeValorCampos returns Nothing when the batch is not found, and the call
                    ' then ends with a message.
                    Dim DV() = DimeValorCampos(Id, Campos)
                    If DV Is Nothing Then FF.NuevaLinea("No encontrada la partida" & Id.ToString) : Exit Function

                    ' Will hold the index of the settlement date for the chosen path; the user who
                    ' settled is always at the next index.
                    Dim CampoEstado% = 0
                    ' Only status "D" (definitive) may be settled. Every other value, empty
                    ' included, stops the call here.
                    Select Case DV(11).ToString
                        Case "D"
                        Case Else
                            FF.NuevaLinea("La partida " & Id.ToString & " debe estar en definitiva para liquidarla") : Exit Function
                    End Select

                    ' And binds tighter than Or, so this reads as (RealizarCompra and purchase) or
                    ' (EsMaquila and maquila). The batch must carry the flag for the path actually
                    ' being run.
                    If _Sesion.Db.A_Boolean(DV(1)) And Tipo_CM = "C" Or _Sesion.Db.A_Boolean(DV(0)) And Tipo_CM = "M" Then
                        Select Case Tipo_CM
                            ' Purchase reads DV(2) FechaLiquidacionC with DV(3)
                            ' UsuarioLiquidacionC; maquila reads DV(12) FechaLiquidacion with
                            ' DV(13) UsuarioLiquidacion.
                            Case "C" : CampoEstado = 2
                            Case "M" : CampoEstado = 12
                        End Select


                        ' A date in that field means this path was already settled. Only an
                        ' administrator who confirms the prompt may settle again; anyone else gets
                        ' the message and False.
                        If IsDate(DV(CampoEstado)) Then
                            FF.NuevaLinea("La partida " & Id.ToString & " ya fue liquidada por " & DV(CampoEstado + 1).ToString & " el " & Format(DV(CampoEstado), "G"))
                            If _ST.Core.Sistema.EsAdministrador(True, "") Then
                                If MsgBox("LA PARTIDA " & Id.ToString & " ESTABA YA LIQUIDADA. ¿FACTURO DE TODAS FORMAS?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Else
                                    FF.NuevaLinea("La partida " & Id.ToString & " ya fue liquidada por " & DV(CampoEstado + 1).ToString & " el " & Format(DV(CampoEstado), "G"))
                                    Return False
                                End If
                            Else
                                FF.NuevaLinea("La partida " & Id.ToString & " ya fue liquidada por " & DV(CampoEstado + 1).ToString & " el " & Format(DV(CampoEstado), "G"))
                                Return False
                            End If
                        End If
                        ' RegistrosInsertados is still zero here, so under Option Strict Off the
                        ' bitwise And yields zero. As a result the Else branch, which builds the
                        ' documents, runs whether or not the batch was settled before.
                        If IsDate(DV(CampoEstado)) And RegistrosInsertados Then
                        Else
                            Dim ES_TIPO_F$ = DV(4).ToString
                            Dim ES_COD_F$ = DV(5).ToString
                            Dim ES_CEN_F$ = DV(6).ToString
                            ' The batch date is required even when another settlement date was
                            ' chosen, because it is also read into Fec_Liq below.
                            If Not IsDate(DV(7)) Then _
                            FF.NuevaLinea("La fecha de la partida " & Id.ToString & " está sin definir") : Exit Function
                            ' RA_COD_F starts as CodTerceroFact or, when that is null, CodTercero.
                            ' RA_TIPO_T is the batch's own tercero type.
                            Dim RA_TIPO_T$ = DV(8).ToString
                            Dim RA_COD_F$ = DV(9).ToString
                            Dim FACTURAR_A_COD_TERCERO$ = DV(14).ToString
                            ' The type is replaced by the party's COD_TIPO_P only when all three
                            ' hold: an explicit billing party exists, MV_TipoFactFicha is enabled,
                            ' and that field is not empty.
                            If Not FACTURAR_A_COD_TERCERO = "" Then
                                If _ST.Core.ParametroConfiguracion("MV_TipoFactFicha").A_Boolean Then
                                    Dim TF$ = _ST.Core.Empresa.Terceros.ValorCampo_s(FACTURAR_A_COD_TERCERO, "COD_TIPO_P", False)
                                    If Not TF = "" Then RA_TIPO_T = TF
                                End If
                            End If

                            ' A PRO_FACTURA value on the party redirects billing to that tercero
                            ' with no centre; otherwise the batch's centre is used. The resolved
                            ' party and centre drive both the header and the grouping test.
                            Dim TerceroFact$ = Datos.Terceros.DimeDato(RA_COD_F, "PRO_FACTURA")
                            Dim CentroFact$ = ""
                            If Not TerceroFact = "" Then
                                RA_COD_F = TerceroFact
                                CentroFact = ""
                            Else
                                CentroFact = DV(10).ToString
                            End If
                            ' When the party or centre differs from the document carried over from
                            ' the previous call, all carried state is cleared. This prevents lines
                            ' from being appended to another party's document.
                            If RA_COD_F <> CodTerceroFra Or CodCentroFra <> CentroFact Then
                                RespCodDocumento = ""
                                RespTipoFra = ""
                                CodTerceroFra = ""
                                CodCentroFra = ""
                            End If
                            '   FECHA DE LIQUIDACIÓN
                            Dim Fec_Liq As Date = DV(7)
                            Dim FechaLin As Date
                            ' The marker selects the batch date. Any other text must parse as a
                            ' date, or the call stops with a message.
                            If FechaLiquidacion = "FechaPartida" Then
                                FechaLin = Fec_Liq
                            Else
                                If Not IsDate(FechaLiquidacion) Then FF.NuevaLinea("La fecha incorrecta " & FechaLiquidacion) : Exit Function
                                FechaLin = CDate(FechaLiquidacion)
                            End If
                            '_____________________________________________
                            '________________________________
                            '   COMPROBACIONES PREVIAS A LA GENERACION DE LINEAS
                            If RA_COD_F = "" Then
                                FF.NuevaLinea("No se ha definido el ganadero. Partida" & Id.ToString) : Exit Function
                            End If

                            ' With And False the condition never holds. Missing entrador data
                            ' therefore does not stop settlement, and the Else branch always runs.
                            If (ES_TIPO_F = "" Or ES_COD_F = "") And False Then
                                FF.NuevaLinea("No se ha definido el tipo y código del ENTRADOR en la partida " & Id.ToString)
                            Else
                                Dim TIPO$ = ""
                                Dim UtilizarCabeceraAbierta As Boolean = False
                                Select Case Tipo_CM
                                    ' The settlement type comes from the party's record:
                                    ' MAT_TIPO_LIQC for purchase, MAT_TIPO_LIQ for maquila.
                                    Case "C" : TIPO = Datos.Terceros.DimeDato(RA_COD_F, "MAT_TIPO_LIQC")
                                    Case "M" : TIPO = Datos.Terceros.DimeDato(RA_COD_F, "MAT_TIPO_LIQ")
                                End Select
                                ' Without a type the carried state is cleared and nothing else
                                ' happens. The call then returns False because no document was
                                ' marked.
                                If TIPO = "" Then
                                    FF.NuevaLinea("No se ha definido el tipo de liquidación " & Tipo_CM & " en el ganadero " & RA_COD_F & " Partida:" & Id.ToString)
                                    RespCodDocumento = "" : RespTipoFra = "" : CodTerceroFra = "" : CodCentroFra = ""
                                Else

                                    ' This is the document kind configured on the settlement type.
                                    ' An empty value defaults to "Fra", while "ALB" and "ALBV"
                                    ' select albaranes when headers and lines are written.
                                    Dim TIPO_DOCUM = StrT.Doc.MatV.Liquidacion.Tipos.DimeValorCampo(TIPO, "Documento")
                                    If TIPO_DOCUM = "" Then TIPO_DOCUM = "Fra"

                                    ' The carried document is reused only when the type allows
                                    ' grouping, a document code was passed in, and that document
                                    ' belongs to the same party and centre. Without grouping, the
                                    ' carried code is discarded.
                                    Dim L_AgruparLiquidaciones As Boolean = StrT.Doc.MatV.Liquidacion.Tipos.AgruparLiquidaciones(TIPO)
                                    If Not L_AgruparLiquidaciones Then
                                        RespCodDocumento = ""
                                        UtilizarCabeceraAbierta = False
                                    Else
                                        If RespCodDocumento <> "" And CodTerceroFra = RA_COD_F And CodCentroFra = CentroFact Then
                                            UtilizarCabeceraAbierta = L_AgruparLiquidaciones
                                        Else
                                            If RespCodDocumento <> "" Then
                                                ' When the carried document cannot be reused and the
                                                ' kind is exactly "ALB", that albarán is closed
                                                ' before a new one is started.
                                                If TIPO_DOCUM.ToUpper = "ALB" Then _ST.Core.Empresa.Docs.AlbV.Cerrar(RespCodDocumento, Nothing, False, "", 0, False, False)
                                            End If
                                            UtilizarCabeceraAbierta = False
                                        End If
                                    End If
                                    '___________________________________________________________________________________
                                    '   GENERACIÓN DE LINEAS
                                    '___________________________________________________________________________________

                                    If Tipo_CM = "C" Then
                                        ' For purchases the user may first adjust prices and
                                        ' livers, unless MatVLiqNoEditPrecios is set. This happens
                                        ' before the line rules are read, so the edited values are
                                        ' what the formulas see.
                                        If _ST.Core.ParametroConfiguracion("MatVLiqNoEditPrecios").A_Boolean Then
                                            'No editar precios
                                        Else
                                            EditarPreciosEHigados(Id)
                                        End If
                                    End If

                                    ' Each MV_LiquidacionLinea row of the type is one rule.
                                    ' TipoFra chooses the document; the other columns give
                                    ' article, price, weight range, formulas, price mode,
                                    ' condition, grouping and tariff. Ordering by TipoFra keeps
                                    ' rules of one invoice type together, so each type produces a
                                    ' single document.
                                    SQ = "SELECT TipoFra,Codigo,Nombre,Precio,PesoDesde,PesoHasta,FormulaCantidad,FormulaPeso,TipoPrecio,Observacion,CondicionLinea,TipoAgrupacion,Tarifa"
                                    SQ &= " FROM MV_LiquidacionLinea"
                                    SQ &= " WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(TIPO)
                                    SQ &= " ORDER BY TipoFra,Orden"
                                    Dim DT5 As DataTable = _Sesion.Db.DataTable(SQ, Nothing, "Table", False)
                                    ' A type with no rules writes nothing, and the call returns
                                    ' False.
                                    If DT5 Is Nothing OrElse DT5.Rows.Count = 0 Then
                                    Else
                                        ' ORDEN numbers lines within the current document. ORDE
                                        ' counts rules so that the first rule can be recognised.
                                        Dim ORDEN% = 0
                                        Dim TIPO_FACTU$ = ""
                                        Dim RespCodDocuGanadero$ = ""
                                        Dim TablaLin$ = "", TablaCab$ = "", TablaVtos$ = ""
                                        Dim EsClientes As Boolean
                                        Dim SQ_Base$

                                        Dim ORDE%

                                        For Each DR5 As DataRow In DT5.Rows
                                            ORDE = ORDE + 1

                                            Dim TR$ = DR5(0).ToString
                                            ' An empty TipoFra stops the whole call with False,
                                            ' even if earlier rules already created a document.
                                            If TR = "" Then
                                                FF.NuevaLinea("No se ha definido el tipo de factura en la liquidación. Tipo" & TIPO)
                                                Return False
                                            End If

                                            ' Only the first rule can continue the carried
                                            ' document, and only when its TipoFra matches the
                                            ' carried one. For invoices, ORDEN is set one below
                                            ' the next free line, so the increment before each
                                            ' write lands on that number: a next free line of 5
                                            ' gives ORDEN 4, and the first new line is 5. For
                                            ' albaranes, ORDEN stays 0 and no table names are
                                            ' fetched.
                                            If ORDE = 1 And UtilizarCabeceraAbierta And RespTipoFra = TR Then
                                                TIPO_FACTU = TR
                                                ' A TipoFra starting with "C" marks a customer
                                                ' document; anything else is treated as supplier
                                                ' side. TR was checked non-empty above, so the first
                                                ' character exists.
                                                If TIPO_FACTU.Substring(0, 1).ToUpper = "C" Then EsClientes = True Else EsClientes = False
                                                If TIPO_DOCUM.ToUpper <> "ALB" Then
                                                    ORDEN = Doc.Fra.SiguienteLinea(EsClientes, RespCodDocumento) - 1
                                                    Fra.DimeTablas(EsClientes, TablaLin, TablaCab, TablaVtos, "")
                                                End If
                                                RespCodDocuGanadero = RespCodDocumento
                                            Else
                                                ' A new TipoFra first finalises the current document
                                                ' (mark it settled, count it, log it, optionally
                                                ' open its editor). It then starts a new header with
                                                ' line numbering reset to zero.
                                                If Not TR = TIPO_FACTU Then
                                                    TIPO_FACTU = TR
                                                    If RespCodDocuGanadero <> "" Then
                                                        If MarcarComoLiquidadaC(Tipo_CM, Id, TIPO, EsClientes, RespCodDocuGanadero) Then
                                                            RegistrosInsertados = RegistrosInsertados + 1
                                                            FF.NuevaLinea("Partida " & Id.ToString & " Grabada Fra: " _
                                                            & RespCodDocuGanadero)
                                                            If MostrarLiquidacion Then
                                                                If TIPO_DOCUM.ToUpper = "ALB" Then
                                                                    _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(RespCodDocuGanadero, Nothing)
                                                                Else
                                                                    Fra.PantallaEditar(Nothing, EsClientes, RespCodDocuGanadero)
                                                                End If
                                                            End If
                                                        End If
                                                    End If

                                                    ORDEN = 0
                                                    Dim TIPO_FACT2$ = ""
                                                    ' Customer documents use the batch's tercero type.
                                                    ' Supplier documents ask Terceros for the party's
                                                    ' supplier type at the resolved centre.
                                                    If TIPO_FACTU.Substring(0, 1).ToUpper = "C" Then
                                                        EsClientes = True : TIPO_FACT2 = RA_TIPO_T
                                                    Else
                                                        EsClientes = False : TIPO_FACT2 = Datos.Terceros.DimeTipoTercero(EsClientes, RA_COD_F, CentroFact)
                                                    End If
                                                    Fra.DimeTablas(EsClientes, TablaLin, TablaCab, TablaVtos, "")
                                                    Dim ref As String = Fra.CalculaRefTercero(RA_COD_F, FechaLin, EsClientes)

                                                    ' "ALB" and "ALBV" create an albarán header. Every
                                                    ' other kind creates an invoice header through
                                                    ' Fra.GrabarCabecera, using TipoFac and the
                                                    ' reference computed above. An empty returned code
                                                    ' aborts the call.
                                                    Select Case TIPO_DOCUM.ToUpper
                                                        Case "ALB", "ALBV"
                                                            RespCodDocuGanadero = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", RA_COD_F, CentroFact, FechaLin, FechaLin, TIPO_FACT2, "EUR", "", 0, False, "", "", "", "", False, "", 0, "", False,
                                                                                                                            "", "", "", "", "", "", "", "", "", "", False, "", "", "", "", "", "", "MQ_V", True, "", False)
                                                        Case Else
                                                            RespCodDocuGanadero = Fra.GrabarCabecera(EsClientes, "F", FechaLin, _ST.Core.Sistema.Empresa.Delegacion, "LC", RA_COD_F, CentroFact, TIPO_FACT2, "", 0, False, TipoFac,
                                                                                                     "", "", "", 0, "", False, "", ref, "", Nothing, 0, False, False, "", False)
                                                    End Select

                                                    If RespCodDocuGanadero = "" Then
                                                        FF.NuevaLinea("Error grabando liquidación. Partida" & Id.ToString) : Exit Function
                                                    End If
                                                    ' After a header is created, the party, centre and
                                                    ' type are written back through ByRef for the next
                                                    ' call's grouping test.
                                                    CodTerceroFra = RA_COD_F : CodCentroFra = CentroFact : TipoTerceroFra = TIPO_FACT2
                                                End If
                                            End If

                                            Dim ART$ = DR5(1).ToString
                                            Dim NombreArticulo_L$ = DR5(2).ToString
                                            Dim PRECIO As Double = _Sesion.Db.A_Double(DR5(3))
                                            Dim PD As Double = _Sesion.Db.A_Double(DR5(4))
                                            Dim PH As Double = _Sesion.Db.A_Double(DR5(5))
                                            Dim FORMU_CANT$ = DR5(6).ToString
                                            Dim FORMU_PESO$ = DR5(7).ToString
                                            Dim TIPO_PRECIO% = _Sesion.Db.A_Integer(DR5(8))
                                            Dim OBSERV$ = DR5(9).ToString
                                            Dim CONDI$ = DR5(10).ToString
                                            Dim TIPO_AGRUPA$ = DR5(11).ToString
                                            Dim TARIFA$ = DR5(12).ToString

                                            ' A rule name containing "ARTICULO" names its article
                                            ' inline. The text left after removing "ARTICULO"
                                            ' becomes the article code, and the displayed name is
                                            ' looked up; for example, "ARTICULO123" gives code
                                            ' "123".
                                            If InStr(NombreArticulo_L, "ARTICULO") Then
                                                NombreArticulo_L = NombreArticulo_L.Replace("ARTICULO", "")
                                                ART = NombreArticulo_L
                                                NombreArticulo_L = _ST.Core.Empresa.Articulos.DimeNombre(ART)
                                            End If

                                            ' TIPO_AGRUPA decides how batch lines become document
                                            ' lines. Values other than "Articulo", "Precio" and
                                            ' "Totales" write nothing for the rule.
                                            Select Case TIPO_AGRUPA
                                                Case "Articulo"
                                                    ' Groups the batch by article: column 1 is the head
                                                    ' count, column 2 the summed PesoNetoConOreo, and
                                                    ' column 3 the summed ImporteCompra. The rule's
                                                    ' article and name are replaced by each group's
                                                    ' article.
                                                    SQ_Base = "SELECT CodArticulo,COUNT(ID),SUM(PesoNetoConOreo),SUM(ImporteCompra)"
                                                    SQ_Base &= " FROM MV_PartidasLin"
                                                    SQ_Base &= " WHERE ID=" & Id.ToString
                                                    SQ_Base &= " GROUP BY CodArticulo"
                                                    SQ_Base &= " ORDER BY CodArticulo"
                                                    Dim DT_Base As DataTable = _Sesion.Db.DataTable(SQ_Base, Nothing, "Table", False)
                                                    If DT_Base Is Nothing OrElse DT_Base.Rows.Count = 0 Then
                                                    Else
                                                        Dim Cant As Integer
                                                        Dim ImpTotalComprado, ImpTotalProducido, PrecioKG, FactorPrecio, TOTL_IMPO_NETC As Double
                                                        For Each DR_Base As DataRow In DT_Base.Rows
                                                            Dim ART_B = DR_Base(0).ToString
                                                            ART = ART_B
                                                            NombreArticulo_L = _ST.Core.Empresa.Articulos.DimeNombre(ART_B)

                                                            Cant = _Sesion.Db.A_Integer(DR_Base(1))
                                                            ImpTotalComprado = _Sesion.Db.A_Double(DR_Base(2))
                                                            ImpTotalProducido = _Sesion.Db.A_Double(DR_Base(3))
                                                            ' Going by the query, ImpTotalComprado holds the
                                                            ' summed weight and ImpTotalProducido the summed
                                                            ' amount. PrecioKG is therefore amount per head and
                                                            ' TOTL_IMPO_NETC amount per kilo. Example: 10 head,
                                                            ' 2500 kg and 5000 give 500 per head and 2 per kilo;
                                                            ' TIPO_PRECIO 0 uses 2, any other value uses 500.
                                                            ' COUNT(ID) per group is at least 1, so the division
                                                            ' by Cant always has a non-zero divisor.
                                                            PrecioKG = ImpTotalProducido / Cant
                                                            If Not ImpTotalComprado = 0 Then TOTL_IMPO_NETC = ImpTotalProducido / ImpTotalComprado
                                                            If TIPO_PRECIO = 0 Then
                                                                FactorPrecio = TOTL_IMPO_NETC
                                                            Else
                                                                FactorPrecio = PrecioKG
                                                            End If
                                                            Dim COND$ = CONDI
                                                            ' The rule's condition is narrowed to the current
                                                            ' article only when it is not empty. With no
                                                            ' condition, the formulas receive an empty filter.
                                                            If COND <> "" Then COND &= " And CodArticulo=" & _Sesion.Db.SQL.PonComillas(ART_B)
                                                            ' Without formulas, the group's head count and
                                                            ' summed weight are used directly. With formulas,
                                                            ' CalculaFormulaCantidad recomputes them over the
                                                            ' rule's weight range and filter.
                                                            Dim Base As Decimal = Cant
                                                            If FORMU_CANT <> "" Then Base = CalculaFormulaCantidad(Id.ToString, FORMU_CANT, PD, PH, COND)
                                                            Dim BasePeso As Double = ImpTotalComprado
                                                            If FORMU_PESO <> "" Then BasePeso = CalculaFormulaCantidad(Id.ToString, FORMU_PESO, PD, PH, COND)
                                                            ' Rounds through the configured weight format
                                                            ' string, then converts the text back to Double.
                                                            BasePeso = Format(BasePeso, _ST.Core.FormatoPeso)

                                                            ' Reads as (Base <> 0 And TIPO_PRECIO = 1) OrElse
                                                            ' BasePeso <> 0. A line is written when it is priced
                                                            ' per unit with a non-zero count, or whenever there
                                                            ' is weight. A failed write only shows a message and
                                                            ' does not stop the call.
                                                            If Base <> 0 And TIPO_PRECIO = 1 OrElse Not BasePeso = 0 Then
                                                                ORDEN = ORDEN + 1

                                                                Dim DESCR$ = NombreArticulo_L

                                                                Select Case TIPO_DOCUM.ToUpper
                                                                    Case "ALB", "ALBV"
                                                                        If _ST.Core.Empresa.Docs.AlbV.GrabarLinea(RespCodDocuGanadero, FechaLin, ART, RA_COD_F, CentroFact, RA_TIPO_T, "", Base, BasePeso, FactorPrecio, Base, BasePeso, Base, BasePeso, "", "", DESCR, False, 0, "", "") Then
                                                                        Else
                                                                            MsgBox("Error grabando línea" & vbCrLf & RespCodDocuGanadero)
                                                                        End If
                                                                    Case Else
                                                                        If Fra.NuevaLinea(EsClientes, FechaLin, TablaLin, TablaCab, RespCodDocuGanadero, ORDEN, TIPO_PRECIO, CentroFact, Base, BasePeso, ART, DESCR, OBSERV, FactorPrecio, _ST.Core.Empresa.Moneda, 0, 0, 0, 0, "", 0, 0, 0, "", Nothing, Nothing, False, "", "", "", False, "", "", "", "") Then
                                                                        Else
                                                                            MsgBox("ERROR GRABANDO LA LINEA" & vbCrLf & RespCodDocuGanadero)
                                                                        End If
                                                                End Select

                                                            End If

                                                        Next
                                                    End If
                                                Case "Precio"
                                                    '   TOTALES POR PRECIOS
                                                    SQ_Base = "SELECT PRECIOCOMPRA,LINCLASIFEDAD,COUNT(ID),TipoClasificacion"
                                                    ' Groups by purchase price, age class and
                                                    ' classification type, highest price first. Here
                                                    ' column 1 is the age class LINCLASIFEDAD, not a
                                                    ' count, and it is what Cant receives.
                                                    SQ_Base &= " FROM MV_PartidasLin"
                                                    SQ_Base &= " WHERE ID=" & Id.ToString
                                                    SQ_Base &= " GROUP BY PRECIOCOMPRA,LINCLASIFEDAD,TipoClasificacion"
                                                    SQ_Base &= " ORDER BY PrecioCompra DESC"
                                                    Dim DT_Base As DataTable = _Sesion.Db.DataTable(SQ_Base, Nothing, "Table", False)
                                                    If DT_Base Is Nothing OrElse DT_Base.Rows.Count = 0 Then
                                                    Else
                                                        Dim Cant As Integer
                                                        Dim PC As Double
                                                        For Each DR_Base As DataRow In DT_Base.Rows

                                                            PC = _Sesion.Db.A_Double(DR_Base(0))
                                                            Cant = _Sesion.Db.A_Integer(DR_Base(1))
                                                            Dim TipoClasif$ = DR_Base(3).ToString

                                                            ' Builds the filter for one group. A price of 0
                                                            ' matches null or zero prices through NULLIF, and a
                                                            ' class of 0 matches null or zero classes, so groups
                                                            ' returned as 0 still find their lines. Example:
                                                            ' price 3.5 and class 2 append "PrecioCompra=" with
                                                            ' that number and "LINCLASIFEDAD=2" after the rule's
                                                            ' own condition.
                                                            Dim COND$ = CONDI
                                                            If COND <> "" Then COND &= " And"
                                                            If PC = 0 Then
                                                                COND &= " NULLIF(PrecioCompra,0) Is NULL"
                                                            Else
                                                                COND &= " PrecioCompra=" & _Sesion.Db.SQL.A_Numero(PC)
                                                            End If

                                                            If Cant = 0 Then
                                                                COND &= " And (LINCLASIFEDAD Is NULL Or LINCLASIFEDAD=0)"
                                                            Else
                                                                COND &= " And LINCLASIFEDAD=" & Cant.ToString
                                                            End If
                                                            ' Both quantities come from the rule's formulas
                                                            ' under that filter. The line price is the group's
                                                            ' purchase price PC, not the rule's PRECIO.
                                                            Dim Base As Decimal = CalculaFormulaCantidad(Id.ToString, FORMU_CANT, PD, PH, COND)
                                                            Dim BasePeso As Double = CalculaFormulaCantidad(Id.ToString, FORMU_PESO, PD, PH, COND)
                                                            BasePeso = Format(BasePeso, _ST.Core.FormatoPeso)

                                                            If Base <> 0 And TIPO_PRECIO = 1 OrElse Not BasePeso = 0 Then
                                                                ORDEN = ORDEN + 1
                                                                Dim DESCR$ = NombreArticulo_L
                                                                ' A non-zero class adds its Observacion, or its
                                                                ' Nombre when that is empty, to the description.
                                                                If Cant > 0 Then
                                                                    Dim NombreClase_L$ = StrT.Doc.MatV.Clasificacion.Edad.DimeValorCampo(TipoClasif, Cant, "Observacion")
                                                                    If NombreClase_L = "" Then NombreClase_L = StrT.Doc.MatV.Clasificacion.Edad.DimeValorCampo(TipoClasif, Cant, "Nombre")
                                                                    If Not NombreClase_L = "" Then DESCR &= " " & NombreClase_L
                                                                End If
                                                                ' This grouping writes through Fra.NuevaLinea for
                                                                ' every document kind and does not test the result.
                                                                Fra.NuevaLinea(EsClientes, FechaLin, TablaLin, TablaCab, RespCodDocuGanadero, ORDEN, TIPO_PRECIO, CentroFact, Base, BasePeso, ART, DESCR, OBSERV, PC, _ST.Core.Empresa.Moneda, 0, 0, 0, 0, "", 0, 0, 0, "", Nothing, Nothing, False, "", "", "", False, "", "", "", "")
                                                            End If

                                                        Next
                                                    End If
                                                Case "Totales"

                                                    ' Writes one line for the whole batch. Quantities
                                                    ' come from the formulas under the rule's condition,
                                                    ' and IMPORTE_TOTAL is the summed ImporteCompra
                                                    ' within the same range and condition.
                                                    Dim Base As Decimal = CalculaFormulaCantidad(Id.ToString, FORMU_CANT, PD, PH, CONDI)
                                                    Dim BasePeso As Double = CalculaFormulaCantidad(Id.ToString, FORMU_PESO, PD, PH, CONDI)
                                                    BasePeso = Format(BasePeso, _ST.Core.FormatoPeso)
                                                    Dim IMPORTE_TOTAL As Double = _ST.Core.Empresa.MatV.Partidas.CalculaImporte(Id.ToString, PD, PH, CONDI, "SUM(ImporteCompra)", True)

                                                    If Base <> 0 And TIPO_PRECIO = 1 OrElse Not BasePeso = 0 Then
                                                        ORDEN = ORDEN + 1
                                                        ' A non-zero total with no configured price derives
                                                        ' the price: per unit when TIPO_PRECIO is 1,
                                                        ' otherwise per kilo. Example: a total of 3000 over
                                                        ' 1500 kg gives 2. A configured PRECIO is kept as it
                                                        ' is.
                                                        If IMPORTE_TOTAL Then
                                                            If PRECIO = 0 Then
                                                                If TIPO_PRECIO = 1 Then
                                                                    PRECIO = IMPORTE_TOTAL / Base
                                                                Else
                                                                    PRECIO = IMPORTE_TOTAL / BasePeso
                                                                End If
                                                            End If
                                                        Else
                                                            ' With a zero total, the price comes from the rule's
                                                            ' tariff at the line date when a tariff is set.
                                                            ' Without a tariff, the configured PRECIO stays.
                                                            If TARIFA <> "" Then
                                                                Dim TAR$ = TARIFA
                                                                TARIFA = SL.Datos.VCad(TAR, "")
                                                                PRECIO = _ST.Core.Empresa.Tarifas.DimePrecio(EsClientes, TARIFA, ART, Base, BasePeso, "", Format(FechaLin, "d"), False, "", TAR, False, Nothing, 0)
                                                            End If
                                                        End If

                                                        Select Case TIPO_DOCUM.ToUpper
                                                            Case "ALB", "ALBV"
                                                                If _ST.Core.Empresa.Docs.AlbV.GrabarLinea(RespCodDocuGanadero, FechaLin, ART, RA_COD_F, CentroFact, RA_TIPO_T, "", Base, BasePeso, PRECIO, Base, BasePeso, Base, BasePeso, "", "", NombreArticulo_L, False, 0, "", "") Then
                                                                Else
                                                                    MsgBox("Error grabando línea" & vbCrLf & RespCodDocuGanadero)
                                                                End If
                                                            Case Else
                                                                If Fra.NuevaLinea(EsClientes, FechaLin, TablaLin, TablaCab, RespCodDocuGanadero, ORDEN, TIPO_PRECIO, CentroFact, Base, BasePeso, ART, NombreArticulo_L, OBSERV, PRECIO, _ST.Core.Empresa.Moneda, 0, 0, 0, 0, "", 0, 0, 0, "", Nothing, Nothing, False, "", "", "", False, "", "", "", "") Then
                                                                Else
                                                                    MsgBox("ERROR GRABANDO LA LINEA" & vbCrLf & RespCodDocuGanadero)
                                                                End If
                                                        End Select
                                                    End If

                                            End Select
                                        Next
                                        ' Finalises the last document opened in the loop, as a
                                        ' TipoFra change would: mark it settled, count it, log it
                                        ' and optionally open it.
                                        If RespCodDocuGanadero <> "" Then
                                            If MarcarComoLiquidadaC(Tipo_CM, Id, TIPO, EsClientes, RespCodDocuGanadero) Then
                                                RegistrosInsertados = RegistrosInsertados + 1
                                                FF.NuevaLinea("Partida " & Id.ToString & " Grabada Fra: " _
                                                        & RespCodDocuGanadero)
                                                If MostrarLiquidacion Then
                                                    ' Only the exact value "ALB" opens the albarán
                                                    ' editor; every other kind, "ALBV" included, opens
                                                    ' the invoice editor.
                                                    If TIPO_DOCUM.ToUpper = "ALB" Then
                                                        _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(RespCodDocuGanadero, Nothing)
                                                    Else
                                                        Fra.PantallaEditar(Nothing, EsClientes, RespCodDocuGanadero)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If


                        End If

                    Else
                        ' Reached when the batch lacks the flag for the requested path; the
                        ' message names the missing check.
                        Select Case Tipo_CM
                            Case "C" : FF.NuevaLinea("La partida " & Id.ToString & " no tiene marcado el check de realizar compra")
                            Case "M" : FF.NuevaLinea("La partida " & Id.ToString & " no tiene marcado el check de realizar maquila")
                        End Select
                    End If
                    ' Falling past this line returns False, the default value of a Boolean
                    ' function.
                    If RegistrosInsertados > 0 Then Return True
                Catch ex As Exception
                    ' Exceptions are reported through MostrarError and the function returns False.
                    ' Headers or lines written before the failure are not removed here.
                    MostrarError(ex, "")
                End Try
            End Function

        End Class
    End Class
End Class
End Namespace
