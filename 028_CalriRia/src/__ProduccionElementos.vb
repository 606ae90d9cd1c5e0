' Manages production elements (weighed items, pallets and boxes) stored in the table named by
' Tabla, through lock checks, weight edits, destination resets, field updates and splitting.
' Element ids arrive in several forms: 13-character full ids, 4-character short codes resolved
' with IdDadoIdCorto, and 18-character grouping codes whose elements come from
' ProduccionAgrupaciones.DimeElementos. Dividir is the main path through the other methods. It
' resolves the id, rejects locked rows through EstaBloqueado, and reads the net weight with
' DimePesoNeto. It then clones the row and writes the requested logistics to the clone and the
' remainder to the original.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __ProduccionElementos
            Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Returns False at once when neither lock check is requested. Otherwise it loads both
            ''' origin lots and the article of the element and hands them to the overload that
            ''' checks lots.
            ''' </summary>
            Public Function EstaLoteBloqueado(id As String,
                                              Optional comprobarBloqueoSTR As Boolean = True,
                                              Optional comprobarBloqueoSGI As Boolean = False) As Boolean

                If Not comprobarBloqueoSTR AndAlso Not comprobarBloqueoSGI Then Return False

                ' A 4-character id is a short code. If no full id matches it, the element is
                ' reported as not locked rather than failing.
                If id.Length = 4 Then
                    id = _core.Empresa.ProduccionElementos.IdDadoIdCorto(id)
                    If id = "" Then Return False
                End If

                Dim Sql As String = "SELECT LoteOrigen,Lote2Origen,COD_ARTICULO FROM " & Tabla & " WHERE ID=" & id.SQL_EntreComillas
                Dim v() = _DB.DimeValorCampos(Sql)
                ' If the element row is missing, it counts as not locked.
                If v Is Nothing Then Return False
                Dim lote1 = v(0).ToString.Trim
                Dim lote2 = v(1).ToString.Trim
                Dim art = v(2).ToString
                Return EstaLoteBloqueado(lote1, lote2, art, comprobarBloqueoSTR, comprobarBloqueoSGI)

            End Function

            ''' <summary>
            ''' A row counts as locked when its FechaBloqueo holds a date. The locking user and the
            ''' date, formatted with "G" as general date and time, are returned through the ByRef
            ''' parameters.
            ''' </summary>
            Public Function EstaBloqueado(Id As String,
                                          Optional PantallaBloquear As Boolean = True,
                                          Optional tablaAlternativa As String = "",
                                          Optional ByRef usuarioBloqueo As String = "",
                                          Optional ByRef fechaBloqueo As String = "") As Boolean
                Try
                    If tablaAlternativa = "" Then tablaAlternativa = Me.Tabla

                    Dim cmps = "FechaBloqueo,UsuBloqueo"
                    Dim Sql = "SELECT " & cmps & " FROM " & tablaAlternativa & " WHERE ID=" & Id.SQL_EntreComillas
                    ' The lookup runs on the id database of the sales delivery documents, not on
                    ' this class's own _DB. tablaAlternativa lets the same check run against
                    ' another table that has these columns.
                    Dim d As SW.__DB = _core.Empresa.Docs.AlbV.DbIds
                    Dim v() = d.DimeValorCampos(Sql)
                    If v Is Nothing Then
                        usuarioBloqueo = ""
                        fechaBloqueo = ""
                        ' A missing row is reported as locked with empty user and date, so callers
                        ' such as Dividir stop instead of working on an unknown id.
                        Return True
                    End If
                    If IsDate(v(0)) Then
                        usuarioBloqueo = v(1).ToString
                        fechaBloqueo = Format(v(0), "G")
                        If PantallaBloquear Then
                            _core.Utilidades.W_Ko("El ID " & Id & " esta bloqueado" & vbCrLf &
                                                "·Usuario:" & usuarioBloqueo & vbCrLf &
                                                "·Fecha de bloqueo: " & fechaBloqueo)
                        End If
                        Return True
                    End If
                    usuarioBloqueo = ""
                    fechaBloqueo = ""
                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    ' Any error also reports the row as locked, which blocks the caller's
                    ' operation.
                    Return True
                End Try
            End Function

            ''' <summary>
            ''' Changes the tare while keeping the net weight constant. The gross weight moves by
            ''' the same amount: gross 120 and tare 20 give net 100, and a new tare of 25 gives
            ''' gross 125.
            ''' </summary>
            Public Function CambiarTara(id As String, nuevaTara As Decimal) As Boolean
                Try
                    If id = "" Then Return False
                    Dim dr = Me.Registro(id)
                    If dr Is Nothing Then
                        MsgBox("No existe el elemento: " & id)
                        Return False
                    End If

                    Dim vieja = _DB.A_Decimal(dr.Item("TARA"))
                    Dim b = _DB.A_Decimal(dr.Item("PESO_BRUTO"))
                    ' An unchanged tare needs no write and counts as success.
                    If vieja = nuevaTara Then Return True

                    Dim neto = b - vieja
                    Dim nuevoB = neto + nuevaTara
                    Return Me.Actualizar(id,
                                         {"TARA", "PESO_BRUTO"},
                                         {nuevaTara, nuevoB})
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Net weight is gross minus tare. bruto and tara are reset first, but uds keeps its
            ''' incoming value when the row is Nothing.
            ''' </summary>
            Public Function DimePesoNeto(dr As DataRow, Optional ByRef bruto As Double = 0, Optional ByRef tara As Double = 0, Optional ByRef uds As Double = 0) As Double

                bruto = 0 : tara = 0
                If dr Is Nothing Then Return 0

                bruto = A_Double_O(dr.Item("PESO_BRUTO"))
                tara = A_Double_O(dr.Item("TARA"))
                uds = A_Double_O(dr.Item("NUM_BULTOS"))
                Return bruto - tara
            End Function

            Public Function DimePesoNeto(id As String,
                                         Optional ByRef bruto As Double = 0,
                                         Optional ByRef tara As Double = 0,
                                         Optional ByRef uds As Double = 0,
                                         Optional ByRef dr As DataRow = Nothing) As Double
                ' A caller that already holds the row, such as Dividir, can pass it in to skip a
                ' second lookup.
                If dr Is Nothing Then dr = Me.DataRow(id)
                Return DimePesoNeto(dr, bruto, tara, uds)

            End Function

            ''' <summary>
            ''' Returns an element from a transformation entry to the warehouse. The entry dates and
            ''' every destination, lot, order and process field are cleared, and DestinoDetalle is
            ''' reset from the element's own COD_UBICACION.
            ''' </summary>
            Public Function DesasignarEntradaTransformacion(Id As String,
                                                            Optional observacionLog As String = "") As Boolean
                Try
                    If Id = "" Then Return False

                    Id = _core.Empresa.ProduccionElementos.ComprobarIdContainer(Id)

                    Dim Sql = "UPDATE " & Tabla & " SET"
                    Sql &= " Destino='Almacen'"
                    Sql &= ",Fecha_Entrada=NULL"
                    Sql &= ",Fecha_Escaner=NULL"
                    Sql &= ",DestinoDetalle=COD_UBICACION"
                    Sql &= ",ParteDestino=NULL"
                    Sql &= ",LoteDestino=NULL"
                    Sql &= ",Lote2Destino=NULL"
                    Sql &= ",SeriePrDestino=NULL"
                    Sql &= ",OpDestino=NULL"
                    Sql &= ",OtDestino=NULL"
                    Sql &= ",ProcesoDes=NULL"
                    Sql &= ",TipoTrDes=NULL"
                    Sql &= " WHERE ID=" & _DB.SQL.PonComillas(Id)
                    ' Locked rows are excluded in SQL, so a locked element is left unchanged.
                    Sql &= " AND FechaBloqueo IS NULL"

                    ' The log entry, which records the current user and the optional observation,
                    ' is written only when the update reports success.
                    If _DB.EjecutarSql(Sql) Then
                        _core.Conexion.Log.Registrar(Me.NombreMaestro, Id, "Desasignar_ET", _core.Identificacion.Usuario.Codigo, observacionLog)
                        Return True
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Routes the update by id length: 13 means a full id, 4 means a short code and 18
            ''' means a grouping. Any other length is shown as an incorrect id.
            ''' </summary>
            Public Function ActualizarId(id As String, campos() As String, valores() As Object) As Boolean

                If id.Length = 13 Then
                    Return Actualizar(id, campos, valores)
                End If

                If id.Length = 4 Then
                    Dim idReal = IdDadoIdCorto(id)
                    Return Actualizar(idReal, campos, valores)
                End If

                ' A code of 20 or more characters that starts with "00" drops that prefix and
                ' keeps the next 18 characters, which the grouping branch below then handles.
                ' This test must stay before the length-18 one.
                If id.Length >= 20 AndAlso id.Substring(0, 2) = "00" Then
                    id = id.Substring(2, 18)
                End If

                ' An 18-character grouping updates each of its elements. It returns True when at
                ' least one element update succeeds, so a partial failure still reports success.
                If id.Length = 18 Then
                    Dim t As DataTable = _core.Empresa.ProduccionAgrupaciones.DimeElementos(id)
                    If t Is Nothing OrElse t.Rows.Count = 0 Then
                        SW.Util.DarMensaje("No encontrado " & id)
                        Return False
                    End If
                    Dim oks = 0
                    For Each dr As DataRow In t.Rows
                        Dim idEle = dr(0).ToString
                        If Actualizar(idEle, campos, valores) Then oks += 1
                    Next
                    If oks > 0 Then Return True
                    Return False
                End If

                SW.Util.DarMensaje("ID Incorrecto: " & id)
                Return False

            End Function

            ''' <summary>
            ''' Dividir pesadas, palets, cajas...
            ''' </summary>
            ''' <param name="id">Puede ser Id de pesada o de Palet</param>
            Public Function Dividir(id As String,
                                    nuevaLogistica As __Logistica,
                                    Optional artOrigen As String = "",
                                    Optional artDestino As String = "",
                                    Optional mantenerSSCC As Boolean = False) As String
                Try

                    ' Ids longer than 13 characters are treated as groupings. Only a grouping with
                    ' exactly one element can be split, and its element id replaces the grouping
                    ' id.
                    If id.Length > 13 Then
                        Dim t As DataTable = _core.Empresa.ProduccionAgrupaciones.DimeElementos(id)
                        If t Is Nothing OrElse t.Rows.Count = 0 Then
                            _core.Utilidades.W_Ko("No encontrado: " & id)
                            Return ""
                        End If
                        Dim nn = t.Rows.Count
                        If nn > 1 Then
                            _core.Utilidades.W_Ko("No puedo dividir el palet con " & nn & " registros")
                            Return ""
                        End If
                        id = t.Rows(0)(0).ToString
                    End If

                    Dim dr As DataRow = DataRow(id)
                    If dr Is Nothing Then
                        _core.Utilidades.W_Ko("ID no encontrado: " & id)
                        Return ""
                    End If

                    ' EstaBloqueado shows its own message here, because PantallaBloquear defaults
                    ' to True.
                    If EstaBloqueado(id) Then Return ""


                    Dim pn = DimePesoNeto(id, , , , dr)
                    Dim logi = __Logistica.__NuevaLogistica(_core, dr)
                    ' When the requested logistics match the current ones, there is nothing to
                    ' split off and the original id is returned unchanged.
                    If __Logistica.SonIguales(logi, nuevaLogistica) Then
                        Return id
                    End If


                    ' Preparamos los nuevos datos del ORIGINAL
                    Dim nuevoAlOriginal = __Logistica.Diferencia(logi, nuevaLogistica)
                    ' Diferencia yields what stays on the original once nuevaLogistica is taken
                    ' away. Without it, the split is abandoned before anything is written.
                    If nuevoAlOriginal Is Nothing Then
                        MsgBox("No se pudo dividir la pesada")
                        Return ""
                    End If

                    ' The MermaMaximaKg parameter caps how far a request may exceed the available
                    ' net weight, and a value of 0 skips the check. With 100 kg available, a
                    ' request for 103 kg and a limit of 5 kg, t is -3 and the split goes ahead. A
                    ' request for 110 kg gives t = -10 and is refused.
                    Dim merma As Double = _core.ParametroConfiguracion("MermaMaximaKg").A_Double
                    If merma <> 0 Then
                        Dim t As Double = logi.PesoNeto - nuevaLogistica.PesoNeto
                        If t < 0 Then
                            If Math.Abs(t) > merma Then
                                _core.Utilidades.W_Ko("Sólo quedan " & Format(pn, _core.FormatoPeso) & " kg en el ID " & id & vbCrLf & "(Merma máxima: " & merma.ToString & "kg)")
                                Return ""
                            End If
                        End If
                    End If

                    ' The clone takes a new element id. Its logistics are written separately
                    ' below, after cloning.
                    Dim nuevoId = NuevoIdElemento
                    ' OJO.. la logistica la añade después
                    Dim idDividido = Clonar(id, nuevoId).ToString
                    If idDividido Is Nothing Then
                        Throw New Exception("Error dividendo ID:" & id)
                    End If


                    Dim tp = _core.Empresa.Articulos.DimeTipoPrecio(artDestino)

                    ' The clone receives exactly the requested logistics.
                    ActualizarLogistica(idDividido, nuevaLogistica)

                    ' Creamos el SSCC para el valor de los dos registros divididos
                    Dim sscc As String = ""
                    ' When the original sits on a pallet (COD_PALET is not empty), the split part
                    ' gets a fresh SSCC unless mantenerSSCC asks to keep the copied one.
                    If mantenerSSCC Then
                        ' Nada...
                    Else
                        If dr.Item("COD_PALET").ToString <> "" Then
                            sscc = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC
                        End If
                    End If

                    Dim Sql = "UPDATE " & Tabla & " SET"
                    ' The clone records its source in ID_INICIAL, and its COD_CORTO is cleared so
                    ' it does not share the original's short code. An optional destination article
                    ' is also set.
                    Sql &= " ID_INICIAL=" & id.SQL_EntreComillas & ",COD_CORTO=NULL"
                    If artDestino <> "" Then
                        Sql += ",COD_ARTICULO=" & _DB.SQL.PonComillas(artDestino)
                    End If
                    If sscc <> "" Then Sql &= ",COD_PALET=" & _DB.SQL.PonComillas(sscc)

                    Sql &= " WHERE ID=" & idDividido.SQL_EntreComillas

                    ' The original is changed only after the clone's update touches a row. It gets
                    ' the remaining logistics, is flagged CH_DIVIDIDA and optionally takes a new
                    ' article.
                    If _DB.EjecutarSql(Sql) > 0 Then
                        ActualizarLogistica(id, nuevoAlOriginal)
                        Sql = "UPDATE " & Tabla & " SET"
                        Sql &= " CH_DIVIDIDA=1"
                        If artOrigen <> "" Then
                            Sql &= ",COD_ARTICULO=" & _DB.SQL.PonComillas(artOrigen)
                        End If
                        Sql &= " WHERE ID=" & id.SQL_EntreComillas
                        If _DB.EjecutarSql(Sql) > 0 Then
                            Return idDividido
                        Else
                            MsgBox("Error al dividir")
                        End If
                    Else
                        _core.Utilidades.W_Ko("")
                    End If

                    Return idDividido

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

        End Class

    End Class

End Class
