' Moves a production element into transformation. It checks locks, the element's current
' destination and its recipe, then runs the configured restrictions. It builds one UPDATE on the
' element table and runs "before" and "after" events around it. After a successful update it
' records productivity and can print a label. An 18-character id is handled as a grouping: its
' member elements are fetched, the group's locks are checked once, and each member is entered
' through a recursive call. Label printing goes through SacarEtiqueta, whose short overload fills
' in defaults and forwards to the full one; the full one resolves the format, substitutes the
' element's values, prints, and saves the label code on the row.
Imports DevExpress.XtraEditors.Controls.Helpers
Imports SL
Imports CalriRia.__Core.__Utilidades
Imports SW
Imports System.Windows.Forms

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __ProduccionElementos
            Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Returns True only when the element's UPDATE succeeds, or, for a grouping, when at
            ''' least one member entered. Failed checks return False, some with a W_Ko message and
            ''' others with a MsgBox only when DarMensajeSiFalla is set. Exceptions are caught and
            ''' also return False. Several ByRef arguments (dates, SeriePrDestino, codArticuloMP)
            ''' come back holding the values that were actually resolved.
            ''' </summary>
            Public Function EntradaEnTransformacion(ByRef id As String, ByRef FechaEntrada As Date, ByRef Lote As Int64, Lote2 As String, DestinoDetalle As String, ByRef CodPersonal As String, ByRef SeriePrDestino As String, Optional opDestino As String = "", Optional otDestino As String = "", Optional ByRef FechaEscaner As Date = Nothing, Optional ByRef Parte As String = "", Optional lineaProd As String = "", Optional ByRef CostekG As Double = 0, Optional ByRef Trazab As String = "", Optional ByRef DarMensajeSiFalla As Boolean = False, Optional Cliente As String = "", Optional SubLoteIni As Integer = 0, Optional SubLoteFin As Integer = 0, Optional Reagrupacion As String = "", Optional ByRef CodArticuloPT As String = "", Optional ByRef codArticuloMP As String = "", Optional noComprobarBloqueo As Boolean = False) As Boolean

                ' Declared outside the Try so the Catch can include the restriction context built
                ' so far in its error message.
                Dim cs As String = ""
                Try
                    'revisamos si el elemento esta bloqueado
                    'si es una agrupacion lo desagrupamos a ver si todos los elementos estan libres
                    If id.Length = 18 Then
                        ' A grouping with no members, or no member that enters, counts as not free
                        ' and makes the call return False.
                        Dim AgruEsLibre As Boolean = False
                        ' ID is requested first, so dr(0) in the loop below is each member's id.
                        Dim dt As DataTable = _core.Empresa.ProduccionAgrupaciones.DimeElementos(id, , , "ID,FechaBloqueo,UsuBloqueo")
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            AgruEsLibre = False
                        Else
                            If noComprobarBloqueo = False Then
                                For Each dr As DataRow In dt.Rows
                                    ' DBNull is not a date, so members with no FechaBloqueo pass.
                                    ' A single locked member aborts the whole group before any
                                    ' member is updated.
                                    If IsDate(dr("FechaBloqueo")) Then
                                        _core.Utilidades.W_Ko("Id bloqueado: " & id & vbCrLf & "Por " & dr("UsuBloqueo").ToString & vbCrLf & "Fecha bloqueo: " & Format(CDate(dr("FechaBloqueo")), "G"))
                                        Return False
                                    End If
                                Next dr
                            End If
                            Dim numLibres As Integer = 0
                            Dim numOcupados As Integer = 0
                            For Each dr As DataRow In dt.Rows
                                ' Passes True for noComprobarBloqueo because locks were already
                                ' checked above, or skipping was requested. The same ByRef
                                ' variables are shared across members, so a SeriePrDestino
                                ' resolved from "{FichaArticulo}" for the first member is reused
                                ' for the later ones.
                                If EntradaEnTransformacion(dr(0).ToString, FechaEntrada, Lote, Lote2, DestinoDetalle, CodPersonal, SeriePrDestino, opDestino, otDestino, FechaEscaner, Parte, lineaProd, CostekG, Trazab, DarMensajeSiFalla, Cliente, SubLoteIni, SubLoteFin, Reagrupacion, CodArticuloPT, codArticuloMP, True) = True Then
                                    numLibres += 1
                                Else
                                    numOcupados += 1
                                End If
                            Next dr
                            ' Example: a group of 3 members where 2 enter and 1 fails gives
                            ' numLibres = 2, so the group reports True.
                            If numLibres > 0 Then AgruEsLibre = True
                        End If
                        ' The grouping id itself is never updated; only its members are.
                        Return AgruEsLibre
                    Else
                        ' Single element: the lock check is skipped only when the caller passes
                        ' noComprobarBloqueo.
                        If noComprobarBloqueo = False Then
                            If Me.EstaBloqueado(id, True, "") Then
                                Return False
                            End If
                        End If
                    End If
                    'fin bloqueo
                    Dim RegistrarHora As Boolean = _core.ParametroConfiguracion("ET_RegistrarHora").A_Boolean
                    ' RegistrarHora decides whether FECHA_ENTRADA keeps the time of day. Sublots
                    ' force the time to be kept even when ET_RegistrarHora is off.
                    If SubLoteIni <> 0 Or SubLoteFin <> 0 Then RegistrarHora = True 'si hay sublotes se usa la hora 
                    DestinoDetalle = SL.Datos.VCad(DestinoDetalle)

                    ' An empty id has length 0, so it takes the single-element branch above and
                    ' stops here.
                    If id = "" Then
                        Return False
                    Else
                        ' Cleared for each element, so a value passed in by the caller or left by
                        ' an earlier group member is not carried over by this method.
                        codArticuloMP = ""
                        Dim EstaEnTransformacion As Boolean = False
                        Dim OrigenActual As String = ""

                        If Me.Existe(id, "", codArticuloMP, OrigenActual, EstaEnTransformacion) Then
                            ' Lote2 is passed ByVal, so this article-based rewrite is not seen by
                            ' the caller. A grouping's later members start again from the caller's
                            ' value.
                            Lote2 = _core.Empresa.Articulos.ReemplazaCampos(codArticuloMP, Lote2)
                            ' Elements whose origin is empty or "Almacen" pass. Any other origin
                            ' blocks entry unless ET_NoComprDestino is enabled.
                            If OrigenActual = "" Or OrigenActual = "Almacen" Then
                            Else
                                If _core.ParametroConfiguracion("ET_NoComprDestino").A_Boolean Then

                                Else
                                    _core.Utilidades.W_Ko("No puede entrar en transformación un elemento con destino " & OrigenActual)
                                    Return False
                                End If
                            End If

                            ' A recipe mismatch between the element and CodArticuloPT blocks entry
                            ' unless ET_PermitirRecetaKo allows it.
                            If Not EntradaTransformacionComprobarArticuloMarca(id, CodArticuloPT) Then
                                If Not _core.ParametroConfiguracion("ET_PermitirRecetaKo").A_Boolean Then
                                    _core.Utilidades.W_Ko("RECETA INCORRECTA. " & "ARTICULO FINAL: " & CodArticuloPT)
                                    Return False
                                End If
                            End If
                        Else
                            ' When Existe returns False, the method stops here only if the element
                            ' was reported as already in transformation.
                            If EstaEnTransformacion Then Return False
                        End If
                        ' Same-day dates are replaced by Now so they carry the current time.
                        ' Example: a FechaEntrada of today at 00:00 becomes the current timestamp,
                        ' while yesterday's date is kept as given. The comparison uses short-date
                        ' strings.
                        If Format(FechaEscaner, "d") = Format(Now, "d") Then FechaEscaner = Now
                        If Format(FechaEntrada, "d") = Format(Now, "d") Then FechaEntrada = Now

                        If id <> "" Then
                            ' cs is a vbCr-separated Field=value list. It is only the context for
                            ' the restriction check and the error text, not part of the UPDATE.
                            cs = "Fecha=" & _core.dbE.SQL.A_Fecha(FechaEntrada)
                            cs = cs & vbCr & "FechaConHora=" & _core.dbE.SQL.A_Fecha(FechaEntrada, True)
                            cs = cs & vbCr & "FechaEscaner=" & _core.dbE.SQL.A_Fecha(FechaEscaner, True)
                            cs = cs & vbCr & "OP=" & opDestino.SQL_EntreComillas("'")
                            cs = cs & vbCr & "OT=" & otDestino.SQL_EntreComillas("'")
                            cs = cs & vbCr & "CodArticuloMP=" & codArticuloMP.SQL_EntreComillas("'")
                            cs = cs & vbCr & "CodArticuloPT=" & CodArticuloPT.SQL_EntreComillas("'")
                            cs = cs & vbCr & "PLU=" & CodArticuloPT.SQL_EntreComillas("'")
                            cs = cs & vbCr & "Serie=" & SeriePrDestino.SQL_EntreComillas("'")
                            cs = cs & vbCr & "Lote=" & Lote2.SQL_EntreComillas("'")
                            cs = cs & vbCr & "Proceso=" & _core.Proceso.SQL_EntreComillas("'")
                            cs = cs & vbCr & "TipoTransformacion=" & _core.TipoTransformacion.SQL_EntreComillas("'")
                            ' Restrictions run only when a transformation type is set. Their key
                            ' is the type plus "_ET", for example type "X" gives "X_ET".
                            If _core.TipoTransformacion <> "" Then
                                If _core.Empresa.Produccion.Restricciones.ComprobarRestricciones(_core.TipoTransformacion & "_ET", id, cs) = False Then
                                    _core.Utilidades.W_Ko("No se cumplen las RESTRICCIONES:" & vbCr & "Tipo restricción:" & _core.TipoTransformacion & "_ET" & vbCr & "ID:" & id & vbCr & cs)
                                    Return False
                                End If
                            End If
                            ' FECHA_ESCANER takes the server's GETDATE(). The FechaEscaner
                            ' parameter appears only in cs.
                            Dim Sql As String = "UPDATE " & Tabla & " SET"
                            Sql = Sql & " FECHA_ESCANER=GETDATE()"
                            If (Trazab <> "") Then
                                Sql = Sql & ",COD_TRAZAB=" & _core.dbE.SQL.PonComillas(Trazab)
                            End If
                            Sql = Sql & ",Provisional=0"

                            Sql = Sql & ",FECHA_ENTRADA=" & _core.dbE.SQL.A_Fecha(FechaEntrada, RegistrarHora)
                            ' Regrouping copies the origin lot, lot2 and series into the
                            ' destination columns instead of using Lote, Lote2 or SeriePrDestino.
                            If Reagrupacion <> "" Then
                                Sql = Sql & ",Destino='Reagrupacion'"
                                Sql = Sql & ",DestinoDetalle=" & _core.dbE.SQL.PonComillas(Reagrupacion)
                                Sql = Sql & ",LoteDestino=LoteOrigen"
                                Sql = Sql & ",Lote2Destino=Lote2Origen"
                                Sql = Sql & ",SeriePrDestino=SeriePrOrigen"
                            Else
                                ' "{FichaArticulo}" means the series comes from the raw-material
                                ' article's SERIE_PR. With no article it becomes empty and then
                                ' falls back to SerieProduccion just below.
                                If SeriePrDestino = "{FichaArticulo}" Then
                                    If codArticuloMP <> "" Then
                                        SeriePrDestino = _core.Empresa.Articulos.ValorCampo(codArticuloMP, "SERIE_PR").ToString
                                    Else
                                        SeriePrDestino = ""
                                    End If
                                End If
                                If SeriePrDestino = "" Then SeriePrDestino = _core.ParametroConfiguracion("SerieProduccion")
                                Sql = Sql & ",Destino='Transformacion'"
                                Sql = Sql & ",DestinoDetalle=" & _core.dbE.SQL.PonComillas(DestinoDetalle)
                                ' LoteDestino stores Lote as quoted text, while LOTE receives the
                                ' bare number.
                                Sql = Sql & ",LoteDestino=" & _core.dbE.SQL.PonComillas(Format(Lote)) 'formateamos lote porque si lleva guion, da problemas
                                Sql = Sql & ",LOTE=" & Lote
                                Sql = Sql & ",Lote2Destino=" & _core.dbE.SQL.PonComillas(Lote2)
                                ' Lote2Destino is always written, even when empty, but LOTE2 is
                                ' overwritten only when there is a value.
                                If Lote2 <> "" Then
                                    Sql = Sql & ",LOTE2=" & _core.dbE.SQL.PonComillas(Lote2)
                                End If

                                If SeriePrDestino <> "" Then
                                    Sql = Sql & ",SERIE_PR=" & _core.dbE.SQL.PonComillas(SeriePrDestino) 'al cambiar la serie se anula
                                    Sql = Sql & ",SeriePrDestino=" & _core.dbE.SQL.PonComillas(SeriePrDestino) 'cmabio la serie
                                End If

                                If lineaProd <> "" Then
                                    Sql = Sql & ",LineaProdDestino=" & _DB.SQL.PonComillas(lineaProd)
                                End If

                            End If
                            ' FechaDestino is written without the time flag, unlike FECHA_ENTRADA
                            ' above.
                            Sql = Sql & ",FechaDestino=" & _core.dbE.SQL.A_Fecha(FechaEntrada)

                            ' Both sublot columns are written when either is nonzero. Example: 0
                            ' and 5 writes SubloteIni=0,SubloteFin=5.
                            If SubLoteIni <> 0 Or SubLoteFin <> 0 Then Sql = Sql & ",SubloteIni=" & SubLoteIni.ToString & ",SubloteFin=" & SubLoteFin.ToString

                            Sql = Sql & ",COD_PERSONAL=" & _core.dbE.SQL.PonComillas(CodPersonal)
                            Sql = Sql & ",COSTE_DESH_KG=" & _core.dbE.SQL.A_Numero(CostekG)
                            If CodArticuloPT <> "" Then
                                Sql = Sql & ",CodArticuloFinal=" & _core.dbE.SQL.PonComillas(CodArticuloPT)
                            End If
                            Sql = Sql & ",TipoTrDes=" & _core.dbE.SQL.PonComillas(_core.TipoTransformacion)
                            Sql = Sql & ",ProcesoDes=" & _core.dbE.SQL.PonComillas(_core.Proceso)
                            If opDestino <> "" Then Sql = Sql & ",OpDestino=" & _core.dbE.SQL.PonComillas(opDestino)
                            If otDestino <> "" Then Sql = Sql & ",OtDestino=" & _core.dbE.SQL.PonComillas(otDestino)
                            ' Trim is used only for the test; the untrimmed Parte is what gets
                            ' stored.
                            If Trim(Parte) <> "" Then
                                Sql = Sql & ",PARTE=" & Parte.SQL_EntreComillas("'")
                                Sql = Sql & ",ParteDestino=" & Parte.SQL_EntreComillas("'")
                            End If

                            If Cliente <> "" Then Sql = Sql & ",COD_CLIENTE=" & _core.dbE.SQL.PonComillas(Cliente)
                            Sql = Sql & " WHERE ID=" & id.SQL_EntreComillas("'")

                            ' The row is read only when ET_Antes events exist, and it is passed to
                            ' them before the UPDATE, so they see the old values.
                            If Conexion.Eventos_P.ExistenEventos(Me.TipoEvento, "ET_Antes") Then
                                Dim dt1 As DataTable = _DB.DataTable("SELECT * FROM " & Tabla & " WHERE ID=" & id.SQL_EntreComillas("'"))
                                If dt1 IsNot Nothing Then
                                    Dim dr1 As DataRow = dt1.Rows(0)
                                    Conexion.Eventos_P.EjecutarEvento(Me.TipoEvento, "ET_Antes", dr1)
                                End If
                            End If

                            ' Productivity, ET_Despues events and the label happen only after the
                            ' UPDATE succeeds.
                            If _core.dbE.EjecutarSql(Sql) Then
                                ' Productivity receives the number of packages and the net weight.
                                Dim res() As Object = Me.ValorCampos(id, "NUM_BULTOS,PESO_BRUTO,TARA")
                                If Not res Is Nothing AndAlso Not IsDBNull(res(0)) AndAlso Not IsDBNull(res(1)) AndAlso Not IsDBNull(res(2)) Then
                                    ' Net weight is PESO_BRUTO minus TARA, e.g. 12.5 - 0.5 = 12.0.
                                    ' Registration is skipped when any of these fields is null.
                                    _core.Empresa.Produccion.Productividad.Registrar(__Empresa.__Produccion.ProcesosBasicos.EntradaTransf, id, codArticuloMP, CDec(res(0)), CDec(res(1)) - CDec(res(2)))
                                End If

                                If Conexion.Eventos_P.ExistenEventos(Me.TipoEvento, "ET_Despues") Then
                                    ' Re-read after the UPDATE, so ET_Despues handlers receive the
                                    ' new values.
                                    Dim dt1 As DataTable = _DB.DataTable("SELECT * FROM " & Tabla & " WHERE ID=" & id.SQL_EntreComillas("'"))
                                    If dt1 IsNot Nothing Then
                                        Dim dr1 As DataRow = dt1.Rows(0)
                                        Conexion.Eventos_P.EjecutarEvento(Me.TipoEvento, "ET_Despues", dr1)
                                    End If
                                End If

                                ' A label is printed only when EtiEntradaTransf is configured. It
                                ' is printed as the Despiece type using that code.
                                Dim Etiq As String = _core.ParametroConfiguracion("EtiEntradaTransf")
                                If Etiq <> "" Then SacarEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Despiece, id,
                                             Etiq)
                                Return True
                            Else
                                ' Restores the default cursor before any message box is shown.
                                Cursor.Current = Cursors.Default
                                If DarMensajeSiFalla Then MsgBox("Error entrando " & id & " en transformación")
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    End If

                Catch ex As Exception
                    ' cs holds whatever context was built before the exception, which may be empty
                    ' if the failure came earlier.
                    If DarMensajeSiFalla Then MsgBox("Error asignando a transformacion:" & id & vbCr & cs & vbCr & ex.ToString)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Convenience overload: it reorders the arguments, defaults the table to Tabla, and
            ''' passes an empty format so the full overload looks it up.
            ''' </summary>
            Public Overloads Function SacarEtiqueta(Tipo As __Core.__Utilidades.__Etiquetado.TiposEtiqueta, id As String, CodEtiqueta As String, Optional tablaAlternativa As String = "", Optional LInfoCom As Control = Nothing) As Boolean
                If tablaAlternativa = "" Then tablaAlternativa = Tabla

                Return SacarEtiqueta(id, Tipo, CodEtiqueta, "", , tablaAlternativa, LInfoCom)
            End Function

            ''' <summary>
            ''' Returns True after printing, or when the code is "NULA". Returns False when no
            ''' format can be found or an exception occurs.
            ''' </summary>
            Public Overloads Function SacarEtiqueta(id As String, Tipo As __Core.__Utilidades.__Etiquetado.TiposEtiqueta, Optional CodEtiqueta As String = "", Optional ByRef FormatoEtiqueta As String = "",
                                                    Optional NumeroEtiquetas As Integer = 0,
                                                    Optional tablaAlternativa As String = "", Optional LInfoCom As Control = Nothing,
                                                    Optional Etiquetadora As Integer = 0, Optional OmitirPreguntarNumeroEtiquetas As Boolean = False) As Boolean

                Try


                    ' "NULA" means no label is wanted; it counts as success without printing or
                    ' writing anything.
                    If CodEtiqueta = "NULA" Then Return True
                    If CodEtiqueta = "" Then
                        ' With no code given, the element's stored Formato column supplies it.
                        CodEtiqueta = Me.ValorCampo_s(id, "Formato")
                    End If

                    If tablaAlternativa = "" Then tablaAlternativa = Tabla

                    If FormatoEtiqueta = "" Then FormatoEtiqueta = _core.Utilidades.Etiquetado.DimeFormatoEtiqueta(CodEtiqueta) 'para que me permita transformar el formato y cambiar valores par imprimir
                    ' The "{BorrarCache}" marker is removed only after the format lookup, so the
                    ' lookup sees it but the code saved on the row does not.
                    CodEtiqueta = CodEtiqueta.Replace("{BorrarCache}", "")
                    Dim Formato As String = FormatoEtiqueta
                    If OmitirPreguntarNumeroEtiquetas Then
                        ' When the prompt is skipped, "{PREG_N_ETI}" becomes the count with a
                        ' minimum of 1. Example: 0 gives "1", and 3 gives "3".
                        If Formato <> "" Then Formato = Formato.Replace("{PREG_N_ETI}", Math.Max(NumeroEtiquetas, 1).ToString)
                    End If
                    ' With no format there is nothing to print, so the method reports and returns
                    ' before touching the row.
                    If Formato = "" Then
                        Util.DarMensaje("¿Formato Eti?")
                        Return False
                    End If
                    ' Placeholders are filled from the element's row in tablaAlternativa, which
                    ' may differ from Tabla.
                    Formato = ReemplazarValoresEtiqueta(id, Formato, , tablaAlternativa)
                    _core.Utilidades.Etiquetado.ImprimeEtiqueta(Tipo, Formato, NumeroEtiquetas, LInfoCom, Etiquetadora)
                    If CodEtiqueta <> "" Then
                        Dim CodEti As String = _core.dbE.SQL.PonComillas(CodEtiqueta)
                        Dim s As String = "UPDATE " & tablaAlternativa & " SET Formato=" & CodEti
                        ' The WHERE clause only touches rows whose Formato is null or different,
                        ' so reprinting with the same code does not rewrite the row.
                        s = s & " WHERE ID=" & _core.dbE.SQL.PonComillas(id) & " AND (" & "Formato IS NULL OR " & "Formato<>" & CodEti & ")"
                        _core.dbE.EjecutarSql(s)
                        ' The last use is recorded every time a non-empty code is printed, even
                        ' when the row already held that code.
                        _core.Empresa.Etiquetas.RegistrarUltimoUsoEtiqueta(CodEtiqueta)
                    End If

                    Return True
                Catch ex As Exception
                    ' Exceptions are shown to the user and reported as False instead of being
                    ' raised to the caller.
                    SW.Util.MostrarError(ex)
                    Return False
                End Try

            End Function

        End Class
    End Class
End Class
