' Manages slaughter batches ("partidas") and their animal lines in the tables MV_Partidas and
' MV_PartidasLin. A header is created through the shared __GrabarNuevaCabecera, which validates
' its input, takes a number from a counter and returns the new row's Id. Lines hang off that Id
' through the lazily created __Lineas helper, keyed by the pair Id and Linea. Lines can be priced
' in bulk, recalculated and totalled by weight band, and each line can be turned into a warehouse
' element whose id is written back to the line's IdElem column. Most failures show a message box
' and return 0, False or an empty string instead of throwing.
Imports NorsaNia.__Maestro
Imports SL.__DB
Imports StrExtensiones.Extensiones
Imports System.Math
Imports SW.Util

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __MatV
            Partial Public Class __Partidas
                Inherits __Maestro
                ''' <summary>
                ''' Backing field for the Lineas property; it stays Nothing until Lineas is first
                ''' read.
                ''' </summary>
                Private _lineas As __Lineas


                ''' <summary>
                ''' Returns the Id of the inserted header, or 0 on any rejection or failure.
                ''' Permission, date, party type and party are checked in that order, and the first
                ''' failing check ends the call. When numero is 0, a free number is drawn from the
                ''' "MP" counter for the serie and year. Because the Id is only found afterwards by
                ''' looking up the natural key, the key fields used for the insert must match those
                ''' used in the lookup.
                ''' </summary>
                Public Shared Function __GrabarNuevaCabecera(core As __Core, Guia As String, Fecha As Date,
                                                             Explotacion As String, TipoTercero As String, CodTercero As String, CodCentro As String,
                                                             Observacion As String,
                                                             Optional serie As String = "MV", Optional numero As Integer = 0,
                                                             Optional Matadero As String = "") As Integer
                    Try
                        If Not core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return 0
                        ' Also rejects an unset Date, whose year is 1.
                        If Fecha.Year < 2000 Then
                            MsgBox("Fecha incorrecta")
                            Return 0
                        End If
                        ' Or evaluates both sides, so the short-name lookup runs even when the
                        ' code is empty. Either an empty code or an empty short name rejects the
                        ' call.
                        If TipoTercero = "" Or core.Empresa.TiposTercero.DimeTipoCorto(TipoTercero) = "" Then
                            MsgBox("Tipo de tercero incorrecto")
                            Return 0
                        End If
                        If CodTercero = "" Or core.Empresa.Terceros.DimeNombre(CodTercero) = "" Then
                            MsgBox("Tercero incorrecto")
                            Return 0
                        End If

                        Dim SQL As String
                        SQL = "INSERT INTO MV_Partidas () VALUES ()"
                        SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Empresa", core.Sistema.Empresa.Codigo, True)
                        SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Delegacion", core.Sistema.Empresa.Delegacion, True)
                        ' The fiscal year is the four-digit year of Fecha; for example, 15 March
                        ' 2023 gives "2023". The same string is passed to the counter and to
                        ' __Existe, so numbering is per year.
                        Dim Ejercicio As String = Format(Fecha, "yyyy")
                        SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Ejercicio", Ejercicio, True)
                        SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Serie", serie, True)
                        Dim NumeroNuevoOK As Boolean = False
                        ' A caller-supplied number is used as given, with no existence check.
                        If numero = 0 Then
                            Dim cont As Integer = 1
                            ' Each pass asks the counter again and keeps the first number for
                            ' which no header exists yet. If 1000 passes all hit taken numbers,
                            ' NumeroNuevoOK stays False and the "no number" branch below runs.
                            Do While cont <= 1000
                                numero = core.Empresa.Contadores.DimeNumero(
                                    "MP", serie,
                                    core.Sistema.Empresa.Codigo, core.Sistema.Empresa.Delegacion,
                                    Ejercicio, False, False, -1)
                                ' A counter result of 0 aborts at once rather than retrying.
                                If numero = 0 Then
                                    MsgBox("No se ha recuperado el contador")
                                    Return 0
                                End If
                                If Not __Existe(core, core.Sistema.Empresa.Codigo, core.Sistema.Empresa.Delegacion, Ejercicio, serie, numero) Then
                                    NumeroNuevoOK = True
                                    Exit Do
                                End If
                                cont += 1
                            Loop
                        Else
                            NumeroNuevoOK = True
                        End If
                        If NumeroNuevoOK Then
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Numero", numero.ToString, False)

                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Fecha", core.dbE.SQL.A_Fecha(Fecha, False), False)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Explotacion", Explotacion, True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Guia", Guia, True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "TipoTercero", TipoTercero, True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "CodTercero", CodTercero, True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "CodCentro", CodCentro, True)
                            ' New headers start in state "P"; Lineas.GenerarIdPesadaDefinitiva
                            ' treats state "D" as definitive.
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Estado", "P", True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "FechaCrea", core.dbE.SQL.A_Fecha(Now, True), False)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "UsuarioCrea", core.Identificacion.Usuario.Codigo, True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Matadero", Matadero, True)
                            SQL = core.dbE.SQL.ColocarCampoINSERT(SQL, "Observacion", Observacion, True)
                            If core.dbE.EjecutarSql(SQL, False) Then
                                Dim Id As Integer = 0
                                ' The identity value is not returned by the insert, so it is read
                                ' back by Empresa, Delegacion, Ejercicio, Serie and Numero.
                                If __Existe(core, core.Sistema.Empresa.Codigo, core.Sistema.Empresa.Delegacion, Ejercicio, serie, numero, Id) Then
                                    Return Id
                                Else
                                    Return 0
                                End If
                            Else
                                MsgBox("Error grabando")
                                Return 0
                            End If
                        Else
                            MsgBox("No recupero el número de partida")
                            Return 0
                        End If

                    Catch ex As Exception
                        ' Once the error has been shown, control falls through to the final Return
                        ' 0.
                        MostrarError(ex, "")
                    End Try
                    Return 0
                End Function
                ''' <summary>
                ''' Instance form of __Existe that uses this object's _core.
                ''' </summary>
                Public Function ExistePartida(Empresa As String, Delegacion As String, Ejercicio As String, Serie As String, Numero As Integer,
                                              Optional ByRef RespId As Integer = 0) As Boolean
                    Return __Existe(_core, Empresa, Delegacion, Ejercicio, Serie, Numero, RespId)
                End Function
                ''' <summary>
                ''' Returns True and puts the matching Id in RespId when a header with this
                ''' five-part key exists. RespId is left unchanged when no row matches. An exception
                ''' is shown and gives False.
                ''' </summary>
                Public Shared Function __Existe(core As __Core, Empresa As String, Delegacion As String, Ejercicio As String, Serie As String, Numero As Integer,
                                              Optional ByRef RespId As Integer = 0) As Boolean
                    Try
                        Dim SQL As String = "SELECT Id FROM MV_Partidas"
                        SQL = SQL & " WHERE Empresa=" & core.dbE.SQL.PonComillas(Empresa)
                        SQL = SQL & " AND Delegacion=" & core.dbE.SQL.PonComillas(Delegacion)
                        SQL = SQL & " AND Ejercicio=" & core.dbE.SQL.PonComillas(Ejercicio)
                        SQL = SQL & " AND Serie=" & core.dbE.SQL.PonComillas(Serie)
                        SQL = SQL & " AND Numero=" & Numero.ToString
                        Dim v As Object() = core.dbE.DimeValorCampos(SQL)
                        ' A Nothing result from DimeValorCampos is taken to mean that no row
                        ' matched.
                        If Not v Is Nothing Then
                            RespId = core.dbE.A_Integer(v(0))
                            Return True
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                    Return False
                End Function
                ''' <summary>
                ''' Gives one purchase price to every line of the batch whose PrecioCompra is null
                ''' or 0, and leaves already-priced lines alone. The price is passed ByRef: a
                ''' non-zero value is offered as the default, and the accepted value is returned to
                ''' the caller. Returns True when there was nothing to price or every update
                ''' succeeded. It returns False on cancel, on a zero price or on any failed line.
                ''' For example, 5 unpriced lines with 4 successes report "4 precios actualizados"
                ''' plus "1 FALLOS" and return False.
                ''' </summary>
                Public Function AsignarPrecioCompra(idPartida As Integer, Optional ByRef precio As Decimal = 0) As Boolean
                    Try
                        Dim WHERE As String = " WHERE Id=" & idPartida.ToString
                        WHERE &= " AND COALESCE(PrecioCompra,0)=0" 'Solo los que no tienen precio
                        Dim SQL As String = "SELECT Linea FROM MV_PartidasLin" & WHERE
                        Dim DT As DataTable = _DB.DataTable(SQL, Nothing, "Table", False)
                        ' No unpriced lines counts as success, and the user is not prompted.
                        If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                            Return True
                        End If
                        Dim Resp As String = ""
                        If precio <> 0 Then Resp = Format(precio)
                        If SW.Util.StrInputBox("Precio para todos los elementos no asignados todavía:", Resp, True, False, "", False, False, True, False) Then
                            ' Resp holds the text accepted in the input box; it is parsed as a
                            ' decimal, and text that yields 0 is treated as a cancellation.
                            precio = Resp.A_Decimal
                            If precio = 0 Then
                                MsgBox("Proceso cancelado. Ha indicado un precio nulo.")
                                Return False
                            End If
                            Dim OK As Integer = 0
                            Dim KO As Integer = 0
                            ' Lines are updated one by one through Lineas.ActualizarPrecio, so a
                            ' failure on one line does not stop the others.
                            For Each fr As DataRow In DT.Rows
                                Dim Linea As Integer = _DB.A_Integer(fr("Linea"))
                                If Lineas.ActualizarPrecio(idPartida, Linea, precio, Nothing) Then
                                    OK += 1
                                Else
                                    KO += 1
                                End If
                            Next
                            Dim MSG As String = OK & " precios actualizados"
                            If KO > 0 Then
                                MSG &= vbCrLf & KO & " FALLOS ********"
                                MsgBox(MSG, MsgBoxStyle.Critical)
                                Return False
                            End If
                            DarMensaje(MSG)
                            Return True
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                    Return False
                End Function
                Public Function Calcular(Id As Integer) As Boolean
                    Return Lineas.Calcular(Id, 0)
                End Function
                ''' <summary>
                ''' Evaluates an aggregate over the lines of one or more batches; by default it is
                ''' the sum of ImporteCompra. Partidas is a ';'-separated list of header Ids.
                ''' Formula and CondicionLinea are pasted into the SQL as given, so they must be
                ''' valid expressions over alias L. Returns 0 when no row comes back or an error
                ''' occurs.
                ''' </summary>
                Public Function CalculaImporte(Partidas As String, PesoDesde As Double, PesoHasta As Double, CondicionLinea As String, Optional Formula As String = "SUM(ImporteCompra)", Optional Recalcular As Boolean = True) As Double
                    Try
                        If Recalcular Then
                            ' With Recalcular set, each listed batch is recalculated first, so the
                            ' total reflects current line values. Non-numeric entries are skipped;
                            ' for example, "12;abc;15" recalculates 12 and 15.
                            Dim fichas() As String = Partidas.Split(";"c)
                            For Each ficha As String In fichas
                                If IsNumeric(ficha) Then
                                    Calcular(CInt(ficha))
                                End If
                            Next
                        End If

                        Dim SQL As String = "SELECT " & Formula & " FROM MV_PartidasLin L"
                        SQL = SQL & " WHERE L.Id>0 "
                        ' Adds the Id filter built from the same ';'-separated list.
                        SQL &= _core.dbE.SQL.DimeFiltroSucesivo("L", "Id", Partidas, False, True, ";")
                        If CondicionLinea <> "" Then SQL = SQL & " AND " & CondicionLinea
                        ' The band is applied only when at least one bound is non-zero. The lower
                        ' bound is inclusive and is always applied in that case; the upper bound
                        ' is exclusive and is applied only when non-zero. For example, 0 to 250
                        ' gives PesoNetoConOreo>=0 AND <250, while 100 to 0 gives only >=100.
                        If PesoHasta <> 0 Or PesoDesde <> 0 Then
                            SQL = SQL & " AND PesoNetoConOreo>=" & _core.dbE.SQL.A_Numero(PesoDesde)
                            If PesoHasta <> 0 Then SQL = SQL & " AND PesoNetoConOreo<" & _core.dbE.SQL.A_Numero(PesoHasta)
                        End If
                        Dim v() As Object = _core.dbE.DimeValorCampos(SQL)
                        If v Is Nothing Then Return 0
                        Return _core.dbE.A_Double(v(0))
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                    Return 0
                End Function

                ''' <summary>
                ''' Creates the line helper on first use and then reuses that same instance.
                ''' </summary>
                Public ReadOnly Property Lineas As __Lineas
                    Get
                        If _lineas Is Nothing Then _lineas = New __Lineas(_core)
                        Return _lineas
                    End Get
                End Property
                Partial Public Class __Lineas
                    Inherits __Maestro
                    Public Sub New(core_ As __Core)
                        ' Binds the helper to MV_PartidasLin with alias L and the composite key
                        ' "Id,Linea". That is why single lines are addressed elsewhere by strings
                        ' such as "57,3".
                        MyBase.New(core_.Conexion, "MV_Lineas", Crear_DD("MV_PartidasLin", "L", "", "Id,Linea", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Animales de sacrificio", 0)
                        _core = core_
                    End Sub
                    ''' <summary>
                    ''' Finds the line carrying this ear tag that has no warehouse element yet, and
                    ''' generates one for it. Returns "" when there is no such line or its Id is not
                    ''' positive. When several lines match, only the first row returned is used.
                    ''' </summary>
                    Public Function GenerarIdPesadaDefinitiva(Crotal As String) As String
                        Try
                            Dim SQL As String = "SELECT id,Linea FROM " & Tabla & " WHERE CROTAL=" & Crotal.SQL_EntreComillas("'") & " AND IdElem IS NULL"
                            Dim v As Object() = _DB.DimeValorCampos(SQL)
                            If v Is Nothing Then Return ""
                            Dim id As Integer = _DB.A_Integer(v(0))
                            Dim Linea As Integer = _DB.A_Integer(v(1))
                            If id > 0 Then
                                Return GenerarIdPesadaDefinitiva(id, Linea)
                            End If
                            Return ""
                        Catch ex As Exception
                            MostrarError(ex, "")
                        End Try
                        Return ""
                    End Function

                    ''' <summary>
                    ''' Creates the warehouse element for one line and returns its id, or "" when
                    ''' nothing new was created. It reads the line's article, weight, tare, dates,
                    ''' countries, slaughter order, existing element and rite. It can then replace
                    ''' the article, delete a previous element, build logistics and traceability
                    ''' data, register the element, write its id to IdElem and optionally print a
                    ''' label.
                    ''' </summary>
                    Public Function GenerarIdPesadaDefinitiva(Id As Integer, Linea As Integer, Optional CodArticuloForzado As String = "",
                                                              Optional Ubicacion As String = "",
                                                              Optional CodEtiqueta As String = "",
                                                              Optional LInfoCom As Label = Nothing,
                                                              Optional ByRef FLog As SW.FListaMensajes = Nothing,
                                                              Optional BorrarSiYaEstaba As Boolean = False) As String
                        Try
                            Dim CodArticulo As String = ""
                            Dim FechaMatanza As Date, FechaNacimiento As Date = Nothing
                            Dim PaisOri As String, PaisCri As String, PesoNeto As Decimal, Tara As Decimal, OrdenMatanza As Integer
                            Dim IdDescendiente As String = "", Rito As String, EsHalal As Boolean
                            Dim CampoPesoneto As String = "PesoNetoConOreo"
                            ' A non-zero "MatVIdSinDescontOreo" setting switches the weight source
                            ' from PesoNetoConOreo to PesoNeto.
                            If _core.ParametroConfiguracion("MatVIdSinDescontOreo").A_Integer <> 0 Then CampoPesoneto = "PesoNeto"
                            Dim Campos As String = "CodArticulo," & CampoPesoneto & ",Tara,FechaMatanza"
                            Campos &= ",FechaNacimiento"
                            Campos &= ",PaisOri,PaisCri,OrdenMatanza"
                            Campos &= ",IdElem,Rito"
                            ' The index of each v entry below follows the order of fields in
                            ' Campos, so both must change together.
                            Dim v As Object() = ValorCampos(Id & "," & Linea, Campos, False)
                            If v Is Nothing Then
                                MsgBox("ANIMAL NO ENCONTRADO: Id:" & Id & "  Linea:" & Linea)
                                Return ""
                            End If
                            CodArticulo = v(0).ToString
                            PesoNeto = _DB.A_Decimal(v(1))
                            Tara = _DB.A_Decimal(v(2))
                            ' A missing slaughter date falls back to the current time, while a
                            ' missing birth date stays unset.
                            If IsDate(v(3)) Then FechaMatanza = v(3) Else FechaMatanza = Now
                            If IsDate(v(4)) Then FechaNacimiento = v(4)
                            PaisOri = v(5).ToString
                            PaisCri = v(6).ToString
                            OrdenMatanza = _DB.A_Integer(v(7))
                            IdDescendiente = v(8).ToString
                            Rito = v(9).ToString
                            ' Case-insensitive; any rite containing "HAL" counts as halal, and
                            ' "HALAL" itself already matches the pattern.
                            If Rito.ToUpper = "HALAL" OrElse Rito.ToUpper Like "*HAL*" Then
                                EsHalal = True
                            Else
                                EsHalal = False
                            End If
                            ' A forced article overrides the article stored on the line only for
                            ' the element created here.
                            If CodArticuloForzado <> "" Then CodArticulo = CodArticuloForzado
                            ' Regeneration is allowed only while the batch is not definitive.
                            ' Otherwise the existing element is kept, and the flow continues into
                            ' the "already generated" branch.
                            If BorrarSiYaEstaba Then
                                Dim estado As String = _core.Empresa.MatV.Partidas.DimeEstado(Id)
                                If estado <> "D" Then '***************      DEFINITIVO     ***************
                                    _core.Empresa.ProduccionElementos.Borrar(IdDescendiente)
                                    IdDescendiente = ""
                                Else
                                    MsgBox("La partida está en definitiva. No se pueden cambiar las pesadas realizadas.")
                                End If
                            End If
                            If IdDescendiente <> "" Then
                                Dim msg1 As String = "El registro nº " & Linea.ToString & " de la partida " & Id.ToString & " ya tenía generado el registro de almacén"
                                ' A supplied message list collects the notice, so batch runs avoid
                                ' one message box per line.
                                If FLog Is Nothing Then
                                    MsgBox(msg1)
                                Else
                                    FLog.NuevaLinea(msg1)
                                End If
                            Else
                                ' One unit, with the line's tare and chosen net weight.
                                Dim ENT As __Logistica = __Logistica.__NuevaLogistica_CT(_core, CodArticulo, Tara, PesoNeto, 1)
                                Dim datosTraz As DatosTrazabilidad = _core.DimeDatosTrazabilidad(PaisOri, PaisCri, "ES", "ES", "", "", FechaNacimiento, FechaMatanza, Nothing, "", "", EsHalal)
                                IdDescendiente = _core.Empresa.ProduccionElementos.Nuevo_MV(ENT, Id, Linea, datosTraz, Ubicacion, "", Nothing, Nothing)
                                If IdDescendiente <> "" Then
                                    ' The label is printed and the id returned only after IdElem
                                    ' has been stored on the line.
                                    If Actualizar(Id, Linea, {"IdElem"}, {IdDescendiente}) Then
                                        If CodEtiqueta <> "" Then
                                            _core.Empresa.ProduccionElementos.SacarEtiqueta(IdDescendiente, __Utilidades.__Etiquetado.TiposEtiqueta.Recolocada, CodEtiqueta, "", 0, "", LInfoCom, 0, False)
                                        End If
                                        Return IdDescendiente
                                    Else
                                        MsgBox("Error actualizando datos")
                                    End If
                                End If
                            End If
                            Return ""
                        Catch ex As Exception
                            MostrarError(ex, "")
                        End Try
                        Return ""
                    End Function
                    Public Function DimeNumeroNuevaLinea(idPartida As Integer) As Integer
                        Try
                            Dim SQL As String = "SELECT Linea FROM MV_PartidasLin"
                            SQL = SQL & " WHERE Id=" & idPartida
                            SQL &= " ORDER BY Linea Desc"
                            Dim v As Object() = _core.dbE.DimeValorCampos(SQL)
                            If v Is Nothing Then
                                Return 1
                            End If
                            Return _core.dbE.A_Integer(v(0)) + 1
                        Catch ex As Exception
                            MostrarError(ex, "")
                        End Try
                        Return 0
                    End Function
                    ''' <summary>
                    ''' Inserts a line for the batch. A linea of 0 or less is replaced by the next
                    ''' free number and handed back through the ByRef argument. The key pair is
                    ''' passed to __CV_Incrementar together with the caller's field and value arrays
                    ''' before the insert. A result of 0 from NuevoRegistro gives False.
                    ''' </summary>
                    Public Overloads Function Nuevo(idPartida As Integer, ByRef linea As Integer, campos() As String, valores() As Object) As Boolean
                        If linea <= 0 Then linea = DimeNumeroNuevaLinea(idPartida)
                        ' Numbering failure throws, unlike the insert failure, which returns
                        ' False.
                        If linea <= 0 Then Throw New Exception("Error al generar el nº de línea")
                        __CV_Incrementar(campos, valores, "Id", idPartida, -1, Nothing, False)
                        __CV_Incrementar(campos, valores, "Linea", linea, -1, Nothing, False)
                        Dim Resp = _core.dbE.NuevoRegistro("MV_PartidasLin", campos, valores, "", Nothing)
                        If Resp = 0 Then Return False
                        Return True
                    End Function
                    ''' <summary>
                    ''' Builds the composite key "Id,Linea" and opens the editor through the
                    ''' string-key overload on the shared Lineas instance. An exception is shown and
                    ''' gives Cancel.
                    ''' </summary>
                    Public Function WinPantallaEditar(idPartida As Integer, linea As Integer) As DialogResult
                        Try
                            Dim Clau As String = idPartida & "," & linea
                            Return _core.Empresa.MatV.Partidas.Lineas.WinPantallaEditar(Clau, "")
                        Catch ex As Exception
                            MostrarError(ex, "")
                        End Try
                        Return DialogResult.Cancel
                    End Function
                    ''' <summary>
                    ''' Restricts the update to exactly one line by both key parts; campos and
                    ''' valores are passed on unchanged.
                    ''' </summary>
                    Public Overloads Function Actualizar(idPartida As Integer, linea As Integer, campos() As String, valores() As Object) As Boolean
                        Dim WHERE As String = "Id=" & idPartida.ToString & " AND Linea=" & linea.ToString
                        Return _core.dbE.Actualizar("MV_PartidasLin", WHERE, campos, valores, Nothing, "", False, 0)
                    End Function
                End Class
            End Class
        End Class
    End Class
End Class
