' Fills the customer-dependent header fields of a sales order (AlbV) from the tercero/centro
' master data, and prints that order. AsignarDatosCliente reads one row of tercero fields, an
' address, a route repartidor and optionally a vehicle. It writes them either into a
' caller-supplied INSERT string, into an UPDATE of the existing order header, or both.
' ImprimirPedido delegates to a configured report when one applies. Otherwise it draws the header,
' the lines, the totals and the observations itself with StrPrint. The print path re-reads the
' tercero from the header printing step, so header data written by AsignarDatosCliente is what
' later prints.
Imports System.Data
Imports SW.DatosGrid
Imports NorsaNia.__MaestroForm
Imports SL.DataFiles
Imports CalriRia.__Core.__Empresa.__Docs
Imports CalriRia.__Core
Imports SW
Imports SL
Imports CalriRia.__Core.__Empresa
Imports SL.DatosVisibles
Imports CalriRia.__Core.__Empresa.__Docs.__AlbV
Imports SL.Acciones.TipoAcciones
Imports StrPrintPdf = StrPrint.StrPrint
Imports StrPrint
Imports StrExtensiones


Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Returns False when the order is closed, invoiced or conformado, when the tercero
                ''' data cannot be read, when the UPDATE fails, or on any exception. With an empty
                ''' CodPedido no order checks or UPDATE happen, and only SqlInsert is built before
                ''' returning True. SqlInsert, RespRegIva and Divisa are handed back to the caller
                ''' ByRef.
                ''' </summary>
                Public Function AsignarDatosCliente(CodPedido As String, Optional TipoTercero As String = "", Optional CodTercero As String = "", Optional CodCentro As String = "", Optional NoDarMensajes As Boolean = False, Optional ByRef SqlInsert As String = "", Optional ByRef RespRegIva As String = "", Optional ByRef Divisa As String = "",
                                                Optional AgentePredefinido As String = "", Optional FormaPagoPredefinida As String = "", Optional OmitirRepartidor As Boolean = False, Optional PermitirCerrados As Boolean = False, Optional ByVal FLog As FListaMensajes = Nothing) As Boolean
                    Try
                        If CodPedido <> "" Then
                            ' PermitirCerrados only skips this closed check; the invoiced and
                            ' conformado checks below still reject. These three rejections are
                            ' reported only through FLog, never by MsgBox, and are silent when
                            ' FLog is Nothing.
                            If Not PermitirCerrados AndAlso _core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, Date.MinValue, False, False, "", "", "", "") Then
                                If FLog IsNot Nothing Then
                                    FLog.NuevaLinea("El pedido " & CodPedido & " ya estaba cerrado")
                                End If
                                Return False
                            End If

                            If EstaFacturado(CodPedido, "") Then
                                If FLog IsNot Nothing Then
                                    FLog.NuevaLinea("El pedido " & CodPedido & " ya estaba facturado")
                                End If
                                Return False
                            End If

                            If EstaConformado(CodPedido, Date.MinValue) Then
                                If FLog IsNot Nothing Then
                                    FLog.NuevaLinea("El pedido " & CodPedido & " ya estaba conformado")
                                End If
                                Return False
                            End If

                        End If


                        ' The tercero is looked up from the order unless the caller supplied both
                        ' type and code. A code with no type, or a type with no code, still
                        ' triggers the lookup.
                        If TipoTercero <> "" And CodTercero <> "" Then
                        Else
                            CodTercero = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido, TipoTercero, CodCentro, "", "")
                        End If

                        Dim EM As String = ""
                        Dim EC As String = ""
                        ' RUTA is requested twice, so indices line up with the list positions read
                        ' below: Datos(1)=RUTA, Datos(2)=AGENTE … Datos(20)=PORC_RAPPEL. Index 0
                        ' is never read. EM and EC end up stored as NOMBRE_TERCERO and
                        ' NOMBRE_CENTRO.
                        Dim Datos As Object() = _core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, CodTercero, CodCentro, EM, EC, "RUTA,RUTA,AGENTE,DIVISA," &
                "NUESTRO_CODIGO,NC_CENTRO,NC_SECCION,SERIE_ALBV,COD_TIPFAC,FORMA_PAGO,ORDEN_RUTA,AGENTE2,AGENTE3,COMERCIAL_INT,COD_CANAL,COD_CADENA,COD_TIPO_DEFECTO,CH_CONTROL_ENVASES,PORC_DESCUENTO,PORC_DTO_PP,PORC_RAPPEL")
                        ' Unlike the order-state checks above, this failure uses a MsgBox, which
                        ' NoDarMensajes suppresses.
                        If Datos Is Nothing Then
                            If NoDarMensajes = False Then
                                MsgBox("Error obteniendo datos del tercero")
                            End If
                            Return False
                        End If

                        Dim eRegIva As String = _core.Empresa.Terceros.DimeRegIva(False, CodTercero, CodCentro, TipoTercero)
                        ' RespRegIva is assigned here, so the caller receives it even if the
                        ' UPDATE later fails.
                        RespRegIva = eRegIva

                        Dim Ruta As String = Datos(1).ToString
                        Dim Agente As String = Datos(2).ToString
                        ' A non-empty AgentePredefinido replaces the tercero's AGENTE in both the
                        ' INSERT and the UPDATE.
                        If AgentePredefinido <> "" Then
                            Agente = AgentePredefinido
                        End If
                        ' Precedence is the caller's Divisa, then the tercero's DIVISA, then the
                        ' company currency. Divisa is only returned ByRef and is not written into
                        ' either SQL statement.
                        If Divisa = "" Then Divisa = Datos(3).ToString
                        If Divisa = "" Then Divisa = _core.Empresa.Moneda

                        Dim NC_CodProveedor As String = Datos(4).ToString
                        Dim NC_CodCentro As String = Datos(5).ToString
                        Dim NC_CodSeccion As String = Datos(6).ToString
                        Dim eSerieAlbV As String = Datos(7).ToString
                        Dim eTipFac As String = Datos(8).ToString
                        Dim FormaPago As String = Datos(9).ToString
                        ' A non-empty FormaPagoPredefinida wins over the tercero's FORMA_PAGO, the
                        ' same way as the agent override.
                        If FormaPagoPredefinida <> "" Then
                            FormaPago = FormaPagoPredefinida
                        End If
                        Dim Orden As Integer = _DB.A_Integer(Datos(10))
                        Dim eAgente2 As String = Datos(11).ToString
                        Dim eAgente3 As String = Datos(12).ToString
                        Dim eComercialInt As String = Datos(13).ToString
                        Dim eCodCanal As String = Datos(14).ToString
                        Dim eCodCadena As String = Datos(15).ToString
                        Dim eCodTipoDefecto As String = Datos(16).ToString
                        Dim eControlEnvases As Boolean = _DB.A_Boolean(Datos(17))
                        Dim PdtoComercial As Double = _DB.A_Double(Datos(18))
                        Dim PdtoPP As Double = _DB.A_Double(Datos(19))
                        Dim Rappel As Double = _DB.A_Double(Datos(20))

                        Dim CodProvincia As String = ""
                        Dim Sigla As String = ""
                        Dim Direccion As String = ""
                        Dim Poblacion As String = ""
                        Dim CodPostal As String = ""
                        Dim Pais As String = ""
                        Dim Telefono As String = ""
                        Dim Vehiculo As String = ""

                        ' With no centre, the type is replaced by the tercero's default type. This
                        ' happens after DimeDatosTerceroC already ran with the original type, and
                        ' the replaced value is what the UPDATE writes to TIPO_TERCERO.
                        If CodCentro = "" And TipoTercero <> eCodTipoDefecto Then
                            TipoTercero = eCodTipoDefecto
                        End If
                        ' The Boolean result is ignored. The address variables keep whatever the
                        ' call leaves in them, and start as empty strings.
                        If _core.Empresa.Clientes.DimeDireccion(CodTercero, CodCentro, TipoTercero,
                                                                         Sigla, Direccion, CodPostal, Poblacion,
                                                                         CodProvincia, Pais, Telefono) Then
                        End If

                        ' Names are fitted to 50 and the province to 20 with AjustaLongitud, then
                        ' trimmed, before going into either statement.
                        EM = EM.AjustaLongitud(50).Trim
                        EC = EC.AjustaLongitud(50).Trim
                        CodProvincia = CodProvincia.AjustaLongitud(20).Trim
                        'si en el pedido de venta no se introdujo repartidor, tratamos de sacarlo de la ruta
                        Dim Repartidor As String = ""
                        Dim eVehiculo As Boolean = False

                        ' A repartidor exists only when the tercero has a route and TB_RUTAS gives
                        ' it a COD_PERSONAL. The vehicle is looked up only then, and only if
                        ' AlbVAsignarVehiculo is non-zero. Otherwise eVehiculo stays False and
                        ' VEHICULO is left out of both statements.
                        If Ruta <> "" Then
                            Repartidor = _DB.DimeValorCampo("SELECT COD_PERSONAL FROM TB_RUTAS WHERE COD_RUTA=" & _DB.SQL.PonComillas(Ruta))
                            If Repartidor <> "" Then
                                eVehiculo = _core.ParametroConfiguracion("AlbVAsignarVehiculo").A_Integer() <> 0
                                If eVehiculo Then
                                    Vehiculo = _DB.DimeValorCampo("SELECT VEHICULO FROM PERSONAL WHERE COD_PERSONAL=" & _DB.SQL.PonComillas(Repartidor))
                                End If
                            End If
                        End If
                        ' SqlInsert is extended only when the caller passed a non-empty statement.
                        ' The last ColocarCampoINSERT argument is False only for the numeric
                        ' ORDEN_RUTA and ENVASES values.
                        If SqlInsert <> "" Then
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "COD_RUTA", Ruta, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "ORDEN_RUTA", Format(Orden, ""), False)
                            ' OmitirRepartidor keeps REPARTIDOR out of the statement even when the
                            ' route supplies one; the UPDATE below follows the same rule.
                            If Repartidor <> "" And Not OmitirRepartidor Then
                                SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "REPARTIDOR", Repartidor, True)
                            End If
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "AGENTE", Agente, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "AGENTE2", eAgente2, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "AGENTE3", eAgente3, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "COMERCIAL_INT", eComercialInt, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "NOMBRE_TERCERO", EM, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "NOMBRE_CENTRO", EC, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "SIGLA", Sigla, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "DIRECCION", Direccion, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "CDPOSTAL", CodPostal, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "POBLACION", Poblacion, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "PROVINCIA", CodProvincia, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "PAIS", Pais, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "TELEFONO", Telefono, True)

                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "NC_PROVEEDOR", NC_CodProveedor, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "NC_CENTRO", NC_CodCentro, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "NC_SECCION", NC_CodSeccion, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "COD_CANAL", eCodCanal, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "COD_CADENA", eCodCadena, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "TIPFAC", eTipFac, True)
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "FORMA_PAGO", FormaPago, True)
                            ' In the INSERT, ENVASES is added only when control is on. The UPDATE
                            ' instead writes NULL explicitly when it is off.
                            If eControlEnvases = True Then
                                SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "ENVASES", "1", False)
                            End If
                            If eVehiculo Then
                                SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "VEHICULO", Vehiculo, True)
                            End If
                            SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "RegIva", eRegIva, True)
                            ' The tercero's SERIE_ALBV is added only if the text SIGES_CDSERIE
                            ' appears nowhere in the statement yet, so a series already placed by
                            ' the caller is kept. InStr matches that text anywhere in the string.
                            If eSerieAlbV <> "" Then
                                If InStr(SqlInsert, "SIGES_CDSERIE") = 0 Then
                                    SqlInsert = _DB.SQL.ColocarCampoINSERT(SqlInsert, "SIGES_CDSERIE", eSerieAlbV, True)
                                End If
                            End If
                        End If

                        ' This UPDATE is independent of the INSERT branch, so one call can do
                        ' both. Besides the INSERT fields, it also writes TIPO_TERCERO,
                        ' COD_TERCERO, COD_CENTRO, PDTO_COMERCIAL and PDTO_PP, and it rewrites
                        ' every listed column of the existing order.
                        If CodPedido <> "" Then
                            Dim Sql As String = "UPDATE " & _core.Empresa.Docs.TablaAlbVCab
                            Sql &= " SET COD_RUTA=" & _DB.SQL.PonComillas(Ruta)
                            Sql &= ",ORDEN_RUTA=" & Orden.ToString
                            If Repartidor <> "" And Not OmitirRepartidor Then
                                Sql &= ",REPARTIDOR=" & _DB.SQL.PonComillas(Repartidor)
                            End If
                            Sql &= ",TIPO_TERCERO=" & _DB.SQL.PonComillas(TipoTercero)
                            Sql &= ",COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero)
                            Sql &= ",COD_CENTRO=" & _DB.SQL.PonComillas(CodCentro)
                            Sql &= ",AGENTE=" & _DB.SQL.PonComillas(Agente)
                            Sql &= ",AGENTE2=" & _DB.SQL.PonComillas(eAgente2)
                            Sql &= ",AGENTE3=" & _DB.SQL.PonComillas(eAgente3)
                            Sql &= ",COMERCIAL_INT=" & _DB.SQL.PonComillas(eComercialInt)
                            Sql &= ",NOMBRE_TERCERO=" & _DB.SQL.PonComillas(EM)
                            Sql &= ",NOMBRE_CENTRO=" & _DB.SQL.PonComillas(EC)
                            Sql &= ",SIGLA=" & _DB.SQL.PonComillas(Sigla)
                            Sql &= ",DIRECCION=" & _DB.SQL.PonComillas(Direccion)
                            Sql &= ",CDPOSTAL=" & _DB.SQL.PonComillas(CodPostal)
                            Sql &= ",POBLACION=" & _DB.SQL.PonComillas(Poblacion)
                            Sql &= ",PROVINCIA=" & _DB.SQL.PonComillas(CodProvincia)
                            Sql &= ",PAIS=" & _DB.SQL.PonComillas(Pais)
                            Sql &= ",TELEFONO=" & _DB.SQL.PonComillas(Telefono)
                            Sql &= ",NC_PROVEEDOR=" & _DB.SQL.PonComillas(NC_CodProveedor)
                            Sql &= ",NC_CENTRO=" & _DB.SQL.PonComillas(NC_CodCentro)
                            Sql &= ",NC_SECCION=" & _DB.SQL.PonComillas(NC_CodSeccion)
                            Sql &= ",COD_CANAL=" & _DB.SQL.PonComillas(eCodCanal)
                            Sql &= ",COD_CADENA=" & _DB.SQL.PonComillas(eCodCadena)
                            Sql &= ",TIPFAC=" & _DB.SQL.PonComillas(eTipFac)
                            Sql &= ",FORMA_PAGO=" & _DB.SQL.PonComillas(FormaPago)
                            If eVehiculo Then
                                Sql &= ",VEHICULO=" & _DB.SQL.PonComillas(Vehiculo)
                            End If
                            If eControlEnvases = True Then
                                Sql &= ",ENVASES=1"
                            Else
                                Sql &= ",ENVASES=NULL"
                            End If
                            Sql &= ",RegIva=" & _DB.SQL.PonComillas(eRegIva)
                            ' The discount percentages go through A_Numero rather than
                            ' PonComillas, so they are written as numbers.
                            Sql &= ",PDTO_COMERCIAL=" & _DB.SQL.A_Numero(PdtoComercial)
                            Sql &= ",PDTO_PP=" & _DB.SQL.A_Numero(PdtoPP)

                            Sql &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                            ' A failed UPDATE shows a MsgBox even when NoDarMensajes is True.
                            If _DB.EjecutarSql(Sql) Then
                                Return True
                            Else
                                MsgBox("No se ha actualizado el pedido " & CodPedido)
                                Return False
                            End If
                        Else
                            Return True
                        End If
                    Catch ex As Exception
                        ' Any exception is shown to the user and turned into False, so callers
                        ' only ever see the Boolean.
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Picks one of three paths. Orders with action type "D" print through the
                ''' PedVDepFmtImpresion report. Otherwise a PedVFmtImpresion report is used when
                ''' configured. If neither applies, the order is drawn line by line. The drawn path
                ''' returns True even when the header could not be printed.
                ''' </summary>
                Public Function ImprimirPedido(CodPedido As String, Optional Comentario As String = "",
                                               Optional NoDarMensaje As Boolean = False, Optional VistaPrevia As Boolean = False, Optional PSettings As Printing.PrinterSettings = Nothing) As Boolean
                    Try
                        Dim UnidadesTotales As Double = 0
                        Dim PesoTotal As Double = 0
                        ' For "D" orders a missing PedVDepFmtImpresion is an error. This MsgBox is
                        ' shown regardless of NoDarMensaje.
                        If _core.Empresa.Docs.AlbV.DimeTipoAccion(CodPedido) = "D" Then
                            Dim eFmt As String = _core.ParametroConfiguracion("PedVDepFmtImpresion")
                            If eFmt = "" Then
                                MsgBox("Debe definir el parámetro PedVDepFmtImpresion")
                                Return False
                            End If
                            Return _core.Herramientas.StrInformes.ImprimirInforme(eFmt, "C.COD_PEDIDO=" & CodPedido.SQL_EntreComillas(), VistaPrevia)
                        End If

                        Dim Fmt As String = _core.ParametroConfiguracion("PedVFmtImpresion")
                        ' The values "0" and "1" count as no report format, so they fall through
                        ' to the built-in layout exactly like an empty value.
                        If Fmt = "0" Or Fmt = "1" Then
                            Fmt = ""
                        End If

                        If Fmt <> "" Then
                            Return _core.Herramientas.StrInformes.ImprimirInforme(Fmt, "C.COD_PEDIDO=" + CodPedido.SQL_EntreComillas(), VistaPrevia)
                        End If

                        ' Settings supplied by the caller are used untouched. Otherwise new
                        ' settings take the PedVImpresora printer name when set. The printer
                        ' dialog is shown only if ConfImpresoraADI is non-zero and messages are
                        ' allowed.
                        If PSettings Is Nothing Then
                            PSettings = New Printing.PrinterSettings
                            Dim NomImp As String = _core.ParametroConfiguracion("PedVImpresora")
                            If NomImp <> "" Then
                                PSettings.PrinterName = NomImp
                            End If
                            If NoDarMensaje = False Then
                                If _core.ParametroConfiguracion("ConfImpresoraADI").A_Integer() <> 0 Then
                                    Impresora.Mostrar(PSettings)
                                End If
                            End If
                        End If


                        Dim SP As New StrPrintPdf
                        If VistaPrevia Then
                            SP.IniciarVistaPrevia(PSettings)
                        Else
                            SP.IniciarImpresora(PSettings)
                        End If


                        SP.Ymm_Minima = 49

                        Dim TipoTercero As String = ""
                        Dim CodTercero As String = ""
                        Dim CodCentro As String = ""
                        Dim TipoAcc As String = ""
                        ' TipoTercero, CodTercero, CodCentro and TipoAcc start empty and are read
                        ' after this call for article names, the action-type line and OBS_PEDV. If
                        ' the header fails, the body is skipped but the job is still started and
                        ' True is returned.
                        If ImprimePedidoEnc(SP, CodPedido, TipoTercero, CodTercero, CodCentro, TipoAcc, Comentario) Then
                            Dim Tb As DataTable
                            Dim Sql As String = "SELECT * FROM " & _core.Empresa.Docs.TablaAlbVLin
                            ' Lines print in Orden order, with SIGES_NMLINEA breaking ties.
                            Sql &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " ORDER BY Orden,SIGES_NMLINEA"
                            Tb = _DB.DataTable(Sql)

                            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then

                            Else
                                ' With PedVConceptoPropio non-zero, the article master name always
                                ' replaces the line's CONCEPTO. Otherwise CONCEPTO is kept, and
                                ' DimeNombreArti is used only when it is empty.
                                Dim LineasPropias As Boolean = _core.ParametroConfiguracion("PedVConceptoPropio").A_Integer <> 0
                                Dim VerPrecioIva As Boolean = _core.ParametroConfiguracion("PedidoVerPrecioIva").A_Integer <> 0
                                For Each LinAlb As DataRow In Tb.Rows
                                    Dim NumLinea As Integer = _DB.A_Integer(LinAlb("SIGES_NMLINEA"))
                                    Dim Uds As Double = _DB.A_Double(LinAlb("UDS"))
                                    ' Units and weight are summed over every line, whatever its
                                    ' ESTADO, for the totals row printed after the loop.
                                    UnidadesTotales += Uds
                                    Dim Peso As Double = _DB.A_Double(LinAlb("PESO"))
                                    PesoTotal += Peso
                                    Dim CodArti As String = LinAlb("COD_ARTICULO").ToString
                                    Dim Concepto As String = LinAlb("CONCEPTO").ToString
                                    Dim Nombre As String = Concepto
                                    If LineasPropias Then
                                        Nombre = _core.Empresa.Articulos.DimeNombre(CodArti)
                                    Else
                                        If Concepto = "" Then
                                            Nombre = _core.Empresa.Articulos.DimeNombreArti(CodArti, CodTercero, CodCentro, 0, "", "", "", 0, Date.MinValue, 0, "", "", "", "")
                                        End If
                                    End If
                                    Dim Estado As String = LinAlb("ESTADO").ToString
                                    Dim Descr As String = LinAlb("DESCRIPCION").ToString
                                    Dim UdsReal As Double = _DB.A_Double(LinAlb("UD_REAL"))
                                    Dim KgReal As Double = _DB.A_Double(LinAlb("KG_REAL"))
                                    Dim MarcaLin As String = LinAlb("MARCA_LIN").ToString
                                    Dim Incidencia As String = DimeIncidencia(CodPedido, NumLinea)

                                    Dim PVP As Double
                                    ' Price with VAT and surcharge, e.g. PRECIO 10, PORC_IVA 21,
                                    ' PORC_RECARGO 5.2 gives 10*(1+26.2/100)=12.62. With
                                    ' PedidoVerPrecioIva off, 0 is passed instead.
                                    If VerPrecioIva Then
                                        PVP = _DB.A_Double(LinAlb("PRECIO")) * (1 + (_DB.A_Double(LinAlb("PORC_IVA")) + _DB.A_Double(LinAlb("PORC_RECARGO"))) / 100)
                                    Else
                                        PVP = 0
                                    End If

                                    ' The sixth argument is taken by position from column index 5
                                    ' of the SELECT * row, not by column name. The Boolean result
                                    ' is ignored.
                                    If ImprimePedidoLinea(SP, Uds, Peso, CodArti, Nombre, _DB.A_Double(LinAlb(5)), Estado, Descr, UdsReal, KgReal, Incidencia, PVP, MarcaLin) Then
                                    End If
                                Next

                            End If
                            ' PedVLineaAdicional holds ';'-separated article codes. Each pass
                            ' takes the next code through VCad, and the loop ends when
                            ' LineasAdicionales becomes empty. Blank codes are skipped, and each
                            ' code prints as an extra line with zero quantities, named for this
                            ' tercero/centro.
                            Dim LineasAdicionales As String = _core.ParametroConfiguracion("PedVLineaAdicional")
                            Do While LineasAdicionales <> ""
                                Dim CodArtIn As String = VCad(LineasAdicionales, ";").Trim
                                If CodArtIn <> "" Then
                                    ImprimePedidoLinea(SP, 0, 0, CodArtIn, _core.Empresa.Articulos.DimeNombreArti(CodArtIn, CodTercero, CodCentro, 0, "", "", "", 0, Date.MinValue, 0, "", "", "", ""), 0, "", "", 0, 0, "", 0, "")
                                End If
                            Loop
                            ' The totals row is 12 spaces, then units padded to 6, then weight in
                            ' FormatoPeso padded to 8. A zero total becomes blanks of the same
                            ' width, e.g. 15 units and no weight give 12 spaces, "15" in 6
                            ' columns, and 8 spaces.
                            If UnidadesTotales > 0 Or PesoTotal > 0 Then
                                Dim Campos As String = Space(12)
                                If UnidadesTotales > 0 Then
                                    Campos &= Format(UnidadesTotales, "").STR_PonEspacios(6, True)
                                Else
                                    Campos &= Space(6)
                                End If
                                If PesoTotal > 0 Then
                                    Campos &= Format(PesoTotal, _core.FormatoPeso).STR_PonEspacios(8, True)
                                Else
                                    Campos &= Space(8)
                                End If
                                SP.DibujaTexto("N", Campos)
                            End If
                            If TipoAcc <> "" Then
                                SP.DibujaTexto("N", Space(5) & TipoAcc)
                            End If

                            ' OBS_PEDV is read for the tercero/centro returned by the header step.
                            ' Nothing prints when the lookup returns Nothing or an empty value.
                            Dim ObsCondicAlbv() As Object = _core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, CodTercero, CodCentro, "", "", "OBS_PEDV")

                            If ObsCondicAlbv IsNot Nothing Then
                                Dim ObsPedV = ObsCondicAlbv(0).ToString
                                If ObsPedV <> "" Then
                                    SP.DibujaTexto("N", Space(5) & "Obs.pedido:" & ObsPedV)
                                End If
                            End If

                            ' Each TbAlbVObs row for the order prints as its own line, indented 8
                            ' spaces.
                            Sql = "SELECT Observacion FROM TbAlbVObs WHERE CodPedido=" & _DB.SQL.PonComillas(CodPedido)
                            Tb = _DB.DataTable(Sql)
                            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then
                            Else
                                For Each row As DataRow In Tb.Rows
                                    SP.DibujaTexto("N", Space(8) & row(0).ToString)
                                Next

                            End If
                        End If

                        ' This runs whether or not the header printed, so a job is always started
                        ' once this point is reached.
                        SP.IniciaImpresion()
                        If NoDarMensaje = False Then
                            Util.DarMensaje("Impresión OK")
                        End If
                        Return True


                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try

                End Function
            End Class
        End Class
    End Class
End Class
