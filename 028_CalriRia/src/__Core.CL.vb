' Manages production lots and the lot "encolado" (labelling queue) records built on them.
' NuevoLote derives a lot code from the date's Julian day and the line number and saves it with
' traceability data. DimeLoteTestigo and DimeLoteLinea look up the latest lot dated within one day
' of now by testigo or by line. The EncolarLote overloads narrow an order to a client, the client
' to a PVP tariff, and the tariff plus a testigo to that day's lot. They then save an encolado
' row, fill a template-generated data file for the line's labeller and record the outcome in
' Observaciones. A lot must already be created in the current day window for its testigo to be
' found when queuing.
Imports StrConfig
Imports StrControles
Imports NorsaNia
Imports DrameZa
Imports StrExtensiones
Imports SL.Sistema
Imports SL.Datos.Fecha

Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __Produccion

            Partial Public Class __Lotes
                Inherits __Maestro

                ''' <summary>
                ''' Asks for a testigo until it is valid for the line or the prompt is cancelled;
                ''' returns "" on any rejection. The line's last two characters must be numeric and
                ''' give the line number, e.g. "LIN03" gives 3. Typing "03123" becomes "TL03123",
                ''' whose characters 2-3 ("03") must equal 3. A testigo from another line is
                ''' accepted only when permitirOtraLinea is True and the user confirms. Malformed
                ''' input neither returns nor exits, so the loop prompts again.
                ''' </summary>
                Function PreguntaTestigo(lineaProduccion As String, Optional permitirOtraLinea As Boolean = False) As String

                    Dim testigo As String = ""
                    Dim numLinea As Integer

                    While True

                        ' Substring(Length - 2) below needs at least two characters, so shorter
                        ' codes are rejected before slicing.
                        If lineaProduccion.Length < 2 Then
                            _core.Utilidades.W_Ko("linea incorrecta:" & lineaProduccion, 0, False)
                            Return ""
                        End If

                        '---obtengo el número de la linea
                        If IsNumeric(lineaProduccion.Substring(lineaProduccion.Length - 2)) Then
                            numLinea = CInt(lineaProduccion.Substring(lineaProduccion.Length - 2))
                        Else
                            _core.Utilidades.W_Ko("Linea incorrecta:" & lineaProduccion, 0, False)
                            Return ""
                        End If

                        ' A False result from the input box is treated as cancel and leaves the
                        ' loop, ending in the "" return below.
                        If SW.Util.StrInputBox("Testigo de la línea " & lineaProduccion, testigo, False, False, "", False, False, True, False) Then

                            testigo = testigo.ToUpper

                            Dim esCorrecto As Boolean
                            ' A bare five-digit entry is accepted as shorthand and prefixed with
                            ' "TL", giving the same seven-character form as a full entry.
                            If testigo.Length = 5 AndAlso IsNumeric(testigo) Then
                                testigo = "TL" & testigo
                                esCorrecto = True
                            ElseIf testigo.Length = 7 AndAlso testigo.Substring(0, 2) = "TL" Then
                                esCorrecto = True
                            Else
                                esCorrecto = False
                            End If

                            If esCorrecto Then
                                If testigo.Substring(2, 2).A_Integer = numLinea Then
                                    Return testigo
                                Else
                                    If permitirOtraLinea Then
                                        If MsgBox("El testigo es de la línea:" & testigo.Substring(2, 2) & vbCrLf & "¿Desea producir aquí lo de esa línea?", vbYesNo) = vbYes Then
                                            Return testigo
                                        Else
                                            Return ""
                                        End If
                                    Else
                                        _core.Utilidades.W_Ko("El testigo no es de la línea " & lineaProduccion, 0, False)
                                        Return ""
                                    End If
                                End If
                            End If

                        Else
                            ' Only reached when the prompt is cancelled; accepted or rejected
                            ' testigos return directly above.
                            Exit While
                        End If

                    End While

                    Return ""

                End Function

                ''' <summary>
                ''' Finds the lot for a testigo dated from the SQL date built for now up to the one
                ''' built for one day later. The date filter means the same testigo from an earlier
                ''' day is not matched. The row is handed back through dr so callers such as
                ''' EncolarLote can read CodArtFinal and IdLote without a second query. Returns ""
                ''' when no row matches.
                ''' </summary>
                Function DimeLoteTestigo(testigo As String, Optional ByRef dr As DataRow = Nothing) As String

                    Dim sq, wh As String

                    wh = "Testigo=" & testigo.SQL_EntreComillas("'") & " AND Fecha>=" & _DB.SQL.A_Fecha(Now, False) & " AND Fecha<" & _DB.SQL.A_Fecha(DateAdd(DateInterval.Day, 1, Now), False)

                    ' Rows are sorted newest Fecha first, so if several lots share the testigo in
                    ' the window, a first-row read gets the latest one.
                    sq = "SELECT * FROM " & Tabla & " WHERE " & wh
                    sq &= " ORDER BY Fecha DESC"

                    dr = _DB.DimeDataRow(sq)
                    If dr Is Nothing Then Return ""

                    Return dr("Lote").ToString

                End Function

                ''' <summary>
                ''' Same lookup as DimeLoteTestigo but keyed on LineaProduccion. It gives the line's
                ''' most recent lot in the one-day window, or "" with dr left Nothing when there is
                ''' none.
                ''' </summary>
                Function DimeLoteLinea(lineaProd As String, Optional ByRef dr As DataRow = Nothing) As String

                    Dim sq, wh As String

                    wh = "LineaProduccion=" & lineaProd.SQL_EntreComillas("'") & " AND Fecha>=" & _DB.SQL.A_Fecha(Now, False) & " AND Fecha<" & _DB.SQL.A_Fecha(DateAdd(DateInterval.Day, 1, Now), False)

                    sq = "SELECT * FROM " & Tabla & " WHERE " & wh
                    sq &= " ORDER BY Fecha DESC"

                    dr = _DB.DimeDataRow(sq)
                    If dr Is Nothing Then Return ""

                    Return dr("Lote").ToString

                End Function


                ''' <summary>
                ''' Inserts a lot row and returns its generated code, or "" if saving fails. On
                ''' success the new id is passed back through idLote. The arrays hold 21 slots (0 to
                ''' 20). The code slot is filled last because it depends on the highest existing
                ''' code with the same stem.
                ''' </summary>
                Function NuevoLote(tipoLote As String,
                                   prefijoLote As String,
                                   fecha As Date,
                                   testigo As String,
                                   codArtFinal As String,
                                   lineaProd As String,
                                   t As DatosTrazabilidad,
                                   ordenProd As String,
                                   ordenT As String,
                                   zonaProd As String,
                                   turnoProd As String,
                                   Optional ByRef idLote As Integer = 0) As String

                    Dim c As Integer = 20
                    Dim campos(c) As String
                    Dim valores(c) As Object

                    campos(0) = "TipoLote" : valores(0) = tipoLote
                    campos(1) = "Fecha" : valores(1) = fecha
                    campos(2) = "Testigo" : valores(2) = testigo
                    campos(3) = "CodArtFinal" : valores(3) = codArtFinal
                    campos(4) = "LineaProduccion" : valores(4) = lineaProd


                    campos(5) = "PaisOri" : valores(5) = t.PaisOri

                    campos(6) = "PaisCri" : valores(6) = t.PaisCri

                    campos(7) = "PaisMat" : valores(7) = t.PaisMat
                    campos(8) = "NrsMat" : valores(8) = t.NRS_Mat
                    ' FechaMat and FechaDes are only set when the traceability value is a date;
                    ' otherwise slots 9 and 13 stay Nothing in both arrays.
                    If IsDate(t.FechaMat) Then campos(9) = "FechaMat" : valores(9) = t.FechaMat
                    campos(10) = "LoteMat" : valores(10) = t.LoteMat

                    campos(11) = "PaisDes" : valores(11) = t.PaisDes
                    campos(12) = "NrsDes" : valores(12) = t.NRS_Des
                    If IsDate(t.FechaDes) Then campos(13) = "FechaDes" : valores(13) = t.FechaDes
                    campos(14) = "LoteDes" : valores(14) = t.LoteDes

                    campos(15) = "OrdenProd" : valores(15) = ordenProd
                    campos(16) = "OrdenTrabajo" : valores(16) = ordenT
                    campos(17) = "ZonaProd" : valores(17) = zonaProd
                    campos(18) = "TurnoProd" : valores(18) = turnoProd

                    campos(19) = "Halal" : valores(19) = t.halal

                    ' The last two characters of the line are its number, and they are interleaved
                    ' with the Julian day digits below.
                    Dim numLinea As String = lineaProd.Substring(lineaProd.Length - 2)

                    Dim df As String = SL.Datos.Fecha.DiaJuliano_s(fecha)
                    ' The code is prefix, Julian first digit plus 5, line digit 1, Julian digit 2,
                    ' line digit 2, Julian digit 3, "__" and the two-digit year. For prefix "PRD",
                    ' Julian "045", line "LIN03" and year 24 this gives "PRD50435__24". While the
                    ' Julian first digit is 0 to 4, the sum stays a single digit.
                    Dim lote As String = prefijoLote & (df.Substring(0, 1).A_Integer + 5).ToString & numLinea.Substring(0, 1) & df.Substring(1, 1) & numLinea.Substring(1, 1) & df.Substring(2, 1) & "__" & Format(fecha, "yy")

                    '----BUsco el último
                    Dim sq As String = "SELECT Lote FROM " & Tabla & " WHERE LOTE LIKE " & lote.SQL_EntreComillas("'") & " ORDER BY LOTE DESC"
                    ' In the LIKE pattern each "_" matches any single character, so the stem finds
                    ' every counter already used that day on that line. Descending order puts the
                    ' highest counter first.
                    Dim ult As String = _DB.DimeValorCampo(sq)
                    ' Slices 0-7 (stem) and 8-9 (counter) assume an eight-character stem, which
                    ' means a three-character prefix. For example "PRD504350724" becomes
                    ' "PRD504350824". The two-digit padding keeps string order matching counter
                    ' order.
                    If ult <> "" Then
                        '---Incremento
                        lote = ult.Substring(0, 8) & Format(CInt(ult.Substring(8, 2)) + 1, "00") & Format(fecha, "yy")
                    Else
                        ' With no earlier lot, the four placeholder characters ("__" plus year)
                        ' are dropped and counter 00 is used, giving "PRD504350024".
                        lote = lote.Substring(0, lote.Length - 4) & "00" & Format(fecha, "yy")
                    End If

                    campos(20) = "Lote" : valores(20) = lote

                    ' Nuevo returning Nothing is the only failure signal checked here; its result
                    ' is otherwise converted to the new lot id.
                    Dim res = Nuevo(campos, valores, Nothing)
                    If res Is Nothing Then
                        MsgBox("ERROR GRABANDO LOTE")
                        Return ""
                    Else
                        idLote = Extensiones.A_Integer_O(res)
                    End If

                    Return lote

                End Function

                ''' <summary>
                ''' Opens the lots master screen. The four extra toolbar buttons are only added when
                ''' the form has just been created, so reopening a form that is already open does
                ''' not duplicate buttons or attach their click handlers twice.
                ''' </summary>
                Public Overrides Function WinPantallaMaestro(Optional formPadre As Form = Nothing, Optional filtro As String = "") As Form

                    Dim f As FMaestro = WinForm_Maestro(formPadre, filtro, False)

                    If f.FormularioRecienCreado Then
                        Dim bbi As New DevExpress.XtraBars.BarButtonItem
                        bbi.Caption = "Lotes bloqueados"
                        AddHandler bbi.ItemClick, AddressOf BBI_LotesBloqueados_ItemClick
                        f.Z_BarManager.Bars(0).AddItem(bbi)

                        bbi = New DevExpress.XtraBars.BarButtonItem
                        bbi.Caption = "Lotes encolados"
                        AddHandler bbi.ItemClick, AddressOf BBI_LotesEncolados_ItemClick
                        f.Z_BarManager.Bars(0).AddItem(bbi)

                        bbi = New DevExpress.XtraBars.BarButtonItem
                        bbi.Caption = "Criterios cambio lote"
                        AddHandler bbi.ItemClick, AddressOf BBI_CriteriosCambioLote_ItemClick
                        f.Z_BarManager.Bars(0).AddItem(bbi)

                        bbi = New DevExpress.XtraBars.BarButtonItem
                        bbi.Caption = "Tipos de lotes"
                        AddHandler bbi.ItemClick, AddressOf BBI_Tipos_ItemClick
                        f.Z_BarManager.Bars(0).AddItem(bbi)
                    End If

                    f.Mostrar()
                    Return f

                End Function

                ''' <summary>
                ''' Each toolbar handler gets a parent form from DimeFormMaestro and opens a related
                ''' master screen on it. Any exception is shown with SW.Util.MostrarError instead of
                ''' escaping the click event.
                ''' </summary>
                Private Sub BBI_LotesBloqueados_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try
                        Dim f As Form = Nothing : DimeFormMaestro(sender, Nothing, f)
                        _core.Empresa.Produccion.LotesBloqueados.WinPantallaMaestro(f, "")
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub

                Private Sub BBI_Tipos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try
                        Dim f As Form = Nothing : DimeFormMaestro(sender, Nothing, f)
                        TiposLotes.WinPantallaMaestro(f, "")
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub

                Private Sub BBI_LotesEncolados_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try
                        Dim f As Form = Nothing : DimeFormMaestro(sender, Nothing, f)
                        LotesEncolados.WinPantallaMaestro(f, "")
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub

                Private Sub BBI_CriteriosCambioLote_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try
                        Dim f As Form = Nothing : DimeFormMaestro(sender, Nothing, f)
                        CriteriosCambioLote.WinPantallaMaestro(f, "")
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub

            End Class

            ''' <summary>
            ''' Master for lot encolado records. An encolado ties a lot to a destination line, a
            ''' tariff, a PVP, a packing date and an article variant, and it drives the labeller
            ''' data file.
            ''' </summary>
            Public Class __LotesEncolados
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Kept from the constructor and used to reach the other masters (lots, tariffs,
                ''' machines, variants), configuration parameters, the company database and the
                ''' OK/KO message helpers.
                ''' </summary>
                Private _core As __Core

                Sub New(core_ As __Core)
                    ' Passes the connection, the LotesEncolados table name and the field set from
                    ' Crear_DD to the base master. The "LE" given here is the alias used later in
                    ' the "LE.IdEncolado=" filters.
                    MyBase.New(core_.Conexion, "LotesEncolados", __Maestro.Crear_DD("P_LotesEncolados", "LE", "IdEncolado", "Encolado", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), "Encolado de lotes", 1, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                    _core = core_
                End Sub

                ''' <summary>
                ''' Entry point from a customer order. It reads the order's client type, client,
                ''' centre and delivery date, using the delivery date as the packing date. It then
                ''' continues through the client overload, which resolves the tariff. Returns 0 if
                ''' the order is not found or any later step fails.
                ''' </summary>
                Function EncolarLote(lineaProduccion As String,
                                     ByRef testigo As String,
                                     codPedido As String,
                                     codArtComprobacion As String,
                                     Optional fechaEnvasadoForzada As String = "",
                                     Optional variante As Integer = -1) As Integer

                    Dim sq As String = "SELECT TIPO_TERCERO,COD_TERCERO,COD_CENTRO,FECHA_ENTREGA FROM TB_PEDIDOS WHERE COD_PEDIDO=" & codPedido.SQL_EntreComillas("'")
                    Dim dt = _core.dbE.DimeValorCampos(sq)
                    If dt Is Nothing Then
                        _core.Utilidades.W_Ko("No encontrado el pedido " & codPedido, 0, False)
                        Return 0
                    End If

                    Dim obs As String = "Pedido: " & codPedido

                    ' Columns are read by position, so their order must match the SELECT list
                    ' above.
                    Dim tipoClie As String = dt(0).ToString
                    Dim clie As String = dt(1).ToString
                    Dim centro As String = dt(2).ToString
                    Dim fechaEnvase As Date = dt(3)

                    ' A forced packing date overrides the order's delivery date when it parses as
                    ' a date, and the override is noted in the observations for the record.
                    If IsDate(fechaEnvasadoForzada) Then
                        fechaEnvase = fechaEnvasadoForzada
                        obs &= vbCrLf & "Fecha env. forzada: " & fechaEnvasadoForzada
                    End If

                    Return Me.EncolarLote(lineaProduccion, testigo, fechaEnvase, tipoClie, clie, centro, codArtComprobacion, variante, obs)

                End Function

                ''' <summary>
                ''' Resolves the client's PVP tariff and adds the client to the observations before
                ''' passing to the tariff overload. A client with no PVP tariff aborts with 0.
                ''' </summary>
                Function EncolarLote(lineaProduccion As String,
                                     ByRef testigo As String,
                                     fechaEnvase As Date,
                                     tipoCliente As String,
                                     cliente As String,
                                     centro As String,
                                     codArtComprobacion As String,
                                     variante As Integer,
                                     obs As String) As Integer

                    Dim tarifaPVP = _core.Empresa.Tarifas.DimeTarifa(False, tipoCliente, cliente, centro, True)
                    If tarifaPVP = "" Then
                        _core.Utilidades.W_Ko("No hay tarifa PVP " & tipoCliente & "-" & cliente & "-" & centro, 0, False)
                        Return 0
                    End If
                    obs &= vbCrLf & "Cliente:" & tipoCliente & "-" & cliente & "-" & centro

                    Return EncolarLote(lineaProduccion, testigo, fechaEnvase, tarifaPVP, codArtComprobacion, variante, obs)

                End Function

                ''' <summary>
                ''' Main queuing path; 0 always means failure and a positive value is the new
                ''' encolado id. The testigo is checked against today's lot and the expected
                ''' article. The variant, a non-zero price, the line's labeller with its data file,
                ''' and the template parameter must all be present before anything is saved. The
                ''' template is then run, and the placeholders in its output are replaced before the
                ''' output is written to the labeller's file.
                ''' </summary>
                Function EncolarLote(lineaProduccion As String,
                                     ByRef testigo As String,
                                     fechaEnvase As Date,
                                     tarifaPVP As String,
                                     codArtComprobacion As String,
                                     variante As Integer,
                                     obs As String) As Integer

                    ' An empty testigo is asked for, allowing another line's testigo after
                    ' confirmation. Because testigo is ByRef, the caller gets back the value that
                    ' was entered.
                    If testigo = "" Then testigo = _core.Empresa.Produccion.Lotes.PreguntaTestigo(lineaProduccion, True)
                    Dim dr As DataRow = Nothing
                    Dim lote = _core.Empresa.Produccion.Lotes.DimeLoteTestigo(testigo, dr)
                    If lote = "" Then
                        _core.Utilidades.W_Ko("LOTE no encontrado para el testigo " & testigo, 0, False)
                        Return 0
                    End If

                    Dim artFinal As String = dr("CodArtFinal").ToString
                    ' The mismatch check runs first. The empty-article check below still matters
                    ' when codArtComprobacion is also empty, which passes this test.
                    If artFinal <> codArtComprobacion Then
                        _core.Utilidades.W_Ko("El testigo " & testigo & " es del artículo " & artFinal & " y estás haciendo el " & codArtComprobacion, 0, False)
                        Return 0
                    End If
                    If artFinal = "" Then
                        _core.Utilidades.W_Ko("No se ha definido artículo final en el lote " & lote, 0, False)
                        Return 0
                    End If

                    ' A variant of -1 means none was given, so the user picks one for the article
                    ' at the packing date.
                    If variante = -1 Then variante = _core.Empresa.ArtVariantes.WinPantallaSeleccionarVariante(artFinal, fechaEnvase)

                    Dim pvp As Decimal = CDec(_core.Empresa.Tarifas.DimePrecio(False, tarifaPVP, artFinal, 0, 0, "", Format(fechaEnvase, "d"), False, "", "", False, Nothing, 0))
                    If pvp = 0 Then
                        _core.Utilidades.W_Ko("PVP de " & artFinal & " = 0" & vbCrLf & "Tarifa " & tarifaPVP, 0, False)
                        Return 0
                    End If

                    ' The target file comes from the line's machine of type "Etiquetadora" and its
                    ' ArchivoDatos field. Without either one there is nowhere to write, so the
                    ' method stops before saving.
                    Dim msq As String = _core.Empresa.Produccion.Maquinas.DimeMaquina(lineaProduccion, "Etiquetadora", "", "")
                    If msq = "" Then
                        _core.Utilidades.W_Ko("No hay Etiquetadora definada en las máquinas de la línea " & lineaProduccion, 0, False)
                        Return 0
                    End If

                    Dim f As String = _core.Empresa.Produccion.Maquinas.ValorCampo_s(msq, "ArchivoDatos", False)
                    If f = "" Then
                        _core.Utilidades.W_Ko("No se ha definido el archivo en la máquina " & msq & " de la línea " & lineaProduccion, 0, False)
                        Return 0
                    End If
                    obs &= vbCrLf & "Articulo: " & artFinal
                    obs &= vbCrLf & "Variante: " & variante
                    obs &= vbCrLf & "Tarifa: " & tarifaPVP
                    obs &= vbCrLf & "PVP: " & pvp.ToString
                    obs &= vbCrLf & "Fecha envase: " & Format(fechaEnvase, "d")

                    Dim plnt As String = _core.ParametroConfiguracion("StrGA_Encolado")
                    If plnt = "" Then
                        _core.Utilidades.W_Ko("No se ha definido la plantilla del generador de archivos", 0, False)
                        Return 0
                    End If

                    ' The record is saved before the file is generated because the template is
                    ' filtered by the new IdEncolado. A later file failure therefore leaves the
                    ' row saved, with only its Observaciones updated.
                    Dim idEncolado As Integer = Me.GrabarNuevoEncolado("", "", dr, lineaProduccion, tarifaPVP, pvp, fechaEnvase, artFinal, variante, "")
                    If idEncolado = 0 Then
                        _core.Utilidades.W_Ko("Error grabando encolado", 0, False)
                        Return 0
                    End If
                    _core.Utilidades.W_Ok("Encolado grabado " & idEncolado, 0)

                    '---Genero el archivo ________________________________________________________________________
                    Dim archivoGenerado As String = ""
                    Dim busq As String = "LE.IdEncolado=" & idEncolado.ToString
                    Dim g As New StrGeneradorArchivos.ClGeneradorArchivos
                    If g.EjecutarPlantilla(_core.dbE, plnt, busq, False, "", "", "", archivoGenerado) Then
                        '---Hago el archivo
                        Dim fechaServ As Date = CDate(_core.dbE.DimeValorCampos("SELECT GETDATE()")(0))
                        obs &= vbCrLf & "Fecha equipo " & My.Computer.Name & ": " & Format(Now, "G")
                        obs &= vbCrLf & "Fecha servidor: " & Format(fechaServ, "G")

                        Dim dc As String = IO.File.ReadAllText(archivoGenerado, System.Text.Encoding.Default)
                        ' The PVP is written in whole cents, so 1.25 becomes "125". The date uses
                        ' ddMMyyyy and the line code goes in as given.
                        dc = dc.Replace("@[PVP]", Format(pvp * 100, "0"))
                        dc = dc.Replace("@[FECHA]", Format(fechaEnvase, "ddMMyyyy"))
                        dc = dc.Replace("@[LINEA]", lineaProduccion)
                        Archivo.GrabarTexto(f, dc, False, System.Text.Encoding.Default)
                        _core.Utilidades.W_Ok("Archivo de encolado correcto", 0)
                        obs &= vbCrLf & plnt & ": " & f
                        obs &= "OK"
                    Else
                        _core.Utilidades.W_Ko("Error generando el archivo de encolado. Plantilla:" & plnt, 0, False)
                        obs &= "ERROR GENERANDO PLANTILLA " & plnt
                        ' On failure the row keeps no FechaEnvio; only the observations record the
                        ' template error.
                        Me.Actualizar(idEncolado, {"Observaciones"}, {obs}, Nothing, "", False, False, True)
                        Return 0
                    End If

                    ' FechaEnvio is only set on this success path, together with the full
                    ' observation log.
                    Me.Actualizar(idEncolado, {"FechaEnvio", "Observaciones"}, {"GETDATE()", obs}, Nothing, "", False, False, True)

                    Return idEncolado

                End Function

                ''' <summary>
                ''' Loads the lot row by id and delegates to the DataRow overload.
                ''' </summary>
                Private Function GrabarNuevoEncolado(encolado As String,
                                                     nombre As String,
                                                     idLote As Integer,
                                                     lineaProdFinal As String,
                                                     tarifa As String,
                                                     pvp As Decimal,
                                                     fechaEnvasado As Date,
                                                     codArticulo As String,
                                                     idVariante As Integer,
                                                     obs As String) As Integer

                    Dim drLote = _core.Empresa.Produccion.Lotes.DataRow(idLote)
                    Return GrabarNuevoEncolado(encolado, nombre, drLote, lineaProdFinal, tarifa, pvp, fechaEnvasado, codArticulo, idVariante, obs)

                End Function

                ''' <summary>
                ''' Saves one encolado row and returns its id, or 0 if Nuevo returns Nothing. A
                ''' blank code is generated per line, and a blank name defaults to "lot // testigo
                ''' // tariff". Printing afterwards is optional, and a print failure does not undo
                ''' the saved row.
                ''' </summary>
                Private Function GrabarNuevoEncolado(encolado As String,
                                                     nombre As String,
                                                     drLote As DataRow,
                                                     lineaProdFinal As String,
                                                     tarifa As String,
                                                     pvp As Decimal,
                                                     fechaEnvasado As Date,
                                                     codArticulo As String,
                                                     idVariante As Integer,
                                                     obs As String) As Integer

                    '---datos del encolado
                    Dim c As Integer = 9
                    Dim campos(c) As String
                    Dim valores(c) As Object

                    Dim lote As String = drLote("Lote").ToString
                    Dim testigo As String = drLote("Testigo").ToString
                    ' IdLote comes from the lot row, so both overloads store the id of the row
                    ' that was actually read.
                    Dim idLote As Integer = _DB.A_Integer(drLote("IdLote"))

                    '---Busca el último encolado
                    If encolado = "" Then
                        ' The code is the line code plus a counter. The highest code starting with
                        ' the line is incremented with STR_IncrementaCodigo, and the first one for
                        ' line "LIN03" is "LIN030000001".
                        Dim sq As String = "SELECT Encolado FROM " & Tabla & " WHERE Encolado Like " & (lineaProdFinal & "%").SQL_EntreComillas("'") & " ORDER BY Encolado DESC"
                        encolado = _DB.DimeValorCampo(sq)
                        If encolado <> "" Then
                            encolado = encolado.STR_IncrementaCodigo
                        Else
                            If encolado = "" Then
                                encolado = lineaProdFinal & "0000001"
                            End If
                        End If
                    End If

                    If nombre = "" Then nombre = lote & " // " & testigo & " // " & tarifa

                    campos(0) = "Encolado" : valores(0) = encolado
                    campos(1) = "Nombre" : valores(1) = nombre
                    campos(2) = "LineaProdFinal" : valores(2) = lineaProdFinal
                    campos(3) = "Tarifa" : valores(3) = tarifa
                    campos(4) = "PVP" : valores(4) = pvp
                    campos(5) = "FechaEnvasado" : valores(5) = fechaEnvasado
                    campos(6) = "IdLote" : valores(6) = idLote
                    campos(7) = "CodArticulo" : valores(7) = codArticulo
                    campos(8) = "IdVariante" : valores(8) = idVariante
                    campos(9) = "Observaciones" : valores(9) = obs


                    Dim idEncolado = Me.Nuevo(campos, valores, Nothing)
                    If idEncolado Is Nothing Then Return 0

                    ' A non-empty FmtNuevoEncolado parameter turns on printing for each new
                    ' encolado. A value starting with ">" is not a format but the argument for
                    ' SeleccionaInformeDX, whose result replaces the print configuration.
                    Dim fmtNuevoPalet As String = _core.ParametroConfiguracion("FmtNuevoEncolado")
                    If fmtNuevoPalet <> "" Then
                        Dim cImpresion As New ControlImpresion.ConfiguracionImpresion

                        cImpresion.Formato = fmtNuevoPalet
                        If cImpresion.Formato = "" Then
                            cImpresion.Formato = InputBox("Código de formato:")
                        ElseIf cImpresion.Formato.Substring(0, 1) = ">" Then
                            cImpresion = _core._Utilidades.Informes.SeleccionaInformeDX(cImpresion.Formato.Substring(1))
                        End If

                        If cImpresion.Formato <> "" Then
                            ' The report is filtered to the new row through the LE alias. A True
                            ' result from ImprimirInformeDX is reported to the user as printing
                            ' errors.
                            If _core.Herramientas.StrInformes.ImprimirInformeDX(cImpresion, "LE.IdEncolado=" & idEncolado.ToString, #1/1/1900#, False, Nothing, Nothing) Then
                                MsgBox("Hubo errores imprimiendo el encolado")
                            End If
                        End If

                    End If

                    Return CInt(idEncolado)

                End Function

            End Class

            Partial Public Class __CriteriosCambioLote
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Kept from the constructor for access to the shared core objects.
                ''' </summary>
                Private _core As __Core

                Sub New(core_ As __Core)
                    ' Binds this master to the LotesCriterios table with the field set built by
                    ' Crear_DD, on the company database.
                    MyBase.New(core_.Conexion, "LotesCriterios", __Maestro.Crear_DD("P_LotesCriterios", "LC", "IdCriterio", "Criterio", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), "Criterios de cambio de lote", 300, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                    _core = core_
                End Sub

                '------PANTALLA DE USUARIO__________________________________________________________________________________________________________________________________________
                Overrides Function WinPantallaMaestro(Optional formPadre As Form = Nothing, Optional filtro As String = "") As Form

                    ' As with the lots screen, the Test button and its handler are attached only
                    ' to a newly created form so that repeat openings do not stack them.
                    Dim f As FMaestro = WinForm_Maestro(formPadre, filtro, False)

                    If f.FormularioRecienCreado Then
                        Dim bbi As New DevExpress.XtraBars.BarButtonItem
                        bbi.Caption = "Test"
                        AddHandler bbi.ItemClick, AddressOf BBI_Test_ItemClick
                        f.Z_BarManager.Bars(0).AddItem(bbi)

                    End If

                    f.Mostrar()
                    Return f

                End Function

            End Class

        End Class

    End Class

End Class
