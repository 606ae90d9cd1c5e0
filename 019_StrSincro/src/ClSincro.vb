' Copies data between databases by following templates kept in three definition tables:
' ZS_SINCRO_CAB holds one header row per template code, ZS_SINCRO_SECC holds the sections of a
' template, and ZS_SINCRO_OBJ holds the field mappings of each section. LeerConfiguracion can
' build the definition connection from a text file, and ComprobarEstructura declares the
' definition tables and hands them to __Estructura. EjecutarPlantilla reads a header, opens the
' origin and destination connections and runs the preliminary statements. It then calls
' EjecutarSecciones, which walks EjecutarSeccion, VerLinea and EjecutarLinea for each source row.
' One-letter results (I, R, G, F) from each row drive the counters and the write-back updates on
' the origin. The progress window and log file are instance state that DarInformacionProceso
' switches through control messages, so those messages must come before any progress line that
' should be shown or logged.
Imports SW
Imports SL
Imports SL.Datos
Imports StrExtensiones

''' <summary>
''' Instances carry the progress-window and log-file state between calls. Two runs made on the same
''' instance therefore share that window and that log path.
''' </summary>
Public Class ClSincro
    ''' <summary>
    ''' Progress window. It is created on the first displayed message while display is on, and it is
    ''' released by "Desactivar".
    ''' </summary>
    Private FrmInfo As FInfo
    ''' <summary>
    ''' True after DarInformacionProceso("Activar"). While it is False, messages are only written to
    ''' the log and nothing is displayed.
    ''' </summary>
    Private FInfoSinc As Boolean
    ''' <summary>
    ''' Log file path set by "LOG_ON:". An empty string means that no message is written to disk.
    ''' </summary>
    Private sArchivoLog As String

    ''' <summary>
    ''' Declares the three definition tables, with their columns and key lists, in an __Estructura
    ''' instance and passes it and the connection to __Estructura.ComprobarEstructura. That call's
    ''' Boolean is returned, and its log lines are appended to ListaLog. Errors never leave the
    ''' method: they go either to ListaLog or to Util.MostrarError, and the function then returns
    ''' False.
    ''' </summary>
    Public Shared Function ComprobarEstructura(ByRef DB As SW.__DB, Optional ListaLog As ListBox = Nothing) As Boolean
        Try
            ' With no list, the thrown message is caught by this method's own Catch and shown
            ' through Util.MostrarError, so a missing connection does not reach the caller as an
            ' exception.
            If DB Is Nothing Then
                Dim Msg As String = "*** StrSincro:ComprobarEstructura: Conexión a la base de datos no definida"
                If ListaLog Is Nothing Then Throw New Exception(Msg) Else ListaLog.Items.Add(Msg)
            Else
                Dim Estructura As New __Estructura
                Dim DBName As String = DB.Info.Database
                Dim TC As SL.__DB.TiposConexion = DB.TipoConexion
                Dim Esquema As String = ""
                ' Esquema always starts empty, so only the connection type decides the schema:
                ' "dbo" for SqlServer and empty for every other type.
                If Esquema = "" AndAlso TC = SL.__DB.TiposConexion.SqlServer Then Esquema = "dbo"

                ' Header table, keyed by CODIGO alone. In all three tables, the seventh argument
                ' of IncrementarCampos is True exactly for the columns named in the key list
                ' passed to IncrementarTablas. Keep the two in step when a key column is added or
                ' removed.
                With (Estructura.IncrementarTablas(DBName, Esquema, "ZS_SINCRO_CAB", "CODIGO", "", Nothing, ""))
                    .IncrementarCampos(TC, "CODIGO", "VARCHAR", 12, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "NOMBRE", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAPITULO", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONDICION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "EJECUTAR_SQL1_OK", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "EJECUTAR_SQL2_OK", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "EJECUTAR_SQL3_OK", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL1_DESTINO_OK", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "EJECUTAR_SQL1_KO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "EJECUTAR_SQL2_KO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MENSAJE_OK", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MENSAJE_KO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_TIPO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_CADENA", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_SQLTABLAS", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_FMT_FECHAS", "VARCHAR", 12, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_FMT_F_HORAS", "VARCHAR", 18, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_DELIM_FECHAS", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONEX_COMODIN", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "PREGUNTAR_BBDD", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_TIPO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_CADENA", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_SQLTABLAS", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_FMT_FECHAS", "VARCHAR", 12, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_FMT_F_HORAS", "VARCHAR", 18, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_DELIM_FECHAS", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_COMODIN", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DEST_ORIGEN", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "PROGRAMA_OK", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "PROGRAMA_KO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "COMPROBAR_EXISTE", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "COMPR_SOLO_SI_FALLA", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DUPL_REEMPLAZAR", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DUPL_IGNORAR", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "DUPL_PREGUNTAR", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MOSTRAR_PROCESO", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "GENERAR_LOG", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ARCHIVO_LOG", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "RECORTAR_TEXTO", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_OR_PREV1", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_OR_PREV2", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_OR_PREV3", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_DS_PREV1", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_DS_PREV2", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_DS_PREV3", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                End With
                ' Section table, keyed by CODIGO plus SECCION. The 800-character CAMPOS1 and the
                ' shorter CAMPOS2/CAMPOS3 are joined by EjecutarSeccion into one select list.
                With (Estructura.IncrementarTablas(DBName, Esquema, "ZS_SINCRO_SECC", "CODIGO,SECCION", "", Nothing, ""))
                    .IncrementarCampos(TC, "CODIGO", "VARCHAR", 12, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SECCION", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "NOMBRE", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ORDEN", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TIPO", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_ORI", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPOS1", "VARCHAR", 800, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPOS2", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPOS3", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TABLAS", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "RELACION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONDICION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "AGRUPACION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ORDENACION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SUBSECCION", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "COND_SUBSECCION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "COND_ACT_SUBSECC", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TIPO_DATOS", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPO_UNICO", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPOS_CLAVE_OR", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPOS_CLAVE_DS", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TABLA_DESTINO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ACC_INSERTADO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ACC_REEMPLAZADO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ACC_IGNORADO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TRANSACCION", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_COMPR_1", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_COMPR_2", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_COMPR_3", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_COMPR_4", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_COMPR_5", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SQL_COMPR_6", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MSG_COMPR_1", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MSG_COMPR_2", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MSG_COMPR_3", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MSG_COMPR_4", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MSG_COMPR_5", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "MSG_COMPR_6", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "N_REGISTROS", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TIPO_SUBSECCION", "VARCHAR", 2, 0, 0, False, "", True, False, False, "", "", "")
                End With

                ' Field-mapping table, keyed by CODIGO, SECCION and OBJETO. EjecutarLinea reads
                ' its rows ordered by ORDEN and then OBJETO.
                With (Estructura.IncrementarTablas(DBName, Esquema, "ZS_SINCRO_OBJ", "CODIGO,SECCION,OBJETO", "", Nothing, ""))
                    .IncrementarCampos(TC, "CODIGO", "VARCHAR", 12, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "SECCION", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "OBJETO", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ORDEN", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPO_ORIGEN", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CAMPO_DESTINO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "FORMATO", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ES_NUMERO", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "FMT_NEGATIVO", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "FMT_POSITIVO", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "OMITIR_CERO", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "CONDICION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "ES_FECHA", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "EXCLUIR_CAMPOS", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "TIPO", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                End With
                ' LineasLog starts as one empty element, and __Estructura.ComprobarEstructura
                ' fills it through the array argument. Its lines are then added to ListaLog.
                Dim LineasLog() As String = {""}
                Dim Resultado As Boolean = Estructura.ComprobarEstructura(DB, LineasLog)
                SW.Form.Control.List.AgregarLineas(ListaLog, LineasLog)
                Return Resultado
            End If
        Catch ex As Exception
            ' Errors are reported and not rethrown. The function returns its default False here.
            If ListaLog Is Nothing Then Util.MostrarError(ex, "") Else ListaLog.Items.Add(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Routes every progress message. The literal texts "Activar", "Desactivar",
    ''' "LOG_ON:&lt;path&gt;" and "LOG_OFF" change state instead of being shown. Tipo "C" replaces
    ''' the current-item text, "L" adds a line, "CL" does both, and "F" finishes and shows the
    ''' window modally. "A" is only logged. The log receives "L", "CL" and "A" messages, and the
    ''' window shows "C", "L", "CL" and "F" while display is on. The function sets no return value.
    ''' </summary>
    Private Function DarInformacionProceso(Info As String, Tipo_CL_L_C_A As String) As Boolean
        Try
            ' Exit Try skips the logging and display steps, so "Activar" itself is never written
            ' or shown.
            If Info = "Activar" Then FInfoSinc = True : Exit Try
            If Info = "Desactivar" Then
                FInfoSinc = False : FrmInfo = Nothing
            ElseIf Len(Info) >= 7 Then
                Select Case Info.Substring(0, 7)
                    Case "LOG_ON:" : sArchivoLog = Info.Substring(7) : Exit Try
                    Case "LOG_OFF" : sArchivoLog = "" : Exit Try
                End Select
            End If
            ' EjecutarPlantilla sends the control messages with an empty Tipo, so they are never
            ' appended to the log file.
            If sArchivoLog <> "" And (Tipo_CL_L_C_A = "L" Or Tipo_CL_L_C_A = "CL" Or Tipo_CL_L_C_A = "A") Then
                SL.Sistema.Archivo.GrabarTexto(sArchivoLog, Info, True, Nothing)
            End If
            If FInfoSinc Then
                ' Both statements after Then belong to the single-line If, so the window is
                ' created and shown once and then reused.
                If FrmInfo Is Nothing Then FrmInfo = New FInfo : FrmInfo.Show()
                Select Case Tipo_CL_L_C_A
                    Case "C" : FrmInfo.ProcesoMostrarActual(Info)
                    Case "L" : FrmInfo.ProcesoNuevaLinea(Info)
                    ' Finalizar, hiding the window and then calling ShowDialog blocks the run
                    ' until the user closes the window. When Info is not empty, it replaces the
                    ' LTimer text first.
                    Case "F"
                        FrmInfo.Finalizar()
                        FrmInfo.Visible = False
                        If Info <> "" Then FrmInfo.LTimer.Text = Info
                        FrmInfo.ShowDialog()
                    Case "CL" : FrmInfo.ProcesoMostrarActual(Info) : FrmInfo.ProcesoNuevaLinea(Info)
                End Select
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Fills CadenaConexion, NombreConexion and TipoConexion from a key=value file, builds StrBase
    ''' from them and returns True only when that connection succeeds. A missing file or a failed
    ''' connection gives False. An unknown key, or a line without "=", throws to the caller because
    ''' this method has no Try.
    ''' </summary>
    Public Shared Function LeerConfiguracion(ByRef StrBase As SW.__DB, Optional ByRef Archivo As String = "") As Boolean
        Dim Linea As String, PosIgual As Integer, Comando As String
        ' Archivo is ByRef, so the caller gets back the default path StrSincro.Cfg in the startup
        ' folder when it passes an empty string.
        If Archivo = "" Then Archivo = Application.StartupPath & "\StrSincro.Cfg"
        CadenaConexion = "" : TipoConexion = 0
        If IO.File.Exists(Archivo) Then
            Using Rd As New IO.StreamReader(Archivo)
            Do
                Linea = Rd.ReadLine
                If Linea Is Nothing Then
                Else
                    Linea = Linea.Trim
                    ' Blank lines and lines whose first character, after trimming, is an
                    ' apostrophe are skipped.
                    If Linea.Length > 0 AndAlso Linea.Substring(0, 1) = "'" Then
                    ElseIf Linea.Length > 0 Then
                        ' InStr is 1-based, so the key is everything before the first "=" and the
                        ' value is everything after it. For example, "CadenaConexion=Data
                        ' Source=x;" gives the key "CadenaConexion" and the value "Data
                        ' Source=x;", which keeps any later "=" signs in the value.
                        PosIgual = InStr(Linea, "=")
                        If PosIgual > 0 Then
                            Comando = Linea.Substring(0, PosIgual - 1)
                            Select Case Comando
                                Case "CadenaConexion" : CadenaConexion = Linea.Substring(PosIgual)
                                Case "NombreConexion" : NombreConexion = Linea.Substring(PosIgual)
                                Case "TipoConexion" : TipoConexion = Linea.Substring(PosIgual)
                                ' These five keys are accepted so that the file stays valid, but
                                ' their values are not used.
                                Case "SqlListaTablas"
                                Case "SqlFmtFechas"
                                Case "SqlFmtFechasConHoras"
                                Case "SqlDelimitadorFechas"
                                Case "SqlComodin"
                                Case Else
                                    Throw New Exception("Comando incorrecto:" & Linea)
                            End Select
                        Else
                            Throw New Exception("Línea de configuración incorrecta:" & Linea)
                        End If
                    End If
                End If
            Loop While Not Linea Is Nothing
            End Using
            ' The connection type is converted with SL.__DB.__DimeTipoConexion from the text read
            ' for TipoConexion. TipoConexion was reset to 0 before reading, so it stays 0 when the
            ' file omits that key.
            StrBase = New SW.__DB(SL.__DB.__DimeTipoConexion(TipoConexion), CadenaConexion, NombreConexion, Nothing, "", "", 45, "")
            If StrBase.Conectar Then Return True Else Exit Function
        Else
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Runs one template end to end: it reads the header row, merges the conditions, sets up
    ''' logging and display, opens the origin and destination, and runs the preliminary statements
    ''' and then the sections. It finishes with the OK or KO statements, message and program. It
    ''' returns True only when every section succeeded and the OK program did not answer 0. Any
    ''' exception is reported to the progress window and rethrown, wrapped with the template and
    ''' condition.
    ''' </summary>
    Public Function EjecutarPlantilla(ByRef BBDD_Definicion As SW.__DB, ByRef BBDD_Origen As SW.__DB, Plantilla As String, Optional Condicion As String = "", Optional VarMensaje As String = "", Optional ByRef RespMensaje As String = "") As Boolean
        Try
            ' With no definition connection, one is built from the configuration file. If that
            ' also fails, the Conectar call below fails on Nothing and the exception is wrapped by
            ' the Catch.
            If BBDD_Definicion Is Nothing Then LeerConfiguracion(BBDD_Definicion)
            If BBDD_Definicion.Conectar Then
                Dim Inicio As DateTime = Now
                Dim Sql As String = ""
                Sql = "SELECT CODIGO,NOMBRE,CONDICION"
                Sql &= ",EJECUTAR_SQL1_OK,EJECUTAR_SQL2_OK,EJECUTAR_SQL3_OK"
                Sql &= ",EJECUTAR_SQL1_KO,EJECUTAR_SQL2_KO"
                Sql &= ",MENSAJE_OK,MENSAJE_KO"
                Sql &= ",CONEX_TIPO,CONEX_CADENA,CONEX_SQLTABLAS,CONEX_FMT_FECHAS,CONEX_FMT_F_HORAS,CONEX_DELIM_FECHAS,CONEX_COMODIN"
                Sql &= ",PREGUNTAR_BBDD,DEST_ORIGEN"
                Sql &= ",DEST_TIPO,DEST_CADENA,DEST_SQLTABLAS,DEST_FMT_FECHAS,DEST_FMT_F_HORAS,DEST_DELIM_FECHAS,DEST_COMODIN"
                Sql &= ",PROGRAMA_OK,PROGRAMA_KO"
                Sql &= ",MOSTRAR_PROCESO"
                Sql &= ",COMPROBAR_EXISTE,DUPL_REEMPLAZAR,DUPL_IGNORAR,DUPL_PREGUNTAR,COMPR_SOLO_SI_FALLA"
                Sql &= ",GENERAR_LOG,ARCHIVO_LOG,RECORTAR_TEXTO"
                Sql &= ",SQL_OR_PREV1,SQL_OR_PREV2,SQL_OR_PREV3"
                Sql &= ",SQL_DS_PREV1,SQL_DS_PREV2,SQL_DS_PREV3"
                Sql &= ",SQL1_DESTINO_OK"
                Sql &= " FROM ZS_SINCRO_CAB"
                ' The template code is quoted through PonComillas, and CODIGO is the only key of
                ' ZS_SINCRO_CAB.
                Sql &= " WHERE CODIGO=" & BBDD_Definicion.SQL.PonComillas(Plantilla)
                Dim Valores() = BBDD_Definicion.DimeValorCampos(Sql)
                ' Valores follows the column order of the SELECT above: 2 CONDICION, 3-5
                ' EJECUTAR_SQLn_OK, 6-7 EJECUTAR_SQLn_KO, 8-9 messages, 10-11 origin connection,
                ' 17 PREGUNTAR_BBDD, 18 DEST_ORIGEN, 19-20 destination connection, 26-27 programs,
                ' 28 MOSTRAR_PROCESO, 29-33 duplicate flags, 34-36 log and trimming, 37-42
                ' preliminary SQL and 43 SQL1_DESTINO_OK. Adding a column anywhere except the end
                ' shifts every later index.
                Dim Condicion_Cabecera As String = Valores(2).ToString
                ' The literal "{PREGUNTAR}" asks the user for the condition. The header condition
                ' is merged after that.
                If Condicion = "{PREGUNTAR}" Then Condicion = InputBox("CONDICION:")
                ' The caller's condition comes first and the header condition is joined with AND.
                ' For example, "A=1" and "B=2" give "A=1 AND B=2", and an empty caller condition
                ' gives just "B=2".
                If Condicion_Cabecera <> "" Then
                    If Condicion <> "" Then Condicion &= " AND "
                    Condicion &= Condicion_Cabecera
                End If
                Dim Msg_OK As String = Valores(8).ToString
                Dim Msg_KO As String = Valores(9).ToString
                Dim ConexTipo As Integer = BBDD_Definicion.A_Integer(Valores(10))
                Dim ConexCadena As String = Valores(11).ToString
                Dim PreguntarBBDD As Boolean = BBDD_Definicion.A_Boolean(Valores(17))
                Dim DestOrigen As Boolean = BBDD_Definicion.A_Boolean(Valores(18))
                Dim DestTipo As Integer = BBDD_Definicion.A_Integer(Valores(19))
                Dim DestCadena As String = Valores(20).ToString
                Dim Mostrar_Proceso As Boolean = BBDD_Definicion.A_Boolean(Valores(28))
                Dim ComprobarExiste As Boolean = BBDD_Definicion.A_Boolean(Valores(29))
                Dim AccionSiExiste As String = ""
                ' If more than one duplicate flag is set, replace ("R") wins over ignore ("I"),
                ' which wins over ask ("P"). With none set, AccionSiExiste stays empty.
                If BBDD_Definicion.A_Boolean(Valores(30)) Then
                    AccionSiExiste = "R"
                ElseIf BBDD_Definicion.A_Boolean(Valores(31)) Then
                    AccionSiExiste = "I"
                ElseIf BBDD_Definicion.A_Boolean(Valores(32)) Then
                    AccionSiExiste = "P"
                End If
                Dim ComprobarSoloSiFalla As Boolean = BBDD_Definicion.A_Boolean(Valores(33))
                Dim Generar_Log As Boolean = BBDD_Definicion.A_Boolean(Valores(34))
                Dim ArchivoLog As String = Valores(35).ToString
                Dim RecortarTexto As Boolean = BBDD_Definicion.A_Boolean(Valores(36))
                Dim SQL_OR_PREV1 As String = Valores(37).ToString
                Dim SQL_OR_PREV2 As String = Valores(38).ToString
                Dim SQL_OR_PREV3 As String = Valores(39).ToString
                Dim SQL_DS_PREV1 As String = Valores(40).ToString
                Dim SQL_DS_PREV2 As String = Valores(41).ToString
                Dim SQL_DS_PREV3 As String = Valores(42).ToString
                Dim SQL1_DESTINO_OK As String = Valores(43).ToString
                ' The log path and display mode are set before the first progress lines, so
                ' "Plantilla:" and "Inicio:" already reach the file and the window.
                If Generar_Log And ArchivoLog <> "" Then DarInformacionProceso("LOG_ON:" & ArchivoLog, "") Else DarInformacionProceso("LOG_OFF", "")
                If Mostrar_Proceso Then DarInformacionProceso("Activar", "") Else DarInformacionProceso("Desactivar", "")
                DarInformacionProceso("Plantilla cargada", "C")
                DarInformacionProceso("Plantilla: " & Plantilla & " - Condición:" & Condicion, "L")
                DarInformacionProceso("Inicio:    " & Format(Inicio, "dd/MM/yyyy HH:mm:ss"), "L")
                '------------------------------------------------------------------
                '---------- CONECTAR CON LA BBDD ORIGEN ---------------
                '------------------------------------------------------------------
                If ConexTipo = 0 Then
                    'No activo - conectar con la base de definición
                    If BBDD_Origen Is Nothing Then BBDD_Origen = BBDD_Definicion Else If BBDD_Origen.Conectar Then Else BBDD_Origen = BBDD_Definicion
                Else
                    ' With CONEX_TIPO not 0, a passed origin is kept only if it connects.
                    ' Otherwise a new connection is built from CONEX_CADENA, and a failure throws.
                    ' With CONEX_TIPO 0, the definition connection serves as the origin when no
                    ' connectable origin was passed.
                    Dim AbrirCnxOri As Boolean = False
                    If BBDD_Origen Is Nothing Then AbrirCnxOri = True Else If BBDD_Origen.Conectar Then Else AbrirCnxOri = True
                    If AbrirCnxOri Then
                        BBDD_Origen = New SW.__DB(SL.__DB.__DimeTipoConexion(ConexTipo), ConexCadena, "", Nothing, "", "", 45, "")
                        If BBDD_Origen.Conectar Then
                        Else
                            Throw New Exception("ERROR CONECTANDO: " & ConexCadena)
                        End If
                    End If
                End If
                Dim BBDD_Destino As SW.__DB
                '------------------------------------------------------------------
                '---------- CONECTAR CON LA BBDD DESTINO ---------------
                '------------------------------------------------------------------
                If DestOrigen Then
                    ' DEST_ORIGEN writes into the same connection object that is used for reading,
                    ' so no second connection is opened.
                    BBDD_Destino = BBDD_Origen
                Else
                    ' The user picks the destination with FDbSeleccionarCnx when PREGUNTAR_BBDD is
                    ' set, or when the stored type is not positive or the stored string is empty.
                    ' Cancelling aborts the template.
                    If PreguntarBBDD Or DestTipo <= 0 Or DestCadena = "" Then
                        Dim Seleccionar As New FDbSeleccionarCnx
                        If Seleccionar.ShowDialog() = DialogResult.OK Then
                            DestTipo = Seleccionar.z_TipoCnx
                            DestCadena = Seleccionar.z_CadenaConexion
                        Else
                            Throw New Exception("NO SE HA SELECCIONADO CONEXION DESTINO")
                        End If
                    End If
                    BBDD_Destino = New SW.__DB(SL.__DB.__DimeTipoConexion(DestTipo), DestCadena, "", Nothing, "", "", 45, "")
                    If BBDD_Destino.Conectar Then
                        DarInformacionProceso("Conectado a destino", "CL")
                    Else
                        Throw New Exception("No hay conexión con la BBDD destino")
                    End If
                End If
                '------------------------------------------------------------------
                '----------  SENTENCIAS PREVIAS ---------------
                '------------------------------------------------------------------
                EjecutarSentencias(BBDD_Origen, Condicion, SQL_OR_PREV1, SQL_OR_PREV2, SQL_OR_PREV3)
                ' The origin's SQL_OR_PREV1-3 run before the destination's SQL_DS_PREV1-3, and
                ' both run before any section. Their results are not checked.
                EjecutarSentencias(BBDD_Destino, Condicion, SQL_DS_PREV1, SQL_DS_PREV2, SQL_DS_PREV3)
                ' The merged condition passed here becomes the base WHERE text of every top-level
                ' section.
                Dim Ok As Boolean = EjecutarSecciones(BBDD_Definicion, BBDD_Origen, BBDD_Destino, Plantilla, Condicion, ComprobarExiste, ComprobarSoloSiFalla, AccionSiExiste, RecortarTexto)
                ' The elapsed days are turned back into a time of day. For example, 90 seconds is
                ' about 0.00104 days, which FromOADate gives as 00:01:30 and which prints as
                ' "00:01:30". Only hours, minutes and seconds are printed, so whole days are not
                ' shown.
                Dim Duracion As Double = Now.ToOADate - Inicio.ToOADate
                Dim Tiempo As DateTime = DateTime.FromOADate(Duracion)
                DarInformacionProceso("Duración: " & Format(Tiempo, "HH:mm:ss"), "CL")
                If Ok Then
                    ' On success, EJECUTAR_SQL1-3_OK run on the origin first and SQL1_DESTINO_OK
                    ' then runs on the destination.
                    EjecutarSentencias(BBDD_Origen, Condicion, Valores(3).ToString, Valores(4).ToString, Valores(5).ToString)
                    '------------------------------------------------------------------
                    '----------  SENTENCIAS FINALES ---------------
                    '------------------------------------------------------------------
                    EjecutarSentencias(BBDD_Destino, Condicion, SQL1_DESTINO_OK, "", "")
                    If Msg_OK <> "" Then
                        Msg_OK = Msg_OK.Replace("VarMensaje", VarMensaje)
                        ' A caller that passes "?" in RespMensaje gets the message text back
                        ' instead of a message box. The literal word VarMensaje in the stored text
                        ' is replaced by the VarMensaje argument.
                        If RespMensaje = "?" Then RespMensaje = Msg_OK Else MsgBox(Msg_OK)
                    End If
                    Dim Pr_OK As String = Valores(26).ToString
                    If Pr_OK <> "" Then
                        ' PROGRAMA_OK runs through __Accion on the definition connection. Only a
                        ' numeric answer of 0 turns the result into False, and any other answer
                        ' keeps True.
                        Dim Accion1 As New __Accion(Pr_OK, BBDD_Definicion, Nothing, True)
                        Dim Resp As Object = Accion1.Ejecutar()
                        If IsNumeric(Resp) AndAlso CInt(Resp) = 0 Then
                            Return False
                        End If
                    End If
                    Return True
                Else
                    ' On failure, only EJECUTAR_SQL1_KO and EJECUTAR_SQL2_KO run on the origin. No
                    ' destination statement runs on this path.
                    EjecutarSentencias(BBDD_Origen, Condicion, Valores(6).ToString, Valores(7).ToString, "")
                    '------------------------------------------------------------------
                    '----------  SENTENCIAS FINALES ---------------
                    '------------------------------------------------------------------
                    If Msg_KO <> "" Then
                        Msg_KO = Msg_KO.Replace("VarMensaje", VarMensaje)
                        If RespMensaje = "?" Then RespMensaje = Msg_KO Else MsgBox(Msg_KO)
                    End If
                    Dim Pr_KO As String = Valores(27).ToString
                    ' PROGRAMA_KO is started with Shell, and its outcome does not affect the False
                    ' result.
                    If Pr_KO <> "" Then Shell(Pr_KO)
                    Return False
                End If
            Else
                Throw New Exception("La conexión no es válida")
            End If
        Catch ex As Exception
            ' The message is shown first and then rethrown with the original exception as its
            ' inner exception, so callers still see the cause.
            Dim Msg As String = "Error ejecutando plantilla:" & Plantilla & " - Condición:" & Condicion
            DarInformacionProceso(Msg, "CL")
            Throw New Exception(Msg, ex)
        End Try
    End Function
    ''' <summary>
    ''' Expands a text by running every &lt;&lt;query&gt;&gt; embedded in it against the origin and
    ''' replacing it with the first-column values of all result rows, joined with SeparadorLineas.
    ''' An empty text is returned unchanged.
    ''' </summary>
    Private Function DimeExpresionMail(BBDD_Origen As SW.__DB, Texto As String, Condicion As String, Optional SeparadorLineas As String = ",") As String
        Dim Campo As String, Resultado As String, ExpresionSql As String
        Dim DT As DataTable
        If Texto <> "" Then
            ' The fixed placeholders are replaced before the query scan. Otherwise <<CONDI>> and
            ' <<WCONDI>> would be run as queries.
            Texto = Texto.Replace("<<CONDI>>", Condicion)
            Texto = Texto.Replace("@@C@@", Condicion)
            Texto = Texto.Replace("<<WCONDI>>", " WHERE " & Condicion)
            Do
                If InStr(Texto, "<<") > 0 Then
                    ' The loop ends when no "<<" is left or when STR_TextoEntreTexto yields an
                    ' empty text for the pair.
                    Campo = STR_TextoEntreTexto(Texto, "<<", ">>", 0)
                    If Campo <> "" Then
                        Resultado = ""
                        ExpresionSql = Campo
                        DT = BBDD_Origen.DataTable(ExpresionSql, Nothing, "Table", False)
                        If DT Is Nothing Then
                        ElseIf DT.Rows.Count > 0 Then
                            For Each DR As DataRow In DT.Rows
                                If Resultado <> "" Then Resultado &= SeparadorLineas
                                Resultado &= DR(0).ToString
                            Next
                        End If
                        ' For example, "To: <<SELECT MAIL FROM T>>" with rows a and b becomes "To:
                        ' a,b". A query with no rows, or one that gives Nothing, replaces its
                        ' placeholder with an empty string.
                        Texto = Texto.Replace("<<" & Campo & ">>", Resultado)
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop
        End If
        Return Texto
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  SENTENCIA A EJECUTAR EN ORIGEN AL FINALIZAR -----------------
    '------------------------------------------------------------------------------------------------------
    Private Function EjecutarSentencias(ByRef db As SW.__DB, Condicion As String, Sql1 As String, Sql2 As String, Sql3 As String) As Boolean
        ' Each of the three statements gets the same substitutions. <<CONDI>> and @@C@@ become the
        ' condition, <<WCONDI>> becomes " WHERE " plus the condition, and {FECHA} and {FECHA_H}
        ' become date and date-time literals built by the connection's A_Fecha.
        Sql1 = Sql1.Replace("<<CONDI>>", Condicion)
        Sql1 = Sql1.Replace("@@C@@", Condicion)
        Sql1 = Sql1.Replace("<<WCONDI>>", " WHERE " & Condicion)
        Sql1 = Sql1.Replace("{FECHA}", db.SQL.A_Fecha(Now, False))
        Sql1 = Sql1.Replace("{FECHA_H}", db.SQL.A_Fecha(Now, True))
        '-----------------
        Sql2 = Sql2.Replace("<<CONDI>>", Condicion)
        Sql2 = Sql2.Replace("@@C@@", Condicion)
        Sql2 = Sql2.Replace("<<WCONDI>>", " WHERE " & Condicion)
        Sql2 = Sql2.Replace("{FECHA}", db.SQL.A_Fecha(Now, False))
        Sql2 = Sql2.Replace("{FECHA_H}", db.SQL.A_Fecha(Now, True))

        Sql3 = Sql3.Replace("<<CONDI>>", Condicion)
        Sql3 = Sql3.Replace("@@C@@", Condicion)
        Sql3 = Sql3.Replace("<<WCONDI>>", " WHERE " & Condicion)
        Sql3 = Sql3.Replace("{FECHA}", db.SQL.A_Fecha(Now, False))
        Sql3 = Sql3.Replace("{FECHA_H}", db.SQL.A_Fecha(Now, True))

        ' A statement that starts with "@" continues the one before it. Sql3 is folded into Sql2
        ' first and Sql2 into Sql1 after that, so chains work: "A", "@B", "@C" become Sql2 "@BC"
        ' and then the single statement "ABC".
        If Sql2 <> "" Then
            If Sql3 <> "" Then
                If Sql3.Substring(0, 1) = "@" Then
                    Sql2 &= Sql3.Substring(1)
                    Sql3 = ""
                End If
            End If
        End If

        If Sql1 <> "" Then
            If Sql2 <> "" AndAlso Sql2.Substring(0, 1) = "@" Then
                Sql1 &= Sql2.Substring(1)
                Sql2 = ""
            End If
        End If
        ' The remaining statements run in order 1, 2, 3, each one separately. The function always
        ' returns True.
        If Sql1 <> "" Then db.EjecutarSql(Sql1, False)
        If Sql2 <> "" Then db.EjecutarSql(Sql2, False)
        If Sql3 <> "" Then db.EjecutarSql(Sql3, False)
        Return True
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  EJECUTAR SECCIONES DE SQL -----------------
    '------------------------------------------------------------------------------------------------------
    Private Function EjecutarSecciones(ByRef db_Evdebex As SW.__DB, ByRef BBDD_Origen As SW.__DB, ByRef BBDD_Destino As SW.__DB, Plantilla As String, Condicion As String, ComprobarExiste As Boolean, ComprobarSoloSiFalla As Boolean, AccionSiExiste As String, RecortarTexto As Boolean) As Boolean
        ' Runs the template's sections of TIPO 'N' in ORDEN order. Sections of other types are
        ' reached only as subsections through EjecutarSubseccion. After the first failed section,
        ' the rest are skipped, and the result is False.
        Dim Falla As Boolean = False

        Dim SqlEvdebex As String = "SELECT SECCION FROM ZS_SINCRO_SECC"
        SqlEvdebex &= " WHERE CODIGO=" & db_Evdebex.SQL.PonComillas(Plantilla) & " AND TIPO='N'"
        SqlEvdebex &= " ORDER BY ORDEN"
        Dim DT_Sec As DataTable = db_Evdebex.DataTable(SqlEvdebex, Nothing, "Table", False)
        ' A template with no top-level sections counts as a success.
        If DT_Sec Is Nothing OrElse DT_Sec.Rows.Count = 0 Then
            Return True
        Else
            For Each DRSec As DataRow In DT_Sec.Rows
                Dim Seccion As Integer = db_Evdebex.A_Integer(DRSec(0))
                ' The loop keeps going after a failure, but it only reads section numbers and no
                ' longer runs them.
                If Falla Then
                    'No hay más accion
                Else
                    If EjecutarSeccion(db_Evdebex, BBDD_Origen, BBDD_Destino, Plantilla, Seccion, Condicion, ComprobarExiste, ComprobarSoloSiFalla, AccionSiExiste, RecortarTexto) Then
                        ' Each finished section sends an "F" message with the text "2" or "15".
                        ' While display is on, that message stops the run in a modal window until
                        ' the user closes it.
                        DarInformacionProceso("2", "F")
                    Else
                        Falla = True
                        DarInformacionProceso("15", "F")
                    End If
                End If
            Next
            ' EjecutarSeccion returns False only when the section row is missing. Errors raised
            ' inside a section propagate as exceptions instead of setting Falla.
            Return Not Falla
        End If

    End Function
    ''' <summary>
    ''' Runs one section: it builds the source query, reads the source rows and sends them through
    ''' VerLinea, with either one call per row or one call for the first row. It manages the
    ''' section-level transaction, checks the expected row count and logs the counters. It returns
    ''' True once the section row exists, whatever the counts. It returns False only when the row is
    ''' missing, and it rethrows errors after rolling back an open destination transaction.
    ''' </summary>
    Private Function EjecutarSeccion(ByRef db_evdebex As SW.__DB, ByRef db_Ori As SW.__DB, ByRef db_des As SW.__DB, Plantilla As String, Seccion As Integer, Condicion As String, ComprobarExiste As Boolean, ComprobarSoloSiFalla As Boolean, AccionSiExiste As String, RecortarTexto As Boolean) As Boolean
        Try
            Dim SqlDefinicion As String = "SELECT CAMPOS1,CAMPOS2,CAMPOS3,TABLAS"
            SqlDefinicion &= ",RELACION,CONDICION,AGRUPACION,ORDENACION,TIPO_DATOS"
            SqlDefinicion &= ",SUBSECCION,COND_SUBSECCION,COND_ACT_SUBSECC,NOMBRE"
            SqlDefinicion &= ",CAMPO_UNICO,TABLA_DESTINO,CAMPOS_CLAVE_DS"
            SqlDefinicion &= ",ACC_INSERTADO,ACC_REEMPLAZADO,ACC_IGNORADO,CAMPOS_CLAVE_OR"
            SqlDefinicion &= ",TRANSACCION"
            SqlDefinicion &= ",SQL_COMPR_1,SQL_COMPR_2,SQL_COMPR_3,SQL_COMPR_4,SQL_COMPR_5,SQL_COMPR_6"
            SqlDefinicion &= ",MSG_COMPR_1,MSG_COMPR_2,MSG_COMPR_3,MSG_COMPR_4,MSG_COMPR_5,MSG_COMPR_6"
            SqlDefinicion &= ",N_REGISTROS,TIPO_SUBSECCION,SQL_ORI"
            SqlDefinicion &= " FROM ZS_SINCRO_SECC "
            SqlDefinicion &= " WHERE CODIGO=" & db_evdebex.SQL.PonComillas(Plantilla) & " AND SECCION=" & Seccion
            ' Valores follows this SELECT's order: 0-2 CAMPOS, 3 TABLAS, 4 RELACION, 5 CONDICION,
            ' 6 AGRUPACION, 7 ORDENACION, 8 TIPO_DATOS, 9-11 subsection data, 13 CAMPO_UNICO, 14
            ' TABLA_DESTINO, 15 CAMPOS_CLAVE_DS, 16-18 write-back clauses, 19 CAMPOS_CLAVE_OR, 20
            ' TRANSACCION, 21-26 SQL_COMPR, 27-32 MSG_COMPR, 33 N_REGISTROS, 34 TIPO_SUBSECCION
            ' and 35 SQL_ORI.
            Dim Valores() = db_evdebex.DimeValorCampos(SqlDefinicion)

            ' A missing section row is only logged, and control falls through to the final Return
            ' False.
            If Valores Is Nothing Then
                DarInformacionProceso("Seccion:" & Seccion & " No hay datos de sección", "L")
            Else
                Dim DT_Ori As DataTable
                Dim SqlOrigen As String = Valores(35).ToString  'SQL_ORI
                ' The three field columns are joined with spaces so that a long select list can be
                ' split across them. For example, "A,B," and "C" give "A,B, C".
                Dim sCampos As String = (Valores(0).ToString & " " & Valores(1).ToString & " " & Valores(2).ToString).Trim
                Dim Tablas As String = Valores(3).ToString
                Dim GroupBy As String = Valores(6).ToString
                Dim ClausulaOrderBy As String = Valores(7).ToString
                ' A free SQL_ORI is used only when all three field columns are empty. An empty
                ' condition becomes "0<1", so that "@@C@@" always leaves a valid true test. Line
                ' breaks are flattened so that the statement is one line before
                ' SL.__DB.__SQL.__Select_DimeTablas extracts its table list.
                If sCampos = "" And SqlOrigen <> "" Then
                    If Condicion = "" Then Condicion = "0<1"
                    SqlOrigen = SqlOrigen.Replace("@@C@@", Condicion)
                    SqlOrigen = SqlOrigen.Replace(vbCrLf, vbLf)
                    SqlOrigen = SqlOrigen.Replace(vbLf, " ")
                    Tablas = SL.__DB.__SQL.__Select_DimeTablas(SqlOrigen, sCampos, "")
                Else
                    ' The query is assembled from its parts, and the incoming condition, RELACION
                    ' and CONDICION are all joined with AND. For example, "A=1" with RELACION
                    ' "T1.K=T2.K" and an empty CONDICION gives "WHERE A=1 AND T1.K=T2.K".
                    SqlOrigen = "SELECT " & sCampos
                    SqlOrigen &= " FROM " & Tablas
                    If Valores(4).ToString <> "" Then
                        If Condicion.Trim <> "" Then Condicion &= " AND "
                        Condicion &= Valores(4).ToString
                    End If
                    If Valores(5).ToString <> "" Then
                        If Condicion.Trim <> "" Then Condicion &= " AND "
                        Condicion &= Valores(5).ToString
                    End If
                    If Condicion <> "" Then SqlOrigen &= " WHERE " & Condicion
                    If GroupBy <> "" Then SqlOrigen &= " GROUP BY " & GroupBy
                    If ClausulaOrderBy <> "" Then SqlOrigen &= " ORDER BY " & ClausulaOrderBy
                End If
                ' The first table of the list is both the default destination and the table that
                ' receives the write-back updates.
                Dim tablaOrigen As String = PrimeraTablaOrigen(Tablas)

                Dim SubSeccion As Integer = db_evdebex.A_Integer(Valores(9))
                Dim SubSeccionCondi As String = Valores(10).ToString 'COND_SUBSECCION
                Dim CondiSubSeccionActual As Boolean = db_evdebex.A_Boolean(Valores(11)) 'COND_ACT_SUBSECC
                Dim Nombre As String = Valores(12).ToString
                Dim CampoUnico As String = Valores(13).ToString 'CAMPO_UNICO
                Dim TablaDestino As String = Valores(14).ToString      'TABLA_DESTINO
                Dim CamposClaveDestino As String = Valores(15).ToString  'CAMPOS_CLAVE_DS
                Dim AccionInsertado As String = Valores(16).ToString
                Dim AccionReemplazado As String = Valores(17).ToString
                Dim AccionIgnorado As String = Valores(18).ToString

                Dim CamposClaveOrigen As String = Valores(19).ToString 'CAMPOS_CLAVE_OR

                Dim TipoTransaccion As String = Valores(20).ToString 'TRANSACCION
                Dim SqlCompr(6) As String, MsgCompr(6) As String
                For N As Integer = 1 To 6
                    SqlCompr(N) = Valores(20 + N).ToString  'SQL_COMPR_N
                    MsgCompr(N) = Valores(26 + N).ToString  'MSG_COMPR_N
                Next
                Dim N_Registros As Long = db_evdebex.A_Integer(Valores(33)) 'N_REGISTROS
                Dim TipoSubseccion As String = Valores(34).ToString   'TIPO_SUBSECCION
                ' An empty TABLA_DESTINO copies into a table with the same name as the first
                ' origin table.
                If TablaDestino = "" Then TablaDestino = tablaOrigen
                ' With COND_ACT_SUBSECC set, the subsection's condition is prefixed with the
                ' current section's merged condition, joined with AND.
                If CondiSubSeccionActual Then
                    If Condicion <> "" Then
                        If SubSeccionCondi <> "" Then
                            SubSeccionCondi = Condicion & " AND " & SubSeccionCondi
                        Else
                            SubSeccionCondi = Condicion
                        End If
                    End If
                End If
                Dim Ultima_Accion As String
                Dim Cont_Ok As Long, Cont_Insertados As Long, Cont_Reemplazados As Long, Cont_Ignorados As Long, Fallos As Long
                Ultima_Accion = ""
                ' An empty table list means there is no source query. The section then makes a
                ' single row from constant or SQL mappings in the Else branch.
                If Tablas <> "" Then
                    ' TRANSACCION "S" spans the whole section on the destination: it begins before
                    ' the source is read and ends after all rows have been written.
                    If TipoTransaccion = "S" Then db_des.Transaccion("B")
                    DT_Ori = db_Ori.DataTable(SqlOrigen, Nothing, "Table", False)
                    If DT_Ori Is Nothing Then
                    ElseIf Valores(8).ToString = "L" Then 'TIPO_DATOS
                        ' TIPO_DATOS "L" processes the rows one at a time. EsLaPrimera is True
                        ' only for row 0, and EsUltima is True only for the last row. Subsections
                        ' of type "P" and "F" use them to run once.
                        Dim EsLaPrimera As Boolean = True, EsUltima As Boolean = False
                        ' With CAMPO_UNICO, only the first row of each run of equal values is
                        ' processed. For example, values A, A, B process rows 0 and 2. The
                        ' sentinel guarantees that row 0 never matches.
                        Dim AgrupacionActual As String = "---PRIMERO SIEMPRE##---", Agrupacion As String, EsLaActual As Boolean
                        For R As Integer = 0 To DT_Ori.Rows.Count - 1
                            If R = DT_Ori.Rows.Count - 1 Then EsUltima = True 'Es la última de todas
                            Dim DR_Valores As DataRow = DT_Ori.Rows(R)
                            If CampoUnico <> "" Then
                                Agrupacion = DR_Valores(CampoUnico).ToString
                                If Agrupacion = AgrupacionActual Then
                                    EsLaActual = False
                                Else
                                    EsLaActual = True
                                End If
                                AgrupacionActual = Agrupacion
                            Else
                                EsLaActual = True
                            End If
                            If EsLaActual Then
                                VerLinea(db_evdebex, db_Ori, db_des, Plantilla, Seccion, Condicion, ComprobarExiste, ComprobarSoloSiFalla, AccionSiExiste, RecortarTexto, CamposClaveOrigen, tablaOrigen, TablaDestino, DT_Ori, DR_Valores, SqlCompr, MsgCompr, TipoTransaccion, Ultima_Accion, Cont_Ok, Fallos, SubSeccion, SubSeccionCondi, TipoSubseccion, CamposClaveDestino, EsLaPrimera, EsUltima, Cont_Insertados, Cont_Reemplazados, Cont_Ignorados, AccionInsertado, AccionReemplazado, AccionIgnorado)
                            End If
                            EsLaPrimera = False
                        Next
                    Else
                        ' For any TIPO_DATOS other than "L", only the first source row is used,
                        ' and it is flagged as both first and last.
                        If DT_Ori.Rows.Count > 0 Then VerLinea(db_evdebex, db_Ori, db_des, Plantilla, Seccion, Condicion, ComprobarExiste, ComprobarSoloSiFalla, AccionSiExiste, RecortarTexto, CamposClaveOrigen, tablaOrigen, TablaDestino, DT_Ori, DT_Ori.Rows(0), SqlCompr, MsgCompr, TipoTransaccion, Ultima_Accion, Cont_Ok, Fallos, SubSeccion, SubSeccionCondi, TipoSubseccion, CamposClaveDestino, True, True, Cont_Insertados, Cont_Reemplazados, Cont_Ignorados, AccionInsertado, AccionReemplazado, AccionIgnorado)
                    End If
                Else
                    ' Without source tables, one row is written from the mappings with no DataRow
                    ' or DataTable. The write-back update cannot run here, because the first
                    ' origin table is empty.
                    Ultima_Accion = EjecutarLinea(db_evdebex, db_Ori, db_des, Plantilla, Seccion, Nothing, Nothing, SubSeccion, SubSeccionCondi, TablaDestino, ComprobarExiste, ComprobarSoloSiFalla, CamposClaveDestino, AccionSiExiste, RecortarTexto, TipoSubseccion, True, True)
                    EjecutarAccionesLinea(db_Ori, tablaOrigen, "", Ultima_Accion, Cont_Insertados, Cont_Reemplazados, Cont_Ignorados, Fallos, AccionInsertado, AccionReemplazado, AccionIgnorado)
                End If
                ' A non-zero N_REGISTROS counts as one extra failure when the number of rows that
                ' did not answer "F" differs from it. Under transaction "S", that extra failure
                ' causes a rollback.
                If N_Registros > 0 AndAlso N_Registros <> Cont_Ok Then
                    DarInformacionProceso("El numero de registros fue:" & Cont_Ok & " y debería ser: " & N_Registros, "L")
                    Fallos += 1
                End If

                ' Under transaction "S", any ignored or failed row ends the transaction with "R"
                ' and the rollback message, and the counters are then zeroed for the report. With
                ' none, the transaction ends with "C".
                If TipoTransaccion = "S" Then
                    If Cont_Ignorados + Fallos > 0 Then
                        db_des.Transaccion("R")
                        DarInformacionProceso("Rollback en sección:" & Seccion & " - Debido a fallos " & Fallos & " y ignorados " & Cont_Ignorados, "L")
                        Cont_Insertados = 0 : Cont_Reemplazados = 0 : Cont_Ignorados = 0 : Fallos = 0
                    Else
                        db_des.Transaccion("C")
                    End If
                End If

                DarInformacionProceso("", "L")
                DarInformacionProceso("Insertados:   " & Cont_Insertados, "L")
                DarInformacionProceso("Reemplazados: " & Cont_Reemplazados, "L")
                DarInformacionProceso("Ignorados:    " & Cont_Ignorados, "L")
                DarInformacionProceso("Fallos:       " & Fallos, "L")
                DarInformacionProceso("Seccion:" & Seccion & "-" & Format(Now, "dd/MM/yyyy HH:mm:ss"), "L")
                DarInformacionProceso("", "L")
                ' The section reports success even when Fallos is positive. Only exceptions or a
                ' missing definition row stop the template.
                Return True

            End If

        Catch ex As Exception
            ' An open destination transaction is ended with "R" before the error is passed up with
            ' the section number.
            If db_des IsNot Nothing AndAlso db_des.HayTransaccion Then db_des.Transaccion("R")
            Throw New Exception("Error ejecutando sección " & Seccion.ToString, ex)
        End Try
        ' Reached only when the section row was missing.
        Return False
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  FORMAR LA CONDICION PARA LOCALIZAR EL REGISTRO ORIGEN -----------------
    '------------------------------------------------------------------------------------------------------
    Private Function CondicionClave(db As SL.__DB, tabla As String, camposClave As String, DR As DataRow) As String
        ' Builds a WHERE text that finds the current source row. Each comma-separated key column
        ' is compared with its value in DR, formatted by db.Info.FormateaValor for that table and
        ' column. An empty key list gives an empty string.
        Dim r As String = ""
        If camposClave <> "" Then
            ' For example, keys "EMP,COD" give "EMP=<value of EMP> AND COD=<value of COD>", each
            ' value formatted for the table.
            Dim T() As String = camposClave.Split(",")
            For Each C As String In T
                If r <> "" Then r &= " AND "
                If C <> "" Then
                    r &= C & "=" & db.Info.FormateaValor(tabla, C, DR(C).ToString, False, False, Nothing, Nothing, 0)
                End If
            Next
        End If
        Return r
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  PROCESAR UNA LINEA POSIBLEMENTE VA A NUMERODECAMPOS INSERTADOS Y REEMPLAZADOS
    '------------------------------------------------------------------------------------------------------

    Private Function VerLinea(ByRef db_evdebex As SW.__DB, ByRef db_ori As SW.__DB, ByRef db_des As SW.__DB, plantilla As String, seccion As Integer, condicion As String, comprobarExiste As Boolean, comprobarSoloSiFalla As Boolean, accionSiExiste As String, recortarTexto As Boolean, ByRef origenCamposClave As String, tablaOrigen As String, tablaDestino As String, DT As DataTable, DR As DataRow, sqlCompr() As String, msgCompr() As String, tipoTransaccion As String, ByRef ultimaAccion As String, ByRef contOk As Long, ByRef contFallo As Long, subSeccion As Integer, subSeccionCondi As String, tipoSubSeccion As String, destinoCamposClave As String, esLaPrimera As Boolean, esLaUltima As Boolean, ByRef contInsertado As Long, ByRef contReemplazado As Long, ByRef contIgnorado As Long, accInsertado As String, accReemplazado As String, accIgnorado As String) As Boolean
        ' Handles one source row. The SQL_COMPR checks must pass. Under TRANSACCION "L", the row
        ' is wrapped in its own destination transaction. The row is then written through
        ' EjecutarLinea, and the origin row is updated with the action that matches the outcome. A
        ' failed check adds one failure and writes nothing. Errors are rethrown with the section
        ' number.
        Try
            ' The checks run before the per-line transaction begins, so a row that fails them
            ' never opens a transaction.
            If ComprobarSqlPrevias(db_des, sqlCompr, msgCompr, DR) Then
                ' TRANSACCION "L" gives each row its own begin ("B") and end, independent of the
                ' section-wide "S" mode.
                If tipoTransaccion = "L" Then db_des.Transaccion("B")
                'EjecutarLinea
                ultimaAccion = EjecutarLinea(db_evdebex, db_ori, db_des, plantilla, seccion, DT, DR, subSeccion, subSeccionCondi, tablaDestino, comprobarExiste, comprobarSoloSiFalla, destinoCamposClave, accionSiExiste, recortarTexto, tipoSubSeccion, esLaPrimera, esLaUltima)
                ' Every outcome except "F" counts toward the N_REGISTROS comparison, including "",
                ' "G" and "R".
                Select Case ultimaAccion
                    Case "F" 'NO HAY
                    Case Else : contOk += 1
                End Select
                If tipoTransaccion = "L" Then
                    If ultimaAccion = "F" Then
                        db_des.Transaccion("R")
                        DarInformacionProceso("Rollback en sección:" & seccion & " en línea", "L")
                    Else
                        db_des.Transaccion("C")
                    End If
                End If
                ' The origin row is located through CAMPOS_CLAVE_OR and the first origin table,
                ' and EjecutarAccionesLinea applies the SET clause that matches the last action.
                ' Its Boolean result is not used.
                Dim CondiClave As String = CondicionClave(db_ori, tablaOrigen, origenCamposClave, DR)
                If EjecutarAccionesLinea(db_ori, tablaOrigen, CondiClave, ultimaAccion, contInsertado, contReemplazado, contIgnorado, contFallo, accInsertado, accReemplazado, accIgnorado) Then

                End If
            Else
                ' The row counts as a failure without ever reaching the destination.
                contFallo += 1
            End If
        Catch ex As Exception
            Throw New Exception("Error ejecutando función VerLinea en la sección " & seccion.ToString, ex)
        End Try
    End Function
    ''' <summary>
    ''' Runs up to six SQL_COMPR queries for a row and returns False at the first one that fails. A
    ''' query fails when it returns no rows, or when any returned cell is empty. The query runs on a
    ''' second connection built from the destination's type and connection string. That connection
    ''' is opened only when at least one query is set, and it is disposed at the end.
    ''' </summary>
    Private Function ComprobarSqlPrevias(BBDD_Destino As SL.__DB, SqlCompr() As String, MsgCompr() As String, DR As DataRow) As Boolean
        Try
            Dim Sql As String, Resp As String, NCampo As Integer
            Dim Falla As Boolean = False
            Dim db As SL.__DB = Nothing
            For N As Integer = 1 To 6
                Resp = ""
                If SqlCompr(N) <> "" Then
                    If db Is Nothing Then
                        With BBDD_Destino
                            ' If the second connection cannot be opened, the whole check fails
                            ' immediately and nothing is disposed.
                            db = New SL.__DB(.TipoConexion, .CnxCadena, "", Nothing, "", "", 45, "")
                            If db.Conectar Then Else Falla = True : db = Nothing : Exit For
                        End With
                    End If
                    Sql = SqlCompr(N)
                    ' Each @C{FIELD} token is replaced by that column of the current row, with
                    ' single quotes doubled. The counter stops the loop after 100 replacements.
                    Do While InStr(Sql, "@C{") > 0
                        NCampo += 1 : Dim Campo As String = STR_TextoEntreTexto(Sql, "@C{", "}", 0)
                        Sql = Sql.Replace("@C{" & Campo & "}", DR(Campo).ToString.Replace("'", "''"))
                        If NCampo > 100 Then Exit Do
                    Loop : NCampo = 0
                    Dim DT As DataTable = db.DataTable(Sql, Nothing, "Table", False)
                    If DT Is Nothing Then
                    Else
                        ' For example, a result with columns CLIENTE and NIF and the row (C1,
                        ' empty) gives "FALTA NIF DE CLIENTE=C1". An empty first column gives "*
                        ' ", and an empty result gives "No encontrado ".
                        If DT.Rows.Count = 0 Then
                            Resp = "No encontrado "
                        Else
                            For Each DR1 As DataRow In DT.Rows
                                For N2 As Integer = 0 To DT.Columns.Count - 1
                                    If DR1(N2).ToString = "" Then
                                        If N2 > 0 Then
                                            Resp = "FALTA " & DT.Columns(N2).ColumnName & " DE " & DT.Columns(N2 - 1).ColumnName & "=" & DR1(N2 - 1).ToString
                                        Else
                                            Resp = "* "
                                        End If
                                    End If
                                Next
                            Next
                        End If
                    End If
                    ' The failure text gets MSG_COMPR_n, or a default text if that is empty. @C{}
                    ' tokens in it are also filled from the row, and the text is logged together
                    ' with the query that failed.
                    If Resp <> "" Then
                        Falla = True
                        If MsgCompr(N) = "" Then Resp &= " (Fallo comprobación) " Else Resp &= MsgCompr(N)
                        Do While InStr(Resp, "@C{") > 0
                            NCampo += 1 : Dim Campo As String = STR_TextoEntreTexto(Resp, "@C{", "}", 0)
                            Resp = Resp.Replace("@C{" & Campo & "}", DR(Campo).ToString)
                            If NCampo > 100 Then Exit Do
                        Loop : NCampo = 0
                        DarInformacionProceso(Resp & " " & Sql, "L")
                        Exit For
                    End If
                End If
            Next
            ' Disposes only the connection this method opened. The destination passed in stays
            ' open.
            db?.Conexion.Dispose()
            Return Not Falla
        Catch ex As Exception
            DarInformacionProceso(ex.ToString, "L")
            Throw ex
        End Try
    End Function
    '-------------------------------------------------------------
    '------------ Primera tabla origen
    ' En caso de que haya más de una tabla, por ejemplo STOCK,TPR
    '-------------------------------------------------------------
    Private Function PrimeraTablaOrigen(TablaOrigen As String) As String
        ' Returns the first table name of a table list, keeping bracket or double-quote quoting
        ' and dotted qualifiers. An empty or blank text returns an empty string.
        Dim RespTablaO As String = TablaOrigen.Trim
        If RespTablaO <> "" Then
            Dim P As String = RespTablaO.Substring(0, 1)
            Select Case P
                ' Quoted parts are rebuilt and the text after them is examined for a "." followed
                ' by another part, which is processed recursively. For example, "[dbo].[STOCK] S,
                ' TPR" gives "[dbo].[STOCK]" when STR_TextoEntreTexto yields "dbo" and then
                ' "STOCK".
                Case "[" : Dim WA As String = RespTablaO
                    RespTablaO = STR_TextoEntreTexto(WA, "[", "]", 0)
                    If RespTablaO <> "" Then
                        RespTablaO = "[" & RespTablaO & "]"
                        WA = WA.Substring(RespTablaO.Length)
                        If WA <> "" AndAlso WA.Substring(0, 1) = "." Then
                            WA = WA.Substring(1)
                            WA = PrimeraTablaOrigen(WA)
                            If WA <> "" Then RespTablaO &= "." & WA
                        End If
                    End If
                ' Double-quoted names follow the same steps as bracketed ones.
                Case """" : Dim WA As String = RespTablaO
                    RespTablaO = STR_TextoEntreTexto(WA, """", """", 0)
                    If RespTablaO <> "" Then
                        RespTablaO = """" & RespTablaO & """"
                        WA = WA.Substring(RespTablaO.Length)
                        If WA <> "" AndAlso WA.Substring(0, 1) = "." Then
                            WA = WA.Substring(1)
                            WA = PrimeraTablaOrigen(WA)
                            If WA <> "" Then RespTablaO &= "." & WA
                        End If
                    End If

                ' Unquoted text is passed to Datos.VCad, and its result is returned as the name.
                Case Else : RespTablaO = Datos.VCad(RespTablaO, "")
            End Select

        End If
        Return RespTablaO
    End Function
    '-------------------------------------------------------------
    '------------ Ejecutar acciones de línea insert/update
    '-------------------------------------------------------------
    Private Function EjecutarAccionesLinea(BBDD_Origen As SL.__DB, TablaOrigen As String, CondicionClaveOrigen As String, UltimaAccion As String, ByRef ContInsertado As Long, ByRef ContReemplazado As Long, ByRef ContIgnorado As Long, ByRef ContFallo As Long, AccInsertado As String, AccReemplazado As String, AccIgnorado As String) As Boolean
        ' Counts one row result and, when a SET clause is configured for it, updates the origin
        ' row. "I" uses ACC_INSERTADO, "R" uses ACC_REEMPLAZADO and "G" uses ACC_IGNORADO. "F"
        ' only adds a failure, and any other code changes nothing. It returns True when no update
        ' is needed or when the update affects rows. Errors are logged and not rethrown.
        Try
            Dim AccLinea As String = ""
            Select Case UltimaAccion
                Case "I" : ContInsertado += 1 : AccLinea = AccInsertado
                Case "R" : ContReemplazado += 1 : AccLinea = AccReemplazado
                Case "G" : ContIgnorado += 1 : AccLinea = AccIgnorado
                Case "F" : ContFallo += 1
            End Select
            ' Both a clause and an origin table are required. Without source tables the origin
            ' table is empty, so only the counters change.
            If AccLinea <> "" And TablaOrigen <> "" Then
                Dim SqlUpdate As String = "UPDATE " & PrimeraTablaOrigen(TablaOrigen)
                SqlUpdate &= " SET " & AccLinea
                SqlUpdate &= " WHERE " & CondicionClaveOrigen
                ' {NOW} becomes today's date with no time, because Format "d" drops the time
                ' before CDate. {NOW_H} keeps the full date and time. Both literals are built by
                ' the origin's A_Fecha.
                SqlUpdate = SqlUpdate.Replace("{NOW}", BBDD_Origen.SQL.A_Fecha(CDate(Format(Now, "d")), False))
                SqlUpdate = SqlUpdate.Replace("{NOW_H}", BBDD_Origen.SQL.A_Fecha(CDate(Format(Now, "G")), True))
                ' An update that affects no rows is logged with its full statement.
                If BBDD_Origen.EjecutarSql(SqlUpdate, False) <> 0 Then Return True Else DarInformacionProceso("Fallo ejecutando " & SqlUpdate, "L")
            Else
                Return True
            End If
        Catch ex As Exception
            DarInformacionProceso(ex.ToString, "L")
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  EJECUTAR REGISTROS POR SECCION -----------------
    '------------------------------------------------------------------------------------------------------
    Private Function EjecutarLinea(ByRef db_evdebex As SW.__DB, ByRef db_ori As SW.__DB, ByRef db_des As SW.__DB, plantilla As String, seccion As Integer, ByRef DTOrigen As DataTable, DR As DataRow, subSeccion As Integer, condicionSubSeccion As String, tablaDestino As String, comprobarExiste As Boolean, comprobarSoloSiFalla As Boolean, destinoCamposClave As String, accionSiExiste As String, recortarTexto As Boolean, tipoSubseccion As String, esLaPrimera As Boolean, esLaUltima As Boolean) As String
        ' Builds and runs the destination write for one row from the ZS_SINCRO_OBJ mappings. The
        ' result is "I" for inserted, "R" for replaced, "G" for ignored, "F" for failed, or ""
        ' when nothing was mapped or an existing record was given no action. Subsections run
        ' before or after the write, depending on TIPO_SUBSECCION and the row's first or last
        ' flags.
        Dim SqlDestino As String = ""
        Try
            ' The empty column and value lists are the starting point that ColocarCampoINSERT
            ' extends, one column at a time, in NuevoCampo.
            SqlDestino = "INSERT INTO " & tablaDestino & " () VALUES ()"
            ' Mappings run in ORDEN and then OBJETO order, so the column order of the INSERT
            ' follows ORDEN.
            Dim SqlSecc As String = "SELECT CAMPO_ORIGEN,CAMPO_DESTINO,FORMATO,ES_NUMERO,OMITIR_CERO,FMT_POSITIVO,FMT_NEGATIVO,CONDICION,ES_FECHA,EXCLUIR_CAMPOS,TIPO "
            SqlSecc &= " FROM ZS_SINCRO_OBJ "
            SqlSecc &= " WHERE CODIGO=" & db_evdebex.SQL.PonComillas(plantilla) & " AND SECCION=" & seccion
            SqlSecc &= " ORDER BY ORDEN,OBJETO"
            Dim DT As DataTable = db_evdebex.DataTable(SqlSecc, Nothing, "Table", False)
            If DT Is Nothing Then
                Return ""
            Else
                ' These arrays are 1-based, because NuevoCampo increments the counter before
                ' storing, and they record each column and literal for a later UPDATE.
                Dim Campo_Destino(100) As String, Valores_Destino(100) As String, Campos_De_Destino_Clave As String = ""
                Dim NCamposInsertados As Integer
                Dim HayAlgo As Boolean = False
                For Each DR_Det As DataRow In DT.Rows
                    Dim CampoOrigen As String = DR_Det(0).ToString, CampoDestino As String = DR_Det(1).ToString, ExcluirCampos As String = DR_Det(9).ToString
                    ' The exclusion list is wrapped in commas and uppercased, so matches are
                    ' whole-name and case-insensitive. For example, ",ID," matches ID but not IDX.
                    If ExcluirCampos <> "" Then ExcluirCampos = "," & ExcluirCampos.ToUpper & ","
                    Dim CondicionSql As String = DR_Det(7).ToString, DatoTipo As String = DR_Det(10).ToString, DatoValor As String = ""
                    ' A mapping whose CONDICION is not met contributes no column.
                    If CumpleCondicion(CondicionSql, DR, db_ori) Then
                        Dim EsNumerico As Boolean = db_evdebex.A_Boolean(DR_Det(3))
                        Dim EsFecha As Boolean = db_evdebex.A_Boolean(DR_Det(8))
                        Dim Formato As String = DR_Det(2).ToString
                        Dim OmitirCero As Boolean = db_evdebex.A_Boolean(DR_Det(4))
                        Dim FmtNegativo As String = DR_Det(6).ToString
                        Dim FmtPositivo As String = DR_Det(5).ToString
                        Select Case DatoTipo
                            ' "*" copies every source column under its own name, except excluded
                            ' ones. The column's data type decides whether it is a date or a
                            ' number, and that overrides the mapping's flags.
                            Case "C"  'Nombre de Campo
                                If CampoOrigen = "*" Then
                                    For N3 As Integer = 0 To DTOrigen.Columns.Count - 1
                                        Dim C_Origen As String = DTOrigen.Columns(N3).ColumnName
                                        Dim Tipo As Type = DTOrigen.Columns(N3).DataType
                                        EsFecha = False : If Datos.EsFecha(Tipo.ToString) Then EsFecha = True
                                        ' Numeric columns copied by "*" always drop zero or empty
                                        ' values, because OmitirCero is forced to True.
                                        EsNumerico = False : If Datos.EsNumerico(Tipo.ToString) Then EsNumerico = True : OmitirCero = True

                                        If InStr(ExcluirCampos, "," & C_Origen.ToUpper & ",") > 0 Then
                                        Else
                                            DatoValor = DR(N3).ToString
                                            NuevoCampo(db_des, tablaDestino, SqlDestino, C_Origen, DatoValor, EsNumerico, EsFecha, Formato, FmtPositivo, FmtNegativo, OmitirCero, Campo_Destino, Valores_Destino, NCamposInsertados, recortarTexto)
                                            If Not HayAlgo Then DarInformacionProceso("Registro " & C_Origen & ":" & DatoValor, "C")
                                            HayAlgo = True
                                        End If
                                        ' When existence is checked, every copied column whose
                                        ' name appears in CAMPOS_CLAVE_DS adds a "column=value"
                                        ' term to the destination key condition.
                                        If comprobarExiste Then
                                            If destinoCamposClave <> "" Then
                                                If InStr("," & destinoCamposClave.ToUpper & ",", "," & C_Origen.ToUpper & ",") > 0 Then
                                                    If Campos_De_Destino_Clave <> "" Then Campos_De_Destino_Clave &= " AND "
                                                    Campos_De_Destino_Clave &= C_Origen & "=" & db_des.Info.FormateaValor(tablaDestino, C_Origen, DatoValor, True, True, Nothing, Nothing, 0)
                                                End If
                                            End If
                                        End If
                                    Next
                                Else
                                    ' An empty destination name copies into a column with the same
                                    ' name as the source.
                                    If CampoDestino = "" Then CampoDestino = CampoOrigen
                                    ' Comma lists are paired by position. For example, origin
                                    ' "A,B" and destination "X,Y" write A into X and B into Y.
                                    ' Exclusion is tested on the destination name.
                                    If InStr(CampoOrigen, ",") > 0 Then
                                        Dim CO() As String = CampoOrigen.Split(",")
                                        Dim CD() As String = CampoDestino.Split(",")
                                        For N2 As Integer = 0 To UBound(CO)
                                            Dim C_Origen As String = CD(N2)
                                            DatoValor = DR(CO(N2)).ToString
                                            If InStr(ExcluirCampos, "," & C_Origen.ToUpper & ",") > 0 Then
                                            Else
                                                NuevoCampo(db_des, tablaDestino, SqlDestino, C_Origen, DatoValor, EsNumerico, EsFecha, Formato, FmtPositivo, FmtNegativo, OmitirCero, Campo_Destino, Valores_Destino, NCamposInsertados, recortarTexto)
                                                HayAlgo = True
                                            End If
                                        Next
                                    Else
                                        DatoValor = DR(CampoOrigen).ToString
                                        NuevoCampo(db_des, tablaDestino, SqlDestino, CampoDestino, DatoValor, EsNumerico, EsFecha, Formato, FmtPositivo, FmtNegativo, OmitirCero, Campo_Destino, Valores_Destino, NCamposInsertados, recortarTexto)
                                        HayAlgo = True
                                    End If
                                    If comprobarExiste Then
                                        If destinoCamposClave <> "" Then
                                            If InStr("," & destinoCamposClave.ToUpper & ",", "," & CampoDestino.ToUpper & ",") > 0 Then
                                                If Campos_De_Destino_Clave <> "" Then Campos_De_Destino_Clave &= " AND "
                                                Campos_De_Destino_Clave &= CampoDestino & "=" & db_des.Info.FormateaValor(tablaDestino, CampoDestino, DatoValor, True, True, Nothing, Nothing, 0)
                                            End If
                                        End If
                                    End If
                                End If
                            ' "T" uses the mapping text itself as the value, after ##FIELD##
                            ' markers are replaced from the row.
                            Case "T" 'Texto SQL es # o #,
                                DatoValor = CampoOrigen
                                Datos.ReemplazarCamposEntreTexto(DatoValor, DR, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                NuevoCampo(db_des, tablaDestino, SqlDestino, CampoDestino, DatoValor, EsNumerico, EsFecha, Formato, FmtPositivo, FmtNegativo, OmitirCero, Campo_Destino, Valores_Destino, NCamposInsertados, recortarTexto)
                                HayAlgo = True
                            ' "S" runs the substituted text as a query on the origin and "D" runs
                            ' it on the destination. The single value returned becomes the column
                            ' value.
                            Case "S", "D" 'Texto SQL es # o #,
                                DatoValor = CampoOrigen
                                Datos.ReemplazarCamposEntreTexto(DatoValor, DR, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                If DatoTipo = "D" Then
                                    DatoValor = db_des.DimeValorCampo(DatoValor)
                                Else
                                    DatoValor = db_ori.DimeValorCampo(DatoValor)
                                End If
                                NuevoCampo(db_des, tablaDestino, SqlDestino, CampoDestino, DatoValor, EsNumerico, EsFecha, Formato, FmtPositivo, FmtNegativo, OmitirCero, Campo_Destino, Valores_Destino, NCamposInsertados, recortarTexto)
                                HayAlgo = True
                            Case Else
                        End Select
                    Else
                        DatoValor = ""
                    End If

                Next
                '--------------------------------------------------
                'Ejecutar la transaccion
                '--------------------------------------------------
                If HayAlgo Then
                    Dim CCReemplazar As Boolean = True, Existe As Boolean
                    Dim Ac As String
                    ' By default, existence is checked before inserting. With COMPR_SOLO_SI_FALLA,
                    ' the check happens only after an insert fails.
                    If comprobarExiste And Not comprobarSoloSiFalla Then
                        Ac = AccionComprobarQueElRegistroExiste(db_des, tablaDestino, destinoCamposClave, Campos_De_Destino_Clave, accionSiExiste, Campo_Destino, Valores_Destino, NCamposInsertados, Existe)
                        If Existe Then
                            CCReemplazar = False
                            ' An existing record that was replaced may still run a subsection of
                            ' type "DL", or of type "F" on the last row. A failed subsection turns
                            ' the result into "F".
                            If Ac = "R" Then
                                If subSeccion > 0 And (tipoSubseccion = "DL" Or (tipoSubseccion = "F" And esLaUltima)) Then
                                    If EjecutarSubseccion(db_evdebex, db_ori, db_des, plantilla, seccion, subSeccion, condicionSubSeccion, DR, comprobarExiste, comprobarSoloSiFalla, accionSiExiste, recortarTexto) Then Return "R" Else Return "F"
                                Else
                                    Return "R"
                                End If
                            Else
                                Return Ac
                            End If
                        End If
                    End If
                    ' CCReemplazar is False only when an existing record was found, and every path
                    ' that sets it returns first, so it is True here.
                    If CCReemplazar Then
                        'Subsección
                        If tipoSubseccion = "" Then tipoSubseccion = "DL"
                        ' "AL" runs the subsection before every insert, and "P" runs it before the
                        ' first row's insert only. Its failure returns "F" before anything is
                        ' written.
                        If subSeccion > 0 And (tipoSubseccion = "AL" Or (tipoSubseccion = "P" And esLaPrimera)) Then
                            If EjecutarSubseccion(db_evdebex, db_ori, db_des, plantilla, seccion, subSeccion, condicionSubSeccion, DR, comprobarExiste, comprobarSoloSiFalla, accionSiExiste, recortarTexto) Then Else Return "F"
                        End If
                        ' Success is judged by affected rows, so an insert that affects nothing
                        ' takes the failure branch.
                        If db_des.EjecutarSql(SqlDestino, False) > 0 Then
                            If subSeccion > 0 And (tipoSubseccion = "DL" Or (tipoSubseccion = "F" And esLaUltima)) Then
                                If EjecutarSubseccion(db_evdebex, db_ori, db_des, plantilla, seccion, subSeccion, condicionSubSeccion, DR, comprobarExiste, comprobarSoloSiFalla, accionSiExiste, recortarTexto) Then Return "I" Else Return "F"
                            Else
                                Return "I"
                            End If
                        Else
                            ' With COMPR_SOLO_SI_FALLA, a failed insert is retried as an existence
                            ' check. An existing record is handled by AccionSiExiste, while a
                            ' record that is still missing is logged and returns "F".
                            If comprobarExiste And comprobarSoloSiFalla Then
                                Ac = AccionComprobarQueElRegistroExiste(db_des, tablaDestino, destinoCamposClave, Campos_De_Destino_Clave, accionSiExiste, Campo_Destino, Valores_Destino, NCamposInsertados, Existe)
                                If Existe Then
                                    CCReemplazar = False
                                Else
                                    DarInformacionProceso("Falla y no existe:" & SqlDestino, "L")
                                    Return "F"
                                End If
                                Return Ac
                            Else
                                DarInformacionProceso("Fallo:" & SqlDestino, "L")
                                Return "F"
                            End If
                        End If
                    End If
                Else
                    ' No mapping produced a column, so nothing is written and the row is not
                    ' counted as a failure.
                    Return ""
                End If
            End If
            Return ""
        Catch ex As Exception
            Throw New Exception("Error ejecutando línea en la sección " & seccion.ToString & "SqlDestino:" & SqlDestino, ex)
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  EJECUTAR SUBSECCION -----------------
    '------------------------------------------------------------------------------------------------------
    Private Function EjecutarSubseccion(BBDD_Definicion As SW.__DB, BBDD_Origen As SW.__DB, BBDD_Destino As SW.__DB, Plantilla As String, Seccion As Integer, SubSeccion As Integer, CondicionSubSeccion As String, DR As DataRow, ComprobarExiste As Boolean, ComprobarSoloSiFalla As Boolean, AccionSiExiste As String, RecortarTexto As Boolean) As Boolean
        ' Runs a subsection for the current row. A subsection number of 0 succeeds with no work.
        ' ##FIELD## markers in the subsection condition are filled from the row before the
        ' subsection runs as a section with that condition. If the replacement fails, the result
        ' is False.
        If SubSeccion = 0 Then Return True
        ' EjecutarSeccion can again reach EjecutarSubseccion, so subsections may nest.
        If Datos.ReemplazarCamposEntreTexto(CondicionSubSeccion, DR, SL.__DB.TiposConexion.SqlServer, "##", "##", False) Then
            If EjecutarSeccion(BBDD_Definicion, BBDD_Origen, BBDD_Destino, Plantilla, SubSeccion, CondicionSubSeccion, ComprobarExiste, ComprobarSoloSiFalla, AccionSiExiste, RecortarTexto) Then
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Checks whether the destination already holds the row and applies the duplicate action. "I"
    ''' gives "G", "R" replaces the record and "P" asks the user. A replace gives "R" or "F". The
    ''' result is "" when the record is not found, or when no action is configured. RespExiste is
    ''' set True when the record is found and is never reset here.
    ''' </summary>
    Private Function AccionComprobarQueElRegistroExiste(db_des As SL.__DB, TablaDestino As String, DestinoCamposClave As String, CondicionDestino As String, AccionSiExiste As String, DestinoCampos() As String, DestinoValores() As String, NCampos As Integer, ByRef RespExiste As Boolean) As String
        Dim Existe As Boolean
        Try
            Dim Control As String
            Dim AccionLinea As String = ""
            Dim db As SL.__DB = Nothing
            ' While the destination has an open transaction, the lookup runs on a separate
            ' connection with the same type and string. A failed open returns "F" and leaves
            ' RespExiste unchanged.
            If db_des.HayTransaccion Then
                With db_des
                    db = New SL.__DB(.TipoConexion, .CnxCadena, "", Nothing, "", "", 45, "")
                    If db.Conectar Then Else Return "F"
                End With
            Else
                db = db_des
            End If
            Control = DestinoCamposClave
            If CondicionDestino = "" Then Throw New Exception("No se ha definido la condicion destino, para comprobar si el registro existe")
            ' The record exists when the first value of SELECT <key columns> FROM table WHERE <key
            ' condition> is not empty. An empty key condition throws.
            If db.DimeValorCampo("SELECT " & Control & " FROM " & TablaDestino & " WHERE " & CondicionDestino) <> "" Then
                RespExiste = True
                ' For "I", RespExiste stays True while the local Existe is False. The caller
                ' therefore sees an existing record and returns "G".
                Select Case AccionSiExiste
                    Case "I" : Existe = False : AccionLinea = "G"
                    Case "R" : Existe = True
                    Case "P"
                        If MsgBox("¿Desea reemplazar los registros existentes?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Existe = True Else Existe = False : AccionLinea = "G"
                End Select
                If Existe Then
                    ' The replacement runs on db_des itself, so it stays inside any open
                    ' destination transaction.
                    If ReemplazarRegistro(TablaDestino, DestinoCampos, DestinoValores, NCampos, CondicionDestino, db_des) Then
                        AccionLinea = "R"
                    Else
                        AccionLinea = "F"
                    End If
                End If
            End If
            ' Only the separately opened lookup connection is disposed.
            If db IsNot db_des Then db.Conexion.Dispose()
            Return AccionLinea
        Catch ex As Exception
            Throw New Exception("Acc.ComprobarRegistro:", ex)
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------
    '----------  CREAR VARIOS CAMPOS PARA EL ZS_REG_DESTINO -----------------
    '------------------------------------------------------------------------------------------------------
    Private Function NuevoCampo(db_des As SL.__DB, TablaDestino As String, ByRef InstruccionSql As String, Campo As String, Valor As String, EsNumerico As Boolean, EsFecha As Boolean, Formato As String, FmtPositivo As String, FmtNegativo As String, OmitirCero As Boolean, ByRef DestinoCampos() As String, ByRef DestinoValores() As String, ByRef NCampos As Integer, RecortarTexto As Boolean) As Boolean
        ' Converts one mapped value into a destination literal, adds it to the INSERT and records
        ' the column and literal in the arrays. An empty column name does nothing and returns the
        ' default False. A value that ends up empty is left out of the INSERT entirely.
        If Campo = "" Then
        Else
            ' An empty numeric value becomes "0" unless zeros are omitted. A zero with OmitirCero
            ' is emptied, together with its format, so the column is dropped.
            If EsNumerico Then
                'CAMBIA EL FORMATO SI ES 0
                If Valor = "" And Not OmitirCero Then Valor = "0"
                If Valor = "" Then
                Else
                    Dim ResDouble As Double = db_des.A_Double(Valor)
                    If ResDouble = 0 Then
                        If OmitirCero Then Valor = "" : Formato = ""
                    ElseIf ResDouble < 0 Then
                        If FmtNegativo <> "" Then Formato = FmtNegativo
                    Else
                        If FmtPositivo <> "" Then Formato = FmtPositivo
                    End If
                    ' Negative and positive values may use their own format. For example, "-3.5"
                    ' with FMT_NEGATIVO "0.00" is formatted to two decimals before being turned
                    ' into a literal.
                    If Formato <> "" Then Valor = Format(CDbl(Valor), Formato)
                End If
            End If
            ' The tokens {NOW} and {NOW_H} are replaced with the current date or date and time, in
            ' format "d" or "G" unless a format is given, and the value is marked as a date.
            Select Case Valor
                Case "{NOW}"
                    If Formato = "" Then Formato = "d"
                    Valor = Format(Now, Formato)
                    EsFecha = True
                Case "{NOW_H}"
                    If Formato = "" Then Formato = "G"
                    Valor = Format(Now, Formato)
                    EsFecha = True
                Case Else
                    If Formato <> "" Then
                        ' The Else belongs to the inner If. A date value with a format is
                        ' reformatted when it parses, and emptied when it does not. Non-dates are
                        ' left unchanged here.
                        If EsFecha Then If IsDate(Valor) Then Valor = Format(CDate(Valor), Formato) Else Valor = ""
                    End If
            End Select
            If Valor <> "" Then
                Dim Comillas As Boolean = False
                ' Date values with ":" become date-time literals, other dates become date-only
                ' literals, and text that does not parse becomes NULL. Numbers go through
                ' A_Numero. Text is either formatted by FormateaValor when RECORTAR_TEXTO is set,
                ' or quoted.
                If EsFecha Then
                    If IsDate(Valor) Then
                        If InStr(Valor, ":") > 0 Then
                            Valor = db_des.SQL.A_Fecha(CDate(Valor), True)
                        Else
                            Valor = db_des.SQL.A_Fecha(CDate(Valor), False)
                        End If
                    Else
                        Valor = "NULL"
                    End If
                ElseIf EsNumerico Then
                    Valor = db_des.SQL.A_Numero(CDbl(Valor))
                Else
                    If RecortarTexto Then
                        'Esta función solo es efectiva si hay conexión al destino
                        Valor = db_des.Info.FormateaValor(TablaDestino, Campo, Valor, True, True, Nothing, Nothing, 0)
                    Else
                        Comillas = True
                    End If
                End If
                ' Comillas tells ColocarCampoINSERT whether to quote the text value.
                InstruccionSql = db_des.SQL.ColocarCampoINSERT(InstruccionSql, Campo, Valor, Comillas)
                NCampos += 1
                ' The arrays grow with 50 spare slots. For example, with bound 100, the 101st
                ' column grows them to bound 151.
                If DestinoCampos.GetUpperBound(0) < NCampos Then
                    ReDim Preserve DestinoCampos(NCampos + 50)
                    ReDim Preserve DestinoValores(NCampos + 50)
                End If
                DestinoCampos(NCampos) = Campo
                ' The quoted form is stored so that ReemplazarRegistro can reuse the value as a
                ' ready literal.
                If Comillas Then Valor = db_des.SQL.PonComillas(Valor)
                DestinoValores(NCampos) = Valor
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' An empty condition always passes. Otherwise, ##FIELD## markers are filled from the row and
    ''' Datos.ValidarExpresion judges the result on the given connection. A failed replacement means
    ''' the condition is not met.
    ''' </summary>
    Private Function CumpleCondicion(Condicion As String, DR As DataRow, db As SL.__DB) As Boolean
        If Condicion <> "" Then
            If Datos.ReemplazarCamposEntreTexto(Condicion, DR, SL.__DB.TiposConexion.SqlServer, "##", "##", False) Then
                Return Datos.ValidarExpresion(Condicion, db)
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function
    '------------------------ REEMPLAZAR REGISTRO ---------------------------------
    Private Function ReemplazarRegistro(TablaDestino As String, DestinoCampos() As String, DestinoValores() As String, NCampos As Integer, CondicionPrimaria As String, BBDD_Destino As SL.__DB) As Boolean
        ' Rewrites an existing destination record with the columns and literals collected by
        ' NuevoCampo, using the key condition built in EjecutarLinea. It returns True when the
        ' update affects rows. A failure logs the condition and statement and returns the default
        ' False. Errors are rethrown with the statement.
        Dim UpdateSql As String = ""
        Try
            UpdateSql = "UPDATE " & TablaDestino & " SET "
            ' Pairs 1..NCampos are written in insertion order. For example, two columns give
            ' "UPDATE T SET A=1,B='x' WHERE K=5".
            For N As Integer = 1 To NCampos
                If N > 1 Then UpdateSql &= ","
                UpdateSql &= DestinoCampos(N) & "=" & DestinoValores(N)
            Next
            UpdateSql &= " WHERE " & CondicionPrimaria
            ' The two log lines after this run only on the failure path, because success returns
            ' here.
            If BBDD_Destino.EjecutarSql(UpdateSql, False) <> 0 Then Return True Else DarInformacionProceso("Fallo al reemplazar:" & CondicionPrimaria, "L")
            DarInformacionProceso("      " & UpdateSql, "L")
            DarInformacionProceso("", "L")
        Catch ex As Exception
            Throw New Exception("Error reemplazandoRegistro: " & UpdateSql, ex)
        End Try
    End Function

End Class
