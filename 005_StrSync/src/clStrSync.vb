' Holds the definition of a table-copy job over SqlClient connections, reads and writes it as a
' key=value text file, and runs it. Leer fills the properties and the Tablas DataTable, whose
' columns come from CrearDataTable, from lines that follow a StrSync header; TextoGrabar and
' Grabar write the same format back. Ejecutar opens the origin and optional destination
' connections and hands off to EjecutarCopia. EjecutarCopia walks the Tablas rows as a
' parent-child tree, starting from rows with an empty TablaPadre: it copies each table, may delete
' the copied origin rows, then recurses into the children. Transaccion brackets each top-level
' EjecutarCopia call, and _GrabarLog appends timestamped lines to ArchivoLog.
Imports SL
Imports System.Data.SqlClient

Public Class ClStrSync
    ''' <summary>
    ''' Traspaso copies and then deletes the copied origin rows, Copia only copies, and Ejecutar
    ''' rejects Sincro with an exception; Leer maps any unknown Tipo text to Traspaso.
    ''' </summary>
    Enum TiposSync
        Traspaso
        Copia
        Sincro
    End Enum

    ' ==================================================================================================
    Private _CondicionOrigen As String
    ''' <summary>
    ''' When set, Ejecutar reads the key values of one top-level table and runs EjecutarCopia once
    ''' per origin row, so each row gets its own transaction.
    ''' </summary>
    Public Property RegistroARegistro As Boolean
    ''' <summary>
    ''' When False, Transaccion does nothing, so copies and deletes are not grouped.
    ''' </summary>
    Public Property UsarTransaccion As Boolean
    Public Property Tablas As DataTable
    ''' <summary>
    ''' Used only when ConexionA is empty; the destination connection has no fallback.
    ''' </summary>
    Public Property ConexionDefecto As String
    Public Property Tipo As TiposSync

    Public Property Nombre As String
    Public Property ConexionA As String
    Public Property ConexionB As String
    Public Property Archivo As String
    ''' <summary>
    ''' Derived from Archivo on every read, so when Leer or Grabar change Archivo, the log moves
    ''' with it.
    ''' </summary>
    Public ReadOnly Property ArchivoLog() As String
        Get
            Return Archivo & ".log"
        End Get
    End Property

    ''' <summary>
    ''' The seven column names are the keys read by Leer, TextoGrabar, EjecutarCopia and Ejecutar;
    ''' columns added by name alone hold strings.
    ''' </summary>
    Public Function CrearDataTable() As DataTable
        Dim T As DataTable

        T = New DataTable
        T.Columns.Add("TablaOrigen")
        T.Columns.Add("AliasOrigen")
        T.Columns.Add("TablaDestino")
        T.Columns.Add("SqlOrigen")
        T.Columns.Add("TablaPadre")
        T.Columns.Add("CampoFechaSync")
        T.Columns.Add("EjecutarSql")

        Return T
    End Function
    Public Function Leer(Optional RutaArchivo As String = "") As Boolean
        ' Archivo is replaced only when the given path exists.
        If RutaArchivo <> "" And IO.File.Exists(RutaArchivo) Then
            Archivo = RutaArchivo
        End If

        ' An empty or missing path fails this check and _GrabarLog is asked to throw, so Leer with
        ' no argument raises an exception instead of rereading the current Archivo.
        If Not IO.File.Exists(RutaArchivo) Then
            _GrabarLog("Leer: Archivo incorrecto:" & RutaArchivo, True)
            Return False
        End If
        Dim Txt As String = IO.File.ReadAllText(Archivo)
        ' Normalises Windows line endings so one split on LF handles files saved either way.
        Txt = Txt.Replace(vbCrLf, vbLf)
        Dim Lineas() As String = Txt.Split(vbLf)
        Dim I As Integer = 0
        Dim StrSync As Boolean = False
        Dim ValorA As String
        Dim ValorB As String
        Dim TablaOrigen As String = ""
        Dim AliasOrigen As String = ""
        Dim TablaDestino As String = ""
        Dim SqlOrigen As String = ""
        Dim TablaPadre As String = ""
        Dim CampoFechaSync As String = ""
        Dim EjecutarSql As String = ""
        ' Set by the first <TABLA> and never cleared, so job-level keys must come before the first
        ' block; after it they are matched only against table keys and dropped.
        Dim Tabla As Boolean = False

        ' Rebuilding the table drops any rows from an earlier Leer or from the caller.
        Tablas = CrearDataTable()
        For Each item As String In Lineas
            I += 1
            ' Lines before the header are ignored. The header test runs on the untrimmed line, so
            ' StrSync must start in the first column. The return value tells whether a header was
            ' found.
            If Not StrSync Then
                If item.Length >= 7 Then
                    If item.Substring(0, 7).ToUpper = "STRSYNC" Then
                        StrSync = True
                    End If
                End If
            Else

                ' Eliminamos los blancos
                item = item.Trim
                ' Tiene algo ?
                If item <> "" Then
                    ' NO es un comentario ?
                    If item.Substring(0, 1) <> "'" Then

                        ValorA = ""
                        ValorB = ""

                        ' Only the first '=' splits the line, so values may contain more:
                        ' "Nombre=A=B" gives P=7, key "Nombre" and value "A=B". Keys are not
                        ' trimmed, so "Nombre =x" matches nothing.
                        Dim P As Integer = InStr(item, "=")
                        If P > 0 Then

                            ValorA = item.Substring(0, P - 1)
                            ValorB = item.Substring(P)

                            ' Inside a block, unknown keys are ignored, and a repeated key keeps
                            ' its last value.
                            If Tabla Then
                                Select Case ValorA.ToUpper
                                    Case "TABLA_A", "TABLAORIGEN"
                                        TablaOrigen = ValorB

                                    Case "ALIASORIGEN"
                                        AliasOrigen = ValorB

                                    Case "TABLA_B", "TABLADESTINO"
                                        TablaDestino = ValorB

                                    Case "SQLORIGEN"
                                        SqlOrigen = ValorB

                                    Case "TABLAPADRE"
                                        TablaPadre = ValorB

                                    Case "CAMPOFECHASYNC"
                                        CampoFechaSync = ValorB

                                    Case "EJECUTARSQL"
                                        EjecutarSql = ValorB
                                End Select
                            Else
                                Select Case ValorA.ToUpper
                                    Case "NOMBRE"
                                        Nombre = ValorB
                                    Case "TIPO"
                                        Select Case ValorB.ToUpper
                                            Case "SINCRO"
                                                Tipo = TiposSync.Sincro
                                            Case "COPIA"
                                                Tipo = TiposSync.Copia
                                            Case Else
                                                Tipo = TiposSync.Traspaso
                                        End Select
                                    Case "CONEXION_A", "CONEXIONORIGEN"
                                        ConexionA = ValorB
                                    Case "CONEXION_B", "CONEXIONDESTINO"
                                        ConexionB = ValorB
                                    Case "USARTRANSACCION"
                                        ' A numeric value goes through CInt to Boolean, so "0"
                                        ' gives False and any other number True; non-numeric text,
                                        ' including an empty value, gives True.
                                        If IsNumeric(ValorB) Then
                                            UsarTransaccion = CInt(ValorB)
                                        Else
                                            UsarTransaccion = True
                                        End If
                                    Case "REGISTROAREGISTRO"
                                        If IsNumeric(ValorB) Then
                                            RegistroARegistro = CInt(ValorB)
                                        Else
                                            RegistroARegistro = True
                                        End If

                                End Select
                            End If

                        Else
                            ' A line without '=' counts only as a block marker; any other such
                            ' line is ignored.
                            Select Case item.ToUpper
                                Case "<TABLA>"
                                    ' Clears every field so a key missing from this block does not
                                    ' carry over from the previous one.
                                    TablaOrigen = ""
                                    AliasOrigen = ""
                                    TablaDestino = ""
                                    SqlOrigen = ""
                                    TablaPadre = ""
                                    CampoFechaSync = ""
                                    EjecutarSql = ""
                                    Tabla = True

                                Case "</TABLA>"
                                    Dim Fila As DataRow
                                    ' A row is added only at the closing tag; a block that is
                                    ' never closed adds nothing.
                                    Fila = Tablas.Rows.Add
                                    Fila("TablaOrigen") = TablaOrigen
                                    Fila("AliasOrigen") = AliasOrigen
                                    Fila("TablaDestino") = TablaDestino
                                    Fila("SqlOrigen") = SqlOrigen
                                    Fila("TablaPadre") = TablaPadre
                                    Fila("CampoFechaSync") = CampoFechaSync
                                    Fila("EjecutarSql") = EjecutarSql
                            End Select
                        End If
                    End If
                End If
            End If
        Next
        Return StrSync
    End Function

    ''' <summary>
    ''' An empty path keeps the current Archivo. The method returns True whenever it returns; file
    ''' errors propagate to the caller.
    ''' </summary>
    Public Function Grabar(Optional RutaArchivo As String = "") As Boolean
        If RutaArchivo <> "" Then
            Archivo = RutaArchivo
        End If
        Dim VarTxt As String
        VarTxt = TextoGrabar()
        IO.File.WriteAllText(Archivo, VarTxt)
        Return True
    End Function
    ''' <summary>
    ''' Writes the format Leer reads back. A Boolean True is CInt -1, so Abs makes it "1" and False
    ''' "0", which Leer's numeric branch turns back into the same values. Tipo names round-trip too,
    ''' with "Traspaso" landing in Leer's Case Else.
    ''' </summary>
    Public Function TextoGrabar() As String
        Dim VarTxt As String
        ' Leer only tests the first seven characters, so the version after the space does not
        ' affect reading.
        VarTxt = "StrSync " & My.Application.Info.Version.ToString & vbCrLf
        VarTxt &= "Nombre=" & Nombre & vbCrLf
        VarTxt &= "Tipo=" & Tipo.ToString & vbCrLf
        VarTxt &= "ConexionOrigen=" & ConexionA & vbCrLf
        VarTxt &= "ConexionDestino=" & ConexionB & vbCrLf
        VarTxt &= "UsarTransaccion=" & Math.Abs(CInt(UsarTransaccion)).ToString & vbCrLf
        VarTxt &= "RegistroARegistro=" & Math.Abs(CInt(RegistroARegistro)).ToString & vbCrLf

        Dim Dr As DataRow
        ' With no Tablas, only the header and job-level lines are written.
        If Tablas IsNot Nothing Then
            For Each Dr In Tablas.Rows
                VarTxt &= "<TABLA>" & vbCrLf
                ' The indentation is removed by Leer's Trim.
                VarTxt &= "   TablaOrigen=" & Dr("TablaOrigen").ToString & vbCrLf
                VarTxt &= "   AliasOrigen=" & Dr("AliasOrigen").ToString & vbCrLf
                VarTxt &= "   TablaDestino=" & Dr("TablaDestino").ToString & vbCrLf
                VarTxt &= "   SqlOrigen=" & Dr("SqlOrigen").ToString & vbCrLf

                VarTxt &= "   TablaPadre=" & Dr("TablaPadre").ToString & vbCrLf

                VarTxt &= "   CampoFechaSync=" & Dr("CampoFechaSync").ToString & vbCrLf

                VarTxt &= "   EjecutarSql=" & Dr("EjecutarSql").ToString & vbCrLf

                VarTxt &= "</TABLA>" & vbCrLf


            Next
        End If

        Return VarTxt
    End Function

    ''' <summary>
    ''' Appends one timestamped line to ArchivoLog and, when asked, throws an exception carrying
    ''' that same line.
    ''' </summary>
    Private Function _GrabarLog(Mensaje As String, LanzarExcepcion As Boolean) As Boolean
        Dim SW As IO.StreamWriter

        ' Append mode creates the log if it does not exist.
        SW = New IO.StreamWriter(ArchivoLog, True)
        Mensaje = Format(Now, "yyyy/MM/dd HH:mm:ss") & " - " & Mensaje
        SW.WriteLine(Mensaje)
        SW.Close()
        ' The writer is closed before the throw, so the line is on disk even when the caller never
        ' handles the exception.
        If LanzarExcepcion Then
            Throw New Exception(Mensaje)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds a WHERE fragment that selects one origin row by its key fields, joining "field=value"
    ''' terms with AND. With alias "C", keys {"Id","C.Serie"}, and a numeric first column, the
    ''' result has the form C.Id=&lt;number&gt; AND C.Serie=&lt;number&gt;, because "C.Serie"
    ''' already contains the alias.
    ''' </summary>
    Private Function DimeCondiFila(ByRef CnxA As SL.__DB, DT As DataTable, DrOrigen As DataRow, AliasTabla As String, CamposIds() As String) As String
        ' An empty key array gives -1, so the loop does not run and the condition is empty;
        ' Ejecutar rejects empty key lists before calling.
        Dim NumClaves As Integer = CamposIds.GetUpperBound(0)
        Dim Valor(NumClaves) As String
        Dim Condi As String = ""
        Dim I As Integer

        If AliasTabla <> "" Then
            AliasTabla = AliasTabla & "."
        End If
        For I = 0 To NumClaves
            ' Values are read by position I, so the key fields must be the leading columns of the
            ' row, in the order of CamposIds.
            If DrOrigen(I) Is Nothing Then
                Valor(I) = "NULL"
            Else
                ' The formatting for every key is chosen from the type of column 0, not from each
                ' key's own column.
                If DT.Columns(0).DataType Is Type.GetType("System.String") Then
                    Valor(I) = CnxA.SQL.PonComillas(DrOrigen(I).ToString)
                Else
                    If DT.Columns(0).DataType Is Type.GetType("System.DateTime") Then
                        If IsDate(DrOrigen(I)) Then
                            Valor(I) = CnxA.SQL.A_Fecha(CDate(DrOrigen(I)), False)
                        Else
                            Valor(I) = "NULL"
                        End If
                    Else
                        If IsNumeric(DrOrigen(I)) Then
                            Valor(I) = CnxA.SQL.A_Numero(CDbl(DrOrigen(I)))
                        Else
                            Valor(I) = CnxA.SQL.PonComillas(DrOrigen(I).ToString)
                        End If
                    End If
                End If
            End If
            If I > 0 Then
                Condi &= " AND "
            End If
            If AliasTabla <> "" Then
                ' The alias is prefixed only when the field text does not already contain
                ' "alias.".
                If InStr(CamposIds(I), AliasTabla) = 0 Then
                    Condi &= AliasTabla
                End If
            End If
            Condi &= CamposIds(I)
            ' A NULL key becomes IS NULL, because "= NULL" matches no rows in SQL.
            If Valor(I) = "NULL" Then
                Condi &= " IS NULL"
            Else
                Condi &= "=" & Valor(I)
            End If
        Next

        Return Condi
    End Function

    ''' <summary>
    ''' Copies every Tablas row whose TablaPadre equals TablaPadre, then recurses with each copied
    ''' table as the new parent. Iteracion is the depth, and only depth 0 opens and ends the
    ''' transaction. NumRegistros accumulates the rows copied at this level. It returns True on
    ''' success; a failure at depth 0 rolls back everything done in the call tree.
    ''' </summary>
    Private Function EjecutarCopia(Iteracion As Integer, TablaPadre As String, ByRef CnxA As SL.__DB, ByRef CnxB As SL.__DB, CondicionPadre As String, Confirmar As Boolean, Simulacion As Boolean, ByRef FLog As SW.FListaMensajes, ByRef NumRegistros As Integer) As Boolean
        Dim ErrorTxt As String
        Dim HayFallos As Boolean
        Dim NumReg As Integer
        Dim Inicio As DateTime

        HayFallos = False
        ErrorTxt = ""
        ' Nested calls share the transaction opened here; Inicio is set only at this depth.
        If Iteracion = 0 Then
            Inicio = Now
            Transaccion("B", CnxA, CnxB, Simulacion, FLog)
        End If
        Try
            ' Depth is the only guard against TablaPadre chains that loop back on themselves.
            If Iteracion > 30 Then
                _GrabarLog("Más de 30 iteraciones. Tablas padre en bucle - " & Nombre, False)
                HayFallos = True
                Return False
            End If

            ' Parent matching ignores case: both sides are upper-cased before comparison.
            TablaPadre = TablaPadre.ToUpper
            NumReg = 0
            ' The first pass only checks whether any row has this parent; with none, the method
            ' falls to the end and returns True.
            For Each Dr1 As DataRow In Tablas.Rows
                If Dr1("TablaPadre").ToString.ToUpper = TablaPadre Then
                    NumReg += 1
                End If
            Next
            If NumReg = 0 Then
            Else

                NumReg = 0
                For Each Dr1 As DataRow In Tablas.Rows
                    If Dr1 IsNot Nothing Then
                        If Dr1("TablaPadre").ToString.ToUpper = TablaPadre Then
                            NumReg += 1
                            Dim TablaO As String
                            Dim TablaD As String
                            Dim SqlOrigen As String
                            Dim TxtAux As String
                            Dim CampoFechaSync As String
                            Dim EjecutarSqlDestino As String
                            Dim Borrar As String
                            Dim PosDelete As Integer
                            Dim TablaAux As String

                            ErrorTxt = ""

                            TablaO = Dr1("TablaOrigen").ToString
                            ' Rows without an origin table are skipped.
                            If TablaO = "" Then
                                Continue For
                            Else
                                TablaD = Dr1("TablaDestino").ToString
                                ' A blank destination means the same table name as the origin.
                                If TablaD.Trim = "" Then
                                    TablaD = TablaO
                                End If

                                SqlOrigen = Dr1("SqlOrigen").ToString()
                                CampoFechaSync = Dr1("CampoFechaSync").ToString
                                EjecutarSqlDestino = Dr1("EjecutarSql").ToString

                                ' A "." or "SQL" destination marks a SQL-only row: its EjecutarSql
                                ' runs on the origin connection and the method returns True at
                                ' once, so later rows at this level are not processed in this
                                ' call.
                                If TablaD = "." Or TablaD.ToUpper = "SQL" Then
                                    EjecutarInstruccionSql(CnxA, EjecutarSqlDestino, Confirmar, Simulacion, FLog, HayFallos)
                                    Return True
                                End If

                                Borrar = ""
                                ' si ya lo hemos analizado, es inecesario
                                If SqlOrigen = "" Then
                                    ' A row with no origin SELECT counts as a failure, which at
                                    ' depth 0 rolls back the whole run.
                                    HayFallos = True
                                    Return False
                                End If
                                TxtAux = SqlOrigen
                                ' With CondicionPadre "C.Id=5", a SqlOrigen ending "WHERE L.Tipo=1
                                ' {AND_CONDI}" becomes "WHERE L.Tipo=1  AND C.Id=5". {WHERE_CONDI}
                                ' also gets a leading AND, so it must follow an existing WHERE
                                ' clause.
                                If CondicionPadre <> "" Then
                                    If Iteracion = 0 Then
                                        ' Comprobamos sino es s¿que lleva a la tabla padre.
                                        ' En caso de que esté no hay que comprobarla
                                        TxtAux = SL.__DB.__SQL.__Select_ColocaCondicion(TxtAux, CondicionPadre, "")
                                    End If

                                    ' Si la tabla origen no depende de la tabla padre,
                                    ' lo incluimos en la condición.
                                    TxtAux = TxtAux.Replace("{AND_CONDI}", " AND " & CondicionPadre)
                                    TxtAux = TxtAux.Replace("{WHERE_CONDI}", " AND " & CondicionPadre)
                                    TxtAux = TxtAux.Replace("{CONDI}", CondicionPadre)
                                Else
                                    ' Without a parent condition, all three placeholders are
                                    ' removed so the SELECT runs unfiltered.
                                    TxtAux = TxtAux.Replace("{CONDI}", "")
                                    TxtAux = TxtAux.Replace("{AND_CONDI}", "")
                                    TxtAux = TxtAux.Replace("{WHERE_CONDI}", "")
                                End If

                                If FLog IsNot Nothing Then
                                    FLog.NuevaLinea("TablaDestino:" & TablaD & "   SQL Origen:" & TxtAux)
                                End If
                                NumReg = 0
                                ' In simulation nothing is copied and NumReg stays 0, but the
                                ' delete below is still built, and later steps still log it.
                                If Not Simulacion Then
                                    If Confirmar Then
                                        ' Refusing the dialog throws, and the Catch turns this
                                        ' into a failure with rollback at depth 0.
                                        If MsgBox("Confirmar copia" & vbCrLf & "TablaDestino:" & TablaD & vbCrLf & "SQL Origen:" & TxtAux, vbYesNo) <> vbYes Then
                                            Throw New Exception("No confirmada")
                                        End If
                                    End If

                                    ' The copy runs on the origin connection: TxtAux is the source
                                    ' SELECT and TablaD the target table. Its result is the copied
                                    ' row count.
                                    NumReg = CnxA.CopiarRegistros(TxtAux, TablaD, Nothing)
                                Else
                                End If
                                NumRegistros += NumReg
                                If ErrorTxt <> "" Then
                                    HayFallos = True
                                    Return False
                                End If
                                ' The origin delete is built only when rows were copied, or in
                                ' simulation so that it can be logged.
                                If NumReg <> 0 Or Simulacion Then
                                    ' Si la sincronización es traslado, lo borrados en la tabla origen
                                    If Tipo = TiposSync.Traspaso Then
                                        ' InStr is 1-based, so Substring(PosDelete) starts at
                                        ' "FROM": "SELECT * FROM P WHERE x=1" gives PosDelete 9
                                        ' and "DELETE P FROM P WHERE x=1". The offset is taken
                                        ' from SqlOrigen but cut from TxtAux, so the two must
                                        ' share the text before FROM.
                                        PosDelete = InStr(SqlOrigen.ToUpper, " FROM ")
                                        If PosDelete <= 0 Then
                                            HayFallos = True
                                            Return False
                                        End If
                                        Borrar = "DELETE " & TablaO & " " & TxtAux.Substring(PosDelete)
                                    End If
                                End If

                                ' __SELECT_Descomponer fills TablaAux from TxtAux, and that value
                                ' is passed to the children as their CondicionPadre.
                                TablaAux = ""
                                ' hay tablas hijas ?
                                SL.__DB.__SQL.__SELECT_Descomponer(TxtAux, "", "", TablaAux, "", "")

                                ' Children receive a literal 0 as their counter, so rows they copy
                                ' are not added to NumRegistros. A child failure fails this level.
                                If Not EjecutarCopia(Iteracion + 1, TablaO, CnxA, CnxB, TablaAux, Confirmar, Simulacion, FLog, 0) Then
                                    HayFallos = True
                                    Return False
                                End If

                                ' borrado del origen
                                EjecutarInstruccionSql(CnxA, Borrar, Confirmar, Simulacion, FLog, HayFallos)
                                ' The origin delete above runs only after the children are copied,
                                ' then this row's EjecutarSql follows. EjecutarInstruccionSql
                                ' skips both once HayFallos is set.
                                EjecutarInstruccionSql(CnxA, EjecutarSqlDestino, Confirmar, Simulacion, FLog, HayFallos)
                            End If
                        End If
                    End If
                Next
            End If

            ' Without a Catch, HayFallos is always False here; after a Catch the function ends
            ' without a Return and yields False.
            If Not HayFallos Then
                Return True
            End If

        Catch ex As Exception
            ' Any exception, including a refused confirmation, becomes a failure whose text goes
            ' to the error log line.
            HayFallos = True
            ErrorTxt = ex.ToString
        Finally
            ' Finally also runs after every Return, so each early Return False at depth 0 ends in
            ' a rollback.
            If Iteracion = 0 Then
                If HayFallos Then
                    Transaccion("R", CnxA, CnxB, Simulacion, FLog)
                    _GrabarLog("ROLLBACK", False)
                Else
                    Transaccion("C", CnxA, CnxB, Simulacion, FLog)
                    _GrabarLog(" - " & Format(Inicio, "HH:mm:ss") & " " & Nombre & " - " & NumRegistros.ToString & " registros copiados", False)
                End If
            End If
            ' Failures are logged at every depth; below depth 0 Inicio was never set, so its time
            ' is the default value.
            If HayFallos Then
                _GrabarLog("*** ERROR **** " & Format(Inicio, "HH:mm:ss") & " " & Nombre & " - " & ErrorTxt, False)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs one SQL statement on the origin connection unless it is empty or a failure has already
    ''' happened. It returns the library's result, or 0 when the statement is skipped or simulated.
    ''' Refusing the confirmation throws.
    ''' </summary>
    Private Function EjecutarInstruccionSql(ByRef CnxA As SL.__DB, InstruccionSql As String, Confirmar As Boolean, Simulacion As Boolean, ByRef FLog As SW.FListaMensajes, ByRef HayFallos As Boolean) As Integer
        If InstruccionSql <> "" And Not HayFallos Then
            ' Lanzamos el código SQL
            If FLog IsNot Nothing Then
                FLog.NuevaLinea(InstruccionSql)
            End If
            If Not Simulacion Then
                If Confirmar Then
                    If Not SW.Util.StrInputBox("Confirmar instrucción SQL", InstruccionSql, False, False, "", False, True, False, False) Then
                        Throw New Exception("No confirmada")
                    End If
                End If
                Dim Res As Integer = CnxA.EjecutarSql(InstruccionSql, False)
                Return Res
            Else
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' EjecutarCopia passes "B" before the first copy, "C" after success and "R" after failure; the
    ''' code goes to the origin and, when present, the destination connection. In simulation it is
    ''' only logged.
    ''' </summary>
    Private Function Transaccion(Tipo_BCR As String, ByRef CnxA As SL.__DB, ByRef CnxB As SL.__DB, Simulacion As Boolean, ByRef FLog As SW.FListaMensajes) As Boolean
        If UsarTransaccion Then
            If FLog IsNot Nothing Then
                FLog.NuevaLinea("Transaccion " & Tipo_BCR)
            End If
            If Not Simulacion Then
                CnxA.Transaccion(Tipo_BCR)
                If CnxB IsNot Nothing Then
                    CnxB.Transaccion(Tipo_BCR)
                End If
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Connects, then runs the job according to Tipo. NumRegistros is reset and returns the copied
    ''' row count. Connection failures log and return False; other errors are rethrown by
    ''' _GrabarLog.
    ''' </summary>
    Public Function Ejecutar(Optional Confirmar As Boolean = False, Optional Simulacion As Boolean = False, Optional ByRef FLog As SW.FListaMensajes = Nothing, Optional ByRef NumRegistros As Integer = 0) As Boolean
        Dim CnxA As SL.__DB
        Dim CnxB As SL.__DB
        Dim Txt As String

        Try
            NumRegistros = 0

            ' The origin falls back to ConexionDefecto; with neither set, the job stops before
            ' connecting.
            Txt = ConexionA

            If Txt = "" Then
                Txt = ConexionDefecto
            End If

            If Txt = "" Then
                _GrabarLog(".Error conectando: " & Nombre, False)
                Return False
            End If

            ' Comprobamos que podemos conectar con la maquina origen?
            CnxA = New SL.__DB(SL.__DB.TiposConexion.SqlClient, Txt, "", Nothing, "", "", 45, "")
            ' A failed connection is logged without an exception, and Ejecutar returns False.
            If Not CnxA.Conectar() Then
                _GrabarLog(".Error conectando A: " & Nombre, False)
                Return False
            End If

            CnxB = Nothing
            ' The destination is optional; in this class it is only handed to Transaccion.
            If ConexionB = "" Then
            Else
                ' Comprobamos que podemos conectar con la maquina destino?
                CnxB = New SL.__DB(SL.__DB.TiposConexion.SqlClient, ConexionB, "", Nothing, "", "", 45, "")
                If Not CnxB.Conectar() Then
                    _GrabarLog(".Error conectando B: " & Nombre, False)
                    Return False
                End If
            End If

            Select Case Tipo
                Case TiposSync.Copia, TiposSync.Traspaso

                    ' Hay que saber que registros nuevos hay para ir a buscar ?
                    If RegistroARegistro Then
                        ' La sincronización se hace registro a registro.
                        For Each Dr1 As DataRow In Tablas.Rows
                            ' The first row with an empty TablaPadre and an origin table drives
                            ' the run, and the method returns after it, so other top-level rows
                            ' are not read for keys in this mode.
                            If Dr1 IsNot Nothing Then
                                Dim TablaPadre As String

                                TablaPadre = Dr1("TablaPadre").ToString
                                If TablaPadre = "" Then
                                    Dim Tabla As String
                                    Tabla = Dr1("TablaOrigen").ToString
                                    If Tabla <> "" Then
                                        Dim Alias1 As String
                                        Dim CampoClave() As String
                                        Dim SqlOrigen As String
                                        Dim Condi As String
                                        Dim Dt As DataTable

                                        Alias1 = Dr1("AliasOrigen").ToString
                                        SqlOrigen = Dr1("SqlOrigen").ToString

                                        ' Key fields come from the origin SELECT; with none, rows
                                        ' cannot be singled out and the job fails.
                                        CampoClave = CnxA.Info.DimeClaves(SqlOrigen, 0)
                                        If CampoClave.Length = 0 Then
                                            ' No hay claves. Error
                                            _GrabarLog("No se han indicado los campos clave: " & Nombre, False)
                                            Return False
                                        End If
                                        ' Hacemos un SELECT con los campos clave
                                        Condi = SqlOrigen
                                        ' Con cada registro, ejecutamos un EjecutarCopia
                                        Dt = CnxA.DataTable(Condi, Nothing, "Table", False)
                                        ' No origin rows means nothing to copy, which counts as
                                        ' success.
                                        If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                                            Return True
                                        End If

                                        Dim HayFallos As Boolean

                                        HayFallos = False
                                        For Each Dr2 As DataRow In Dt.Rows
                                            ' Componemos la condi:
                                            Condi = DimeCondiFila(CnxA, Dt, Dr2, Alias1, CampoClave)
                                            Dim NumReg As Integer = 0
                                            ' Each origin row gets a depth-0 call with its own key
                                            ' condition, so every row commits or rolls back on its
                                            ' own. A failed row does not stop the loop, but the
                                            ' final result is False.
                                            If Not EjecutarCopia(0, TablaPadre, CnxA, CnxB, Condi, Confirmar, Simulacion, FLog, NumReg) Then
                                                HayFallos = True
                                            Else
                                                NumRegistros += NumReg
                                            End If
                                        Next
                                        Return Not HayFallos
                                    End If
                                End If
                            End If
                        Next
                    Else
                        ' Ejecutar todas las que son de nivel 1
                        If EjecutarCopia(0, "", CnxA, CnxB, "", Confirmar, Simulacion, FLog, NumRegistros) Then
                            ' A False result leaves the Select and the function ends without a
                            ' Return, yielding False.
                            Return True
                        End If
                    End If


                Case TiposSync.Sincro
                    ' _GrabarLog throws here, and the Catch below logs again and throws again, so
                    ' the caller receives an exception rather than False.
                    _GrabarLog("Tipo SINCRO no disponible ", True)
                    Return False
            End Select
        Catch ex As Exception
            ' Because _GrabarLog is asked to throw, errors raised inside Ejecutar reach the caller
            ' as an exception, after being written to the log.
            _GrabarLog("Error ejecutando: " & ex.ToString, True)
            Return False
        End Try
    End Function
End Class
