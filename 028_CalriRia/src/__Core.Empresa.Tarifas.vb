Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports SW
Imports SW.Dialogo
Imports SW.Informes
Imports SW.Util
Imports StrConfig
Imports StrExtensiones
Imports StrExtensiones.Extensiones_Numericas
Imports DrameZa
Imports NorsaNia
Imports StrPrint

Partial Public Class __Core


    Partial Public Class __Empresa


        Public Class __Tarifas
            Inherits __Maestro
            Private _core As __Core


            Sub New(ByVal core_ As __Core)
                ' The key is "Empresa,Tarifa", so the lookups below build the key as company code,
                ' a comma, then the tariff, in that order.
                MyBase.New(core_.Conexion, "Tarifas", Crear_DD("TB_TARIFAS", "TAR", "", "Empresa,Tarifa", "Descripcion", "Usuario", "Fecha_Crea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Tarifas", 300)
                _core = core_
            End Sub

            ''' <summary>
            '''  Indica si las tarifas están clasificadas por estados     
            ''' </summary>
            Public ReadOnly Property TarifaPorEstados() As Boolean
                Get
                    ' A non-zero parameter counts as True. Unlike the cached copies in DimePrecio,
                    ' these properties read the parameter on every access.
                    Return _core.ParametroConfiguracion("TarifaConEstados").A_Integer
                End Get
            End Property
            ''' <summary>
            '''  Indica si las tarifas están clasificadas por marcas del proveedor
            ''' </summary>
            Public ReadOnly Property TarifaPorMarca() As Boolean
                Get
                    Return _core.ParametroConfiguracion("TarifaConMarca").A_Integer
                End Get
            End Property

            Public ReadOnly Property EscalaPreciosPorPeso() As Boolean
                Get
                    Return _core.ParametroConfiguracion("EscalaPreciosPorPeso").A_Integer
                End Get
            End Property
            Public ReadOnly Property EscalaPreciosPorUds() As Boolean
                Get
                    Return _core.ParametroConfiguracion("EscalaPreciosPorUds").A_Integer
                End Get
            End Property


            ''' <summary>
            '''  Indica si la tarifa solo depende del artículo
            ''' </summary>
            Public ReadOnly Property SoloDependeDelArticulo() As Boolean
                Get
                    ' True only when none of the four configuration flags is on.
                    If EscalaPreciosPorPeso Or EscalaPreciosPorUds Or TarifaPorEstados Or TarifaPorMarca Then Return False
                    Return True
                End Get
            End Property

            Public Function DimeDivisa(ByVal tarifa As String) As String
                Return ValorCampo_s(_core.Sistema.Empresa.Codigo & "," & tarifa, "DIVISA")
            End Function
            Public Function DimeNombreTarifa(ByVal tarifa As String) As String
                Return ValorCampo_s(_core.Sistema.Empresa.Codigo & "," & tarifa, "DESCRIPCION")
            End Function

            Public Function DimeTarifaBase(ByVal tarifa As String) As String
                Return ValorCampo_s(_core.Sistema.Empresa.Codigo & "," & tarifa, "TARIFA_BASE")
            End Function
            Public Function ValorCampoTarifa(ByVal tarifa As String, ByVal campo As String) As String
                Dim sSql As String, sTemp As String

                Try
                    ' An empty tariff or field returns "" without querying.
                    If tarifa = "" Or campo = "" Then Return ""

                    ' campo is inserted as a column name without quotes, so it must be a column of
                    ' TB_TARIFAS.
                    sSql = "SELECT " + campo + " FROM TB_TARIFAS WHERE EMPRESA=" & _core.dbE.SQL.PonComillas(_core.Sistema.Empresa.Codigo)
                    sSql = sSql + " AND TARIFA=" & _core.dbE.SQL.PonComillas(tarifa)
                    sTemp = _core.dbE.DimeValorCampo(sSql)

                    Return sTemp

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""

                End Try

            End Function

            Public Function RequiereContrato(ByVal tarifa As String) As Boolean
                Return ValorCampoTarifa(tarifa, "CH_Contrato").A_Boolean
            End Function
            ''' <summary>
            ''' For purchases, the centre's tariff is used only when centre, type and third party
            ''' are all given. Otherwise the supplier's TARIFA_PRO is used.
            ''' </summary>
            Public Function DimeTarifa(Optional ByVal esCompra As Boolean = False, Optional ByVal tipoTercero As String = "",
                                   Optional ByVal codTercero As String = "", Optional ByVal codCentro As String = "",
                                   Optional ByVal tarifaPVP As Boolean = False) As String

                Try
                    Dim sTarifa As String = ""

                    If esCompra Then '»»»»»»»»»» COMPRAS
                        If codCentro <> "" And tipoTercero <> "" And codTercero <> "" Then
                            sTarifa = _core.Empresa.Centros.DimeDatoCentro_s(tipoTercero, codTercero, codCentro, "TARIFA")
                        End If
                        If sTarifa = "" Then
                            sTarifa = _core.Empresa.Terceros.ValorCampoTabla_s(codTercero, "TARIFA_PRO", _core.Tablas.Terceros.Nombre)
                        End If
                    Else '»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»»» VENTAS
                        If tarifaPVP Then
                            sTarifa = _core.Empresa.Centros.DimeDatoTerceroCentro_s(tipoTercero, codTercero, codCentro, "TarifaPvp")
                        Else
                            sTarifa = _core.Empresa.Centros.DimeDatoTerceroCentro_s(tipoTercero, codTercero, codCentro, "TARIFA")
                        End If

                    End If

                    ' PVP lookups never fall back to the company default, so they can return "".
                    If sTarifa = "" And tarifaPVP = False Then
                        If esCompra Then
                            sTarifa = _core.Sistema.Empresa.TarifaCompraDefecto
                        Else
                            sTarifa = _core.Sistema.Empresa.TarifaVentaDefecto
                        End If
                    End If

                    Return sTarifa

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""

                End Try

            End Function
            ''' <summary>
            ''' Devuelve la fecha que se usará para calcular la tarifa.
            ''' Valdrá de acuerdo con el parámetro "Fecha para tarifas" establecido para la empresa
            ''' </summary>
            ''' <param name="EsCompra"></param>
            ''' <param name="FechaDocumento"></param>
            ''' <param name="FechaPedido"></param>
            ''' <returns></returns>
            Public Function DimeFechaCalculo(Optional ByVal EsCompra As Boolean = False, Optional ByVal FechaDocumento As String = "", Optional ByVal FechaPedido As String = "") As String
                ' SIS takes the system clock, STR takes _core.Fecha, and PED takes the order date,
                ' then the document date. Any other value is handled as DOC.
                Dim tipo As String

                Try
                    tipo = UCase(_core.Sistema.Empresa.TarifaFecha(EsCompra))
                    Select Case tipo
                        Case "SIS"
                            ' The result is a "Short Date" string in the current culture. Callers
                            ' parse it back with CDate.
                            Return Format(Now, "Short Date")
                        Case "STR"
                            Return Format(_core.Fecha, "Short Date")
                        Case "PED"
                            If IsDate(FechaPedido) Then Return FechaPedido
                            If IsDate(FechaDocumento) Then Return FechaDocumento
                            Return Format(_core.Fecha, "Short Date")

                        Case Else 'En realidad, "DOC"
                            If IsDate(FechaDocumento) Then Return FechaDocumento
                            Return Format(_core.Fecha, "Short Date")

                    End Select

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return Format(_core.Fecha, "Short Date")

                End Try
            End Function


            ''' <summary>
            ''' Retorna el precio del artículo en la tarifa en euros sin IVA 
            ''' por 1 unidad independientemente de la unidad de venta
            ''' </summary>
            ''' <param name="esCompra"> Si es TRUE,significa que estamos calculando una tarifa de Compras.Si es Falso, la tarifa es de ventas </param>
            ''' <param name="tarifa"></param>
            ''' <param name="articulo"></param>
            ''' <param name="Uds"></param>
            ''' <param name="Peso"></param>
            ''' <param name="moneda"></param>
            ''' <param name="sFechaCalculo"></param>
            ''' <param name="SoloOfertas">Si es TRUE,sólo se van a tener en cuenta las ofertas. En ese caso, la tarifa contendrá en TB_TARIFA_LIN la línea 
            ''' del artículo, así como el código de oferta que trata de buscar. Este parámetro será FALSO si se está buscando el precio base del artículo</param>
            ''' <param name="Estado">Si existe,sólo se tendrán en cuenta los registros con este estado.Si está en blanco se entiende que sólo se cogerán los registros con el campo Estado en blanco</param>
            ''' <param name="Marca">Si existe,sólo se tendrán en cuenta los registros con esta marca.Si está en blanco se entiende que sólo se cogerán los registros con el campo marca en blanco</param>
            ''' <param name="OmitirOfertas">Si es TRUE no se tendrán en cuenta las tarifas con oferta (CH_OFERTA a TRUE)</param>
            ''' <param name="fLog">Si fLog existe,se van escribiendo los pasos que se están siguiendo para el cálculo del precio</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Function DimePrecio(Optional ByVal esCompra As Boolean = False, Optional ByVal tarifa As String = "", Optional ByVal articulo As String = "", _
                                Optional ByVal Uds As Double = 0, _
                                Optional ByVal Peso As Double = 0, _
                                Optional ByVal moneda As String = "", _
                                Optional ByVal sFechaCalculo As String = "", _
                                Optional ByVal SoloOfertas As Boolean = False, _
                                Optional ByVal Estado As String = "", Optional ByVal Marca As String = "", Optional ByVal OmitirOfertas As Boolean = False, Optional ByVal fLog As FListaMensajes = Nothing, Optional ByVal nivel As Integer = 0) As Double
                Dim sSql As String, sSqlMoneda As String
                Dim datos() As Object
                Dim PrecioOfe As Double, Precio As Double, PrecioBarato As Double, PrecioEstudio As Double
                Dim DivisaTarifaBase As String, DtoTarifaBase As Double
                Dim sMensajeLog As String = ""
                Dim dFechaCalculo As DateTime
                ' These Static values are shared by every call, including the recursive ones, and
                ' by every instance. The configuration flags are read once per process, so later
                ' changes to these parameters are not seen until restart.
                Static SaltosTB As Integer
                Static ConEstados As Boolean, ConMarca As Boolean
                Static Inicializado As Boolean
                Static BuscarMejorOferta As Boolean
                Static EscalonPorPeso As Boolean, EscalonPorUds As Boolean, SalirSi As Boolean
                Dim OrdenSQL As String = ""

                Try

                    ' nivel only indents the log: the top call runs with nivel 1 and no indent,
                    ' each nested list with 10 more spaces.
                    nivel += 1
                    ' Asking for only offers while also omitting offers can match nothing.
                    If SoloOfertas And OmitirOfertas Then Return 0

                    If Not fLog Is Nothing Then
                        ' CInt(True) is -1 in VB, so Math.Abs turns the flag into 1 or 0.
                        sMensajeLog = Space((nivel - 1) * 10) & "-INI:" & tarifa.AjustaLongitud(6, False) & "-" & articulo.AjustaLongitud(7, False) & " SoloOfertas:" & Math.Abs(CInt(SoloOfertas)).ToString
                        fLog.NuevaLinea(sMensajeLog)
                        ' The closing line reuses the start text, padded to 75 characters so the
                        ' price columns line up.
                        sMensajeLog = sMensajeLog.Replace("-INI:", "-FIN:").AjustaLongitud(75, True)
                    End If

                    ' These early returns skip the closing log line, so the log shows only the
                    ' start line.
                    If tarifa = "" Then Return 0
                    If articulo = "" Then Return 0

                    If Not Inicializado Then
                        ConEstados = _core.ParametroConfiguracion("TarifaConEstados").A_Integer
                        ConMarca = _core.ParametroConfiguracion("TarifaConMarca").A_Integer
                        BuscarMejorOferta = _core.ParametroConfiguracion("BuscarOfertaMejor").A_Integer
                        EscalonPorPeso = _core.ParametroConfiguracion("EscalaPreciosPorPeso").A_Integer
                        EscalonPorUds = _core.ParametroConfiguracion("EscalaPreciosPorUds").A_Integer
                        SalirSi = _core.ParametroConfiguracion("BuscaTarifaMasBarata").A_Integer
                        Inicializado = True
                    End If
                    ' An empty or invalid date falls back to the company rule with no document
                    ' date. For "DOC" and "PED" that gives _core.Fecha.
                    If Not IsDate(sFechaCalculo) Then

                        sFechaCalculo = _core.Empresa.Tarifas.DimeFechaCalculo(esCompra, "")
                    End If

                    dFechaCalculo = CDate(sFechaCalculo)

                    '²²²²²²²²²²²²²² PRIMERO TRATO DE BUSCAR EL PRECIO DIRECTAMENTE EN LA TARIFA»»»»»»»»»»»» PERO SÓLO SI NO ES UNA BÚSQUEDA DE PRECIOS POR DEFECTO ²²²²²²²
                    sSql = "SELECT PRECIO,DIVISA,PESO_MAYOR_A FROM TB_TARIFA_LIN "
                    sSql += " WHERE EMPRESA=" & _core.dbE.SQL.PonComillas(_core.Sistema.Empresa.Codigo)
                    sSql += " AND TARIFA=" & _core.dbE.SQL.PonComillas(tarifa)
                    sSql += " AND ARTICULO=" + _core.dbE.SQL.PonComillas(articulo)
                    ' Together with the FECHA_BAJA filter, a line is valid from FECHA_ALTA
                    ' inclusive to FECHA_BAJA exclusive. A NULL bound is open.
                    sSql += " AND (FECHA_ALTA IS NULL OR FECHA_ALTA<=" & _core.dbE.SQL.A_Fecha(dFechaCalculo, False) & ") "

                    'Un filtro por Estado. Sólo se incluye si aparece activado en el parámetro TarifaConEstados
                    If ConEstados Then
                        If Estado <> "" Then
                            sSql += " AND ESTADO=" & _core.dbE.SQL.PonComillas(Estado)
                        Else
                            ' A blank Estado matches only NULL, not an empty string.
                            sSql += " AND ESTADO IS NULL"
                        End If
                    End If
                    'Un filtro por Maraca del proveedor. Sólo se incluye si aparece activado en el parámetro TarifaConMarca
                    If ConMarca Then
                        ' "-" and "Sin marcas" are treated as no brand, the same as a blank Marca.
                        If Marca <> "" And Marca <> "-" And Marca <> "Sin marcas" Then
                            sSql += " AND P_MARCA=" & _core.dbE.SQL.PonComillas(Marca)
                        Else
                            sSql += " AND P_MARCA IS NULL"
                        End If
                    End If
                    'Solo coger las tarifas activas
                    sSql += " AND (FECHA_BAJA IS NULL OR FECHA_BAJA>" & _core.dbE.SQL.A_Fecha(dFechaCalculo, False) & ") "

                    'Un filtro por Oferta y por fecha de baja
                    If OmitirOfertas OrElse (BuscarMejorOferta And Not SoloOfertas) Then
                        sSql += " AND (CH_OFERTA=0 OR CH_OFERTA IS NULL) "
                    Else
                        ' If neither flag applies, offer and non-offer rows compete on the
                        ' ordering alone.
                        If SoloOfertas Then sSql += " AND CH_OFERTA=1 "
                    End If

                    'Un filtro por Rango de pesos o  por Rango de unidades,según la empresa esté configurada por Peso o por Unidades
                    If EscalonPorPeso Then 'al que vale un indicador que viene en empresa...(.Tarifas_Escalones)
                        'si me han enviado el peso del envio,me deberá venir lleno el peso
                        'Si sólo me han enviado las unidades, calculo el peso medio del artículo y ese será el peso del pedido
                        If Peso <> 0 Then
                            PrecioEstudio = Peso
                        Else
                            If Uds = 0 Then
                                PrecioEstudio = 0
                            Else
                                sSqlMoneda = "SELECT PESO_MEDIO FROM ARTICULOS WHERE COD_ARTICULO=" + _core.dbE.SQL.PonComillas(articulo)
                                datos = _core.dbE.DimeValorCampos(sSqlMoneda)
                                If Not datos Is Nothing Then
                                    PrecioEstudio = (Uds * _core.dbE.A_Double(datos(0)))
                                End If
                            End If
                        End If

                        ' PrecioEstudio carries the weight here. Its absolute value is used, so a
                        ' negative weight selects the same tier as a positive one.
                        PrecioEstudio = Math.Abs(PrecioEstudio)
                        If PrecioEstudio <> 0 Then
                            sSql += " AND (PESO_MAYOR_A IS NULL OR PESO_MAYOR_A<=" + _core.dbE.SQL.A_Numero(PrecioEstudio) + ") "
                        Else
                            ' A zero weight or quantity matches only rows without a tier.
                            sSql += " AND (PESO_MAYOR_A IS NULL OR PESO_MAYOR_A=0) "
                        End If

                        ' Tiers are sorted descending, so the highest threshold not above the
                        ' quantity comes first. If both scales are on, weight is sorted ahead of
                        ' units.
                        OrdenSQL += "PESO_MAYOR_A DESC,"

                    End If
                    If EscalonPorUds Then
                        If Uds <> 0 Then
                            sSql += " AND (UDS_MAYOR_A IS NULL OR UDS_MAYOR_A<=" + _core.dbE.SQL.A_Numero(Uds) + ") "
                        Else
                            sSql += " AND (UDS_MAYOR_A IS NULL OR UDS_MAYOR_A=0) "
                        End If
                        OrdenSQL += "UDS_MAYOR_A DESC,"
                    End If

                    'Hay veces que hay dos artículos con las mismas características. El más nuevo anula al más antiguo ,por eso
                    'si existen varias líneas me quedo con la de mas reciente fecha de alta 
                    sSql += " ORDER BY " + OrdenSQL + "FECHA_ALTA DESC,ORDEN DESC"

                    datos = _core.dbE.DimeValorCampos(sSql)
                    If datos Is Nothing Then

                        If Not fLog Is Nothing Then sMensajeLog &= " Precio =" + "0.00".AjustaLongitud(9, False)

                        'no he encontrado el artículo de manera directa. Si la tarifa indicada tiene definida una tarifa base, buscaré
                        'recursivamente el artículo en la tarifa base
                        sSql = "SELECT TARIFA_BASE,PORC_DTO_BASE FROM TB_TARIFAS WHERE EMPRESA=" + _core.dbE.SQL.PonComillas(_core.Sistema.Empresa.Codigo) + " AND TARIFA=" + _core.dbE.SQL.PonComillas(tarifa)
                        datos = _core.dbE.DimeValorCampos(sSql)
                        If Not datos Is Nothing Then
                            DivisaTarifaBase = datos(0).ToString
                            DtoTarifaBase = _core.dbE.A_Double(datos(1).ToString)
                            ' DivisaTarifaBase holds TARIFA_BASE in this branch, not a currency.
                            If DivisaTarifaBase <> "" And tarifa <> DivisaTarifaBase Then
                                SaltosTB += 1
                                If SaltosTB > 10 Then
                                    MsgBox("Tarifa base definida de manera incorrecta")
                                    SaltosTB = 0
                                    Return 0
                                End If
                                'significa que hay una tarifa base donde buscar el artículo
                                Precio = DimePrecio(esCompra, DivisaTarifaBase, articulo, Uds, Peso, moneda, sFechaCalculo, SoloOfertas, Estado, Marca, OmitirOfertas, fLog, nivel)
                                ' The base discount applies only when both it and the base price
                                ' are non-zero. For example, 20.00 with PORC_DTO_BASE 15 gives
                                ' 17.00.
                                If DtoTarifaBase <> 0 And Precio <> 0 Then
                                    Precio *= 1 - DtoTarifaBase / 100
                                    'Convierto a la unidad en euros a la divisa en la que se va a emitir el albarán
                                    Precio = _core.Sistema.Monedas.DimeCambio(moneda, moneda, Precio, True, True)
                                    If Not fLog Is Nothing Then sMensajeLog += " Pr.Base=" + Format(Precio, "0.00").AjustaLongitud(9, False)
                                End If
                            End If
                        End If
                    Else
                        Precio = _core.dbE.A_Double(datos(0))
                        'Miro la moneda. Si es diferente de la que me han solicitado, hago conversión
                        DivisaTarifaBase = datos(1).ToString 'Moneda de la tarifa
                        ' Conversion happens only when both currencies are set and differ,
                        ' ignoring case. With an empty moneda the price stays in the list's own
                        ' currency.
                        If UCase(DivisaTarifaBase) <> UCase(moneda) Then If moneda <> "" And DivisaTarifaBase <> "" Then _
                            Precio = _core.Sistema.Monedas.DimeCambio(DivisaTarifaBase, moneda, Precio, True, True)
                        If Not fLog Is Nothing Then sMensajeLog += " Precio =" + Format(Precio, "0.00").AjustaLongitud(9, False)

                        'Si hemos buscado un precio con ver "SalirSi" a que busque el precio más barato de los precios indicados para ese artículo 
                        'en todas las tarifas  que tengan como base la tarifa solicitada.Así, si hemos calculado
                        'un precio base 
                        If SalirSi Then
                            DivisaTarifaBase = _core.dbE.DimeValorCampo("SELECT TARIFA_BASE FROM TB_TARIFAS WHERE EMPRESA=" + StrExtensiones.Extensiones.SQL_EntreComillas(_core.Sistema.Empresa.Codigo, "'") + " AND TARIFA=" + StrExtensiones.Extensiones.SQL_EntreComillas(tarifa, "'"))
                            If Not (DivisaTarifaBase = "") Then
                                SaltosTB += 1
                                ' This path allows 15 hops, against 10 for the missing-article
                                ' path. Past the limit PrecioBarato stays 0, so the direct price
                                ' is kept.
                                If SaltosTB > 15 Then
                                    MsgBox("TARIFA BASE MAL DEFINIDA. MASE DE 15 SALTOS ENTRE TARIFAS.")
                                Else
                                    PrecioBarato = DimePrecio(esCompra, DivisaTarifaBase, articulo, Uds, Peso, moneda, sFechaCalculo, SoloOfertas, Estado, Marca, OmitirOfertas, fLog, nivel) 'esta funcion ya te da el precio en euros
                                End If
                                ' Zero means not found in the base list, so it never replaces the
                                ' direct price.
                                If PrecioBarato < Precio And Not PrecioBarato = 0 Then
                                    Precio = PrecioBarato
                                    If Not fLog Is Nothing Then sMensajeLog += " P+Barato=" + Format(Precio, "0.00").AjustaLongitud(9, False)
                                End If
                            End If
                        End If
                    End If

                    ' The hop counter is cleared whenever a lookup finishes its base-list step.
                    ' Returns taken before this point leave it unchanged.
                    SaltosTB = 0
                    '²²²²²²²²²²²²²² Ahora trato de buscar una oferta que me ofrezca mejor precio que el que me ha devuelto,yes una oferta ,entonces me quedaré con el mejor ppio activo ² en la que me ha solicitao
                    If BuscarMejorOferta And Not SoloOfertas And Not OmitirOfertas Then
                        ' The offer pass calls itself with SoloOfertas set, so it never starts
                        ' another offer pass. A zero offer means none was found and never wins. An
                        ' offer always wins when no normal price was found.
                        PrecioOfe = DimePrecio(esCompra, tarifa, articulo, Uds, Peso, moneda, sFechaCalculo, True, Estado, Marca, False, fLog, nivel)
                        If (PrecioOfe < Precio Or Precio = 0) And Not PrecioOfe = 0 Then
                            Precio = PrecioOfe
                            If Not fLog Is Nothing Then sMensajeLog += " P.Oferta=" + Format(Precio, "0.00").AjustaLongitud(9, False)
                        End If
                    End If

                    If Not fLog Is Nothing Then
                        sMensajeLog += " Pr.final=" + Format(Precio, "0.00").AjustaLongitud(9, False)
                        fLog.NuevaLinea(sMensajeLog)
                    End If

                    Return Precio

                Catch ex As Exception
                    ' On error the caller gets 0, which looks the same as no price found.
                    MostrarError(ex, "")
                    Return 0

                End Try

            End Function

        End Class


        Partial Public Class __Terceros
            Inherits __Maestro

            Private _core As __Core
            Public z_DT_Clientes As DataTable
            Public z_DT_Proveedores As DataTable

            Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "Terceros", Crear_DD("TB_TERCEROS", "T", "", "COD_TERCERO", "NOMBRE", "Usuario_Alta", "Fecha_Alta", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 12), "", 300)
                _core = core_
                Dim sCampos As String

                sCampos = _core.ParametroConfiguracion("CamposListaTerceros")

                ' Used when CamposListaTerceros is empty.
                If sCampos = "" Then sCampos = "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,COD_PROVINCIA"

                CamposListaDefectoEvdebexMaestro = sCampos
            End Sub


            Public Function TipoTerceroTraspasos() As String

                Dim s As String
                s = _core.ParametroConfiguracion("TipoTerceroTraspasos")
                ' Defaults to "TT" when the parameter is empty.
                If s = "" Then s = "TT"
                Return s
            End Function

            Public Function SeleccionarTercerosInternos(Optional ByRef CasillaTexto As TextBox = Nothing, Optional ByVal MultiSeleccion As Boolean = False) As String

                Dim Valor As String = ""
                Valor = _core.Utilidades.Seleccionar(CasillaTexto, "DISTINCT COD_TERCERO,NOMBRE", "V_TERCEROS_TIPO", "", "COD_TIPO_TERCERO='CI'", "COD_TERCERO", "Terceros internos", MultiSeleccion, Nothing, Valor)
                Return Valor
            End Function


            Public Function DimeCamposFiltroTerceros(ByVal AliasTabla As String, Optional ByRef RespCamposOrden As String = "", Optional ByVal TextoAFiltrar As String = "", Optional ByRef RespSqlCondicion As String = "") As String
                Dim sTemp As String
                Dim camposT() As String
                Static _FiltroBuscarTerceros As String
                Static _OrdenListaTerceros As String


                Try
                    ' The cached values load once per process. After the first load both are
                    ' non-empty, so later parameter changes are not seen.
                    If (_FiltroBuscarTerceros = "" And _OrdenListaTerceros = "") Then
                        _FiltroBuscarTerceros = _core.ParametroConfiguracion("CamposBuscarTerceros")
                        If _FiltroBuscarTerceros <> "" Then
                            ' COD_TERCERO and NOMBRE are always prepended if missing. For example,
                            ' "NIF" becomes "NOMBRE,COD_TERCERO,NIF".
                            If InStr(_FiltroBuscarTerceros, "COD_TERCERO") = 0 Then _FiltroBuscarTerceros = "COD_TERCERO," & _FiltroBuscarTerceros
                            If InStr(_FiltroBuscarTerceros, ",NOMBRE") = 0 Then _FiltroBuscarTerceros = "NOMBRE," & _FiltroBuscarTerceros
                        Else
                            _FiltroBuscarTerceros = "COD_TERCERO,NOMBRE"
                        End If
                        _OrdenListaTerceros = _core.ParametroConfiguracion("CampoOrdenListaTerc")
                        If _OrdenListaTerceros = "" Then _OrdenListaTerceros = "COD_TERCERO"
                    End If

                    sTemp = _FiltroBuscarTerceros

                    ' The condition is cleared on every call, so a caller's earlier value never
                    ' leaks through.
                    RespSqlCondicion = ""
                    'Si hay un alias de tabla,se lo añado a los campos por los que debo buscar
                    If AliasTabla <> "" Or TextoAFiltrar <> "" Then
                        camposT = sTemp.Split(",")
                        sTemp = ""
                        If AliasTabla <> "" Then AliasTabla += "."
                        For Each cad As String In camposT
                            If sTemp <> "" Then sTemp += ","
                            sTemp += AliasTabla & cad
                            'Si le han enviado un texto a filtrar,le creo la condición de filtro
                            If TextoAFiltrar <> "" Then
                                If RespSqlCondicion <> "" Then RespSqlCondicion += " OR "
                                ' Each field gets a contains match with quotes doubled, and the
                                ' matches are ORed. For example, alias "T" and text "Ana" give
                                ' "(T.COD_TERCERO LIKE '%Ana%' OR T.NOMBRE LIKE '%Ana%')".
                                RespSqlCondicion += AliasTabla & cad & " LIKE '%" & TextoAFiltrar.Replace("'", "''") & "%'"
                            End If
                        Next cad
                        ' The parentheses let callers AND this condition with others.
                        If RespSqlCondicion <> "" Then RespSqlCondicion = "(" & RespSqlCondicion & ")"
                    End If

                    RespCamposOrden = _OrdenListaTerceros

                    Return sTemp

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""

                End Try
            End Function

            Public Function WinPantallaSeleccionarTercero(Optional ByVal CasillaTexto As TextBox = Nothing, Optional ByVal FiltrarConTextoCasilla As Boolean = False, Optional ByVal MultiSeleccion As Boolean = False,
                                                          Optional ByVal CamposAMostrar As String = "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION",
                                                          Optional ByVal CondicionAdicional As String = "", Optional Situacion As String = "A",
                                             Optional ByVal LabelDescripcion As Control = Nothing) As String

                Dim sSqlCondicion As String

                Try
                    Dim sSql As String
                    Dim OrdenListaTerc As String = ""
                    Dim r As Boolean = False
                    Dim Filtro As String = ""
                    Dim TerminoBusqueda As String = ""
                    Dim Resp As String
                    Dim camposFiltro() As String, CamposMostrar() As String

                    Filtro = DimeCamposFiltroTerceros("", OrdenListaTerc)
                    camposFiltro = Filtro.Split(",")
                    CamposMostrar = CamposAMostrar.Split(",")

                    'Me aseguro de que los campos del filtro estén en la lista a mostrar. Si no están,los añado 
                    For Each cam As String In camposFiltro
                        r = False
                        For Each cam2 As String In CamposMostrar
                            If cam.Trim.ToUpper = cam2.Trim.ToUpper Then r = True : Exit For
                        Next
                        If Not r Then CamposAMostrar += "," & cam
                    Next cam

                    TerminoBusqueda = ""
                    If FiltrarConTextoCasilla Then
                        sSqlCondicion = Filtro
                        TerminoBusqueda = CasillaTexto.Text
                    Else
                        sSqlCondicion = ""
                    End If

                    ' The default "A" also adds the company filter. An empty Situacion drops both
                    ' the situation and the company filter.
                    If Situacion <> "" Then
                        If CondicionAdicional <> "" Then CondicionAdicional += " AND "
                        CondicionAdicional += " SITUACION=" & _DB.SQL.PonComillas(Situacion)
                        ' Rows with no EMPRESA match every company.
                        CondicionAdicional += " AND COALESCE(EMPRESA," & _DB.SQL.PonComillas(_core.Sistema.Empresa.Codigo) + ")=" & _DB.SQL.PonComillas(_core.Sistema.Empresa.Codigo)
                    End If
                    sSql = "SELECT " & CamposAMostrar & " FROM " & _core.Empresa.TablaTerceros
                    If CondicionAdicional.Trim <> "" Then sSql += " WHERE " & CondicionAdicional
                    If OrdenListaTerc <> "" Then sSql += " ORDER BY " & OrdenListaTerc

                    'muestro la ventana Windows,en modo seleccionable
                    Resp = _core.Utilidades.W_Seleccion("StrT_Sel_Tercero", "SelT", CasillaTexto, sSql, TerminoBusqueda, "Seleccione tercero", MultiSeleccion, LabelDescripcion)
                    Return Resp

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""

                End Try


            End Function

            Public Function SoloSusArticulos(ByVal CodTercero As String) As Boolean
                Dim sSql As String
                Dim datos() As Object

                Try
                    sSql = "SELECT SOLO_SUS_ARTICULOS FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero)
                    datos = _DB.DimeValorCampos(sSql)
                    ' A missing third party is treated as not limited to its own articles.
                    If Not datos Is Nothing Then
                        Return _DB.A_Boolean(datos(0))
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False

                End Try

            End Function


            Public Function TieneCentros(ByVal codTercero As String, Optional ByVal codTipo As String = "", Optional ByRef RespNCentros As Integer = 0) As Boolean
                Dim sSql As String, sResp As String

                Try
                    ' An empty codTipo counts centres of every type.
                    sSql = "SELECT COUNT(COD_CENTRO) FROM " & _core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _DB.SQL.PonComillas(codTercero)
                    If codTipo <> "" Then
                        sSql += " AND COD_TIPO=" & _DB.SQL.PonComillas(codTipo)
                    End If
                    sResp = _DB.DimeValorCampo(sSql)
                    ' RespNCentros keeps the caller's value when the query returns nothing.
                    If sResp <> "" Then
                        RespNCentros = CInt(sResp)
                        If RespNCentros > 0 Then Return True
                    End If
                    Return False

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False

                End Try
            End Function
        End Class

    End Class

End Class
