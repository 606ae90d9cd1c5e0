' Provides production lookups, record-kind and process enumerations, and master tables for
' transformation types and lot-block reasons. Its main job is registering finished-product
' pallets. A pallet's order and article data are loaded into two structures by Expedicion and
' Articulo, and PreguntarLote asks the operator for a lot. NuevoPaletCYE builds the pallet code
' and creates the element through the core production services. It can then call
' EtiquetarPaletCYE, which prints the label through EnviarEtiqueta and updates production
' planning. Most steps report problems through dialogs and return empty or False rather than
' throwing.
Imports System.Windows.Forms
Imports SL
Imports StrExtensiones
Imports SW

Partial Public Class __Core
    Partial Class __Empresa

        Partial Class __Produccion

            Partial Public Class __TiposRegistros
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Members without an explicit value run from 0 (__) to 8 (ER), so the explicit
                ''' values starting at 9 continue the sequence without a gap or a clash.
                ''' </summary>
                Public Enum tiposRegistro
                    __
                    BQ
                    PZ
                    CJ
                    PL
                    CT
                    CR
                    PT
                    ER
                    ' Kinds 027 uses.
                    UnidadesPallet = 9
                    Camiones = 10
                    SemiRemolque = 11
                    Desglose = 12
                    ParteCajas = 13
                    ParteMas = 14
                    ParteNumero = 15
                    ParteUnidad = 16
                    ParteKilos = 17
                    ParteBultos = 18
                End Enum

                ''' <summary>
                ''' Maps a code or a Spanish word to a record kind, ignoring case. Any text it does
                ''' not recognise returns __. PT, ER and the members numbered 9 and above are never
                ''' returned here.
                ''' </summary>
                Public Function DimeTipoRegistro(ByVal tipo As String) As tiposRegistro
                    ' A Nothing argument makes ToUpper throw; the method has no guard for it.
                    tipo = tipo.ToUpper
                    Select Case tipo
                        Case "BQ", "BARQUETA"
                            Return tiposRegistro.BQ
                        Case "PZ", "PIEZA"
                            Return tiposRegistro.PZ
                        Case "CJ", "CAJA"
                            Return tiposRegistro.CJ
                        ' "PALÉ" is listed because ToUpper keeps the accent, so "palé" becomes
                        ' "PALÉ" and would not match "PALE".
                        Case "PL", "PALE", "PALET", "PALÉ"
                            Return tiposRegistro.PL
                        Case "CT", "CUARTO", "GANCHO"
                            Return tiposRegistro.CT
                        Case "CR", "CARRO", "BOX"
                            Return tiposRegistro.CR
                        ' Unknown text yields __ (value 0), so callers can test for it as "no
                        ' kind".
                        Case Else
                            Return tiposRegistro.__
                    End Select
                End Function
            End Class

            Public Class __TiposTransformacion
                Inherits NorsaNia.__Maestro

                Public Sub New(ByVal cnx_ As NorsaNia.__Conexion)
                    ' The base constructor receives the table name, a field definition built by
                    ' Crear_DD (table, alias, key, code and name columns, then audit columns and
                    ' the observations column), a caption and a numeric argument passed through
                    ' unchanged.
                    MyBase.New(cnx_, "TiposTransformacion", Crear_DD("P_TiposTransformacion", "PTTR", "", "TipoTr", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Tipos de transformación", 3)
                End Sub

            End Class

            Public Enum EstadosOrdenesTrabajo
                Provisional = 0
                Definitiva = 1
                Activa = 2
                Finalizada = 3
            End Enum

            Public Enum ProcesosBasicos
                Matanza = 0
                Recepcion = 1
                EntradaTransf = 2
                PesajePiezas = 3
                PesajeProducto = 4
                ExpedicionLector = 5
                ' Processes 027 uses.
                RecepcionDespiece = 6
                Pesaje = 7
                EscaneoEntrada = 8
            End Enum
        End Class

        Public Class __MotivosBloqueoLotes
            Inherits NorsaNia.__Maestro

            Private _core As __Core

            Public Sub New(ByVal core_ As CalriRia.__Core)
                ' The same pattern as the transformation types, with IdMotivo as the key column.
                ' The core is kept because this constructor needs its connection.
                MyBase.New(core_.Conexion, "MotivosBloqueoLotes", Crear_DD("P_MotivosBloqueoLotes", "M", "IdMotivo", "Motivo", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "Motivos bloqueo de lotes", 300)
                _core = core_
            End Sub

        End Class

        ''' <summary>
        ''' Gathers pallet and label operations for finished product; it depends on the core for
        ''' database access, configuration, counters and messages.
        ''' </summary>
        Public Class __Producto
            ''' <summary>
            ''' Every tara and net weight is passed through this format, which rounds it to two
            ''' decimals before converting back to a number.
            ''' </summary>
            Private ReadOnly _formatoPeso As String = "0.00"

            Private _core As __Core
            ''' <summary>
            ''' Set by EtiquetarPaletCYE just before a label is sent and exposed through
            ''' UltimoIdEtiquetado; it keeps its value when the order condition is not found.
            ''' </summary>
            Private _ultimoIdEtiquetado As String
            ''' <summary>
            ''' An optional control handed to the production elements' label sender on every print;
            ''' it is Nothing when the constructor gets no control.
            ''' </summary>
            Private _LInfoComEti As Control

            Public Sub New(ByVal core_ As __Core, Optional ByVal LInfoComEti_ As Control = Nothing)
                _core = core_
                _LInfoComEti = LInfoComEti_
            End Sub

            ''' <summary>
            ''' Article data as resolved by Articulo, with client and centre overrides already
            ''' applied; CalculaTara, CalculaPesoNeto and NuevoPaletCYE read it.
            ''' </summary>
            Public Structure EvdebexArticulo
                Public codArticulo As String
                Public nombre As String
                Public udCaja As Integer
                Public cajasPale As Integer
                Public estadoConservacion As __Empresa.__ProduccionElementos.Estados
                Public taraPale As Decimal
                Public tipoCaja As String
                Public taraCaja As Decimal
                Public taraUd As Decimal
                Public pesoMedio As Double
                Public tipoPalet As String
                Public GenerarLotes As Boolean
                Public cajasTorre As Integer
            End Structure

            ''' <summary>
            ''' Order header data filled by Expedicion; every field is blank when the order is
            ''' missing, and fechaEntrega is then left at its default.
            ''' </summary>
            Public Structure EvdebexExpedicion
                Public codPedido As String
                Public lineaPedido As Integer
                Public tipoCliente As String
                Public codCliente As String
                Public codCentro As String
                Public nombreCliente As String
                Public nombreCentro As String
                Public fechaEntrega As Date
            End Structure

            ''' <summary>
            ''' Asks for a lot until a numeric one is confirmed. It returns True with lote and
            ''' fechaEnvasado set, or False when the operator cancels. A non-numeric entry, or
            ''' answering No to an unknown lot, simply loops and asks again.
            ''' </summary>
            Public Function PreguntarLote(ByVal codArticulo As String, ByRef lote As Long,
                                          ByRef fechaEnvasado As Date, Optional ByRef fechaProduccion As Date = Nothing) As Boolean
                Try
                    Dim codLote As String = ""
                    Do
                        If SW.Util.StrInputBox("LOTE", codLote) Then
                            ' The "·" character is turned into "#" so both separators take the
                            ' same path below.
                            If InStr(codLote, "·") > 0 Then codLote = codLote.Replace("·", "#")
                            If InStr(codLote, "#") > 0 Then VCad(codLote, "#")
                            ' A non-numeric entry falls through to the end of the loop body and
                            ' the prompt shows again with the text as typed.
                            If IsNumeric(codLote) Then
                                lote = CLng(codLote)
                                ' The lot lookup takes fechaProduccion ByRef-style from this
                                ' caller's optional argument, so it may be filled along with the
                                ' returned date text.
                                Dim f As String = _core.SGI.DimeFechaEnvasadoBiz(codLote, codArticulo, fechaProduccion)
                                If IsDate(f) Then
                                    fechaEnvasado = CDate(f)
                                    Return True
                                ElseIf MsgBox("No se ha encontrado el lote:" & lote.ToString & vbCrLf & "¿Está seguro de que es correcto?",
                                    MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    ' The proposed date is today in short date format; the
                                    ' operator can overwrite it.
                                    Dim f_ As String = Format(Now, "d")
                                    If SW.Util.StrInputBox("Introduzca la fecha de envasado para el lote: " & lote.ToString,
                                                           f_, False, True, "", False, False, False, False) Then
                                        fechaEnvasado = CDate(f_)
                                        fechaProduccion = fechaEnvasado
                                        Return True
                                    Else
                                        ' Cancelling the date prompt still sets both dates to now,
                                        ' but the function returns False.
                                        fechaEnvasado = Now
                                        fechaProduccion = Now
                                        Exit Do
                                    End If
                                End If
                            End If
                        Else
                            ' Cancelling the first lot prompt ends the loop and reports an
                            ' incorrect lot.
                            _core.Utilidades.W_Ko("Lote incorrecto", 0, False)
                            Exit Do
                        End If
                    Loop
                    ' This is reached only after one of the Exit Do branches.
                    Return False
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Total tara is pallets × pallet tara + boxes × box tara + units × unit tara, with
            ''' each product rounded first. Example: 1 × 18.5, 40 × 0.35 and 480 × 0.012 give 18.50
            ''' + 14.00 + 5.76 = 38.26.
            ''' </summary>
            Public Function CalculaTara(ByVal articulo As EvdebexArticulo, ByVal numPalets As Integer,
                    ByVal numCajas As Integer, ByVal unidades As Integer) As Decimal

                CalculaTara = 0
                Dim taraPale As Decimal = Format(numPalets * articulo.taraPale, _formatoPeso)
                Dim taraCaja As Decimal = Format(numCajas * articulo.taraCaja, _formatoPeso)
                Dim taraUd As Decimal = Format(unidades * articulo.taraUd, _formatoPeso)

                ' The sum is done on the already rounded parts, so the total can differ slightly
                ' from rounding the exact sum.
                CalculaTara = taraPale + taraCaja + taraUd
            End Function

            ''' <summary>
            ''' Net weight is units × average weight rounded to two decimals. For example, 480 ×
            ''' 0.255 = 122.4 gives 122.40; an average weight of 0 gives 0.
            ''' </summary>
            Public Function CalculaPesoNeto(ByVal articulo As EvdebexArticulo, ByVal unidades As Integer) As Double
                CalculaPesoNeto = Format(unidades * articulo.pesoMedio, _formatoPeso)
            End Function

            ''' <summary>
            ''' Reads the order's client, centre and delivery date by order code only. The line
            ''' number is copied from the argument and is not used in the query.
            ''' </summary>
            Public Function Expedicion(ByVal codPedido As String,
                                       ByVal lineaPedido As Integer) As EvdebexExpedicion

                Expedicion = Nothing
                ' An empty order code returns a blank structure without touching the database.
                If codPedido = "" Then
                    Expedicion.codPedido = ""
                    Expedicion.lineaPedido = 0
                    Expedicion.tipoCliente = ""
                    Expedicion.codCliente = ""
                    Expedicion.codCentro = ""
                    Expedicion.nombreCliente = ""
                    Expedicion.nombreCentro = ""
                    Exit Function
                End If

                Dim sSql As String = "SELECT TIPO_TERCERO,COD_TERCERO,COD_CENTRO" & _
                    ",NOMBRE_TERCERO,NOMBRE_CENTRO" & _
                    ",FECHA_ENTREGA"
                sSql &= " FROM TB_PEDIDOS"
                sSql &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(codPedido)
                ' Only the first row is used, and the fields are read by position, so the SELECT
                ' column order must stay as written.
                Dim row As DataRow = _core.dbE.DimeDataRow(sSql)
                ' An unknown order returns the same blank structure as an empty code, so callers
                ' cannot tell the two cases apart.
                If row Is Nothing Then
                    Expedicion.codPedido = ""
                    Expedicion.lineaPedido = 0
                    Expedicion.tipoCliente = ""
                    Expedicion.codCliente = ""
                    Expedicion.codCentro = ""
                    Expedicion.nombreCliente = ""
                    Expedicion.nombreCentro = ""
                    Exit Function
                End If
                Expedicion.codPedido = codPedido
                Expedicion.lineaPedido = lineaPedido
                Expedicion.tipoCliente = row(0).ToString
                Expedicion.codCliente = row(1).ToString
                Expedicion.codCentro = row(2).ToString
                Expedicion.nombreCliente = row(3).ToString
                Expedicion.nombreCentro = row(4).ToString
                ' A missing or non-date delivery value leaves fechaEntrega at its default.
                If IsDate(row(5)) Then
                    Expedicion.fechaEntrega = CDate(row(5))
                End If

            End Function

            ''' <summary>
            ''' Loads an article, letting a client and centre row override boxes, pallets, box type,
            ''' pallet type and unit tara. It prompts for unit and box tara when they resolve to
            ''' zero. An empty code returns fixed defaults; an unknown code throws.
            ''' </summary>
            Public Function Articulo(ByVal codArticulo As String,
                        ByVal cliente As String, ByVal centro As String) As EvdebexArticulo

                Articulo = Nothing
                ' The empty-code defaults are Fresco and a pallet tara of 18.5, with every other
                ' field blank or zero.
                If codArticulo = "" Then
                    Articulo.codArticulo = ""
                    Articulo.nombre = ""
                    Articulo.udCaja = 0
                    Articulo.cajasPale = 0
                    Articulo.estadoConservacion = __Empresa.__ProduccionElementos.Estados.Fresco
                    ' The default pallet tara applies only in this branch; found articles take it
                    ' from the pallet type table.
                    Articulo.taraPale = 18.5
                    Articulo.tipoCaja = ""
                    Articulo.tipoPalet = ""
                    Articulo.taraCaja = 0
                    Articulo.taraUd = 0
                    Articulo.pesoMedio = 0
                    Exit Function
                End If


                ' The configured pallet type is the last fallback, used when neither the override
                ' row nor the article gives one.
                Dim tipoPaletDefecto As String = _core.ParametroConfiguracion("TipoPaletDefecto")

                Dim sSql As String
                sSql = "SELECT A.NOMBRE"
                ' NULLIF turns a zero override into NULL so COALESCE falls back to the article.
                ' For example, an override of 0 with an article value of 12 gives 12, and an
                ' override of 10 gives 10.
                sSql &= ",COALESCE(NULLIF(AC.UDS_CAJA,0),A.UDS_CAJA) UDS_CAJA"
                sSql &= ",COALESCE(NULLIF(AC.CAJAS_PALET,0),A.CAJAS_PALET) CAJAS_PALET"
                sSql &= ",A.ESTADO"
                sSql &= ",COALESCE(AC.TipoCaja,A.TIPO_CAJA) TIPO_CAJA"
                sSql &= ",COALESCE(NULLIF(AC.TARA_BQTA,0),A.TARA_BQTA) TARA_BQTA"
                sSql &= ",A.PESO_MEDIO"
                sSql &= ",COALESCE(NULLIF(TCJ.TARA,0),A.TARA) TaraCaja"
                ' The pallet type and box type expressions are repeated in the joins below, so the
                ' tara read for them matches the type returned.
                sSql &= ",COALESCE(AC.TipoPalet,A.TIPO_PALET," & tipoPaletDefecto.SQL_EntreComillas & ") TipoPalet"
                sSql &= ",TPL.TARA TaraPalet"
                sSql &= ",A.CYE_GenerarLotes"
                sSql &= ",COALESCE(TCJ.NumCajasTorre,0) CajasTorre"
                sSql &= " FROM ARTICULOS A"
                sSql &= " LEFT JOIN TB_DESCRIP_ARTICULOS2 AC ON" &
                    " AC.COD_TERCERO=" & cliente.SQL_EntreComillas &
                    " AND AC.COD_CENTRO=" & centro.SQL_EntreComillas &
                    " AND AC.COD_ARTICULO=A.COD_ARTICULO"
                sSql &= " LEFT JOIN dbo.TB_TIPOS_CAJA As TCJ On TCJ.CODIGO = COALESCE(AC.TipoCaja,A.TIPO_CAJA)"
                sSql &= " LEFT JOIN dbo.TB_TIPOS_PALET As TPL On TPL.CODIGO = COALESCE(AC.TipoPalet,A.TIPO_PALET," & tipoPaletDefecto.SQL_EntreComillas & ")"
                sSql &= " WHERE A.COD_ARTICULO=" & _core.dbE.SQL.PonComillas(codArticulo)
                Dim row As DataRow = _core.dbE.DimeDataRow(sSql)
                ' The blank article is assigned before throwing, but the exception means callers
                ' never receive it.
                If row Is Nothing Then
                    Articulo = Articulo("", "", "")
                    Throw New Exception("Artículo no encontrado:" & codArticulo)
                End If

                ' A pallet type with no row in the pallet table gives a NULL TaraPalet, which the
                ' conversion helper turns into the pallet tara used by CalculaTara.
                Articulo.taraPale = A_Decimal_O(row("TaraPalet"))
                Articulo.codArticulo = codArticulo
                Articulo.nombre = row(0).ToString
                Articulo.udCaja = A_Integer_O(row(1))
                Articulo.cajasPale = A_Integer_O(row(2))
                ' The article state is one letter: "C" is frozen and "O" is other; any other
                ' value, including empty, means fresh.
                Select Case row(3).ToString.ToUpper
                    Case "C"
                        Articulo.estadoConservacion = __Empresa.__ProduccionElementos.Estados.Congelado
                    Case "O"
                        Articulo.estadoConservacion = __Empresa.__ProduccionElementos.Estados.Otro
                    Case Else
                        Articulo.estadoConservacion = __Empresa.__ProduccionElementos.Estados.Fresco
                End Select
                Articulo.tipoCaja = row("TIPO_CAJA").ToString
                Articulo.tipoPalet = row("TipoPalet").ToString
                Articulo.taraCaja = A_Decimal_O(row("TaraCaja"))
                ' Positions 5 and 6 are TARA_BQTA and PESO_MEDIO in the SELECT, so unit tara comes
                ' from the override-aware tray tara.
                Articulo.taraUd = A_Decimal_O(row(5))
                Articulo.pesoMedio = A_Double_O(row(6))
                Articulo.GenerarLotes = A_Boolean_O(row("CYE_GenerarLotes"))
                Articulo.cajasTorre = A_Integer_O(row("CajasTorre"))

                ' The loop ends only once a positive value is entered. A cancel or a non-positive
                ' entry leaves taraUd unchanged and asks again.
                Do Until Articulo.taraUd > 0.0
                    Dim tara As String = ""
                    If StrInputBox("Tara de la barqueta:", tara, True) Then
                        Articulo.taraUd = tara.A_Decimal
                    End If
                Loop
                ' Same rule for the box tara; the prompt names the resolved box type so the
                ' operator knows which tara is asked.
                Do Until Articulo.taraCaja > 0.0
                    Dim tara As String = ""
                    If StrInputBox("Tara de la caja " & Articulo.tipoCaja, tara, True) Then
                        Articulo.taraCaja = tara.A_Decimal
                    End If
                Loop
            End Function

            Public ReadOnly Property UltimoIdEtiquetado As String
                Get
                    Return _ultimoIdEtiquetado
                End Get
            End Property

            ''' <summary>
            ''' Delegates to the production order service, passing only the article code and order
            ''' code from the structures; EtiquetarPaletCYE treats an empty result as no matching
            ''' order.
            ''' </summary>
            Public Function DimeCondicionPT(ByVal op As String, ByVal ot As String,
                                            ByVal articulo As EvdebexArticulo,
                                            ByVal expedicion As EvdebexExpedicion,
                                            ByVal lineaProduccion As String) As String
                Return _core.Empresa.Produccion.OrdenProdPt.DimeCondicionPT(op, ot, articulo.codArticulo, expedicion.codPedido, lineaProduccion)
            End Function

            ''' <summary>
            ''' Creates a finished-product pallet element and returns its ID, or "" on any failure.
            ''' When no code is supplied it builds one as the initial digit, two line digits, a
            ''' five-digit counter and a three-character recipe. codPalet is ByRef, so the caller
            ''' gets the generated code back.
            ''' </summary>
            Public Function NuevoPaletCYE(ByVal lineaProduccion As String,
                                          ByVal fechaEnvasado As Date,
                                          ByVal exp As EvdebexExpedicion, ByVal articulo As EvdebexArticulo,
                                          ByVal cajas As Integer, ByVal unidades As Integer,
                                          ByVal op As String, ByVal ot As String,
                                          ByVal lote As Long, ByVal ubicacion As String,
                                          ByVal sacarEtiqueta As Boolean,
                                          Optional ByVal recetaEnfardado As String = "012",
                                          Optional ByRef codPalet As String = "",
                                          Optional ByVal noActualizarPlanificacion As Boolean = False, Optional idPalet As Integer = 0) As String
                Try
                    'Si vengo de cierre de elaborado debo quitar la h de las LP
                    Dim linPro As String = lineaProduccion
                    ' At least two characters are needed because the last two must be the line
                    ' number.
                    If String.IsNullOrWhiteSpace(linPro) OrElse linPro.Length < 2 Then
                        _core.Utilidades.W_Ko("Línea produccion incorrecta:" & linPro)
                        Return ""
                    End If
                    Dim einicial As String = "9"
                    ' A trailing H marks the line and switches the code's initial digit from 9 to
                    ' 8. For example, "L05H" becomes line "L05" with initial 8.
                    If linPro.Substring(linPro.Length - 1).ToUpper = "H" Then
                        linPro = linPro.Substring(0, linPro.Length - 1)
                        einicial = "8"
                    End If
                    ' If removing the H leaves a single character, this Substring throws and the
                    ' Catch below returns "".
                    Dim ctrl As String = linPro.Substring(linPro.Length - 2)
                    If Not IsNumeric(ctrl) OrElse ctrl.Length <> 2 Then
                        _core.Utilidades.W_Ko("Línea mal definida: Los dos últimos dígitos deberían " &
                            "ser numéricos:" & lineaProduccion)
                        Return ""
                    End If
                    ' The counter comes from the "CE" series for this line's two digits.
                    Dim contador As Integer = _core.Empresa.Contadores.DimeNumero("CE", ctrl)
                    ' A zero counter is asked for by hand; non-numeric text presumably converts to
                    ' 0 and is used as is.
                    If contador = 0 Then
                        contador = InputBox("Contador:").A_Integer
                    End If
                    ' Any recipe that is not exactly three characters is replaced by the base
                    ' "012".
                    If recetaEnfardado = "" OrElse recetaEnfardado.Length <> 3 Then
                        'Receta base
                        recetaEnfardado = "012"
                    End If
                    ' When the recipe's third character is a positive digit and the article and
                    ' box count require a manual label, that digit is set to 0. For example, "012"
                    ' becomes "010".
                    If recetaEnfardado.Length > 2 AndAlso recetaEnfardado.Substring(2).A_Integer > 0 Then
                        Dim infoManual As Boolean = _core.Empresa.ProduccionElementos.EnfardadoSacarEtiquetaManual(articulo.codArticulo, cajas)
                        If infoManual Then
                            recetaEnfardado = recetaEnfardado.Substring(0, 2) & "0"
                        End If
                    End If

                    'ver si ya esta generado el palet
                    Dim partidacorta As String = ""
                    ' Example: initial 8, line "05", counter 42 and recipe "012" give
                    ' "80500042012". A supplied code is kept, and PartidaT is then saved empty.
                    If (codPalet = "") Then
                        codPalet = einicial & Format(CInt(ctrl), "00") & Format(contador, "00000") & recetaEnfardado
                        partidacorta = codPalet
                    End If

                    ' Column names paired by position with the values in cc below; both arrays
                    ' must keep the same length and order.
                    Dim by As String() = {"COD_PEDIDO_VENTA", "LIN_PEDIDO", "COD_CLIENTE",
                        "COD_PALET", "PartidaT", "OpOrigen", "OtOrigen", "ParteOrigen", "ParteDestino", "LineaProduccion"}

                    ' The op and ot arguments are written twice, as the source order and as the
                    ' source and destination parts.
                    Dim cc() As Object = {exp.codPedido, exp.lineaPedido, exp.codCliente, codPalet, partidacorta, op, ot, op, ot, lineaProduccion}

                    Dim tipoRegistro As __Produccion.__TiposRegistros.tiposRegistro = __Produccion.__TiposRegistros.tiposRegistro.PL
                    ' The logistics record is one pallet with the given boxes and units; each
                    ' article value below overrides its default only when it is set.
                    Dim logP As New __Logistica(_core, tipoRegistro, articulo.codArticulo, 0, 1, cajas, True, unidades)
                    If articulo.tipoPalet <> "" Then logP.TipoPalet = articulo.tipoPalet
                    logP.NumeroPalets = 1
                    If articulo.tipoCaja <> "" Then logP.TipoCaja = articulo.tipoCaja
                    If articulo.udCaja <> 0 Then
                        logP.UnidadesCaja = articulo.udCaja
                    End If
                    If articulo.cajasPale <> 0 Then
                        logP.CajasPalet = articulo.cajasPale
                    End If
                    If articulo.taraUd <> 0.0 Then
                        logP.TaraUnidad = articulo.taraUd
                    End If
                    If logP Is Nothing Then
                        Throw New Exception("Error creando logística")
                    End If

                    ' The element is stamped with the current time, the packing date and the lot,
                    ' both as a number and as text.
                    Dim id As String = _core.Empresa.ProduccionElementos.Nuevo_PT(logP, Now, fechaEnvasado, lote,
                        lote.ToString, articulo.estadoConservacion, ubicacion, "", by, cc, "")
                    If id <> "" Then
                        ' A nonzero idPalet links the automatic pallet row to the new element ID.
                        If idPalet <> 0 Then
                            _core.Empresa.Produccion.PaletsAut.Actualizar(idPalet, {"Id"}, {id})
                        End If
                        Dim ok As Boolean
                        ' Labelling can delete the element when the order is not found or the
                        ' planning update fails.
                        If sacarEtiqueta Then
                            ok = EtiquetarPaletCYE(id, lineaProduccion, exp, articulo, cajas,
                                unidades, op, ot, noActualizarPlanificacion:=noActualizarPlanificacion)
                        Else
                            ok = True
                        End If
                        ' A failed label only suppresses the success message.
                        If ok Then
                            _core.Utilidades.W_Ok("TODO OK. REGISTRO GENERADO." & vbCrLf & " CAJAS: " & cajas & vbCrLf & " BARQUETAS: " & unidades)
                        End If
                        ' The new ID is returned whether or not labelling succeeded.
                        Return id
                    Else
                        _core.Utilidades.W_Ko("Hubo errores grabando el ID")
                        Return ""
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Picks the label printer from configuration by the first letter of the state name and
            ''' asks the production elements to print the element's label.
            ''' </summary>
            Public Function EnviarEtiqueta(ByVal id As String,
                    ByVal estado As __Empresa.__ProduccionElementos.Estados,
                Optional ByVal paletForzado As String = "") As Boolean
                Try
                    If id = "" Then
                        _core.Utilidades.W_Ko("Id no definido", 0, False)
                        Return False
                    End If
                    ' The letter is F, C or O for Fresco, Congelado and Otro, so the keys read are
                    ' "EtiEncajado_F", "EtiEncajado_C" and "EtiEncajado_O".
                    Dim e As String = estado.ToString.Substring(0, 1)
                    If e = "" Then e = "F"
                    Dim impEti As String = _core.ParametroConfiguracion("EtiEncajado_" & e)
                    If impEti = "" Then impEti = "TOSHIBA"
                    ' The first argument is passed empty; the optional forced pallet and the
                    ' constructor's control go through unchanged.
                    Return _core.Empresa.ProduccionElementos.EnviarEtiqueta("", id, impEti, _LInfoComEti, paletForzado)
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Records and labels the element, then adds the boxes and units to the production
            ''' order. If the order cannot be matched or updated, the element is deleted and False
            ''' is returned.
            ''' </summary>
            Public Function EtiquetarPaletCYE(ByVal id As String, ByVal lineaProduccion As String,
                                              ByVal exp As EvdebexExpedicion, ByVal articulo As EvdebexArticulo,
                                              ByVal cajas As Integer, ByVal unidades As Integer,
                                              ByVal op As String, ByVal ot As String,
                                              Optional ByVal paletForzado As String = "",
                                              Optional ByVal noActualizarPlanificacion As Boolean = False) As Boolean

                ' Skipping planning always returns True, whatever the label send returns.
                If noActualizarPlanificacion Then
                    _ultimoIdEtiquetado = id
                    EnviarEtiqueta(id, articulo.estadoConservacion, paletForzado)
                    Return True
                End If

                ' The order condition is resolved before any label is printed, so an unmatched
                ' order never gets a label.
                Dim condicionPt As String = DimeCondicionPT(op, ot, articulo, exp, lineaProduccion)
                ' On an empty condition the element is removed through the production elements
                ' service, and the result is shown to the operator.
                If condicionPt = "" Then
                    _core.Utilidades.W_Ko("Error buscando la ORDEN" & vbCrLf & condicionPt)
                    If _core.Empresa.ProduccionElementos.Borrar(id) Then
                        MsgBox("Se ha borrado el ID:" & id)
                    Else
                        MsgBox("ERROR BORRANDO ID:" & id)
                    End If
                    Return False
                Else
                    ' The ID is recorded and the label sent before the planning update, so a
                    ' failed update removes an element whose label is already out.
                    _ultimoIdEtiquetado = id
                    EnviarEtiqueta(id, articulo.estadoConservacion, paletForzado)
                    ' Success here is the only path in the planning branch that returns True.
                    If _core.Empresa.Produccion.OrdenProdPt.ActualizarProduccion(op, ot, articulo.codArticulo,
                            exp.codPedido, lineaProduccion, cajas, unidades) Then
                        Return True
                    Else
                        _core.Utilidades.W_Ko("Hubo errores actualizando el registro de planificación")
                        MsgBox("Debería borrar el ID:" & id)
                        ' This deletion runs a direct SQL delete on the reception elements table
                        ' by ID, unlike the Borrar call used above.
                        If _core.dbE.EjecutarSql("DELETE FROM ELEM_RECEPCION WHERE ID=" & id.SQL_EntreComillas) Then
                            DarMensaje("ID BORRADO")
                        Else
                            MsgBox("ERROR BORRANDO ID")
                        End If
                        Return False
                    End If
                End If
            End Function
        End Class

        Partial Public Class __Rutas
            Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Holds the core reference for this route master.
            ''' </summary>
            Private _core As __Core
        End Class

    End Class

End Class
