' Saves per-element values and hands out sequence numbers and codes, all through the shared
' _core.dbE connection. The first GrabarDatosProcesados walks a container's controls and turns
' each tagged control's text into an SQL literal. It passes parallel field and value arrays to the
' second overload, which makes sure an ELEM_PROC row exists and then updates it. __Contadores
' advances numeric counters in TB_CONTADORES with a compare-on-update retry. It also builds
' four-character codes from TB_CONTADOR_ALFA, first claiming the row's BLOQUEO column and then
' reading and rewriting the stored code. __ProduccionAgrupaciones keeps the core reference and
' exposes shortcuts to the database and to the elements table name.
Imports System.Windows.Forms

Partial Public Class __Core
    Partial Public Class __Empresa

        Partial Public Class __ElementosProcesados

            ''' <summary>
            ''' Only direct children of Contenedor are scanned, and a control takes part when its
            ''' Tag text contains "Campo=". The Tag is split on tabs. The CAMPO piece is stored as
            ''' it stands in Campos, and the TIPOC piece picks the conversion: F for date, N for
            ''' number, anything else through PonComillas. Returns True without touching the
            ''' database when no field was collected, and False after reporting an exception.
            ''' </summary>
            Public Function GrabarDatosProcesados(Id As String, Contenedor As Control) As Boolean
                Try
                    ' Both arrays start with two slots and grow one slot per field from the third
                    ' field on, so they stay index-aligned. With a single field the second slot
                    ' stays Nothing, and the other overload skips it.
                    Dim Campos(1) As String
                    Dim DatosSql(1) As String
                    Dim NumCampos As Integer = 0
                    For Each CTL As Control In Contenedor.Controls
                        If CTL.Tag IsNot Nothing Then
                            Dim Cadena As String = CTL.Tag.ToString
                            If InStr(Cadena, "Campo=") > 0 Then
                                Dim Pts() As String = Cadena.Split(vbTab)
                                Dim Valor As String = CTL.Text
                                Dim TipoC As String = ""
                                ' Controls with empty text are skipped entirely, so no field is
                                ' counted for them and the UPDATE leaves that column untouched.
                                If Valor = "" Then
                                Else
                                    For Each Pto As String In Pts
                                        Select Case SL.Datos.VCad(Pto, "=").ToUpper
                                            Case "CAMPO"
                                                NumCampos += 1
                                                If NumCampos > 2 Then
                                                    ReDim Preserve Campos(NumCampos - 1)
                                                    ReDim Preserve DatosSql(NumCampos - 1)
                                                End If
                                                Campos(NumCampos - 1) = Pto
                                            Case "TIPOC"
                                                TipoC = Pto
                                        End Select
                                    Next
                                    If Valor = "" Then
                                        Valor = "NULL"
                                    Else
                                        Select Case TipoC
                                            Case "F" 'Fecha
                                                If IsDate(Valor) Then
                                                    ' InStr returns a position, so any ':' in the text
                                                    ' counts as True and asks A_Fecha to include the
                                                    ' time; a date without ':' passes False.
                                                    If InStr(Valor, ":") Then
                                                        Valor = _core.dbE.SQL.A_Fecha(CDate(Valor), True)
                                                    Else
                                                        Valor = _core.dbE.SQL.A_Fecha(CDate(Valor), False)
                                                    End If
                                                Else
                                                    ' Text that IsDate or IsNumeric rejects becomes the
                                                    ' literal NULL instead of raising an error.
                                                    Valor = "NULL"
                                                End If
                                            Case "N" 'Numero
                                                If IsNumeric(Valor) Then
                                                    Valor = _core.dbE.SQL.A_Numero(CDbl(Valor))
                                                Else
                                                    Valor = "NULL"
                                                End If
                                            Case Else
                                                Valor = _core.dbE.SQL.PonComillas(Valor)
                                        End Select
                                    End If
                                    ' The value goes into the slot of the last CAMPO piece counted
                                    ' for this control.
                                    DatosSql(NumCampos - 1) = Valor
                                End If
                            End If
                        End If
                    Next
                    If NumCampos > 0 Then
                        Return GrabarDatosProcesados(Id, Campos, DatosSql)
                    Else
                        Return True
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Inserts an ELEM_PROC row holding only the ID. An empty Id, a failed statement or any
            ''' exception returns False without showing a message.
            ''' </summary>
            Public Function CrearRegistroElemProc(Id As String) As Boolean
                Try
                    If Id <> "" Then
                        Dim Sql As String = "INSERT INTO ELEM_PROC (ID) VALUES (" & Id.SQL_EntreComillas("'") & ")"
                        If _core.dbE.EjecutarSql(Sql, False) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Campos and ValoresSql are read by the same index, and each value must already be an
            ''' SQL literal because it is concatenated as is. Returns True when no field name is
            ''' present, and otherwise returns the result of the UPDATE.
            ''' </summary>
            Public Function GrabarDatosProcesados(Id As String, Campos() As String, ValoresSql() As String) As Boolean
                Try
                    ' The result of the insert is ignored, so the UPDATE below runs whether or not
                    ' a new row could be created.
                    CrearRegistroElemProc(Id)
                    Dim Sql As String = ""
                    Dim ActualizadoAlgo As Boolean = False
                    For Pos = 0 To Campos.GetUpperBound(0)
                        Dim Campo As String = Campos(Pos)
                        ' In Visual Basic, Nothing compares equal to "", so unfilled slots left by
                        ' the first overload are skipped here.
                        If Campo <> "" Then
                            ActualizadoAlgo = True
                            Dim Valor As String = ValoresSql(Pos)
                            If Valor IsNot Nothing Then
                                If Valor <> "" Then
                                    ' The first pair gets a leading space and later pairs a comma.
                                    ' For example, Campos {"A","B"} with values {"1","NULL"} gives
                                    ' " A=1, B=NULL", and the statement becomes UPDATE ELEM_PROC
                                    ' SET A=1, B=NULL WHERE ID=...
                                    If Sql = "" Then
                                        Sql += " "
                                    Else
                                        Sql += ", "
                                    End If
                                    Sql += Campo & "=" & Valor
                                End If
                            End If
                        End If
                    Next
                    If ActualizadoAlgo Then
                        Sql = "UPDATE ELEM_PROC SET" & Sql & " WHERE ID=" & _core.dbE.SQL.PonComillas(Id)

                        If _core.dbE.EjecutarSql(Sql, False) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
            Public Function ExistenElementosProcesados() As Boolean
                Try
                    ' Looks for a view named ElemProc in the dbo schema of the current database;
                    ' any error is reported and reads as False.
                    Return _core.dbE.Info.ExisteVista(_core.dbE.Info.Database, "dbo", "ElemProc")
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class


        Public Class __Contadores
            Private _core As __Core
            Public Sub New(core_ As __Core)
                _core = core_
            End Sub
            ''' <summary>
            ''' Empty Tipo or Serie returns False at once. The text in campos goes straight into the
            ''' SELECT list, and whatever DimeValorCampos yields is handed back through valores. The
            ''' result is True exactly when that is not Nothing.
            ''' </summary>
            Public Function Existe(Tipo As String, Serie As String, Optional ByRef Empresa As String = "",
                           Optional ByRef Delega As String = "", Optional ByRef Ejercicio As String = "",
                           Optional campos As String = "NUMERO,MAXIMO,MINIMO", Optional ByRef valores() As Object = Nothing) As Boolean

                If Tipo = "" Or Serie = "" Then Return False
                ' Empresa, Delega and Ejercicio are ByRef, so the caller receives the defaults
                ' filled in here. Ejercicio defaults to the four-digit year of DimeFecha(False).
                If Empresa = "" Then Empresa = _core.Sistema.Empresa.Codigo
                If Delega = "" Then Delega = _core.Sistema.Empresa.Delegacion
                If Ejercicio = "" Then Ejercicio = Format(_core.DimeFecha(False), "yyyy")
                ' A row whose EJERCICIO is '9999' matches any year and acts as a counter shared by
                ' all years.
                Dim CPend As String = " TIPO=" & Tipo.SQL_EntreComillas("'") & " AND SERIE=" & Serie.SQL_EntreComillas("'") & " AND EMPRESA=" & Empresa.SQL_EntreComillas("'") & " AND DELEGACION=" & Delega.SQL_EntreComillas("'") &
                                      " AND (EJERCICIO=" & Ejercicio.SQL_EntreComillas("'") & " OR EJERCICIO='9999') "
                Dim Sql As String = "SELECT " & campos & " FROM TB_CONTADORES WHERE " & CPend
                ' A four-digit year sorts before '9999', so when both rows exist the year-specific
                ' one is returned first.
                Sql += " ORDER BY EJERCICIO"
                valores = _core.dbE.DimeValorCampos(Sql)
                If valores Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Function

            ''' <summary>
            ''' Returns the next number of a counter and, unless NoMoverContador is set, stores it.
            ''' A concurrent change is detected by the NUMERO guard in the UPDATE. Returns 0 on bad
            ''' input, on exhausted retries, on an exception, or when a missing counter is not
            ''' created.
            ''' </summary>
            Public Function DimeNumero(Tipo As String, Serie As String, Optional ByRef Empresa As String = "",
                                    Optional ByRef Delega As String = "", Optional ByRef Ejercicio As String = "",
                                    Optional ByRef NoMoverContador As Boolean = False, Optional ByRef NoDarMensajes As Boolean = False,
                                    Optional ByVal NumeroForzado As Integer = -1) As Integer
                Try
                    If Tipo = "" Or Serie = "" Then
                        MsgBox("Contador incorrecto")
                        Return 0
                    End If

                    Dim CodEquipo As String = _core.Puesto
                    ' The workstation code from _core.Puesto must be exactly three characters;
                    ' otherwise no number is handed out.
                    If Len(CodEquipo) <> 3 Then
                        MsgBox("El número de equipo es incorrecto. Debe tener 3 Dígitos.")
                        Return 0
                    End If
                    If Empresa = "" Then Empresa = _core.Sistema.Empresa.Codigo
                    If Delega = "" Then Delega = _core.Sistema.Empresa.Delegacion
                    If Ejercicio = "" Then Ejercicio = Format(_core.DimeFecha(False), "yyyy")

                    Dim CPend As String = " TIPO=" & Tipo.SQL_EntreComillas("'") & " AND SERIE=" & Serie.SQL_EntreComillas("'") & " AND EMPRESA=" & Empresa.SQL_EntreComillas("'") & " AND DELEGACION=" & Delega.SQL_EntreComillas("'") &
                                      " AND (EJERCICIO=" & Ejercicio.SQL_EntreComillas("'") & " OR EJERCICIO='9999') "

                    Dim Numero As Integer
                    Dim Recuperado As Boolean
                    Dim itMax As Integer = 0
                    ' Each pass re-reads the row, so after a lost UPDATE the next attempt starts
                    ' from the value the other writer stored.
                    Do
                        itMax = itMax + 1
                        Dim Sql As String = "SELECT NUMERO,MAXIMO,MINIMO FROM TB_CONTADORES WHERE " & CPend
                        Sql += " ORDER BY EJERCICIO"
                        Dim valores() As Object = _core.dbE.DimeValorCampos(Sql)
                        If valores IsNot Nothing Then
                            Recuperado = False
                            Numero = _core.dbE.A_Integer(valores(0))
                            Dim Maximo As Integer = _core.dbE.A_Integer(valores(1))
                            Dim Minimo As Integer = _core.dbE.A_Integer(valores(2))

                            Dim NContadorAnterior As Integer = Numero 'Para poder actualizar solo si el contador no ha cambiado

                            ' Subtracting one lets the common "+1" below yield the forced value.
                            ' NumeroForzado 50 gives Numero 49, stores 50 and returns 50.
                            ' NContadorAnterior still holds the stored value, so the guard is
                            ' unaffected.
                            If NumeroForzado >= 0 Then Numero = NumeroForzado - 1
                            ' Wrap-around only applies when MAXIMO is positive. With NUMERO 99,
                            ' MAXIMO 99 and MINIMO 1, Numero becomes 0, so 1 is stored and
                            ' returned.
                            If Maximo > 0 Then
                                If Numero + 1 > Maximo Then Numero = Minimo - 1
                            End If

                            ' Preview mode returns the next number without writing it, so a later
                            ' call can hand out the same value again.
                            If NoMoverContador Then
                                Recuperado = True
                            Else
                                ' The guard AND NUMERO=<value read> makes the write conditional on
                                ' nobody having moved the counter since the SELECT; a reported
                                ' failure leads to another pass.
                                If _core.dbE.EjecutarSql("UPDATE TB_CONTADORES SET NUMERO=" & (Numero + 1) & " WHERE " & CPend & " AND NUMERO=" & NContadorAnterior, False) Then Recuperado = True
                            End If
                            If Recuperado Then
                                Numero += 1
                                Exit Do
                            Else
                                ' Attempts 11 to 16 each show a message, and the sixteenth failure
                                ' gives up with 0.
                                If itMax > 10 Then SW.Util.DarMensaje("It CONTADOR " & itMax)
                                If itMax > 15 Then
                                    Numero = 0
                                    Exit Do
                                End If
                            End If
                        Else
                            ' No counter row was found. Unless messages are suppressed, the user
                            ' may create one by typing X- followed by the starting number.
                            If NoDarMensajes = False Then
                                Dim NuevoC As String = InputBox("Empresa:" & Empresa & "-Delegación:" & Delega &
                                                                vbCrLf & "NO RECUPERO EL CONTADOR '" & Tipo & "' PARA LA SERIE '" & Serie & "' " & Ejercicio & vbCrLf & "(Nuevo contador:  X-número)")
                                ' For example, "X-100" strips the prefix, sets Numero to 100 and
                                ' inserts a row with NUMERO 100. That number is returned as is,
                                ' without the increment. Shorter or differently prefixed input
                                ' creates nothing.
                                If Len(NuevoC) > 2 Then
                                    If Left(NuevoC, 2) = "X-" Then
                                        NuevoC = Right(NuevoC, Len(NuevoC) - 2)
                                        Numero = NuevoC.A_Integer

                                        ' The new row sets no MAXIMO or MINIMO, so wrap-around
                                        ' stays off for it. The result of EjecutarSql is ignored.
                                        Sql = "INSERT INTO TB_CONTADORES () VALUES ()"
                                        Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "TIPO", Tipo, True)
                                        Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "EMPRESA", Empresa, True)
                                        Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "DELEGACION", Delega, True)
                                        Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "EJERCICIO", Ejercicio, True)
                                        Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "SERIE", Serie, True)
                                        Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "NUMERO", Format(Numero, ""), False)
                                        _core.dbE.EjecutarSql(Sql, False)
                                    End If
                                End If
                            End If
                            Exit Do
                        End If
                    Loop
                    Return Numero
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function


            ''' <summary>
            ''' Produces the next alphanumeric code for Serie in the current company and in the year
            ''' of _core.Fecha, without a DELEGACION filter. Returns "" whenever no code could be
            ''' issued.
            ''' </summary>
            Public Function DimeContadorAlfa(Serie As String) As String
                Try
                    Dim Cpend As String = "EMPRESA='" & _core.Sistema.Empresa.Codigo & "' AND EJERCICIO='" & Format(_core.Fecha, "yyyy") & "' AND SERIE=" & _core.dbE.SQL.PonComillas(Serie)
                    Dim itMax As Integer = 0
                    Do
                        itMax = itMax + 1
                        ' Gives up after 100 failed attempts to claim the row.
                        If itMax > 100 Then
                            MsgBox("EL CONTADOR ESTA BLOQUEADO")
                            Exit Do
                        End If
                        ' Writing this workstation's code into BLOQUEO, only where it is NULL,
                        ' claims the row. Other callers then fail this same UPDATE until the lock
                        ' is cleared below.
                        If _core.dbE.EjecutarSql("UPDATE TB_CONTADOR_ALFA SET BLOQUEO='" & _core.Puesto & "' WHERE BLOQUEO IS NULL AND " & Cpend, False) Then
                            Dim Sql As String = "SELECT ID FROM TB_CONTADOR_ALFA WHERE " & Cpend
                            Dim valores() As Object = _core.dbE.DimeValorCampos(Sql)
                            If valores IsNot Nothing Then
                                Dim SQL_ As String = DimeSiguienteCodAlmacen(valores(0).ToString)
                                ' Even when no next code exists, the lock is released so the
                                ' counter does not stay blocked.
                                If SQL_ = "" Then
                                    _core.dbE.EjecutarSql("UPDATE TB_CONTADOR_ALFA SET BLOQUEO=NULL WHERE BLOQUEO='" & _core.Puesto & "' AND " & Cpend, False)
                                    Return ""
                                End If
                                ' The new code and the release are written in one statement,
                                ' filtered on this workstation's own lock.
                                _core.dbE.EjecutarSql("UPDATE TB_CONTADOR_ALFA SET BLOQUEO=NULL,ID='" & SQL_ & "' WHERE BLOQUEO='" & _core.Puesto & "' AND " & Cpend, False)
                                Return SQL_
                            Else
                                Exit Do
                            End If
                        Else
                            ' When the claim failed, BLOQUEO is read to show which workstation
                            ' holds it before the next attempt; a missing row ends the loop.
                            Dim Sql As String = "SELECT BLOQUEO FROM TB_CONTADOR_ALFA WHERE " & Cpend
                            Dim Valores() As Object = _core.dbE.DimeValorCampos(Sql)
                            If Valores Is Nothing Then
                                SW.Util.DarMensaje("¿CONTADOR ALFA SERIE " & Serie & "?")
                                Exit Do
                            Else
                                SW.Util.DarMensaje("Cont. alfa MAQ" & Valores(0).ToString)
                            End If
                        End If
                    Loop
                    Return ""
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Takes the last code, which must be exactly 4 characters, uppercases it and
            ''' increments it from the right. Any position already at 'Z' or above carries to its
            ''' left neighbour. Returns "" when the code length is wrong or the codes are used up.
            ''' </summary>
            Private Function DimeSiguienteCodAlmacen(UltimoCodigo As String) As String
                Try
                    Dim CodCorto As Integer = 4
                    If Len(UltimoCodigo) <> 4 Then
                        MsgBox("Código de almacén incorrecto: '" & UltimoCodigo & "'")
                        Return ""
                    End If
                    UltimoCodigo = UltimoCodigo.ToUpper
                    Do
                        Dim Ultimo As String = Mid(UltimoCodigo, CodCorto, 1)
                        Dim AscCodigo As Integer = Asc(Ultimo)
                        ' For example, "12AZ" carries from position 4 to position 3, where 'A'
                        ' becomes 'B'. "ZZZZ" carries past position 1, and the codes are
                        ' exhausted.
                        If AscCodigo >= 90 Then
                            CodCorto = CodCorto - 1
                            If CodCorto = 0 Then
                                MsgBox("Se han acabado los códigos de almacén. Hay que realizar una limpieza de los códigos ya vendidos Y MOVER EL CONTADOR AL PRINCIPIO. AVISE AL ENCARGADO.")
                                Return ""
                            End If
                        Else
                            Dim Siguiente As Integer
                            Select Case CodCorto
                                ' The last position holds only letters: any digit moves to 'A',
                                ' and a letter moves up by one. Earlier positions run through
                                ' digits, then '9' goes to 'A', then the letters.
                                Case 4
                                    Select Case AscCodigo
                                        Case Is < 57 ' <9
                                            Siguiente = 65
                                        Case Is >= 65 ' >A
                                            Siguiente = AscCodigo + 1
                                        Case 57 ' 9
                                            Siguiente = 65
                                    End Select
                                Case Else
                                    Select Case AscCodigo
                                        Case Is < 57, Is >= 65 ' <9
                                            Siguiente = AscCodigo + 1
                                        Case 57 ' 9
                                            Siguiente = 65
                                    End Select
                            End Select

                            Dim Codigo1 As String
                            Select Case CodCorto
                                Case 4
                                    ' Positions to the right of the incremented one restart at
                                    ' their lowest values. "12AZ" gives "12BA", "1ZZZ" gives
                                    ' "211A" and "9ZZZ" gives "A11A".
                                    Codigo1 = Left(UltimoCodigo, CodCorto - 1) & Chr(Siguiente)
                                Case 3
                                    Codigo1 = Left(UltimoCodigo, CodCorto - 1) & Chr(Siguiente) & "A"
                                Case 2
                                    Codigo1 = Left(UltimoCodigo, CodCorto - 1) & Chr(Siguiente) & "1A"
                                Case 1
                                    Codigo1 = Left(UltimoCodigo, CodCorto - 1) & Chr(Siguiente) & "11A"
                                Case Else
                                    MsgBox("¿CodCorto?")
                                    Codigo1 = Left(UltimoCodigo, CodCorto - 1) & Chr(Siguiente) & StrDup(4 - CodCorto,
                                                  "1")
                            End Select
                            ' With the NoComprobarCodCorto parameter set, the candidate is
                            ' returned without checking that it is free.
                            If _core.ParametroConfiguracion("NoComprobarCodCorto").A_Boolean Then Return Codigo1
                            ' A candidate already used by a production element is skipped by
                            ' recursing from it, until a free code is found or the codes run out.
                            If _core.Empresa.ProduccionElementos.Existe(Codigo1, "", "", "", False, True) Then
                                Return DimeSiguienteCodAlmacen(Codigo1)
                            Else
                                Return Codigo1
                            End If
                        End If
                    Loop
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

        End Class

        Partial Public Class __ProduccionAgrupaciones
            Private _core As __Core
            Public Sub New(core_ As __Core)
                _core = core_
            End Sub
            ''' <summary>
            ''' Shortcut to the core's dbE connection.
            ''' </summary>
            Private ReadOnly Property db As SW.__DB
                Get
                    Return _core.dbE
                End Get
            End Property
            ''' <summary>
            ''' Prefers the table name of ProduccionElementos, and falls back to
            ''' TablaElementos(False) when that name is empty.
            ''' </summary>
            Private ReadOnly Property TablaElementos As String
                Get
                    Dim tb As String = _core.Empresa.ProduccionElementos.Tabla
                    If tb = "" Then tb = _core.Empresa.TablaElementos(False)
                    Return tb
                End Get
            End Property
        End Class
    End Class
End Class
