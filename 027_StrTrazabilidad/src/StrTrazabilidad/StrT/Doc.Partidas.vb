' Static helpers for partidas stored in MV_Partidas and their animal lines in MV_PartidasLin; each
' builds a SQL string and runs it through _Sesion.Db. State changes all go through CambiarEstado,
' which writes ESTADO as P, D or E, and the move to D is first gated by a count of unclassified
' lines. Annulment is kept as a FechaAnulacion date: EstaAnulada reads it through DimeValorCampo,
' and Anular and Activar both check it before writing. A private recursive routine,
' CalculaExpedicion, walks piece types and builds weight and amount totals in arrays shared by
' reference. Most methods catch exceptions, pass them to MostrarError and return False, an empty
' string or Nothing, so callers see failure only through the return value.
Imports DevExpress.Utils.CommonDialogs.Internal

Imports SW.Util
Imports NorsaNia.StrMaestro.Datos

Namespace StrTrazabilidad.StrT

    Partial Public Class Doc
        Partial Friend Class MatV
            Partial Public Class Partidas

                ''' <summary>
                ''' Thin wrapper with no precondition check, so any partida can be set to P. It
                ''' returns False after a failed update, a refused confirmation or an exception
                ''' inside CambiarEstado.
                ''' </summary>
                Public Shared Function PasarAProvisional(ByVal Id As Integer, Optional Preguntar As Boolean = False) As Boolean
                    Return CambiarEstado(Id, "P", Preguntar)
                End Function
                ''' <summary>
                ''' Lets the partida reach state D only when none of its lines lacks FechaMatanza or
                ''' Clasificacion. Every path other than a successful CambiarEstado call returns
                ''' False, the Boolean default reached by Exit Function or by falling off the end. A
                ''' partida with no lines also counts 0 and so is allowed through.
                ''' </summary>
                Public Shared Function PasarADefinitivo(ByVal Id As Integer, Optional Preguntar As Boolean = False) As Boolean
                    Try
                        Dim SQL As String = "SELECT COUNT(ID) FROM MV_PARTIDASLIN WHERE (FECHAMATANZA IS NULL OR CLASIFICACION IS NULL)"
                        SQL &= " AND ID=" & Id.ToString
                        ' DimeValorCampos yields the single COUNT value in position 0. A Nothing
                        ' result shows a message and returns False.
                        Dim DatosLin() As Object = _Sesion.Db.DimeValorCampos(SQL)
                        If DatosLin Is Nothing Then
                            MsgBox("No se ha podido clasificar la partida. No hay animales. Error:" & Id)
                            Exit Function
                        Else
                            Dim NumElem As Integer
                            ' A_Integer converts the count. For example, three lines with a NULL
                            ' FechaMatanza give 3, which blocks the change and shows 3 at the end
                            ' of the message.
                            NumElem = _Sesion.Db.A_Integer(DatosLin(0))
                            If NumElem = 0 Then
                                Return CambiarEstado(Id, "D", Preguntar)
                            Else
                                MsgBox("La partida " & Id.ToString & " tiene animales sin clasificar y por tanto no puede pasarse a definitiva" & vbCrLf & DatosLin(0).ToString)
                            End If
                        End If

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
                ''' <summary>
                ''' Sets state E with the same checks and results as the other state wrappers.
                ''' </summary>
                Public Shared Function PasarAMatanza(ByVal Id As Integer, Optional Preguntar As Boolean = False) As Boolean
                    Return CambiarEstado(Id, "E", Preguntar)
                End Function


                ''' <summary>
                ''' Shared writer behind the three Pasar methods. Only P, D and E pass the first
                ''' check; anything else shows a message and returns False without touching the
                ''' database. The question is asked only when Preguntar is True, and answering No
                ''' returns False before any SQL is built.
                ''' </summary>
                Private Shared Function CambiarEstado(ByVal Id As Integer, Estado As String, Optional Preguntar As Boolean = False) As Boolean
                    Try
                        Select Case Estado
                            Case "P", "D", "E"
                            Case Else
                                MsgBox("Estado incorrecto:" & Estado)
                                Exit Function
                        End Select
                        If Preguntar Then
                            If MsgBox("¿Desea cambiar el estado de la partida?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Return False
                            End If
                        End If
                        Dim SQL As String
                        ' The state letter is quoted with PonComillas, while Id is an Integer and
                        ' is appended as a bare number.
                        SQL = "UPDATE MV_Partidas SET ESTADO=" & _Sesion.Db.SQL.PonComillas(Estado)
                        SQL &= " WHERE ID=" & Id.ToString
                        ' A result equal to Nothing is taken as failure: the message is shown and
                        ' the function falls through to return False.
                        If _Sesion.Db.EjecutarSql(SQL) = Nothing Then
                            MsgBox("Error actualizando estado")
                        Else
                            Return True
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Fills a ListView with every line of partida Id, ordered by Linea. A ListView
                ''' passed by the caller is only filled, and the method returns at once. With no
                ''' ListView, an FLV form is created, its LV is filled, and the form is shown
                ''' modally and disposed after it closes.
                ''' </summary>
                Public Shared Function ListaElementos(ByVal Id As Integer, Optional LV As ListView = Nothing) As Boolean
                    Try
                        ' Puntero records that this call created the FLV form, so only a form made
                        ' here is shown and disposed here.
                        Dim Puntero As Boolean = False
                        Dim LLV As FLV = Nothing
                        If LV Is Nothing Then
                            Puntero = True
                            LLV = New FLV
                            LV = LLV.LV
                        End If
                        Dim Sql As String
                        ' COALESCE turns each NULL part into an empty string before concatenating,
                        ' so ClasifEdad 'A' with a NULL Clasificacion yields 'A' instead of NULL.
                        ' The aliases rename the columns in the result handed to LV_Rellenar.
                        Sql = "SELECT Linea,Crotal,FechaMatanza,OrdenMatanza,COALESCE(ClasifEdad,'')+COALESCE(Clasificacion,'') Clasificación,PesoNetoConOreo Peso,PrecioCompra,EsPrecioAlzado,ImporteCompra,"
                        Sql &= "MarcaPelo,NumeroPelo,FechaNacimiento,Sexo,Raza,PaisOri AS PaisOrigen,ExplotacionNacimiento,PaisCri AS PaisCrianza,CrotalMadre,FechaCrea,UsuarioCrea"
                        Sql &= " FROM MV_PartidasLin"
                        Sql &= " WHERE Id=" & Id.ToString
                        Sql &= " ORDER BY Linea"
                        _Sesion.Db.LV_Rellenar(LV, Sql)
                        If Puntero Then
                            LLV.ShowDialog()
                            LLV.Dispose()
                        End If
                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
                ''' <summary>
                ''' Opens FMatVPrecios modally for partida Id, passing the Id through z_Id before
                ''' ShowDialog. True only means the form opened and closed without an exception, not
                ''' that anything was saved.
                ''' </summary>
                Public Shared Function EditarPreciosEHigados(ByVal Id As Integer) As Boolean
                    Try
                        Dim f As New FMatVPrecios
                        f.z_Id = Id
                        f.ShowDialog()
                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
                ''' <summary>
                ''' Recursive step over piece types 0 to 4 (letters M, P, L, P, Z). It moves the
                ''' count, weight and amount for Tipo out of slot 6 and into slot 7 of Numero, Pesos
                ''' and Importes, reads Pesos(8) as the reference weight, and tops slot 7 up toward
                ''' it. Partes collects a count and letter such as 2P, and Obs collects marks such
                ''' as -Avg-, -NB-, .Dup, Ok or --Fallo--. The three arrays, Partes and Obs are
                ''' ByRef and change in place across the recursion. MediasCanalesPtes is ByVal, so
                ''' each level works on its own copy.
                ''' </summary>
                Private Shared Function CalculaExpedicion(ByVal Tipo As Integer, ByRef Numero() As Integer, ByRef Pesos() As Double, ByRef Importes() As Double, ByRef Partes As String, ByRef Obs As String, ByVal PrecioDelantero As Double, ByVal PrecioBolas As Double, Optional MediasCanalesPtes As Integer = 2) As Boolean
                    Try
                        ' Past the last type, a single remaining half doubles the accumulated slot
                        ' 7 weight and amount (140 kg becomes 280 kg) and succeeds; any other
                        ' remainder is a failure. Setting MediasCanalesPtes to 0 here changes only
                        ' the local copy.
                        If Tipo > 4 Then
                            If MediasCanalesPtes = 1 Then
                                Obs &= ".Dup"
                                Pesos(7) *= 2
                                Importes(7) *= 2
                                MediasCanalesPtes = 0
                                Return True
                            Else
                                Obs &= "--Fallo--"
                                Return False
                            End If
                        End If
                        Dim Puntero As Boolean = False
                        Dim HuecoParaTraseros As Double
                        Dim Letras() As String = {"M", "P", "L", "P", "Z"}
                        ' A type with no pieces is skipped by recursing on the next Tipo with
                        ' everything else unchanged. Runs of empty types chain this way until a
                        ' non-empty type or Tipo 5 is reached.
                        If Numero(Tipo) = 0 Then
                            Tipo += 1
                            Return CalculaExpedicion(Tipo, Numero, Pesos, Importes, Partes, Obs, PrecioDelantero, PrecioBolas, MediasCanalesPtes)
                        Else
                            Partes &= Numero(Tipo) & Letras(Tipo)
                        End If
                        'Controlamos cuando se pasa del número de presas.
                        If Numero(Tipo) > MediasCanalesPtes And Tipo < 4 Then
                            Dim PesoEstandar As Double
                            PesoEstandar = Pesos(8) * MediasCanalesPtes / 2
                            Select Case Tipo
                                Case 1
                                    PesoEstandar *= 0.48
                                Case 2
                                    PesoEstandar = Pesos(8) * 0.16
                                Case 3
                                    PesoEstandar = Pesos(8) * 0.32
                            End Select
                            ' With Pesos(1)=150 and Numero(1)=3, 150*1.1=165 exceeds 144, so
                            ' weight and amount are averaged to 150*2/3=100. Otherwise only the
                            ' -NP- mark is added and the values stay as they are. Either way, the
                            ' surplus pieces (3-2=1) are taken off Numero(6) and the count is cut
                            ' to the remaining halves.
                            If Pesos(Tipo) * 1.1 > PesoEstandar Then 'Admitimos un 10% más de peso estándar
                                Obs &= "-Avg-"
                                Pesos(Tipo) = Pesos(Tipo) * MediasCanalesPtes / Numero(Tipo)
                                Importes(Tipo) = Importes(Tipo) * MediasCanalesPtes / Numero(Tipo)
                            Else
                                Obs &= "-N" & Letras(Tipo) & "-"
                            End If
                            Numero(6) -= Numero(Tipo) - MediasCanalesPtes
                            Numero(Tipo) = MediasCanalesPtes
                        End If


                        ' Transfers this type out of the pending slot 6 and into the expedition
                        ' slot 7 for weight, amount and count, so the two slots stay balanced.
                        Pesos(7) += Pesos(Tipo)
                        Pesos(6) -= Pesos(Tipo)
                        Importes(7) += Importes(Tipo)
                        Importes(6) -= Importes(Tipo)
                        Numero(7) += Numero(Tipo)
                        Numero(6) -= Numero(Tipo)
                        ' Each case then adds estimated weight and amount to slot 7 for the parts
                        ' not physically present.
                        Select Case Tipo
                            Case 0
                            Case 1 'Delanteras
                                ' And binds tighter than Or, so the whole remainder
                                ' Pesos(8)-Pesos(1) is used when there are two fore pieces, or
                                ' when there are no type 2 and no type 3 pieces. Otherwise the
                                ' rear is extrapolated from a 48/52 split: 100 kg gives
                                ' 100/0.48*0.52≈108.3 kg, priced at PrecioDelantero.
                                If Numero(Tipo) = 2 Or Numero(2) = 0 And Numero(3) = 0 Then
                                    HuecoParaTraseros = Pesos(8) - Pesos(Tipo)
                                Else
                                    HuecoParaTraseros = Pesos(Tipo) / 0.48 * 0.52
                                End If
                                Pesos(7) += HuecoParaTraseros
                                Importes(7) += HuecoParaTraseros * PrecioDelantero
                            Case 2 'Bolas
                                ' The number of type 3 pieces decides what is added for them. None
                                ' extrapolates from a 16/32 split priced at PrecioBolas (20 kg
                                ' gives 40 kg). One is counted once, or doubled when Numero(2) is
                                ' not 1. Two are added as recorded. More than two are scaled to
                                ' the remaining halves and marked -NB-.
                                Select Case Numero(3)
                                    Case 0
                                        HuecoParaTraseros = Pesos(Tipo) / 0.16 * 0.32
                                        Dim ImporteTmp As Double = HuecoParaTraseros * PrecioBolas
                                        Pesos(7) += HuecoParaTraseros
                                        Importes(7) += ImporteTmp
                                    Case 1
                                        If Numero(Tipo) = 1 Then
                                            HuecoParaTraseros = Pesos(3)
                                            Dim ImporteTmp As Double = Importes(3)
                                            Pesos(7) += HuecoParaTraseros
                                            Importes(7) += ImporteTmp
                                        Else
                                            HuecoParaTraseros = Pesos(3) * 2
                                            Dim ImporteTmp As Double = Importes(3) * 2
                                            Pesos(7) += HuecoParaTraseros
                                            Importes(7) += ImporteTmp
                                        End If
                                    Case 2
                                        Dim ImporteTmp As Double = Pesos(3)
                                        Pesos(7) += ImporteTmp
                                        Importes(7) += Importes(3)
                                    Case Is > 2
                                        Dim PesoTmp As Double
                                        Dim ImporteTmp As Double
                                        PesoTmp = Pesos(3) * MediasCanalesPtes / Numero(3)
                                        ImporteTmp = Importes(3) * MediasCanalesPtes / Numero(3)
                                        Obs &= "-NB-"
                                        Pesos(7) += PesoTmp
                                        Importes(7) += ImporteTmp
                                End Select
                                ' Whatever is still missing up to Pesos(8) is added at
                                ' PrecioDelantero, which leaves Pesos(7) equal to Pesos(8) after a
                                ' type 2 step. The difference is negative, and lowers the amount,
                                ' when slot 7 already exceeds Pesos(8).
                                HuecoParaTraseros = Pesos(8) - Pesos(7)
                                Pesos(7) += HuecoParaTraseros
                                Importes(7) += HuecoParaTraseros * PrecioDelantero
                            Case 3 'Lomos, cadera y solomillos
                                Dim PesoAux, ImporteAux, Dif As Double
                                ' Adds half of the type 3 weight and amount (0.16/0.32 = 0.5), so
                                ' 40 kg adds 20 kg. It then fills slot 7 up to Pesos(8) at
                                ' PrecioDelantero, as the type 2 step does.
                                PesoAux = Pesos(Tipo) * 0.16 / 0.32
                                ImporteAux = Importes(Tipo) * 0.16 / 0.32
                                Pesos(7) += PesoAux
                                Importes(7) += ImporteAux
                                Dif = Pesos(8) - Pesos(7)
                                Pesos(7) += Dif
                                Importes(7) += Dif * PrecioDelantero
                            Case 4
                                ' Same ending as the branch for Tipo greater than 4: only one
                                ' remaining half is accepted, and it doubles slot 7.
                                If MediasCanalesPtes = 1 Then
                                    Obs &= ".Dup"
                                    Pesos(7) *= 2
                                    Importes(7) *= 2
                                    MediasCanalesPtes = 0
                                    Return True
                                Else
                                    Obs &= "--Fallo--"
                                    Return False
                                End If
                        End Select
                        ' A single piece uses up one half. When no halves remain the calculation
                        ' stops with True; otherwise it continues with the next type for the other
                        ' half. Any other count ends here with Ok.
                        If Numero(Tipo) = 1 Then
                            MediasCanalesPtes -= 1
                            If MediasCanalesPtes = 0 Then
                                Return True
                            End If
                            Tipo += 1
                            Return CalculaExpedicion(Tipo, Numero, Pesos, Importes, Partes, Obs, PrecioDelantero, PrecioBolas, MediasCanalesPtes)
                        End If
                        Obs &= "Ok"
                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Returns one field of line Linea of partida Id as text. Campo is placed verbatim
                ''' in the SELECT list, so it may be any column name or expression. No row or an
                ''' exception yields an empty string, and so does a NULL value, since DBNull
                ''' converts to empty text.
                ''' </summary>
                Public Shared Function DimeValorCampoLinea(ByVal Id As Integer, ByVal Linea As Integer, ByVal Campo As String) As String
                    Dim DatosHijo() As Object
                    Try
                        Dim SQL As String
                        SQL = "SELECT " & Campo & " FROM MV_PartidasLin"
                        SQL &= " WHERE Id=" & Id.ToString & " AND Linea=" & Linea.ToString
                        DatosHijo = _Sesion.Db.DimeValorCampos(SQL)
                        If DatosHijo Is Nothing Then Return ""
                        Return DatosHijo(0).ToString
                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function
                ''' <summary>
                ''' Same lookup, but keyed by OrdenMatanza instead of Id and Linea, so it can match
                ''' lines of different partidas. The value comes from position 0 of what
                ''' DimeValorCampos returns for the sorted query.
                ''' </summary>
                Public Shared Function DimeValorCampoLinea(ByVal NumeroMatanza As Integer, ByVal Campo As String) As String
                    Dim DatosHijo() As Object
                    Try
                        Dim SQL As String
                        SQL = "SELECT " & Campo & " FROM MV_PartidasLin"
                        SQL &= " WHERE OrdenMatanza=" & NumeroMatanza
                        SQL &= " ORDER BY FechaMatanza DESC"                                                                                                                    'Recogemos la más reciente
                        DatosHijo = _Sesion.Db.DimeValorCampos(SQL)
                        If DatosHijo Is Nothing Then Return ""
                        Return DatosHijo(0).ToString
                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function
                ''' <summary>
                ''' Returns the whole array for a comma-separated Campos list, in the order given.
                ''' No row or an exception gives Nothing, so callers must check before indexing.
                ''' </summary>
                Public Shared Function DimeValorCamposLinea(ByVal NumeroMatanza As Integer, ByVal Campos As String) As Object()
                    Dim DatosHijo() As Object
                    Try
                        Dim SQL As String
                        SQL = "SELECT " & Campos & " FROM MV_PartidasLin"
                        SQL &= " WHERE OrdenMatanza=" & NumeroMatanza
                        SQL &= " ORDER BY FechaMatanza DESC"                                                                               'Recogemos la más reciente
                        DatosHijo = _Sesion.Db.DimeValorCampos(SQL)
                        If DatosHijo Is Nothing Then Exit Function
                        Return DatosHijo
                    Catch ex As Exception
                        MostrarError(ex)
                        Return Nothing
                    End Try
                End Function

                ''' <summary>
                ''' Header-table counterpart of DimeValorCampoLinea. It reads from MV_Partidas by Id
                ''' and returns an empty string for no row, a NULL value or an exception.
                ''' </summary>
                Public Shared Function DimeValorCampo(ByVal Id As Integer, ByVal Campo As String) As String
                    Dim Registro() As Object
                    Try
                        Dim SQL As String
                        SQL = "SELECT " & Campo & " FROM MV_Partidas"
                        SQL &= " WHERE Id=" & Id
                        Registro = _Sesion.Db.DimeValorCampos(SQL)
                        If Registro Is Nothing Then Return ""
                        Return Registro(0).ToString
                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function
                ''' <summary>
                ''' Returns the requested MV_Partidas columns for Id as an array. Both the no-row
                ''' path and the exception path end the function without a value, so the caller gets
                ''' Nothing.
                ''' </summary>
                Public Shared Function DimeValorCampos(ByVal Id As Integer, ByVal Campos As String) As Object()
                    Dim Registro() As Object
                    Try
                        Dim SQL As String
                        SQL = "SELECT " & Campos & " FROM MV_Partidas"
                        SQL &= " WHERE Id=" & Id
                        Registro = _Sesion.Db.DimeValorCampos(SQL)
                        If Registro Is Nothing Then Exit Function
                        Return Registro
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' A partida counts as annulled only when FechaAnulacion reads back as non-empty
                ''' text. A NULL date, a missing row or a failed read all give False.
                ''' </summary>
                Public Shared Function EstaAnulada(ByVal Id As Integer) As Boolean
                    Try
                        Dim FechaAnulacion As String = DimeValorCampo(Id, "FechaAnulacion")
                        If FechaAnulacion <> "" Then
                            Return True
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Single-column update through _Sesion.Db.Actualizar with the condition
                ''' Id=&lt;Id&gt;. Unlike its neighbours it has no handler, so exceptions reach the
                ''' caller.
                ''' </summary>
                Public Shared Function Actualizar(ByVal Id As Integer, ByVal Campo As String, ByVal Valor As Object) As Boolean
                    Return _Sesion.Db.Actualizar("MV_Partidas", "Id=" & Id.ToString, {Campo}, {Valor})
                End Function

                ''' <summary>
                ''' Reverses Anular by clearing FechaAnulacion. It requires the Matanza_V_Partidas
                ''' permission and a partida that is already annulled. A refusal, a No to the
                ''' confirmation or a Nothing result from EjecutarSql all return False.
                ''' UsuarioAnulacion and MotivoAnulacion are left as they were.
                ''' </summary>
                Public Shared Function Activar(ByVal Id As Integer, Optional PedirConfirmacion As Boolean = False) As Boolean
                    Try
                        If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Exit Function
                        If Not EstaAnulada(Id) Then
                            DarMensaje("No está anulada!!!  Id=" & Id)
                            Exit Function
                        End If
                        If PedirConfirmacion Then
                            If MsgBox("¿Está seguro de que desea activar la partida " & Id & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function
                        End If
                        Dim Sql As String
                        Sql = "UPDATE MV_Partidas SET FechaAnulacion=NULL WHERE ID=" & Id
                        If _Sesion.Db.EjecutarSql(Sql) <> Nothing Then Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
                ''' <summary>
                ''' Marks partida Id as annulled by stamping the current time, the current user and
                ''' a reason. It stops with False when the permission is missing, the partida is
                ''' already annulled, the confirmation is refused or the reason prompt is cancelled.
                ''' The prompt appears only when the reason is empty. Because the parameter is
                ''' ByRef, the caller's variable holds the reason afterwards, so later calls with
                ''' the same variable skip the prompt.
                ''' </summary>
                Public Shared Function Anular(ByVal Id As Integer, Optional ByRef MotivoAnulacion As String = "", Optional PedirConfirmacion As Boolean = False) As Boolean
                    Try
                        If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Exit Function
                        If EstaAnulada(Id) Then
                            DarMensaje("Ya estaba " & Id)
                            Exit Function
                        End If
                        If PedirConfirmacion Then
                            If MsgBox("¿Está seguro de que desea anular las partidas seleccionadas?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function
                        End If
                        If MotivoAnulacion = "" Then
                            If Not StrInputBox("Motivo anulación:", MotivoAnulacion) Then Return False
                        End If
                        Dim Sql As String
                        ' Now is formatted through A_Fecha, and both strings go through
                        ' PonComillas, before being concatenated into the statement.
                        Sql = "UPDATE MV_Partidas SET FechaAnulacion=" & _Sesion.Db.SQL.A_Fecha(Now)
                        Sql &= ",UsuarioAnulacion=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                        Sql &= ",MotivoAnulacion=" & _Sesion.Db.SQL.PonComillas(MotivoAnulacion)
                        Sql &= " WHERE ID=" & Id
                        If _Sesion.Db.EjecutarSql(Sql) <> Nothing Then Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
                ''' <summary>
                ''' Deletes the MV_Partidas row itself. Only users whose name uppercases to SYSTEM
                ''' or SOPORTE get past the first check; everyone else is told to annul instead.
                ''' Nothing here touches MV_PartidasLin. A Nothing result from EjecutarSql shows an
                ''' error message and returns False.
                ''' </summary>
                Public Shared Function Borrar(ByVal Id As Integer, Optional PedirConfirmacion As Boolean = False) As Boolean
                    Try
                        Select Case _ST.Usuario.ToUpper
                            Case "SYSTEM", "SOPORTE"
                            Case Else
                                MsgBox("Sólo el administrador del sistema puede borrar partidas. Anúlelas si es necesario")
                                Exit Function
                        End Select


                        If PedirConfirmacion Then
                            If MsgBox("¿Está seguro de que desea borrar las partidas seleccionadas?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function
                        End If

                        Dim Sql As String
                        Sql = "DELETE FROM MV_Partidas WHERE ID=" & Id
                        If _Sesion.Db.EjecutarSql(Sql) <> Nothing Then Return True
                        MsgBox("Error borrando partida " & Id)
                        Return False
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
            End Class

        End Class
    End Class
End Namespace
