' Creates and reads purchase order/delivery note documents in TB_ALBC_CAB (header) and TB_ALBC_LIN
' (lines), and prints them. GrabarCabecera validates dates and centre approval, then picks a
' series and the next number. It fills payment, tax, origin-country and exchange fields from the
' third party's data unless the caller supplies them, and inserts one header row whose COD_PEDIDO
' key it returns. Lines are then added with NuevaLinea, using DimeNumeroSiguienteLinea for the
' next free line number. The three print methods only resolve a format name and hand off to
' ImprimeDocumento.
Option Strict On
Imports NorsaNia
Imports StrTrazabilidad.StrT
Imports StrTrazabilidad.Datos
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json
Imports StrPrint.Barras
Imports DevExpress.XtraPrinting
Imports DrameZa
Imports CalriRia.ParserFormula
Imports CalriRia

Namespace StrTrazabilidad.StrT
Partial Public Class Doc


    Partial Friend Class AlbC
        ''' <summary>
        ''' Returns the new COD_PEDIDO on success and an empty string on any failure (failed
        ''' validation, an insert that affects no rows, or an exception), so callers must test for
        ''' "" before adding lines. Optional text arguments left empty mean "take the default or
        ''' leave the column unset", and *Dado arguments override values read from the third party's
        ''' centre.
        ''' </summary>
        Public Shared Function GrabarCabecera(
                ByVal FechaPed As Date, ByVal FechaEnt As Date,
                ByVal TipoTercero As String, ByVal CodTercero As String, ByVal CodCentro As String,
                Optional ByVal Para As String = "", Optional ByVal De As String = "",
                Optional ByVal DelEntrega As String = "",
                Optional ByVal NombreEntr As String = "", Optional ByVal SiglaEntr As String = "", Optional ByVal DirEntr As String = "",
                Optional ByVal CPEntr As String = "", Optional ByVal PoblEntr As String = "", Optional ByVal ProvEntr As String = "",
                Optional ByVal Transporte As String = "", Optional ByVal Condiciones As String = "", Optional ByVal Observacion As String = "",
                Optional ByVal Divisa As String = "",
                Optional ByVal EsAutomatico As Boolean = False, Optional ByVal FormaPago As String = "", Optional ByVal DiaPago As String = "",
                Optional ByVal SerieAlbC As String = "",
                Optional ByVal PaisOrigenDado As String = "", Optional ByVal PaisCrianzaDado As String = "", Optional ByVal PaisSacrificioDado As String = "",
                Optional ByVal NRSMataderoDado As String = "",
                Optional ByVal EsDespiece As Boolean = False, Optional ByVal DespieceTipo As String = "", Optional ByVal DespieceEti As String = "",
                Optional ByVal PreguntarOrden As Boolean = False, Optional ByVal ParteTrabajo As String = "",
                Optional ByVal TercInterno As String = "", Optional ByVal DepositoOrigen As String = "",
                Optional ByVal PorcDescuento As Double = 0,
                Optional ByVal CentroCoste As String = "",
                Optional ByRef RespRegIva As String = ""
                ) As String

            Try

                ' Each check returns False to stop creation before a number is reserved or
                ' anything is written.
                If Not _ST.Core.Empresa.Docs.ComprobarFecha(FechaPed, "FECHA DE PEDIDO") Then Return ""
                If Not _ST.Core.Empresa.Docs.ComprobarFecha(FechaEnt, "FECHA DE ENTREGA") Then Return ""

                ' The third party's centre must pass EstaHomologado for this third-party type;
                ' otherwise no header is created.
                If Not _ST.Core.Empresa.Centros.EstaHomologado(TipoTercero, CodTercero, CodCentro) Then Return ""

                ' Series resolution order: the caller's value, then the SERIE_ALBARAN field of the
                ' third-party type, then "PA" for automatic documents or "PC" for manual ones.
                If SerieAlbC = "" Then
                    'La serie puede que dependa del tipo de tercero
                    SerieAlbC = _ST.Core.Empresa.TiposTercero.ValorCampo(TipoTercero, "SERIE_ALBARAN", False).ToString
                    If SerieAlbC = "" Then
                        If EsAutomatico Then SerieAlbC = "PA" Else SerieAlbC = "PC"
                    End If
                End If

                ' The fiscal year comes from _ST.Core.DimeFecha, not from FechaPed, so an order
                ' dated in another year is still numbered and keyed under the current year.
                Dim EjercicioDoc As String = Format(_ST.Core.DimeFecha, "yyyy")

                ' Numbering runs per company, branch, year and series, so the same number can
                ' appear in different series.
                Dim Numero As Integer = _ST.Core.Empresa.Docs.AlbC.SiguienteNumero(_ST.Core.Sistema.Empresa.Codigo, _ST.Core.Sistema.Empresa.Delegacion, EjercicioDoc, SerieAlbC)

                Dim PaisOrigen As String = ""
                Dim PaisCrianza As String = ""
                Dim PaisSacrificio As String = ""
                Dim NRSMatadero As String = ""

                ' The VAT regime is looked up before the ByRef RespRegIva is set, and it is also
                ' stored in the RegIva column.
                Dim RegIva = _ST.Core.Empresa.Terceros.DimeRegIva(True, CodTercero, CodCentro, TipoTercero)

                ' Payment method fallback: caller's value, then the centre's FORMA_PAGO, then the
                ' third party's FORMA_PAGO_PRO, and finally Valores(1) further down if all of
                ' these are still empty.
                If FormaPago = "" Then
                    FormaPago = Datos.Terceros.Centros.DimeDato(CodTercero, CodCentro, TipoTercero, "FORMA_PAGO")
                    If FormaPago = "" Then FormaPago = Datos.Terceros.DimeDato(CodTercero, "FORMA_PAGO_PRO")
                End If
                ' Payment day uses the same centre-then-third-party chain, but without a third
                ' fallback from Valores.
                If DiaPago = "" Then
                    DiaPago = Datos.Terceros.Centros.DimeDato(CodTercero, CodCentro, TipoTercero, "DIA_PAGO")
                    If DiaPago = "" Then DiaPago = Datos.Terceros.DimeDato(CodTercero, "DIA_PAGO_PRO")
                End If
                Dim PorcRetencion As Double
                ' The leading NULL fills index 0, so each requested field lines up with indexes 1
                ' to 6 (FORMA_PAGO=1, DIA_PAGO=2, PORC_RETENCION=3, countries 4–6).
                Dim Valores = _ST.Core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, CodTercero, CodCentro,,, "NULL,FORMA_PAGO,DIA_PAGO,PORC_RETENCION,REC_PAIS_ORIGEN,REC_PAIS_CRIANZA,REC_PAIS_SACRIFICIO")
                If Valores IsNot Nothing Then
                    If FormaPago = "" Then FormaPago = Valores(1).ToString
                    ' PorcRetencion stays at 0 when the centre data is Nothing, and it is written
                    ' later as TIPO_IRPF.
                    PorcRetencion = _Sesion.Db.A_Double(Valores(3))
                    PaisOrigen = Valores(4).ToString
                    PaisCrianza = Valores(5).ToString
                    PaisSacrificio = Valores(6).ToString
                End If
                'Obtengo los valores de respuesta del regimen del iva
                RespRegIva = RegIva

                ' Values passed by the caller replace the centre's recorded countries. NRSMatadero
                ' has no centre default and is set only from its argument.
                If PaisOrigenDado <> "" Then PaisOrigen = PaisOrigenDado
                If PaisCrianzaDado <> "" Then PaisCrianza = PaisCrianzaDado
                If PaisSacrificioDado <> "" Then PaisSacrificio = PaisSacrificioDado
                If NRSMataderoDado <> "" Then NRSMatadero = NRSMataderoDado

                ' The key joins company, branch, year, series and the number zero-padded to five
                ' digits with "~". For example, number 42 in series PC gives
                ' "<company>~<branch>~<year>~PC~00042". Numbers of six or more digits are not
                ' truncated.
                Dim Cod_Pedido As String = _ST.Core.Sistema.Empresa.Codigo & "~" & _ST.Core.Sistema.Empresa.Delegacion & "~" & EjercicioDoc & "~" & SerieAlbC & "~" & Format(Numero, "00000")

                ' The statement starts with empty column and value lists, and each
                ' ColocarCampoINSERT call returns it with one more column/value pair added.
                Dim Sql As String = "INSERT INTO " & Tabla("C", False) & " () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", Cod_Pedido)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EMPRESA", _ST.Core.Sistema.Empresa.Codigo)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DELEGACION", _ST.Core.Sistema.Empresa.Delegacion)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EJERCICIO", EjercicioDoc)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "SERIE", SerieAlbC)
                ' Text columns are passed without the trailing False, while numbers, dates and
                ' flags already formatted by Format, A_Numero or A_Fecha pass False.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUMERO", Format(Numero, ""), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA_PEDIDO", _Sesion.Db.SQL.A_Fecha(FechaPed), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA_ENTREGA", _Sesion.Db.SQL.A_Fecha(FechaEnt, True), False)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_TERCERO", TipoTercero)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_TERCERO", CodTercero)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_CENTRO", CodCentro)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ATT", Para)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PEDIDO_POR", De)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DEPARTAMENTO", _ST.Departamento)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DEL_ENTR", DelEntrega)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NOMBRE_ENTR", NombreEntr)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "SIGLA_ENTR", SiglaEntr)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DIR_ENTR", DirEntr)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ENTR", CPEntr)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "POBL_ENTR", PoblEntr)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PROV_ENTR", ProvEntr)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TRANSPORTE", Transporte)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONDICIONES", Condiciones)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OBSERVACIONES", Observacion)
                ' An empty currency defaults to the company currency, and the resolved Divisa is
                ' also what the exchange-rate lookup below uses.
                If Divisa = "" Then Divisa = _ST.Core.Empresa.Moneda
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DIVISA", Divisa)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PAIS_ORIGEN", PaisOrigen)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PAIS_CRIANZA", PaisCrianza)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PAIS_SACRIFICIO", PaisSacrificio)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NRS_MATADERO", NRSMatadero)

                ' CInt(True) is -1 in Visual Basic, so Math.Abs turns True into "1" and False into
                ' "0". The same conversion applies to CH_ORDEN_DESPIECE.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CH_DESPIECE", Format(Math.Abs(CInt(EsDespiece)), ""), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESPIECE_TIPO", DespieceTipo)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESPIECE_ETI", DespieceEti)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CH_ORDEN_DESPIECE", Format(Math.Abs(CInt(PreguntarOrden)), ""), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESPIECE_PARTE", ParteTrabajo)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_DESC", _Sesion.Db.SQL.A_Numero(PorcDescuento), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CENTRO_COSTE", CentroCoste)

                ' When the current department has a responsible user, that user's PERFIL is stored
                ' as the signatures pending approval. Otherwise FIRMAS_PTES_APR is left out of the
                ' insert.
                If _ST.Departamento <> "" Then
                    Dim Responsable = _ST.Core.Sistema.Departamentos.ValorCampo(_ST.Departamento, "Responsable", False).ToString
                    If Responsable <> "" Then
                        Dim Firmas As String = _ST.Seguridad.Usuario.DimeValorCampo(Responsable, "PERFIL")
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FIRMAS_PTES_APR", Firmas)
                    End If
                End If
                'Si el tipo de tercero es pedido interno
                If TipoTercero = "PI" Then
                    ' For type "PI" the selection of an internal third party is repeated until it
                    ' yields a non-empty value.
                    While TercInterno = ""
                        TercInterno = _ST.Core.Empresa.Terceros.SeleccionarTercerosInternos
                    End While
                End If
                ' A value of "*" or an empty value leaves TERCERO_INTERNO out of the insert
                ' entirely.
                If TercInterno <> "*" And TercInterno <> "" Then
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TERCERO_INTERNO", TercInterno)
                End If
                If DepositoOrigen <> "" Then
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DEP_ORIGEN", DepositoOrigen)
                End If


                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "RegIva", RegIva)

                If FormaPago <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FORMA_PAGO", FormaPago)
                If DiaPago <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DIA_PAGO", DiaPago)

                'Campos de cambio
                Dim Cambio_Euros As Double
                ' DimeCambioPTS returns the PTS rate. Cambio_Euros is passed to it, and whatever
                ' value it holds afterwards is stored as CAMBIO_EUR.
                Dim Cambio_PTS As Double = _ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, Cambio_Euros)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CAMBIO_PTS", _Sesion.Db.SQL.A_Numero(Cambio_PTS), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CAMBIO_EUR", _Sesion.Db.SQL.A_Numero(Cambio_Euros), False)

                ' The automatic flag is written explicitly in both branches, so the column never
                ' depends on a database default.
                If EsAutomatico Then
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CH_AUTOMATICO", "1", False)
                Else
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CH_AUTOMATICO", "0", False)
                End If

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_IRPF", _Sesion.Db.SQL.A_Numero(PorcRetencion), False)

                ' A non-zero result from EjecutarSql counts as success. Only then is the creation
                ' logged under "PED COMPRA" for the current user and the key returned.
                If _Sesion.Db.EjecutarSql(Sql) <> 0 Then
                    _ST.Log.Registrar("PED COMPRA", Cod_Pedido, "CREAR", _ST.Usuario)
                    Return Cod_Pedido
                Else
                    MsgBox("Error grabando: " & Sql)
                    Return ""
                End If

            Catch ex As Exception
                ' Any exception, including one from the lookups above, is shown to the user and
                ' reported to the caller as "".
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        Public Shared Function DimeNumeroSiguienteLinea(codPedido As String) As Integer
            ' Devuelve el máximo número de línea
            Dim Sql As String = "SELECT MAX(NUM_LINEA) FROM TB_ALBC_LIN"
            Sql = Sql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido)
            Dim r = _Sesion.Db.DimeDataRow(Sql)
            If r Is Nothing Then Return 1
            Return _Sesion.Db.A_Integer(r.Item(0)) + 1
        End Function
        ''' <summary>
        ''' Returns the first value of a DimeValorCampos lookup as text. Both a missing header and
        ''' an error give "".
        ''' </summary>
        Public Shared Function DimeValorCampo(CodPedido As String, Campo As String) As String
            Try
                Dim r = DimeValorCampos(CodPedido, Campo)
                If r Is Nothing Then Return ""
                Return r(0).ToString
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Builds the WHERE condition on the header key, optionally prefixed with an alias. For
        ''' example, alias " c " becomes "c.COD_PEDIDO=" followed by the quoted code.
        ''' </summary>
        Public Shared Function DimeCondicion(codPedido As String, Optional aliasTabla As String = "") As String
            If aliasTabla.Trim <> "" Then aliasTabla = aliasTabla.Trim & "."
            Return aliasTabla + "COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(codPedido)
        End Function
        ''' <summary>
        ''' Campos is a comma-separated column list placed as-is into the SELECT, and the values
        ''' come back in that order. Returns Nothing when no header row matches or on error.
        ''' </summary>
        Public Shared Function DimeValorCampos(CodPedido As String, Campos As String) As Object()
            Try
                Dim Sql As String = "SELECT " & Campos & " FROM TB_ALBC_CAB"
                Sql = Sql & " WHERE " & DimeCondicion(CodPedido)
                Dim r = _Sesion.Db.DimeValorCampos(Sql)
                If r Is Nothing Then Return Nothing
                Return r
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Inserts one line with the given number as-is, without checking it against existing
        ''' lines. Returns NumLinea when the insert affects rows. Otherwise, or after an exception,
        ''' the function ends without a Return and yields the Integer default 0.
        ''' </summary>
        Public Shared Function NuevaLinea(AlbC As String, NumLinea As Integer, UdPedido As Double, KgPedido As Double, UdReal As Double, KgReal As Double,
                                          TipoPrecio As Integer, CodArticulo As String, Concepto As String,
                                          PrecioDiv As Double, TipIva As String, TipoIva As Double) As Integer
            Try
                Dim Sql As String = "INSERT INTO TB_ALBC_LIN () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", AlbC)

                ' Numero de linea
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUM_LINEA", Format(NumLinea, ""), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UDS", _Sesion.Db.SQL.A_Numero(UdPedido), False)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KGS", _Sesion.Db.SQL.A_Numero(KgPedido), False)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArticulo)

                ' An empty concept is filled with the article's name, so the line always carries a
                ' description when the article exists.
                If Concepto = "" Then Concepto = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", Concepto)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_PRECIO", Format(TipoPrecio, ""), False)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UD_REAL", _Sesion.Db.SQL.A_Numero(UdReal), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KG_REAL", _Sesion.Db.SQL.A_Numero(KgReal), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_DIV", _Sesion.Db.SQL.A_Numero(PrecioDiv), False)

                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodIva", TipIva)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_IVA", _Sesion.Db.SQL.A_Numero(TipoIva), False)

                ' Precio en euros y en pesetas (no multidivisa)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_PTS", "0", False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_EUR", "0", False)

                ' PRECIO_PTS and PRECIO_EUR are stored as 0 here. The price itself goes only into
                ' PRECIO_DIV.
                If _Sesion.Db.EjecutarSql(Sql) <> 0 Then Return NumLinea
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Prints the order format. A format in Conf takes precedence over the AlbCFmtPedido
        ''' parameter, and the actual printing, including any NoFinalizar and StrInf handling, is
        ''' left to ImprimeDocumento.
        ''' </summary>
        Friend Shared Function ImprimePedido(Id_AlbC As String,
                                Optional ByVal Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing,
                                Optional ByVal NoDarMensajes As Boolean = False,
                                Optional ByVal NoFinalizar As Boolean = False,
                                Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing) As Boolean
            ' ----------------------------------------------------------------------------
            ' Finalidad: Imprime un elemento del documento
            ' Tiene la visibilidad friend para que solo se pueda acceder desde StrProduccion
            ' ----------------------------------------------------------------------------
            Try
                Dim Fmt As String = ""
                ' The configuration parameter is read only when Conf carries no format.
                If Conf.Formato <> "" Then
                    Fmt = Conf.Formato
                Else
                    Fmt = _ST.Core.ParametroConfiguracion("AlbCFmtPedido")
                End If
                ' With no format from either source nothing is printed, and NoDarMensajes
                ' suppresses the warning for unattended callers.
                If Fmt = "" Then
                    If Not NoDarMensajes Then MsgBox("No se ha definido el formato de impresión. Parámetro: AlbCFmtPedido")
                    Return False
                End If

                ' Imprimo el documento
                Return ImprimeDocumento(Id_AlbC, Fmt, Conf, False, NoFinalizar, StrInf)

            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Same flow as ImprimePedido, but the fallback format comes from the AlbCFmtOrdenCompra
        ''' parameter.
        ''' </summary>
        Friend Shared Function ImprimeOrdenCompra(Id_AlbC As String,
                                Optional ByVal Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing,
                                Optional ByVal NoDarMensajes As Boolean = False,
                                Optional ByVal NoFinalizar As Boolean = False,
                                Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing) As Boolean
            ' ----------------------------------------------------------------------------
            ' Finalidad: Imprime un elemento del documento
            ' Tiene la visibilidad friend para que solo se pueda acceder desde StrProduccion
            ' ----------------------------------------------------------------------------
            Try
                Dim Fmt As String = ""
                If Conf.Formato <> "" Then
                    Fmt = Conf.Formato
                Else
                    Fmt = _ST.Core.ParametroConfiguracion("AlbCFmtOrdenCompra")
                End If
                If Fmt = "" Then
                    If Not NoDarMensajes Then MsgBox("No se ha definido el formato de impresión. Parámetro: AlbCFmtOrdenCompra")
                    Return False
                End If

                ' Imprimo el documento
                Return ImprimeDocumento(Id_AlbC, Fmt, Conf, False, NoFinalizar, StrInf)

            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Same flow as the other print methods, with AlbCFmtAlbaran as the fallback format. Here
        ''' the parameter is read first and then replaced by Conf.Formato when that is non-empty,
        ''' which gives the same precedence.
        ''' </summary>
        Friend Shared Function ImprimeAlbaran(Id_AlbC As String,
                                Optional ByVal Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing,
                                Optional ByVal NoDarMensajes As Boolean = False,
                                Optional ByVal NoFinalizar As Boolean = False,
                                Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing) As Boolean
            ' ----------------------------------------------------------------------------
            ' Finalidad: Imprime un elemento del documento
            ' Tiene la visibilidad friend para que solo se pueda acceder desde StrProduccion
            ' ----------------------------------------------------------------------------
            Try
                ' The parameter is always queried, even when Conf supplies its own format.
                Dim Fmt As String = _ST.Core.ParametroConfiguracion("AlbCFmtAlbaran")
                If Conf.Formato <> "" Then Fmt = Conf.Formato
                If Fmt = "" Then
                    If Not NoDarMensajes Then
                        MsgBox("No se ha definido el formato de impresión. Parámetro: AlbCFmtAlbaran")
                    End If
                    Return False
                End If

                ' Imprimo el documento
                Return ImprimeDocumento(Id_AlbC, Fmt, Conf, False, NoFinalizar, StrInf)

            Catch ex As Exception
                ' After the error is shown the function ends without a Return, so the caller
                ' receives the Boolean default False.
                SW.Util.MostrarError(ex)
            End Try
        End Function

    End Class

End Class
End Namespace
