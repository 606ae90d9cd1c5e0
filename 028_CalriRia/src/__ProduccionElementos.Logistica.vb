' Extends the production-elements master with shipping, labelling, deletion, ID generation and
' logistics field building. Several methods write into a pair of parallel arrays (campos, valores)
' through CV_Incrementar and leave the database untouched, and ActualizarLogistica and
' CambiarNumeroPalets then pass those arrays to Actualizar. NuevoIdElemento keeps the last day,
' table and counter in three private fields, so calls for the same table on the same day continue
' from memory instead of querying for the highest ID. Weight-derived columns (net, quantity)
' follow the same rule in CV_Logistica and CorrigePesos: price type 0 bills net weight, other
' types bill by unit.
Imports NorsaNia
Imports StrExtensiones.Extensiones
Imports StrConfig.General
Imports System.Data
Imports SW.FGrDatos
Imports StrLib.Productos
Imports StrTextExtractor.__TextExtractor

Partial Public Class __Core


    Partial Public Class __Empresa

        Partial Public Class __ProduccionElementos
            Inherits __Maestro

            ''' <summary>
            ''' Sends the destination location's stored RS232 configuration string to the serial
            ''' port set in DestinoPuertoRs232. The result is False only when the send fails or an
            ''' exception is caught; an empty location, a port of zero or less, a location with no
            ''' CONF_RS232, or a missing DestinoConfigRs232 all end with Ok still True.
            ''' </summary>
            Public Function EnviarDestino(UbicacionDestino As String) As Boolean

                Try

                    Dim Ok = True
                    If UbicacionDestino <> "" Then
                        ' A non-numeric or missing parameter yields a value that fails the > 0
                        ' test below, so nothing is sent.
                        Dim PuertoDestino = _core.ParametroConfiguracion("DestinoPuertoRs232").A_Integer

                        If PuertoDestino > 0 Then

                            Dim ConfPuertoD = _DB.DimeValorCampo("SELECT CONF_RS232 FROM UBICACION WHERE COD_UBICACION=" + _DB.SQL.PonComillas(UbicacionDestino))

                            If ConfPuertoD <> "" Then
                                ' Codes written between "@<" and ">" in the stored text are
                                ' converted by STR_ReemplazaCodigosAscii before sending.
                                ConfPuertoD = ConfPuertoD.STR_ReemplazaCodigosAscii("@<", ">")
                            End If


                            If ConfPuertoD <> "" Then
                                Dim DestConfigRs232 = _core.ParametroConfiguracion("DestinoConfigRs232")
                                If DestConfigRs232 <> "" Then
                                    Dim Recibido = ""
                                    ' Sends on the configured port with the DestinoConfigRs232
                                    ' settings; the reply lands in Recibido but is not used here.
                                    If _core.Herramientas.PuertoSerie.Enviar(PuertoDestino, DestConfigRs232, ConfPuertoD, True,
                                                                              Recibido, False) Then
                                        Ok = True
                                    Else
                                        Ok = False
                                    End If
                                Else
                                    MsgBox("No se ha definido la configuración del puerto RS232 en envío a destino")
                                End If

                            End If
                        End If

                    End If
                    Return Ok
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Builds a product label from the template codEti and prints it. It returns True on
            ''' every path; missing templates and print results are reported only through messages.
            ''' </summary>
            Public Function EnviarEtiqueta(tablaElementos As String, id As String, codEti As String, lInfoComEti As Control,
                                           Optional paleForzado As String = "",
                                           Optional etiquetadora As Integer = 0) As Boolean


                Dim Et = ""

                ' SeleccionaEtiqueta fills Et by reference; an empty Et after the call means no
                ' template was found.
                _core.Utilidades.Etiquetado.SeleccionaEtiqueta(__Utilidades.__Etiquetado.TiposEtiqueta.Producto, codEti, Et)
                If Et <> "" Then
                    ' An empty tablaElementos falls back to this master's own Tabla, which
                    ' ReemplazarVariablesId uses to read the element's values.
                    If tablaElementos = "" Then tablaElementos = Tabla
                    Et = Et.STR_ReemplazaCodigosAscii("@<", ">")
                    ' Two passes: first codes marked "@<...>", then any left marked "<...>".
                    Et = Et.STR_ReemplazaCodigosAscii("<", ">")
                    If paleForzado <> "" Then
                        ' The forced pallet code is written into {SSCC} before variable
                        ' substitution, so ReemplazarVariablesId no longer finds that placeholder
                        ' to fill.
                        Et = Et.Replace("{SSCC}", paleForzado)
                    End If
                    Dim Sscc = ""
                    ' Fills the template's variables from the row with this id in tablaElementos;
                    ' the Sscc output is not used afterwards.
                    Et = _core.Utilidades.Etiquetado.ReemplazarVariablesId(Et, id, tablaElementos, , Sscc)

                    Et = Et.Replace("{Id}", id)

                    Dim modoTest = _core.ParametroConfiguracion("ModoTest").A_Boolean
                    ' In test mode the label goes straight over TCP to a fixed printer address and
                    ' port, skipping the configured labeller and the etiquetadora argument.
                    If modoTest Then
                        Dim ipET As String = "172.20.64.163"
                        Dim puerto = 9100
                        Dim res = ""
                        Dim tipoImpresora As String = "DATAMAX"
                        If StrL.Utils.TcpIp.ClienteTcp.sh_EnviarDatos(tipoImpresora, ipET, puerto, Et, 1, "@<", ">", res, "", "", False) Then
                            SW.Util.DarMensaje("ETI OK:" + res)
                        Else
                            SW.Util.DarMensaje("Eti " + res)
                        End If
                    Else
                        ' Normal path: prints one copy of the product label on the labeller
                        ' selected by etiquetadora, with lInfoComEti passed through to
                        ' ImprimeEtiqueta.
                        If _core.Utilidades.Etiquetado.ImprimeEtiqueta(__Utilidades.__Etiquetado.TiposEtiqueta.Producto, Et, 1, lInfoComEti, etiquetadora) Then
                            SW.Util.DarMensaje("ETI OK")
                        Else
                            SW.Util.DarMensaje("etiquetado")
                        End If
                    End If

                Else
                    SW.Util.DarMensaje("No hay etiqueta")
                End If

                Return True
            End Function


            ''' <summary>
            ''' Deletes an element and its dependents in order: type 'R' incidences, the optional
            ''' backup, ELEM_PROC rows, then the base class row.
            ''' </summary>
            Public Overrides Function Borrar(Id As String) As Boolean

                Dim CondicionId = "ID=" + _DB.SQL.PonComillas(Id)

                Dim Sql = "DELETE FROM TB_INCIDEN WHERE " + CondicionId + " AND TIPO='R'"
                ' This delete runs before the backup step, so if the backup throws and False is
                ' returned, these incidences are already gone.
                _DB.EjecutarSql(Sql)

                ' The backup runs only when enabled and the ID is longer than 10 characters. If it
                ' copies 0 rows, a message is shown and the deletion goes on; if it throws, the
                ' error is shown and nothing more is deleted.
                If GuardarElementosBorrados And Id.Length > 10 Then
                    'Copiamos su contenido a la tabla ELEM_BORRADOS
                    Sql = "SELECT * FROM " + Tabla + " WHERE " + CondicionId
                    Try
                        Dim OkBackup = _DB.CopiarRegistros(Sql,
                                                       "ELEM_BORRADOS",
                                                       Nothing)
                        If OkBackup = 0 Then
                            MsgBox("Error guardando backup del registro " + Id)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try
                End If
                Sql = "DELETE FROM ELEM_PROC WHERE " + CondicionId
                _DB.EjecutarSql(Sql)
                ' The element row itself is removed only by the base class, after its dependent
                ' rows.
                Return MyBase.Borrar(Id)
            End Function


            ''' <summary>
            ''' Day number of the last ID handed out; with UltimaTablaId and UltimoNumId it lets the
            ''' next call on the same day and table resume counting without a database lookup.
            ''' </summary>
            Private UltimoDiaOriA As Integer
            Private UltimoNumId As Integer
            Private UltimaTablaId As String

            ''' <summary>
            ''' Devuelve el código para ID
            ''' </summary>
            Public Function NuevoIdElemento(Optional tablaIds As String = "") As String
                ' A blank or whitespace-only argument means IDs are counted against this master's
                ' own table.
                If String.IsNullOrWhiteSpace(tablaIds) Then tablaIds = Tabla

                Dim Contador As Integer

                ' Today's date, without the time, as a whole OLE automation day number shifted by
                ' fixed offsets; for an OA day value of 45000 this gives 45000 - 36111 + 10000 =
                ' 18889.
                Dim DiaOriA = CInt(CDate(Format(Now, "d")).ToOADate()) - 36111 + 10000

                ' Resume from the cached counter only for the same table and day; otherwise
                ' Contador stays 0 and the table is queried below. A cached counter at 99999 or
                ' above also forces the query.
                If Me.UltimaTablaId = tablaIds And Me.UltimoDiaOriA = DiaOriA Then
                    If UltimoNumId >= 99999 Then
                        Contador = 0
                    Else
                        Contador = Me.UltimoNumId
                    End If
                End If


                ' Example: Puesto 101 and DiaOriA 18889 give the prefix "10118889"; the 5-digit
                ' counter is appended later, so full IDs have 13 characters.
                Dim NuevoId = String.Format("{0}", _core.Puesto) + Format(DiaOriA, "00000")

                ' The prefix must be exactly 8 characters, i.e. a 3-character post code plus a
                ' 5-digit day, or the counter positions read below would be wrong.
                If NuevoId.Length <> 8 Then Throw New Exception("Compruebe su configuración. El código de puesto debe tener 3 dígitos." + vbCrLf + "ID:" + NuevoId)


                If Contador = 0 Then
                    'Primer id del día
                    Dim Ultimo = _core.dbE.DimeValorCampo("SELECT TOP 1 Id FROM " + tablaIds + " WHERE ID LIKE '" + NuevoId + "%' ORDER BY ID DESC")
                    If Ultimo = "" Then
                        Me.UltimoNumId = 0
                    Else
                        ' Characters 9 to 13 hold the counter: from "1011888900042" this takes
                        ' "00042", so Contador becomes 42 and the next ID ends in 00043.
                        Ultimo = Ultimo.Substring(8, 5)
                        Contador = CInt(Ultimo)
                        If Contador >= 99999 Then Throw New Exception(String.Format("Llevamos más de 1.000.000 de registros en este puesto hoy!. ID:{0}", NuevoId))
                    End If
                End If

                'Comprobar que no está en uso
                '***************************** 

                Dim ComprobarId As Boolean = True
                ' With IdNoComprobar set, the next counter is used without checking the table, so
                ' a row written by another process with the same ID is not detected.
                Dim NoComprobarId = _core.ParametroConfiguracion("IdNoComprobar").A_Boolean
                If NoComprobarId Then
                    ComprobarId = False
                End If

                If ComprobarId Then
                    Dim Iteraciones As Integer = 0
                    ' Steps the counter until an ID not present in the table is found; after more
                    ' than 9000 IDs found to be in use, it gives up and returns an empty string.
                    Do
                        Contador += 1
                        Dim NuevoId2 = NuevoId + Format(Contador, "00000")
                        Dim Sql As String = String.Format("SELECT ID FROM {0} WHERE ID='{1}'", tablaIds, NuevoId2)
                        Dim res = _core.dbE.DimeValorCampo(Sql)
                        If res = "" Then
                            NuevoId = NuevoId2
                            Exit Do
                        Else
                            Iteraciones += 1
                            If Iteraciones > 9000 Then
                                MsgBox("HA HABIDO 9000 ITERACIONES PARA LOCALIZAR UN ID DISPONIBLE Y NO HA SIDO POSIBLE" + vbCrLf + NuevoId + Format(Contador, "00000"))
                                Return ""
                            End If
                        End If
                    Loop
                Else
                    Contador += 1
                    NuevoId = NuevoId & Format(Contador, "00000")
                End If

                '****************************

                Me.UltimoDiaOriA = DiaOriA
                Me.UltimaTablaId = tablaIds
                Me.UltimoNumId = Contador
                Return NuevoId
            End Function

            ''' <summary>
            ''' Lanza el grid para permitir corrección de campos
            ''' </summary>
            Public Function WinPantallaEditarRegistros(Filtro As String,
                                                       Optional Campos As String = "ID,COD_ARTICULO,CLASIFICACION,TARA,PESO_BRUTO,PAIS_ORIGEN,FECHA_NACIMIENTO,PAIS_CRIANZA,PAIS_SACRIFICIO,NRS_MATADERO,FECHA_MATANZA,ORDEN,CROTAL,CROTAL_PROPIO,SEXO",
                                                       Optional Tabla As String = "ELEM_RECEPCION") As Boolean
                ' Shows the chosen fields of the chosen table in an editable grid, then
                ' recalculates net weights and quantities for the same filter.
                Try
                    ' An empty Campos argument is replaced by the CamposModifPesadas parameter,
                    ' and by the built-in list if that is empty too.
                    If Campos = "" Then
                        Campos = _core.ParametroConfiguracion("CamposModifPesadas")
                        If Campos = "" Then
                            Campos = "ID,COD_ARTICULO,CLASIFICACION,TARA,PESO_BRUTO,PAIS_ORIGEN,FECHA_NACIMIENTO,PAIS_CRIANZA,PAIS_SACRIFICIO,NRS_MATADERO,FECHA_MATANZA,ORDEN,CROTAL,CROTAL_PROPIO,SEXO"
                        End If
                    End If
                    If Tabla = "" Then
                        Tabla = "ELEM_RECEPCION"
                    End If
                    Dim Sql = "SELECT " + Campos + " FROM " + Tabla
                    ' Removes every "P." prefix from the filter so conditions written for an
                    ' aliased query apply to the bare table.
                    Filtro = Filtro.Replace("P.", "")
                    If Filtro <> "" Then
                        Sql += " WHERE " + Filtro
                    End If

                    Dim Grid As New SW.FGrDatos
                    Grid.MostrarLista(_DB, Sql, "Edición de elementos")


                    ' Runs after the grid call returns; CorrigePesos always works on
                    ' ELEM_RECEPCION, whatever table was edited.
                    CorrigePesos(Filtro)
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Recomputes the derived weight and quantity columns of ELEM_RECEPCION from
            ''' PESO_BRUTO, TARA, TIPO_PR and NUM_BULTOS; an empty filter updates every row.
            ''' </summary>
            Public Function CorrigePesos(Filtro As String) As Boolean
                Try
                    Dim Sql = "UPDATE ELEM_RECEPCION SET"
                    Sql += " NetoOrigen=PESO_BRUTO-TARA"
                    Sql += ",NetoDestino=PESO_BRUTO-TARA"
                    ' TIPO_PR acts as a 0/1 switch: with PESO_BRUTO 120, TARA 20 and NUM_BULTOS 5,
                    ' TIPO_PR 0 gives 100 and TIPO_PR 1 gives 5.
                    Sql += ",Cantidad=(1-TIPO_PR)*(PESO_BRUTO-TARA)+TIPO_PR*NUM_BULTOS"
                    Sql += ",CantidadOrigen=(1-TIPO_PR)*(PESO_BRUTO-TARA)+TIPO_PR*NUM_BULTOS"
                    Sql += ",CantidadDestino=(1-TIPO_PR)*(PESO_BRUTO-TARA)+TIPO_PR*NUM_BULTOS"
                    If Filtro <> "" Then
                        Sql += " WHERE " + Filtro
                    End If
                    If _DB.EjecutarSql(Sql) Then Return True
                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Asigna a los campos a modificar los valores de logística
            ''' No actualiza la BBDD
            ''' </summary>
            Public Function CV_Logistica(id As String, logistica As __Logistica, ByRef campos As String(), ByRef valores As Object()) As Boolean

                ' Unit and price type come from the stored record rather than from the article, so
                ' an existing row keeps its billing basis.
                Dim UD = ValorCampo_s(id, "Ud")
                Dim TipoPrecio = ValorCampo_s(id, "TIPO_PR").A_Integer
                Return CV_Logistica(TipoPrecio, UD, logistica, campos, valores)

            End Function

            Public Function DimeLogistica(id As String) As __Logistica
                ' Both overloads build the logistics object through __Logistica.__NuevaLogistica,
                ' from an id or from an already loaded row.
                Return __Logistica.__NuevaLogistica(_core, id)
            End Function

            Public Function DimeLogistica(drId As DataRow) As __Logistica
                Return __Logistica.__NuevaLogistica(_core, drId)
            End Function

            ''' <summary>
            ''' Asigna a los campos a modificar los valores de logística
            ''' No actualiza la BBDD
            ''' </summary>
            Public Function CV_Logistica(logistica As __Logistica,
                                         fechaCalculoCaducidad As Date,
                                         ByRef estado As Estados,
                                         ByRef campos As String(), ByRef valores As Object()) As Boolean

                ' Validates the article, works out expiry and best-before dates from
                ' fechaCalculoCaducidad, and appends them with the logistics fields. estado is
                ' ByRef: when passed as Otro, it may come back set to the article's own state.
                Dim CaducidadFresco As Integer
                Dim CaducidadCong As Integer
                Dim DiasPref As Integer

                Dim Ud = ""
                Dim TipoPrecio As Integer

                If ComprobarDatosArticulo(logistica.CodArticulo, estado, TipoPrecio, Ud, CaducidadFresco, CaducidadCong, DiasPref) Then

                    Dim FechaCad As Date

                    ' Any state other than frozen uses the fresh shelf life in days.
                    If estado <> Estados.Congelado Then
                        FechaCad = DateAdd(DateInterval.Day, CaducidadFresco, fechaCalculoCaducidad)
                    Else
                        Dim Mes30CalcCaducidad = _core.ParametroConfiguracion("Mes30CalcCaducidad").A_Boolean
                        If Mes30CalcCaducidad Then
                            ' With Mes30CalcCaducidad, 6 frozen months become 180 days; otherwise
                            ' six calendar months are added, so the two results can differ by a
                            ' few days.
                            Dim IncDias = (30 * CaducidadCong)
                            FechaCad = DateAdd(DateInterval.Day, IncDias, fechaCalculoCaducidad)
                        Else
                            FechaCad = DateAdd(DateInterval.Month, CaducidadCong, fechaCalculoCaducidad)
                        End If

                    End If

                    ' Writes the product, weight and quantity fields first; the state and date
                    ' fields below are added only if that succeeds.
                    If CV_Logistica(TipoPrecio, Ud, logistica, campos, valores) Then

                        If estado = Estados.Otro Then
                            _core.dbE.CV_Incrementar(campos, valores, "Estado", "NULL")
                        Else
                            ' The state is stored as the first letter of its enum name; Otro is
                            ' stored as NULL.
                            _core.dbE.CV_Incrementar(campos, valores, "Estado", estado.ToString.Substring(0, 1))
                        End If

                        _core.dbE.CV_Incrementar(campos, valores, "FECHA_CAD", FechaCad)

                        'Cálculo consumo preferente
                        Dim FechaPref = DateAdd(DateInterval.Day, DiasPref, fechaCalculoCaducidad)
                        _core.dbE.CV_Incrementar(campos, valores, "FECHA_PREF", FechaPref)

                        If estado = Estados.Congelado Then
                            _core.dbE.CV_Incrementar(campos, valores, "FechaCadCong", FechaCad)
                        Else
                            ' For non-frozen goods FechaCadCong is always computed in calendar
                            ' months, even when Mes30CalcCaducidad is on.
                            _core.dbE.CV_Incrementar(campos, valores, "FechaCadCong", DateAdd(DateInterval.Month, CaducidadCong, fechaCalculoCaducidad))
                        End If
                        Return True
                    Else
                        Return False
                    End If

                Else
                    Return False
                End If

            End Function
            ''' <summary>
            ''' Asigna a los campos a modificar los valores de logística
            ''' No actualiza la BBDD
            ''' </summary>
            Public Function CV_Logistica(tipoPrecio As Integer, ud As String, logistica As __Logistica, ByRef campos As String(), ByRef valores As Object()) As Boolean

                ' Appends product, weight, tare and quantity fields taken from logistica, choosing
                ' the billed quantity from tipoPrecio and ud. The arrays are only extended;
                ' nothing is written to the database here.
                If logistica Is Nothing Then
                    Throw New Exception("Logistica no definida")
                End If
                With logistica

                    'Datos producto
                    '--------------
                    _core.dbE.CV_Incrementar(campos, valores, "COD_ARTICULO", .CodArticulo.ToString)
                    _core.dbE.CV_Incrementar(campos, valores, "TipoRegistro", .TipoRegistro.ToString)

                    'logistica
                    _core.dbE.CV_Incrementar(campos, valores, "PESO_BRUTO", .PesoBrutoConTapas)
                    _core.dbE.CV_Incrementar(campos, valores, "TARA", .Tara)

                    _core.dbE.CV_Incrementar(campos, valores, "TipoPalet", .TipoPalet)
                    _core.dbE.CV_Incrementar(campos, valores, "NumPalets", .NumeroPalets)
                    _core.dbE.CV_Incrementar(campos, valores, "TaraPalets", .TaraPalets)

                    _core.dbE.CV_Incrementar(campos, valores, "TipoCaja", .TipoCaja)
                    _core.dbE.CV_Incrementar(campos, valores, "NumCajas", .NumeroCajas)
                    _core.dbE.CV_Incrementar(campos, valores, "TaraCajas", .TaraCajas)

                    _core.dbE.CV_Incrementar(campos, valores, "NumUnidades", .NumeroUnidades)
                    _core.dbE.CV_Incrementar(campos, valores, "TaraUnidades", .TaraUnidades)

                    ' Origin and destination get the same net weight and tare; the distinct
                    ' columns exist so they can diverge later.
                    _core.dbE.CV_Incrementar(campos, valores, "NetoOrigen", .PesoNeto)
                    _core.dbE.CV_Incrementar(campos, valores, "NetoDestino", .PesoNeto)
                    _core.dbE.CV_Incrementar(campos, valores, "TaraOrigen", .Tara)
                    _core.dbE.CV_Incrementar(campos, valores, "TaraDestino", .Tara)

                    'Datos del precio y cantidad a facturar

                    Dim Cantidad As Decimal
                    ' Example: tipoPrecio 1 with ud "cj" and 8 boxes gives Cantidad 8; an unlisted
                    ' unit falls back to the bundle count; tipoPrecio 0 always bills net weight
                    ' whatever ud says.
                    If tipoPrecio = 0 Then
                        'Tipo de venta = Neto
                        Cantidad = .PesoNeto
                    Else
                        'Tipo de venta = No neto: según la unidad
                        Select Case ud.ToUpper
                            Case "KG"
                                Cantidad = .PesoNeto
                            Case "CJ"
                                Cantidad = .NumeroCajas
                            Case "BQ", "PZ", "UD"
                                Cantidad = .NumeroUnidades
                            Case Else
                                Cantidad = .NumBultos
                        End Select
                    End If

                    _core.dbE.CV_Incrementar(campos, valores, "TIPO_PR", tipoPrecio)
                    _core.dbE.CV_Incrementar(campos, valores, "Cantidad", Cantidad)
                    _core.dbE.CV_Incrementar(campos, valores, "CantidadOrigen", Cantidad)
                    _core.dbE.CV_Incrementar(campos, valores, "CantidadDestino", Cantidad)
                    _core.dbE.CV_Incrementar(campos, valores, "Ud", ud)
                    ' Cont_ET is written only when the company check on Sistema.Empresa is true,
                    ' and then it gets the unit count.
                    If _core.Sistema.Empresa.EsMELVAVEL Then
                        _core.dbE.CV_Incrementar(campos, valores, "Cont_ET", .NumeroUnidades)
                    End If
                    _core.dbE.CV_Incrementar(campos, valores, "NUM_BULTOS", .NumBultos)

                End With

                Return True
            End Function

            ''' <summary>
            ''' Actualiza logistica
            ''' </summary>
            Public Function ActualizarLogistica(id As String, nuevaLogistica As __Logistica) As Boolean
                ' The arrays start as Nothing and are built by CV_Logistica; its False result is
                ' not checked before Actualizar.
                Dim Campos As String() = Nothing
                Dim Valores As Object() = Nothing
                CV_Logistica(id, nuevaLogistica, Campos, Valores)
                Return Actualizar(id, Campos, Valores)
            End Function

            ''' <summary>
            ''' Changes the pallet count, and optionally the pallet type, without changing the
            ''' element's net weight; the difference goes into the displayed gross weight.
            ''' </summary>
            Public Function CambiarNumeroPalets(id As String, numPalets As Integer, Optional tipoPalet As String = "",
                                                Optional taraPalet As Decimal = 0) As Boolean
                Dim dr = DimeDatarow(id)
                Dim Logistica = __Logistica.__NuevaLogistica(_core, dr)
                ' Nothing is written when the count is already the requested one, even if a
                ' different tipoPalet was passed.
                If Logistica.NumeroPalets = numPalets Then Return True
                ' Net weight before any change, used to balance the gross weight and to check the
                ' result below.
                Dim Neto1 = Logistica.PesoNeto
                If numPalets > 0 Then
                    ' Adding pallets to a box-type record turns it into a pallet-type record.
                    If Logistica.TipoRegistro = __Produccion.__TiposRegistros.tiposRegistro.CJ Then
                        Logistica.TipoRegistro = __Produccion.__TiposRegistros.tiposRegistro.PL
                    End If
                End If
                If tipoPalet <> "" Then
                    ' The tare is looked up again when the type changes, or when a non-zero
                    ' taraPalet differs from the current tare.
                    If Logistica.TipoPalet <> tipoPalet OrElse (Logistica.TaraPalet <> taraPalet AndAlso taraPalet <> 0) Then
                        Logistica.TipoPalet = tipoPalet
                        Dim Conseguida As Boolean
                        Dim Tara = _core.Empresa.ProduccionTiposPalet.TaraPalet(tipoPalet, Conseguida, False)
                        If Conseguida AndAlso taraPalet = 0 Then
                            ' When the type exists and no explicit tare was given, TaraPalet is
                            ' called again with its last argument True, and that result is used.
                            Tara = _core.Empresa.ProduccionTiposPalet.TaraPalet(tipoPalet, Conseguida, True)
                        End If
                        Logistica.TaraPalet = Tara
                    End If
                End If
                Logistica.NumeroPalets = numPalets
                Dim Neto2 = Logistica.PesoNeto

                ' Example: net 500 before, 475 after adding a 25 kg pallet tare, so the displayed
                ' gross is raised by 25 to bring the net back to 500.
                Logistica.PesoBrutoVisor = Logistica.PesoBrutoVisor + Neto1 - Neto2

                ' Saves only if the recomputed net is within 0.01 of the original; otherwise a
                ' message is shown and nothing is written.
                If Math.Abs(Logistica.PesoNeto - Neto1) <= 0.01 Then
                    Dim Campos As String() = Nothing
                    Dim Valores As Object() = Nothing
                    CV_Logistica(id, Logistica, Campos, Valores)
                    Return Actualizar(id, Campos, Valores)
                Else
                    MsgBox("Error cambiando el nº de palets al ID " + id)
                    Return False
                End If
            End Function

            ''' <summary>
            ''' Reads the article and fills the ByRef outputs, returning False with a message when
            ''' the article is missing, blocked, cancelled or has a state conflicting with estado.
            ''' </summary>
            Private Function ComprobarDatosArticulo(codArticulo As String, ByRef estado As Estados, ByRef tipoPrecio As Integer, ByRef ud As String,
                                                    ByRef diasCadF As Integer,
                                                    ByRef mesesCadC As Integer,
                                                    ByRef diasPref As Integer) As Boolean

                ' Outputs are reset first, so a False return never leaves values from a previous
                ' call.
                tipoPrecio = 0
                ud = ""
                diasCadF = 0
                mesesCadC = 0
                diasPref = 0

                Dim Sql = "SELECT FECHA_BLOQUEO,FechaAnulacion"

                Sql += ",FAMILIA,TIPO_PRECIO,COALESCE(UD_PROD,UD_FACT),ESTADO"
                Sql += ",DIAS_CADUCIDAD_FRESCO "
                Sql += ",DIAS_PREF "
                Sql += ",MESES_CADUCIDAD_CONG"
                Sql += " FROM ARTICULOS"
                Sql += " WHERE COD_ARTICULO=" + _core.dbE.SQL.PonComillas(codArticulo)
                Dim dr = _core.dbE.DimeDataRow(Sql)
                If dr Is Nothing Then
                    _core.Utilidades.W_Ko("Artículo incorrecto " + codArticulo)
                    Return False
                Else
                    ' A value that IsDate accepts in FECHA_BLOQUEO means blocked; the cancellation
                    ' date is checked only after that.
                    If IsDate(dr(0)) Then
                        _core.Utilidades.W_Ko("Artículo BLOQUEADO " + codArticulo + vbCrLf + "Fecha de bloqueo:" + Format(dr(0), "d"))
                        Return False
                    Else
                        If IsDate(dr(1)) Then
                            _core.Utilidades.W_Ko("Artículo ANULADO " + codArticulo + vbCrLf + "Fecha de anulación:" + Format(dr(1), "d"))
                            Return False
                        Else

                            Dim Familia = dr(2).ToString

                            tipoPrecio = A_Integer_O(dr(3))
                            ' Price type 0 forces unit "KG"; other types use the production unit,
                            ' falling back to the invoicing unit in the query.
                            If tipoPrecio = 0 Then
                                ud = "KG"
                            Else
                                ud = dr(4).ToString '************  Ud T.PRODUCTO
                            End If

                            Dim Est = dr(5).ToString
                            If Est <> "" Then
                                ' Otro means the caller had no state, so the article's state is
                                ' adopted; a given state must match the article's letter,
                                ' case-insensitively.
                                If estado = Estados.Otro Then
                                    estado = DimeEstado(Est)
                                Else
                                    If Est.ToUpper <> estado.ToString.Substring(0, 1) Then
                                        _core.Utilidades.W_Ko("ESTADO '" + estado.ToString + "' incorrecto para el artículo " + codArticulo + vbCrLf + "Debería ser:" + Est.ToString)
                                        Return False
                                    End If
                                End If

                            End If

                            diasCadF = A_Integer_O(dr(6))

                            diasPref = A_Integer_O(dr(7))

                            mesesCadC = A_Integer_O(dr(8))


                            ' Zero in any shelf-life column, including a NULL read as 0, falls
                            ' back to the matching configuration default.
                            If diasCadF = 0 Then
                                diasCadF = _core.ParametroConfiguracion("CaducidadFrescoDias").A_Integer
                            End If
                            If diasPref = 0 Then
                                diasPref = _core.ParametroConfiguracion("DiasConsumoPref").A_Integer
                            End If

                            If mesesCadC = 0 Then
                                mesesCadC = _core.ParametroConfiguracion("CaducidadCongMeses").A_Integer
                            End If
                            Return True
                        End If
                    End If
                End If

            End Function

            ''' <summary>
            ''' Actualiza en los campos de ValoresMod los valores correspondientes al Id dado
            ''' </summary>
            Private Function CV_ID(idDado As String, ByRef campos As String(), ByRef valores As Object()) As Boolean
                'ID=Nothing: en este caso se genera un Id y se carga en ValoresMod
                'ID<>Nothing: no se genera el id (es uno ya generado externamente)

                If idDado = "" Then
                    ' An empty idDado gets a freshly generated ID; a non-empty one is used
                    ' unchanged, without checking it is unused.
                    idDado = NuevoIdElemento()
                End If

                ' NuevoIdElemento returns an empty string when it gives up looking for a free ID,
                ' which becomes this exception.
                If idDado = "" Then
                    Throw New Exception("Error al obtener ID")
                End If

                ' Also stamps the element with the current transformation type and process from
                ' _core.
                _core.dbE.CV_Incrementar(campos, valores, "ID", idDado)
                _core.dbE.CV_Incrementar(campos, valores, "TipoTrOri", _core.TipoTransformacion)
                _core.dbE.CV_Incrementar(campos, valores, "ProcesoOri", _core.Proceso)

                Return True
            End Function

            ''' <summary>
            ''' Appends production date, packaging date and both lot numbers; each lot is also
            ''' copied to its origin and destination columns.
            ''' </summary>
            Private Function CV_PT(fechaProduccion As Date, fechaEnvasado As Date,
                                   lote As Long, lote2 As String,
                                   ByRef campos As String(),
                                   ByRef valores As Object()) As Boolean

                _DB.CV_Incrementar(campos, valores, "FECHA_PROD", fechaProduccion)
                _DB.CV_Incrementar(campos, valores, "FechaEnvasado", fechaEnvasado)
                _DB.CV_Incrementar(campos, valores, "LOTE", lote)

                Dim EncontradoLote2 As Boolean = False
                ' LOTE2 is overwritten in place if already present, rather than added through
                ' CV_Incrementar; the loop relies on the calls above having created campos.
                For i = 0 To campos.GetUpperBound(0)
                    If campos(i).ToUpper = "LOTE2" Then
                        EncontradoLote2 = True
                        valores(i) = lote2
                    End If
                Next
                If Not EncontradoLote2 Then
                    _DB.CV_Incrementar(campos, valores, "LOTE2", lote2)
                End If

                ' The numeric lot is written to both LoteOrigen and LoteDestino, so both start
                ' equal to LOTE.
                _DB.CV_Incrementar(campos, valores, "LoteOrigen", lote)
                _DB.CV_Incrementar(campos, valores, "LoteDestino", lote)

                _DB.CV_Incrementar(campos, valores, "Lote2Origen", lote2)
                _DB.CV_Incrementar(campos, valores, "Lote2Destino", lote2)

                Return True
            End Function

        End Class
    End Class
End Class
