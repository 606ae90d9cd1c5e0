' Validates and changes production elements and pallets: it checks that an input's article and
' brand fit a finished article before it enters transformation, looks up existence and locks,
' assigns elements to pallets, changes state, and moves elements or whole pallets between
' locations. All methods share the core object, the database handle and the element table Tabla,
' and most of them report problems through W_Ko messages and return False rather than throw.
' Moving a location runs in a fixed order: resolve a short or container id, check locks and
' destination, fire the before event, record each movement in TB_ALMACEN_MOV, update the location,
' fire after events and call EnviarDestino. When that update touches no row in Tabla, the same
' change is tried on the finished-product table.
Imports SW.Util
Imports SL.Datos
Imports SL.Objetos
Imports SL.Databases

Imports NorsaNia
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __ProduccionElementos
            Inherits __Maestro

            ''' <summary>
            ''' Comprueba marca y codArticulo al entrar en transformacion
            ''' </summary>
            Public Function EntradaTransformacionComprobarArticuloMarca(ByVal Id As String, ByVal codArticuloPT As String) As Boolean
                ' An empty finished article means there is nothing to check, so the method returns
                ' True at once; otherwise the article's MP_CodArticulo and MP_Marca fields give
                ' the allowed input articles and brands.
                If Not codArticuloPT = "" Then
                    ' ValorCampos gives Nothing when the finished article is not found, and then
                    ' the whole check fails with False.
                    Dim t() = _core.Empresa.Articulos.ValorCampos(codArticuloPT, "MP_CodArticulo,MP_Marca")
                    If Not t Is Nothing Then

                        ' The input article is read from the element itself by its Id, so the
                        ' comparison uses what was actually produced rather than a value from the
                        ' caller.
                        Dim codArticuloOrigenEntrada As String = DimeCodArticulo(Id)
                        Dim listaMp_CodArticulo As String = t(0).ToString
                        Dim listaMP_Marca As String = t(1).ToString

                        Dim encontradoCodArticulo As Boolean = False
                        If Not listaMp_CodArticulo = "" Then
                            ' Despite its name, this flag becomes True as soon as one non-empty
                            ' entry exists; if the list holds only separators, such as ";;", no
                            ' article restriction applies.
                            Dim siUnoVacioNoComprobar As Boolean = False
                            ' Entries are separated by ";" and compared trimmed and
                            ' case-insensitively, using the part VCad returns for the "[" marker.
                            Dim v() = listaMp_CodArticulo.Split(";")
                            For Each art In v
                                If Not art = "" Then
                                    siUnoVacioNoComprobar = True
                                    Dim art_ = VCad(art, "[")
                                    If art_.Trim.ToUpper = codArticuloOrigenEntrada.Trim.ToUpper Then
                                        If art <> "" Then
                                            ' For the matching entry the brand list is replaced by
                                            ' that entry, trimmed and with a single trailing "]"
                                            ' removed, so the brand check below works on this
                                            ' entry instead of on the MP_Marca field.
                                            listaMP_Marca = art.Trim
                                            If listaMP_Marca <> "" Then
                                                If listaMP_Marca.Substring(listaMP_Marca.Length - 1) = "]" Then
                                                    listaMP_Marca = listaMP_Marca.Substring(0, listaMP_Marca.Length - 1)
                                                End If
                                            End If
                                        End If
                                        encontradoCodArticulo = True
                                        Exit For
                                    End If
                                End If
                            Next
                            ' The check fails only when at least one real entry existed and none
                            ' matched; the message lists all allowed values, and the rejection is
                            ' logged under "ET" with the user code.
                            If siUnoVacioNoComprobar Then
                                If Not encontradoCodArticulo Then
                                    _core.Utilidades.W_Ko("El artículo " & codArticuloOrigenEntrada & _core.Empresa.Articulos.DimeNombre(codArticuloOrigenEntrada) & " no es válido." & vbCrLf & "Los valores posibles son:" & vbCrLf & listaMp_CodArticulo)
                                    _core.Conexion.Log.Registrar("ET", Id, "CheckCodArticulo", _core.Identificacion.Usuario.Codigo, codArticuloOrigenEntrada & " incorrecto: " & listaMp_CodArticulo)
                                    Return False
                                End If
                            Else
                                encontradoCodArticulo = True
                            End If
                        Else
                            ' With no article list at all, any input article is accepted and the
                            ' brand check still runs.
                            encontradoCodArticulo = True
                        End If
                        If encontradoCodArticulo Then
                            ' The brand check runs only when a brand list exists and the element
                            ' has a MARCA value; an element without a brand passes.
                            If Not listaMP_Marca = "" Then
                                Dim estaMarca As Boolean = False
                                Dim m As String = ValorCampo_s(Id, "MARCA")
                                If Not m = "" Then
                                    Dim w() = listaMP_Marca.Split(";")
                                    ' As with articles, a list made only of empty entries imposes
                                    ' no brand restriction.
                                    Dim algunaNoVacia As Boolean = False
                                    For Each marca In w
                                        If Not marca = "" Then
                                            algunaNoVacia = True
                                            If marca.Trim.ToUpper = m.Trim.ToUpper Then
                                                estaMarca = True
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    If algunaNoVacia Then
                                        ' A brand mismatch warns and logs but does not change the
                                        ' result, which still depends only on the article check.
                                        If Not estaMarca Then
                                            _core.Utilidades.W_Ko("La marca " & m & " no es válida." & vbCrLf & "Las marcas posibles son:" & vbCrLf & listaMP_Marca)
                                            _core.Conexion.Log.Registrar("ET", Id, "CheckMarca", _core.Identificacion.Usuario.Codigo, m & " incorrecta: " & listaMP_Marca)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        Return encontradoCodArticulo
                    Else
                        Return False
                    End If
                Else
                    Return True
                End If
            End Function

            ''' <summary>
            ''' Indica si existe (en función de la tabla (TB_PRODUCCION_ELEMENTOS o Stocks)) y devuelve cod articulo y destino
            ''' </summary>
            ''' <param name="id">Id del palet (o cod corto si se pasan 4 caracteres)</param>
            ''' <param name="respCodArticulo">Devuelve el código del Artículo</param>
            ''' <param name="tablaAlternativa">Para los casos de Stocks, etc..</param>
            Public Overloads Function Existe(ByVal id As String,
                                             Optional ByVal tablaAlternativa As String = "",
                                             Optional ByRef respCodArticulo As String = "",
                                             Optional ByRef respDestino As String = "",
                                             Optional ByRef bloqueado As Boolean = False,
                                             Optional ByVal pantallaBloquear As Boolean = True) As Boolean
                ' Looks the id up in Tabla or in the given table, fills the article and
                ' destination out-parameters and reports locks; the result is True only when a row
                ' with a non-empty article code is found and is not refused as locked.
                Dim dbE = _core.dbE
                Try
                    If tablaAlternativa = "" Then
                        tablaAlternativa = Tabla
                    End If
                    Dim campos As String = "COD_ARTICULO,FechaBloqueo,UsuBloqueo,Destino"
                    ' The finished-product table has no lock or destination columns, so constants
                    ' take their places to keep the four-column layout that the indexes below
                    ' read.
                    If tablaAlternativa = _core.Empresa.TablaPT Then
                        campos = "COD_ARTICULO,GETDATE()+1000,'',''"
                    End If
                    Dim sql As String = "SELECT " & campos & " FROM " & tablaAlternativa & " WHERE"
                    ' A 4-character id is a short code and matches COD_CORTO; any other length
                    ' matches ID.
                    If id.Length = 4 Then
                        sql &= " COD_CORTO="
                    Else
                        sql &= " ID="
                    End If
                    sql &= dbE.SQL.PonComillas(id)
                    ' Columns come back in the order of campos: 0 article, 1 lock date, 2 lock
                    ' user, 3 destination.
                    Dim l() = dbE.DimeValorCampos(sql)
                    If Not l Is Nothing Then
                        respCodArticulo = l(0).ToString
                        respDestino = l(3).ToString
                        ' Any date in the lock column marks the row as locked; for the
                        ' finished-product table the computed GETDATE()+1000 is itself a date, so
                        ' IsDate treats those rows as locked too.
                        If IsDate(l(1)) Then
                            bloqueado = True
                            ' With pantallaBloquear False the lock is only reported through the
                            ' bloqueado out-parameter, and the method still returns True when the
                            ' article is present.
                            If pantallaBloquear Then
                                _core.Utilidades.W_Ko("El ID " & id & " esta bloqueado" & vbCrLf & _
                                            "·Usuario:" & l(2).ToString & vbCrLf & _
                                            "·Fecha de bloqueo: " & Format(l(1), "G"),
                                            , False)
                                Return False
                            End If
                        End If
                    End If
                    ' When no row is found, respCodArticulo keeps the caller's value, so the
                    ' result then depends on what was passed in; with the default empty string it
                    ' is False.
                    If respCodArticulo = "" Then
                        Return False
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Writes only the MARCA column; any error text from Actualizar is discarded, and only
            ''' the Boolean reaches the caller.
            ''' </summary>
            Public Function ActualizarMarca(ByVal Id As String, ByVal Marca As String) As Boolean
                Dim RespError As String = ""
                Return Actualizar(Id, {"MARCA"}, {Marca}, , RespError)
            End Function

            ''' <summary>
            ''' Asigna un array de ids a un SSCC(palet)
            ''' </summary>
            ''' <param name="sscc">Palet de destino</param>
            Public Function AsignarPalet(ByVal ids As ArrayList, ByVal sscc As String, ByVal tipoPalet As String, ByVal numPalets As Integer, ByVal taraPalet As Decimal) As Boolean
                ' Assigns every listed element to one pallet inside a single transaction, so a
                ' failure on any element rolls back the ones already assigned.
                Dim dbE = _core.dbE
                Try

                    ' "B", "R" and "C" start, roll back and commit the transaction on the shared
                    ' connection.
                    dbE.Transaccion("B")

                    Dim CodPaletCabecera As String = ""

                    ' Asigna el palet a cada caja
                    For Each id As String In ids
                        If Not id = "" Then
                            ' The first non-empty id becomes the element that carries the
                            ' pallet-level data set below; empty entries are skipped without
                            ' failing.
                            If CodPaletCabecera = "" Then
                                CodPaletCabecera = id
                            End If
                            ' The per-element overload gets an empty pallet article, so each
                            ' element looks up its own when PL_AsignaCodArticAgr is on.
                            If Not _core.Empresa.ProduccionElementos.AsignarPalet(id, sscc, "") Then
                                dbE.Transaccion("R")
                                Return False
                            End If
                        End If
                    Next

                    ' Because the commit comes before the type and count are set, those two
                    ' updates run outside the transaction and cannot undo the assignment.
                    dbE.Transaccion("C")

                    ' Establece el tipo de palet
                    If (numPalets > 0) AndAlso Not CodPaletCabecera = "" Then
                        _core.Empresa.ProduccionElementos.Actualizar(CodPaletCabecera, {"TipoPalet"}, {tipoPalet})
                        _core.Empresa.ProduccionElementos.CambiarNumeroPalets(CodPaletCabecera, numPalets, "", taraPalet)
                    End If

                    Return True

                Catch ex As Exception
                    dbE.Transaccion("R")
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Asigna el palet al Id pasado si está en el Almacen
            ''' </summary>
            ''' <param name="codArticuloPalet">El codigo del articulo del palet, se utiliza para sumar las bobinas</param>
            Public Function AsignarPalet(ByVal id As String, ByVal sscc As String, Optional ByRef codArticuloPalet As String = "", Optional ByVal paletFila As Integer = 0, Optional ByVal paletColumna As String = "", Optional ByVal noComprobarSiYaEstabaAsignado As Boolean = False) As Boolean

                ' Writes COD_PALET for one element, and optionally the pallet article, row and
                ' column, but only when the element's destination is exactly "Almacen"; an empty
                ' sscc removes the element from its pallet.
                Dim errDestino As String = ""
                ' Unassigning forces row 0 and column "", which below makes both fields be written
                ' so that old positions are cleared.
                If sscc = "" Then
                    paletFila = 0
                    paletColumna = ""
                Else
                    If Not noComprobarSiYaEstabaAsignado Then
                        ' When ComprPaletAsignado is on, an element already on this same pallet
                        ' returns True without writing, and one on a different pallet is refused;
                        ' noComprobarSiYaEstabaAsignado skips this check.
                        If CBool(_core.ParametroConfiguracion("ComprPaletAsignado").A_Integer) Then
                            Dim v = ValorCampo_s(id, "COD_PALET")
                            If Not v = "" Then
                                If v = sscc Then
                                    Return True
                                Else
                                    _core.Utilidades.W_Ko("El ID " & id & " ya está asignado a otro palet: " & v)
                                    Return False
                                End If
                            End If
                        End If
                    End If
                End If

                errDestino = ValorCampo_s(id, "Destino")
                ' This comparison is exact and case-sensitive, unlike the upper-cased destination
                ' checks in CambiarUbicacion.
                If errDestino = "Almacen" Then
                    Dim c() = New String() {"COD_PALET"}
                    Dim v() = New Object() {sscc}
                    Dim codArticulo As String
                    ' The pallet article is looked up from the element's article record only when
                    ' the caller gave none and PL_AsignaCodArticAgr is on; because the parameter
                    ' is ByRef, the looked-up value also goes back to the caller.
                    If codArticuloPalet = "" Then
                        If _core.ParametroConfiguracion("PL_AsignaCodArticAgr").A_Boolean Then
                            codArticulo = _core.Empresa.ProduccionElementos.DimeCodArticulo(id, Tabla)
                            codArticuloPalet = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "CodArticuloPalet")
                        End If
                    End If
                    ' CodArticuloPalet goes into the update in every case, even when empty, so an
                    ' element moved to another pallet does not keep its previous value.
                    _DB.CV_Incrementar(c, v, "CodArticuloPalet", codArticuloPalet)
                    ' Row and column are written only when given, or when unassigning, so
                    ' assigning with the defaults keeps the element's existing position; for
                    ' example, paletFila 0 with a non-empty sscc leaves PALET_FILA untouched.
                    If paletFila <> 0 Or sscc = "" Then
                        _DB.CV_Incrementar(c, v, "PALET_FILA", paletFila)
                    End If
                    If paletColumna <> "" Or sscc = "" Then
                        _DB.CV_Incrementar(c, v, "PALET_COL", paletColumna)
                    End If
                    Return Actualizar(id, c, v)
                Else
                    _core.Utilidades.W_Ko("El ID " & id & " no se puede asignar al palet." & vbCrLf & _
                                      "No está en el Almacén." & vbCrLf & _
                                      "Destino actual: " & errDestino)
                    Return False
                End If
            End Function

            Public Function CambiarEstado(ByVal Id As String, ByVal Estado_CFD As String, Optional ByVal tabla_ As String = "") As Boolean
                Try
                    If tabla_ = "" Then
                        tabla_ = Tabla
                    End If

                    ' An element already in the requested state returns True without updating and
                    ' without recalculating its expiry date.
                    If ValorCampo_s(Id, "ESTADO") = Estado_CFD Then
                        ' Ya está en ese estado
                        Return True
                    End If

                    ' A table other than Tabla only raises a message box; the update and the
                    ' expiry recalculation still run on Tabla.
                    If Not tabla_ = Tabla Then
                        MsgBox("No disponible tabla:" & tabla_)
                    End If
                    Dim RespError As String = ""
                    ' After a successful update the result is that of CalcularFechaCaducidad, so
                    ' the state change counts as done only when the expiry date is recalculated as
                    ' well.
                    If Actualizar(Id, {"ESTADO"}, {Estado_CFD}, , RespError) Then
                        Return CalcularFechaCaducidad(Id, Tabla)
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Cambia la ubicación de un elemento/palet
            ''' </summary>
            ''' <param name="Id">id del elemento o palet</param>
            ''' <param name="UbicacionDestino">El valor de cod_ubicaion destino</param>
            Public Function CambiarUbicacion(ByVal Id As String, ByVal UbicacionDestino As String, Optional ByVal OmitirEventos As Boolean = False, Optional ByRef respError As String = "", Optional ByVal fechaForzada As String = "", Optional ByVal codPedidoDepo As String = "") As Boolean

                Try
                    ' respError is cleared first, so callers read a message only for a failure in
                    ' this call.
                    respError = ""

                    Dim esPalet As Boolean
                    Dim tipo As String = "Elem"

                    ' A short code can match several rows, and they are read newest FECHA_PROD
                    ' first. One row gives its ID; with more rows, the newest row's pallet is
                    ' moved when it has one, and otherwise that row's ID. An empty result makes
                    ' the read of the first row throw, which the catch turns into False.
                    If Id.Length = 4 Then
                        ' Si el Id tiene 4 caracteres es un Id_corto
                        ' Busca el último registro con ese id
                        Dim sqlIdCorto As String = "SELECT ID,CODCAJA,COD_PALET" & " FROM " & Tabla & " WHERE COD_CORTO=" & _DB.SQL.PonComillas(Id)
                        sqlIdCorto &= " ORDER BY FECHA_PROD DESC"
                        Dim dt As DataTable = _DB.DataTable(sqlIdCorto)
                        If Not dt Is Nothing Then
                            If dt.Rows.Count = 1 Then
                                Id = dt.Rows(0).Item(0).ToString
                            Else
                                Dim codPalet As String = dt.Rows(0).Item(2).ToString
                                If Not codPalet = "" Then
                                    Id = codPalet
                                Else
                                    Id = dt.Rows(0).Item(0).ToString
                                End If
                            End If
                        End If
                    End If

                    ' Ids longer than 15 characters are treated as pallets, which decides the lock
                    ' checks, the SQL conditions, the event type "Palet" and the per-element
                    ' movement records.
                    If Id.Length > 15 Then
                        esPalet = True
                        tipo = "Palet"
                    End If

                    ' When BloqueadoCambioUbica is on, lock checks are skipped altogether;
                    ' otherwise pallets are checked through the pallet locks, and elements by
                    ' their own lock and by their lot's lock.
                    If _core.ParametroConfiguracion("BloqueadoCambioUbica").A_Boolean Then
                        'Siempre está desbloqueado
                    Else
                        If esPalet Then
                            If _core.Empresa.ProduccionAgrupaciones.EstaBloqueado(_core.dbE, Id) Then
                                respError = Id & " palet bloqueado"
                                Return False
                            End If
                        Else
                            If _core.Empresa.ProduccionElementos.EstaBloqueado(Id) Then
                                respError = Id & " está bloqueado"
                                Return False
                            End If

                            If _core.Empresa.ProduccionElementos.EstaLoteBloqueado(Id) Then
                                respError = Id & " El LOTE está bloqueado"
                                Return False
                            End If
                        End If
                    End If

                    ' This runs after the lock checks, so a container id is checked for locks
                    ' under its container value and only then replaced by the element id.
                    Id = ComprobarIdContainer(Id)

                    Dim Destino As String = ""

                    Dim comprobacionesId As String
                    If esPalet Then
                        ' A 20-character pallet id starting with "00" has the prefix dropped; for
                        ' example, "00" followed by 18 digits becomes those 18 digits, the form
                        ' matched against COD_PALET.
                        If Id.Length = 20 And Id.Substring(0, 2) = "00" Then
                            Id = Id.Substring(2)
                        End If
                        ' A pallet move affects every row whose COD_PALET or CODCAJA equals the
                        ' id.
                        comprobacionesId = " WHERE (COD_PALET=" & _DB.SQL.PonComillas(Id) & " OR CODCAJA=" & _DB.SQL.PonComillas(Id) & ")"
                    Else
                        ' The destination is upper-cased and trimmed, so "almacen " also passes;
                        ' only ALMACEN continues, and the other branches each give a specific
                        ' reason for refusing.
                        Destino = ValorCampo_s(Id, "Destino").ToUpper.Trim
                        If Destino = "Expedicion".ToUpper Then
                            _core.Utilidades.W_Ko("El id " & Id & " está vendido" & vbCrLf & "CodPedido:" & ValorCampo_s(Id, "DestinoDetalle"))
                            respError = Id & " está vendido"
                            Return False
                        ElseIf Destino = "Transformacion".ToUpper Then
                            _core.Utilidades.W_Ko("El id " & Id & " está transformado" & vbCrLf & "Lote:" & ValorCampo_s(Id, "Lote"))
                            respError = Id & " está transformado (materia prima de producción)"
                            Return False
                        ElseIf Destino = "Almacen".ToUpper Then
                            'Ni sirve ni pondremos ese
                        ElseIf Not _core.Empresa.ProduccionElementos.Existe(Id) Then
                            _core.Utilidades.W_Ko("Id NO ENCONTRADO: " & Id)
                            respError = Id & " NO ENCONTRADO"
                            Return False
                        Else
                            _core.Utilidades.W_Ko("Destino incorrecto: " & Id & " " & Destino)
                            respError = "Destino incorrecto: " & Id & " " & Destino
                            Return False
                        End If
                        comprobacionesId = " WHERE ID=" & _DB.SQL.PonComillas(Id)
                    End If

                    'Ejecutamos el evento (si no se omite)
                    If Not OmitirEventos Then
                        ' The before event gets only the first matching row, even for a pallet
                        ' with many elements.
                        If _core.Conexion.Eventos_P.ExistenEventos(tipo, "UbicaAntes") Then
                            Dim dt As DataTable = _DB.DataTable("SELECT * FROM " & Tabla & comprobacionesId)
                            If Not dt Is Nothing Then
                                Dim dr As DataRow = dt.Rows(0)
                                _core.Conexion.Eventos_P.EjecutarEvento(tipo, "UbicaAntes", dr)
                            End If
                        End If
                    End If

                    Dim sql As String = "UPDATE " & Tabla & " SET"
                    sql &= " COD_UBICACION=" & _DB.SQL.PonComillas(UbicacionDestino)
                    ' A valid fechaForzada sets FECHA_UBICA to that date; otherwise the database
                    ' server's current time is used.
                    If IsDate(fechaForzada) Then
                        sql &= ",FECHA_UBICA=" & _DB.SQL.A_Fecha(CDate(fechaForzada))
                    Else
                        sql &= ",FECHA_UBICA=GETDATE()"
                    End If
                    ' DestinoDetalle mirrors the new location only for elements in the warehouse;
                    ' Destino stays empty for pallets, so pallets never set it here.
                    If Destino = "Almacen".ToUpper Then
                        sql &= ",DestinoDetalle=" & _DB.SQL.PonComillas(UbicacionDestino)
                    End If
                    sql &= comprobacionesId
                    ' With a forced date, rows already located at or after that moment are left
                    ' alone, so a back-dated move cannot overwrite a newer location; a forced date
                    ' earlier than a row's FECHA_UBICA leaves that row unchanged.
                    If Not fechaForzada = "" Then
                        sql &= " AND (FECHA_UBICA IS NULL OR FECHA_UBICA<" & _DB.SQL.A_Fecha(CDate(fechaForzada)) & ")"
                    End If
                    ' Movements are recorded before the update runs, so TB_ALMACEN_MOV can gain
                    ' rows even when the update then changes nothing; an id missing from Tabla
                    ' fails here, before the finished-product branch is reached.
                    If Not _core.Empresa.ProduccionElementos.RegistrarCambioUbicacion(Id, UbicacionDestino, fechaForzada, codPedidoDepo) Then
                        DarMensaje("NO ENCONTRADO")
                        Return False
                    End If
                    ' A non-zero count of changed rows means the move happened in Tabla; the
                    ' finished-product branch below runs only when the count is zero.
                    If _DB.EjecutarSql(sql) <> 0 Then

                        If Not OmitirEventos Then
                            If _core.Conexion.Eventos_P.ExistenEventos(tipo, "UbicaDespues") Then
                                Dim dt As DataTable = _DB.DataTable("SELECT * FROM " & Tabla & comprobacionesId)
                                If Not dt Is Nothing Then
                                    ' EventoUbicaSoloUnReg limits the after event to the first
                                    ' row; otherwise it runs once for each moved row, for example
                                    ' three times for a pallet of three elements.
                                    If _core.ParametroConfiguracion("EventoUbicaSoloUnReg").A_Boolean Then
                                        Dim dr As DataRow = dt.Rows(0)
                                        _core.Conexion.Eventos_P.EjecutarEvento(tipo, "UbicaDespues", dr)
                                    Else
                                        For Each dr As DataRow In dt.Rows
                                            _core.Conexion.Eventos_P.EjecutarEvento(tipo, "UbicaDespues", dr)
                                        Next

                                    End If

                                End If
                            End If
                        End If

                        ' A failure in EnviarDestino only shows a message; the move is already
                        ' saved and the method still returns True.
                        If Not EnviarDestino(UbicacionDestino) Then
                            MsgBox("Error enviando a destino")
                        End If

                        Return True
                    End If

                    ' This branch always uses the current local time and sets DestinoDetalle,
                    ' without applying fechaForzada or its date guard.
                    sql = "UPDATE " & _core.Empresa.TablaPT & " SET"
                    sql &= " COD_UBICACION=" & _DB.SQL.PonComillas(UbicacionDestino)
                    sql &= ",DestinoDetalle=" & _DB.SQL.PonComillas(UbicacionDestino)
                    sql &= ",FECHA_UBICA=" & _DB.SQL.A_Fecha(Now)
                    If Not esPalet Then
                        comprobacionesId = " WHERE ID=" & _DB.SQL.PonComillas(Id)
                    Else
                        ' In the finished-product table a pallet is matched on COD_PALET or
                        ' COD_CAJA.
                        comprobacionesId = " WHERE (COD_PALET=" & _DB.SQL.PonComillas(Id) & " OR COD_CAJA=" & _DB.SQL.PonComillas(Id) & ")"
                    End If
                    sql &= comprobacionesId
                    If _DB.EjecutarSql(sql) <> 0 Then
                        If Not EnviarDestino(UbicacionDestino) Then
                            MsgBox("Error enviando a destino")
                        End If
                        Return True
                    End If

                    Return False

                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Comprueba si el id pasado es un Id_Container
            ''' </summary>
            ''' <returns>
            ''' Si el param _UsarIdContainer es True
            ''' y Id es numérico, de tamaño _LongIdContainer
            ''' y existe en la tabla de máquina el id_container
            ''' En ese caso se devuelve el id real
            ''' En los demás casos Id
            ''' </returns>
            Public Function ComprobarIdContainer(ByVal Id As String) As String
                Try
                    ' A 13-character id is returned unchanged before any parameter is read.
                    If Id.Length = 13 Then
                        Return Id
                    End If
                    Dim usaIdContainer As Boolean = _core.ParametroConfiguracion("UsarIdContainer").A_Boolean
                    If usaIdContainer Then
                        Dim lonCont As Integer = _core.ParametroConfiguracion("LongIdContainer").A_Integer
                        ' Only numeric ids of exactly LongIdContainer characters are looked up;
                        ' the numeric check comes before the id is placed in the SQL without
                        ' quotes.
                        If IsNumeric(Id) AndAlso Id.Length = lonCont Then
                            Dim sql As String = "SELECT ID FROM " & Tabla & " WHERE IDCONTAINER=" & Id
                            ' Several elements can share a container id, and the one with the
                            ' newest FECHA_PROD is taken.
                            sql &= " ORDER BY FECHA_PROD DESC"
                            Dim r() = _DB.DimeValorCampos(sql)
                            ' When there is no match the id is kept as given, so callers can pass
                            ' ids of either kind.
                            If r Is Nothing Then
                                Return Id
                            Else
                                Return r(0).ToString
                            End If
                        Else
                            Return Id
                        End If
                    Else
                        Return Id
                    End If
                Catch ex As Exception
                    ' Any error also returns the id unchanged, so callers continue with the
                    ' original value.
                    SW.Util.MostrarError(ex)
                    Return Id
                End Try
            End Function

            ''' <summary>
            ''' Writes one TB_ALMACEN_MOV row per moved element and returns whether anything was
            ''' recorded; pallets are expanded into their elements by recursion.
            ''' </summary>
            Private Function RegistrarCambioUbicacion(ByVal IdElemento As String, ByVal UbicacionDestino As String, Optional ByVal fechaForzada As String = "", Optional ByVal CodPedidoDepo As String = "") As Boolean
                If IdElemento = "" Then
                    Return False
                ElseIf IdElemento.Length > 15 Then
                    ' Elements come from the pallet grouping for Tabla, and the first column of
                    ' each row is taken as the element id.
                    Dim dt = _core.Empresa.ProduccionAgrupaciones.DimeElementos(IdElemento, , _core.Empresa.ProduccionElementos.Tabla)
                    If Not dt Is Nothing Then
                        Dim Realizado, NoRealizado As Integer
                        For Each dr As DataRow In dt.Rows
                            If RegistrarCambioUbicacion(dr.Item(0).ToString, UbicacionDestino, fechaForzada, CodPedidoDepo) Then
                                Realizado += 1
                            Else
                                NoRealizado += 1
                            End If
                        Next
                        If Realizado > 0 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    'Introduce el movimiento en TB_ALMACEN_MOV
                    'Si no lo encuentra no continua
                    Dim sql As String = "SELECT COD_ARTICULO,NUM_BULTOS,PESO_BRUTO-TARA NETO,TARA,COD_UBICACION"
                    ' The net weight is computed in SQL as PESO_BRUTO minus TARA, and the current
                    ' COD_UBICACION becomes the movement's origin, which is why this must run
                    ' before the location update in CambiarUbicacion.
                    sql &= " FROM " & Tabla
                    sql &= " WHERE ID=" & _core.dbE.SQL.PonComillas(IdElemento)
                    Dim dr As DataRow = _core.dbE.DimeDataRow(sql)
                    If Not dr Is Nothing Then
                        Dim codArticulo As String = dr.Item(0).ToString
                        Dim Uds As Double = A_Double_O(dr.Item(1))
                        Dim PesoNeto As Double = A_Double_O(dr.Item(2))
                        Dim Tara As Double = A_Double_O(dr.Item(3))
                        Dim Origen As String = dr.Item(4).ToString

                        ' Column names and values are matched by position, so v must keep eleven
                        ' slots, 0 to 10, in the same order as c.
                        Dim c() = {"Elemento", "Origen", "Destino", "Fecha", "Usuario", "Puesto", "CodArticulo", "Uds", "PesoNeto", "Tara", "CodPedidoDepo"}
                        Dim v(10) As Object
                        v(0) = IdElemento
                        v(1) = Origen
                        v(2) = UbicacionDestino
                        ' The movement date follows the same forced-date rule as the location
                        ' update and falls back to the local clock.
                        If IsDate(fechaForzada) Then
                            v(3) = CDate(fechaForzada)
                        Else
                            v(3) = Now
                        End If
                        v(4) = _core.Identificacion.Usuario.Codigo
                        v(5) = _core.Puesto
                        v(6) = codArticulo
                        v(7) = Uds
                        v(8) = PesoNeto
                        v(9) = Tara
                        v(10) = CodPedidoDepo
                        ' Any non-zero result from NuevoRegistro counts as success.
                        If _core.dbE.NuevoRegistro("TB_ALMACEN_MOV", c, v) <> 0 Then
                            Return True
                        End If
                        Return False
                    Else
                        ' A missing element shows a message for each miss, so a pallet with
                        ' several unknown elements shows several messages.
                        DarMensaje(IdElemento & " no encontrado")
                        Return False
                    End If
                End If
            End Function

        End Class

    End Class

End Class
