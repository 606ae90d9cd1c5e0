' Generates text files from export templates kept in three tables: ZE_EXPORT_CAB holds one header
' row per template, ZE_EXPORT_SECC its sections and ZE_EXPORT_OBJ the objects that make up each
' section's line. Shared helpers let a user pick a template from a grid, add sections and objects
' with the next free number, delete them, and build a connection from a key=value configuration
' file. EjecutarPlantilla reads the header, settles the output file, opens a StreamWriter on a
' temporary name and hands control to EjecutarSecciones, which runs each section through
' EjecutarSeccion; that method queries the source data and calls EjecutarLinea once per row. These
' methods share one line buffer passed ByRef, which SaltaLinea and AdjuntarLinea flush to the
' writer. After a successful run the temporary file replaces the target, then the OK statements,
' message, printer, serial port, email and program steps run in that order; on failure the KO
' statements, message and program run instead.
Imports System.IO
Imports SW
Imports SL
Imports StrExtensiones.Extensiones
Imports DorraLor
Imports __DB = SW.__DB

Public Class ClGeneradorArchivos
    ''' <summary>
    ''' Taken from the current culture when the instance is built. EjecutarLinea passes it to the
    ''' placeholder replacement and compares it with the template's SEP_DECIMAL to decide whether
    ''' numeric text needs its decimal separator swapped.
    ''' </summary>
    Private ReadOnly Property SeparadorDecimalWindows As String = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator()

    ''' <summary>
    ''' Shows the templates in ZE_EXPORT_CAB, optionally filtered by code or name and by chapter,
    ''' and returns the first column of the row the user picks. It returns "" when not connected,
    ''' when nothing is picked, or after an error, which is shown in a message box.
    ''' </summary>
    Public Shared Function SeleccionarPlantilla(db As __DB, Optional filtroCodigoNombre As String = "", Optional capitulo As String = "") As String
        Try
            If EstoyConectado(db) Then
                ' "WHERE 0=0" lets each optional filter below be appended with " AND ..." without
                ' checking whether it is the first condition.
                Dim sqlFiltro As String = "SELECT * FROM ZE_EXPORT_CAB WHERE 0=0"
                If filtroCodigoNombre <> "" Then
                    ' The filter is wrapped in % only when the user typed no wildcard of their
                    ' own. For example, "FAC" becomes "%FAC%" and matches anywhere in CODIGO or
                    ' NOMBRE, while "FAC%" or "F_C" are left as typed.
                    If InStr(filtroCodigoNombre, "%") = 0 Then
                        If InStr(filtroCodigoNombre, "_") = 0 Then '_ es comodin unicocaracter en SQLServer
                            filtroCodigoNombre = "%" & filtroCodigoNombre & "%"
                        End If
                    End If
                    ' The same pattern is tested against both CODIGO and NOMBRE, and the OR is
                    ' kept in parentheses so that the CAPITULO filter added below applies to both
                    ' alternatives.
                    sqlFiltro &= " AND (CODIGO LIKE " & db.SQL.PonComillas(filtroCodigoNombre)
                    sqlFiltro &= " OR NOMBRE LIKE " & db.SQL.PonComillas(filtroCodigoNombre) & ")"
                End If
                If capitulo <> "" Then
                    sqlFiltro &= " AND CAPITULO=" & capitulo.SQL_EntreComillas("'")
                End If
                sqlFiltro &= " ORDER BY CODIGO"
                Dim dt As DataTable
                dt = db.DataTable(sqlFiltro, Nothing, "Table", False)
                Dim titulo As String = "Seleccione plantilla"
                Dim drPlantilla As DataRow = Nothing
                ' drPlantilla is read back after the grid closes; if it is still Nothing, no
                ' template was chosen and "" is returned.
                MostrarGrid_Seleccion(titulo, dt, "", False, "GA_SeleccionPlantilla", "Defecto", False, drPlantilla)
                If Not drPlantilla Is Nothing Then
                    Return "" & drPlantilla(0).ToString
                End If
                Return ""
            End If

            Return ""
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Adds an object row to a section of a template, numbered one above the section's current
    ''' highest OBJETO, and returns True when the insert succeeds. It does nothing and returns False
    ''' when the template code is empty or the section is not positive.
    ''' </summary>
    Public Shared Function ObjetoNuevo(db As __DB, plantilla As String, seccion As Integer, Tipo As String, Orden As Integer) As Boolean
        Try
            If plantilla <> "" And seccion > 0 Then
                ' Sorting by OBJETO descending makes the first returned row the highest number.
                ' For example, existing objects 1, 2 and 5 give 6 for the new one. Despite its
                ' name, nuevaSeccion holds the new object number.
                Dim sqlMaxObjeto As String = "SELECT OBJETO FROM ZE_EXPORT_OBJ WHERE CODIGO=" & db.SQL.PonComillas(plantilla) & " AND SECCION=" & seccion & " ORDER BY OBJETO DESC"
                Dim nuevaSeccion As Integer
                Dim value = db.DimeValorCampos(sqlMaxObjeto)
                ' A section with no objects yet starts at 1.
                If value Is Nothing Then
                    nuevaSeccion = 1
                Else
                    nuevaSeccion = db.A_Integer(value(0)) + 1
                End If

                ' The insert is described as tab-separated pairs of field name and value. Strings
                ' go through PonComillas, while numbers are written bare.
                Dim sqlNuevo As String = "CODIGO" & vbTab & db.SQL.PonComillas(plantilla)
                sqlNuevo &= vbTab & "SECCION" & vbTab & seccion.ToString
                sqlNuevo &= vbTab & "OBJETO" & vbTab & nuevaSeccion.ToString
                sqlNuevo &= vbTab & "ORDEN" & vbTab & Orden.ToString
                sqlNuevo &= vbTab & "TIPO" & vbTab & db.SQL.PonComillas(Tipo)


                If db.NuevoRegistro("ZE_EXPORT_OBJ", sqlNuevo, False, "") Then
                    ' Objects of type "S" (line breaks in EjecutarLinea) carry no value, so the
                    ' properties form opens only for other types. The form is disposed as soon as
                    ' it closes.
                    If Tipo <> "S" Then
                        Dim f As New FObjeto(db, plantilla, seccion)
                        f.MostrarPropiedades(nuevaSeccion)
                        f.Dispose()
                    End If
                    Return True
                Else
                    MsgBox("Error al grabar")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Asks for a name and appends a section to the template. Its SECCION and ORDEN are both one
    ''' above the current highest SECCION, so it sorts last, and TIPO 'N' makes EjecutarSecciones
    ''' run it directly.
    ''' </summary>
    Public Shared Function SeccionNueva(db As __DB, plantilla As String) As Boolean
        Try
            If plantilla <> "" Then
                Dim nombre As String
                nombre = InputBox("Nombre:")
                Dim sqlMax As String = "SELECT SECCION FROM ZE_EXPORT_SECC WHERE CODIGO=" & db.SQL.PonComillas(plantilla) & " ORDER BY SECCION DESC"
                ' An empty answer, which is also what InputBox gives on Cancel, stops here before
                ' anything is written.
                If nombre = "" Then
                    MsgBox("Cancelado")
                    Return False
                End If
                Dim nuevaSeccion As Integer
                ' Same next-number rule as ObjetoNuevo: sections 1 and 3 give 4, and a template
                ' with no sections starts at 1.
                Dim value = db.DimeValorCampos(sqlMax)
                If value Is Nothing Then
                    nuevaSeccion = 1
                Else
                    nuevaSeccion = db.A_Integer(value(0)) + 1
                End If

                Dim sqlNuevo As String = "CODIGO" & vbTab & db.SQL.PonComillas(plantilla)
                sqlNuevo &= vbTab & "SECCION" & vbTab & nuevaSeccion.ToString
                sqlNuevo &= vbTab & "ORDEN" & vbTab & nuevaSeccion.ToString
                sqlNuevo &= vbTab & "NOMBRE" & vbTab & db.SQL.PonComillas(nombre)
                sqlNuevo &= vbTab & "TIPO" & vbTab & "'N'"


                If db.NuevoRegistro("ZE_EXPORT_SECC", sqlNuevo, True, "") Then
                    Return True
                Else
                    ' On a failed insert the message includes the field list that was sent, so the
                    ' user can check what was attempted.
                    MsgBox("¿Se ha creado el registro? " & sqlNuevo)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Deletes a section and its objects. The objects are deleted first and the section row second;
    ''' only the second count is kept in i, so True means at least one section row was removed.
    ''' </summary>
    Public Shared Function SeccionBorrar(db As __DB, plantilla As String, seccion As Integer) As Boolean
        Try
            If plantilla <> "" Then
                If seccion > 0 Then
                    Dim campos As String = "CODIGO=" & db.SQL.PonComillas(plantilla) & " AND SECCION=" & seccion
                    Dim sqlBorrarObjetos As String = "DELETE FROM ZE_EXPORT_OBJ WHERE " & campos
                    Dim i As Integer = db.EjecutarSql(sqlBorrarObjetos, False)
                    Dim sqlBorrarSeccion As String = "DELETE FROM ZE_EXPORT_SECC WHERE " & campos
                    i = db.EjecutarSql(sqlBorrarSeccion, False)
                    If i <> 0 Then
                        Return True
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Deletes a whole template in the order objects, sections, header. It returns True only when
    ''' the header delete affected exactly one row; any other count is shown to the user and False
    ''' is returned.
    ''' </summary>
    Public Shared Function DocBorrar(db As __DB, plantilla As String) As Boolean
        Try
            If plantilla <> "" Then
                Dim sql As String
                Dim campos As String = "CODIGO=" & db.SQL.PonComillas(plantilla)
                sql = "DELETE FROM ZE_EXPORT_OBJ WHERE " & campos
                Dim i As Integer = db.EjecutarSql(sql, False)
                sql = "DELETE FROM ZE_EXPORT_SECC WHERE " & campos
                i = db.EjecutarSql(sql, False)
                sql = "DELETE FROM ZE_EXPORT_CAB WHERE " & campos
                i = db.EjecutarSql(sql, False)
                If i = 1 Then
                    Return True
                End If
                MsgBox(i & " REGISTROS AFECTADOS")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds a connection from a configuration file of key=value lines. An empty Archivo is
    ''' replaced with StrGeneradorArchivos.Cfg in the startup folder, and the name is handed back
    ''' ByRef. It returns True only when the file exists, CadenaConexion is present and Conectar
    ''' succeeds.
    ''' </summary>
    Public Shared Function LeerConfiguracion(ByRef StrBase As __DB, ByRef Archivo As String) As Boolean
        If Archivo = "" Then Archivo = Application.StartupPath & "\StrGeneradorArchivos.Cfg"
        If File.Exists(Archivo) Then
            Dim Cadena As String = ""
            Dim Usuario As String = ""
            Dim Tipo As __DB.TiposConexion = 0
            Dim Datos As String
            Datos = File.ReadAllText(Archivo)
            ' CRLF is folded to LF so that a single Split on LF handles both line-ending styles,
            ' without leaving a trailing CR on every value.
            Datos = Datos.Replace(vbCrLf, vbLf)
            Dim VLineas = Datos.Split(vbLf)
            For Each linea In VLineas
                If linea <> "" Then
                    linea = linea.Trim()
                    If linea.Length > 0 Then
                        ' Lines whose first non-blank character is ' are comments and are skipped.
                        If linea.Substring(0, 1) = "'" Then
                            Continue For
                        End If
                        ' InStr is 1-based, so Substring(0, pos - 1) is the key and Substring(pos)
                        ' the value. For "TipoConexion=SQL", pos is 13, which gives the key
                        ' "TipoConexion" and the value "SQL". Lines without "=" are ignored.
                        Dim pos As Integer = InStr(linea, "=")
                        If pos > 0 Then
                            Select Case linea.Substring(0, pos - 1)

                                Case "TipoConexion"
                                    Dim valor = linea.Substring(pos)
                                    ' A number is mapped through __DimeTipoConexion. A name is
                                    ' matched without regard to case. An unknown name leaves the
                                    ' type at 0.
                                    If IsNumeric(valor) Then
                                        Tipo = __DB.__DimeTipoConexion(CInt(valor))
                                    Else
                                        Select Case valor.ToUpper
                                            Case "SQL"
                                                Tipo = __DB.TiposConexion.SQLSERVER
                                            Case "ORACLE"
                                                Tipo = __DB.TiposConexion.Oracle
                                            Case "OLEDB"
                                                Tipo = __DB.TiposConexion.OLEDB
                                            Case "ODBC"
                                                Tipo = __DB.TiposConexion.ODBC
                                            Case "MYSQL"
                                                Tipo = __DB.TiposConexion.MySql
                                        End Select
                                    End If
                                Case "CadenaConexion"
                                    Cadena = linea.Substring(pos)
                                Case "NombreConexion"
                                    Usuario = linea.Substring(pos)
                                ' These keys are accepted but have no effect here; any other key
                                ' also falls through silently.
                                Case "SqlListaTablas"

                                Case "SqlFmtFechas"

                                Case "SqlFmtFechasConHoras"

                                Case "SqlDelimitadorFechas"

                                Case "SqlComodin"

                                Case Else

                            End Select
                        Else

                        End If

                    End If
                End If

            Next
            If Cadena <> "" Then

                ' StrBase is ByRef, so the caller receives the new connection object even when
                ' Conectar fails and False is returned.
                StrBase = New __DB(Tipo, Cadena, Usuario, Nothing, "", "", 45, "")
                If StrBase.Conectar Then
                    Return True
                Else
                End If
            Else
                Return False
            End If

        Else
        End If
    End Function

    ''' <summary>
    ''' Ejecuta una plantilla
    ''' </summary>
    ''' <param name="db_Definicion">Base Datos donde están las plantillas (Si es nueva, se creará la conexión)</param>
    ''' <param name="plantilla">Código de plantilla a ejecutar</param>
    ''' <param name="condicion">Condición opcional</param>
    ''' <param name="forzarAnexarDatos">Si es verdadero, se anexarán los datos aunque GRABAR=ANEXAR esté en blanco</param>
    ''' <param name="forzarNombreArchivo">Si se asigna, se sustituye el valor del archivo. Admite {Now:: xx } o lp @C{Codigo} o @C<campo>. Si termina en \, toma el nombre de la definición</param>
    ''' <param name="respMensaje">Si se envia como entrada "?", se devuelve el texto del mensaje,para que sea tratado por la aplicación llamante</param>
    Public Function EjecutarPlantilla(ByRef db_Definicion As __DB, plantilla As String, condicion As String, Optional forzarAnexarDatos As Boolean = False, Optional forzarNombreArchivo As String = "", Optional varMensaje As String = "", Optional ByRef respMensaje As String = "", Optional ByRef respNombreArchivoGenerado As String = "") As Boolean
        ' Set only when the output goes to a database; otherwise it stays Nothing.
        Dim db_Destino As __DB = Nothing
        ' With no definition connection, one is built from the default configuration file, and
        ' because db_Definicion is ByRef the caller keeps it for later calls.
        If db_Definicion Is Nothing Then
            Dim Archivo As String = ""
            If Not LeerConfiguracion(db_Definicion, Archivo) Then
                Throw New Exception("La conexión no es válida")
            End If
        End If
        If db_Definicion.Conectar() Then
            ' Columns are read by position, so every Vc index below depends on this exact list.
            ' For example, Vc(2) is ARCHIVO, Vc(13) is ANEXAR, Vc(33) is PROGRAMA_OK and Vc(53) is
            ' BORRAR_VACIO. Inserting a column shifts every later index.
            Dim Sql As String = "SELECT CODIGO,NOMBRE,ARCHIVO,CONDICION"
            Sql &= ",EJECUTAR_SQL1_OK,EJECUTAR_SQL2_OK,EJECUTAR_SQL3_OK"
            Sql &= ",EJECUTAR_SQL1_KO,EJECUTAR_SQL2_KO"
            Sql &= ",MENSAJE_OK,MENSAJE_KO,SEP_DECIMAL,REEMPLAZAR,ANEXAR"
            Sql &= ",CONEX_TIPO,CONEX_CADENA,CONEX_SQLTABLAS,CONEX_FMT_FECHAS,CONEX_FMT_F_HORAS,CONEX_DELIM_FECHAS,CONEX_COMODIN"
            Sql &= ",PREGUNTAR_ARCHIVO,DESTINO_BBDD,PREGUNTAR_BBDD,DEST_ORIGEN"
            Sql &= ",DEST_TIPO,DEST_CADENA,DEST_SQLTABLAS,DEST_FMT_FECHAS,DEST_FMT_F_HORAS,DEST_DELIM_FECHAS,DEST_COMODIN"
            Sql &= ",ENVIAR_LPT,PROGRAMA_OK,PROGRAMA_KO"
            Sql &= ",ENVIAR_COM,NUMERO_COM,CONFIG_COM"
            Sql &= ",ENVIAR_EMAIL,EMAIL_DESTINO,EMAIL_ASUNTO,EMAIL_SERVIDOR,EMAIL_PREVISUALIZAR,EMAIL_DE,EMAIL_CC,EMAIL_CCO,EMAIL_ADJUNTO"
            Sql &= ",EMAIL_PUERTO,EMAIL_SSL,EMAIL_USUARIO,EMAIL_PASSWORD"
            Sql &= ",CODIFICACION,VISUALIZAR,BORRAR_VACIO "
            Sql &= " FROM ZE_EXPORT_CAB"
            Sql &= " WHERE CODIGO=" & db_Definicion.SQL.PonComillas(plantilla)
            Dim Vc = db_Definicion.DimeValorCampos(Sql)
            If Vc Is Nothing Then
                Throw New Exception("No existe la plantilla '" & plantilla & "'")
            End If
            Dim nombreArchivoPredeterminado = Vc(2).ToString
            ' Date placeholders in the target name are expanded twice with
            ' ReemplazaFechaActualEnTexto: first the {{Now:: ... }} form, then the plain {{ ... }}
            ' form.
            nombreArchivoPredeterminado = SL.Datos.Fecha.ReemplazaFechaActualEnTexto(nombreArchivoPredeterminado, "{{Now::", "}}")
            nombreArchivoPredeterminado = SL.Datos.Fecha.ReemplazaFechaActualEnTexto(nombreArchivoPredeterminado, "{{", "}}")
            Dim condicionPredeterminada As String = Vc(3).ToString
            ' The caller's condition and the template's CONDICION are joined with AND. For
            ' example, "A=1" and "B=2" give "A=1 AND B=2". When only one of them is set, it is
            ' used alone.
            If condicionPredeterminada <> "" Then
                If condicion <> "" Then
                    condicion &= " AND "
                End If
                condicion &= condicionPredeterminada
            End If

            Dim Mensaje1 As String = Vc(9).ToString

            Dim Mensaje2 As String = Vc(10).ToString

            Dim SeparadorDecimal As String = Vc(11).ToString

            Dim ConexTipo As Integer = db_Definicion.A_Integer(Vc(14))

            Dim ConexCadena As String = Vc(15).ToString

            Dim preguntarNombreArchivo As Boolean = db_Definicion.A_Boolean(Vc(21))
            Dim DestinoBBDD As Boolean = db_Definicion.A_Boolean(Vc(22))
            Dim PreguntarBBDD As Boolean = db_Definicion.A_Boolean(Vc(23))
            Dim DestinoOrigen As Boolean = db_Definicion.A_Boolean(Vc(24))

            Dim EnviarLpt As Boolean = db_Definicion.A_Boolean(Vc(32).ToString())

            Dim EnviarCom As Boolean = db_Definicion.A_Boolean(Vc(35).ToString)
            Dim NumeroCom As Integer
            Dim ConfigCom As String = ""
            ' Serial-port and email settings are read only when their switch is on; otherwise they
            ' keep their empty or zero defaults.
            If EnviarCom Then
                NumeroCom = db_Definicion.A_Integer(Vc(36).ToString)
                ConfigCom = db_Definicion.A_Texto(Vc(37).ToString, "")
            End If
            Dim EnviarMail As Boolean = db_Definicion.A_Boolean(Vc(38).ToString)
            Dim EmailDestino As String = ""
            Dim EmailAsunto As String = ""
            Dim EmailServidor As String = ""
            Dim EmailPrevisualizar As Boolean
            Dim EmailDe As String = ""
            Dim EmailCc As String = ""
            Dim EmailCco As String = ""
            Dim EmailAdjunto As String = ""
            Dim EmailPuerto As Integer
            Dim EmailSSL As Boolean
            Dim EmailUsuario As String = ""
            Dim EmailPassword As String = ""
            If EnviarMail Then
                EmailDestino = db_Definicion.A_Texto(Vc(39).ToString, "")
                EmailAsunto = db_Definicion.A_Texto(Vc(40).ToString, "")
                EmailServidor = db_Definicion.A_Texto(Vc(41).ToString, "")
                EmailPrevisualizar = db_Definicion.A_Boolean(Vc(42).ToString)
                EmailDe = db_Definicion.A_Texto(Vc(43).ToString, "")
                EmailCc = db_Definicion.A_Texto(Vc(44).ToString, "")
                EmailCco = db_Definicion.A_Texto(Vc(45).ToString, "")
                EmailAdjunto = db_Definicion.A_Texto(Vc(46).ToString, "")
                ' The port goes through text and the A_Integer extension rather than the
                ' connection's converter.
                EmailPuerto = db_Definicion.A_Texto(Vc(47), "").A_Integer
                EmailSSL = db_Definicion.A_Boolean(Vc(48).ToString)
                EmailUsuario = db_Definicion.A_Texto(Vc(49).ToString, "")
                EmailPassword = db_Definicion.A_Texto(Vc(50).ToString, "")
            End If
            Dim codificacion As String = db_Definicion.A_Texto(Vc(51).ToString, "")
            Dim Vizualizar = db_Definicion.A_Boolean(Vc(52).ToString)
            Dim Borrar_Vacio = db_Definicion.A_Boolean(Vc(53).ToString)

            Dim FP As FVisualizarProceso = Nothing
            ' The progress window exists only when VISUALIZAR is set, which is why every later
            ' status update first checks FP for Nothing.
            If Vizualizar Then
                FP = New FVisualizarProceso
                FP.Show()
                FP.LInfo.Text = "Cargando datos " & vbCrLf & plantilla & vbCrLf & condicion
                FP.LInfo.Refresh()
            End If

            Dim ConexTipoDestino As Integer
            Dim ConexCadenaDestino As String = ""
            Dim archivoDefinido As Boolean
            If DestinoBBDD Then
                ' With a database destination, the type and connection string come from DEST_TIPO
                ' and DEST_CADENA, and none of the file-name handling below runs.
                ConexTipoDestino = db_Definicion.A_Integer(Vc(25))
                ConexCadenaDestino = Vc(26).ToString
            Else
                ' A forced name ending in "\" is treated as a folder, and the file name of ARCHIVO
                ' is appended to it. For example, "C:\Out\" and ARCHIVO "D:\x\fact.txt" give
                ' "C:\Out\fact.txt". If ARCHIVO has no file-name part, archivoDefinido stays False
                ' and nothing is generated.
                If forzarNombreArchivo <> "" Then
                    If forzarNombreArchivo.Substring(forzarNombreArchivo.Length - 1) = "\" Then
                        Dim baseNombreArchivo = Path.GetFileName(nombreArchivoPredeterminado)
                        If baseNombreArchivo <> "" Then
                            nombreArchivoPredeterminado = forzarNombreArchivo & baseNombreArchivo
                            archivoDefinido = True
                        End If
                    Else
                        nombreArchivoPredeterminado = forzarNombreArchivo
                        archivoDefinido = True
                    End If
                Else
                    ' The save dialog appears when there is no name or when PREGUNTAR_ARCHIVO is
                    ' set, prefilled with any default name. Cancelling clears the name, which
                    ' raises the exception below together with the failure message.
                    If nombreArchivoPredeterminado = "" Or preguntarNombreArchivo Then
                        Dim sf As New SaveFileDialog
                        If nombreArchivoPredeterminado <> "" Then
                            sf.FileName = nombreArchivoPredeterminado
                        End If
                        If sf.ShowDialog() = DialogResult.OK Then
                            nombreArchivoPredeterminado = sf.FileName
                        Else
                            nombreArchivoPredeterminado = ""
                        End If
                    End If
                    If nombreArchivoPredeterminado = "" Then
                        Throw New Exception("No se ha definido el archivo." & vbCrLf & Mensaje2)
                    End If
                    archivoDefinido = True
                End If
            End If

            If archivoDefinido Then
                Dim bEjecutar As Boolean
                Dim anexar As Boolean
                ' Appending happens when either the template's ANEXAR or the caller's
                ' forzarAnexarDatos flag is set.
                If db_Definicion.A_Boolean(Vc(13)) Then anexar = True
                If forzarAnexarDatos Then anexar = True
                Dim nombreArchivoTemporal As String
                ' When not appending, output goes to the target name plus "T" (for example,
                ' "fact.txt" becomes "fact.txtT"), so an existing target is left untouched until
                ' the run succeeds. When appending, the writer opens the target itself in append
                ' mode.
                If anexar Then
                    nombreArchivoTemporal = nombreArchivoPredeterminado
                Else
                    nombreArchivoTemporal = nombreArchivoPredeterminado & "T"
                End If
                ' If REEMPLAZAR is off and the run is not appending, an existing target stops the
                ' run with an exception before any data is read.
                If db_Definicion.A_Boolean(Vc(12)) = False And anexar = False Then
                    If File.Exists(nombreArchivoPredeterminado) Then
                        Dim msg = "YA EXISTE EL ARCHIVO:" & vbCrLf & nombreArchivoPredeterminado & vbCrLf & vbCrLf & "PROCESO CANCELADO"
                        If FP IsNot Nothing Then FP.LInfo.Text = plantilla & vbCrLf & msg
                        Throw New Exception(msg)
                    Else
                    End If

                End If

                Dim db_Origen As __DB
                ' A CONEX_TIPO of 0 means the data is read through the definition connection; any
                ' other value opens a separate connection built from CONEX_CADENA.
                If ConexTipo = 0 Then
                    db_Origen = db_Definicion
                Else
                    db_Origen = New __DB(__DB.__DimeTipoConexion(ConexTipo), ConexCadena, "", Nothing, "", "", 45, "")
                    If db_Origen.Conectar Then
                    Else
                        Dim msg = "ERROR CONECTANDO: " & ConexCadena
                        If FP IsNot Nothing Then FP.LInfo.Text = plantilla & vbCrLf & msg
                        Throw New Exception(msg)

                    End If
                End If
                Dim SW As StreamWriter
                If DestinoBBDD Then
                    If DestinoOrigen Then
                        db_Destino = db_Origen
                    Else
                        ' The user is asked for a destination connection when PREGUNTAR_BBDD is
                        ' set or when the stored type or connection string is missing. Cancelling
                        ' aborts the run.
                        If PreguntarBBDD Or ConexTipoDestino <= 0 Or ConexCadenaDestino = "" Then
                            Dim f As New FDbSeleccionarCnx
                            If f.ShowDialog = DialogResult.OK Then
                                ConexTipoDestino = f.z_TipoCnx
                                ConexCadenaDestino = f.z_CadenaConexion
                            Else
                                Dim msg = "NO SE HA SELECCIONADO CONEXION DESTINO"
                                If FP IsNot Nothing Then FP.LInfo.Text = plantilla & vbCrLf & msg
                                Throw New Exception(msg)
                            End If
                        End If
                        db_Destino = New __DB(__DB.__DimeTipoConexion(ConexTipoDestino), ConexCadenaDestino, "", Nothing, "", "", 45, "")
                        If db_Destino.Conectar Then
                        Else
                            Dim msg = "No hay conexión con la BBDD destino"
                            If FP IsNot Nothing Then FP.LInfo.Text = plantilla & vbCrLf & msg
                            Throw New Exception(msg)
                        End If
                    End If
                    SW = Nothing
                Else
                    ' When DimeCodificacion returns no encoding for CODIFICACION, the writer uses
                    ' StreamWriter's default encoding.
                    Dim CODIFICACION2 = DimeCodificacion(codificacion)
                    If CODIFICACION2 Is Nothing Then
                        SW = New StreamWriter(nombreArchivoTemporal, anexar)
                    Else
                        SW = New StreamWriter(nombreArchivoTemporal, anexar, CODIFICACION2)
                    End If
                End If
                If FP IsNot Nothing Then
                    FP.LInfo.Text = "Ejecutando datos " & vbCrLf & plantilla & vbCrLf & condicion
                    FP.LInfo.Refresh()
                End If
                ' The Finally block closes the writer even when a section throws, so the temporary
                ' file is released before any later rename or delete.
                Try
                    ' nombreArchivoPredeterminado is passed ByRef down to EjecutarSeccion, where
                    ' @C{...} placeholders in it are filled from the first data row. The rename
                    ' below therefore uses the resolved name.
                    bEjecutar = EjecutarSecciones(db_Definicion, db_Origen, db_Destino, DestinoBBDD, SW, plantilla, SeparadorDecimal, condicion, nombreArchivoPredeterminado)
                Finally
                    If DestinoBBDD Then
                    Else
                        SW.Close()
                    End If
                End Try

                If bEjecutar Then
                    If nombreArchivoTemporal <> nombreArchivoPredeterminado Then
                        If anexar AndAlso File.Exists(nombreArchivoPredeterminado) Then
                            Dim codificacionAnexar = DimeCodificacion(codificacion)
                            If codificacionAnexar Is Nothing Then codificacionAnexar = New System.Text.UTF8Encoding(False)
                            File.AppendAllText(nombreArchivoPredeterminado, File.ReadAllText(nombreArchivoTemporal, codificacionAnexar), codificacionAnexar)
                            File.Delete(nombreArchivoTemporal)
                        Else
                            ' File.Move fails when the destination exists, so any previous target
                            ' is deleted first and the temporary file then takes its name.
                            If File.Exists(nombreArchivoPredeterminado) Then
                                File.Delete(nombreArchivoPredeterminado)
                            End If
                            File.Move(nombreArchivoTemporal, nombreArchivoPredeterminado)
                        End If
                    End If
                    ' Reported to the caller through the ByRef parameter, after any placeholder
                    ' resolution.
                    respNombreArchivoGenerado = nombreArchivoPredeterminado
                    Dim EjecutarSql1 As String = Vc(4).ToString
                    Dim EjecutarSql2 As String = Vc(5).ToString
                    Dim EjecutarSql3 As String = Vc(6).ToString
                    ' The three OK statements run on the source connection, with the condition
                    ' placeholders filled and "@" continuations merged by EjecutarSentencias.
                    EjecutarSentencias(db_Origen, condicion, EjecutarSql1, EjecutarSql2, EjecutarSql3)

                    If Mensaje1 <> "" Then
                        ' The literal token "VarMensaje" is replaced by the caller's text, and
                        ' then <<CONDI>> and <<WCONDI>> are filled.
                        Mensaje1 = Mensaje1.Replace("VarMensaje", varMensaje)
                        Mensaje1 = ReemplazarCondicion(Mensaje1, condicion)
                        ' A caller that passes "?" receives the message text back instead of a
                        ' message box.
                        If respMensaje = "?" Then
                            respMensaje = Mensaje1
                        Else
                            MsgBox(Mensaje1)
                        End If
                    End If
                    If EnviarLpt Then
                        ' Sends the file to the printer port by running TYPE with output
                        ' redirected to LPT1 in a minimized console. The call does not wait for it
                        ' to finish.
                        Shell("CMD /C TYPE """ & nombreArchivoPredeterminado & """ >LPT1", AppWinStyle.MinimizedNoFocus)
                    End If

                    If EnviarCom Then
                        Try
                            ' Serial-port errors are shown to the user but do not make the run
                            ' fail.
                            PuertosSerie.Enviar(NumeroCom, ConfigCom, File.ReadAllText(nombreArchivoPredeterminado), False, "", 10000, False, Nothing, False, Nothing)

                        Catch ex As Exception
                            MostrarError(ex, "")
                        End Try
                    End If

                    If EnviarMail Then
                        Dim texto = File.ReadAllText(nombreArchivoPredeterminado)
                        ' Every email field may contain <<...>> queries, which DimeExpresionMail
                        ' resolves against the source connection, so recipients or the subject can
                        ' come from the data.
                        EmailDe = DimeExpresionMail(db_Origen, EmailDe, condicion)
                        EmailServidor = DimeExpresionMail(db_Origen, EmailServidor, condicion)
                        EmailDestino = DimeExpresionMail(db_Origen, EmailDestino, condicion)
                        EmailCc = DimeExpresionMail(db_Origen, EmailCc, condicion)
                        EmailCco = DimeExpresionMail(db_Origen, EmailCco, condicion)
                        EmailAsunto = DimeExpresionMail(db_Origen, EmailAsunto, condicion)
                        EmailAdjunto = DimeExpresionMail(db_Origen, EmailAdjunto, condicion)

                        ' With preview on, the email form is opened instead of sending. Otherwise
                        ' the body is sent as HTML when it contains "<HTML" in any case. A failed
                        ' send throws after the file has already been written and the OK
                        ' statements have run.
                        If EmailPrevisualizar Then
                            FormEnviarEmail(EmailDe, EmailServidor, EmailDestino, EmailCc, EmailCco, EmailAsunto, EmailAdjunto, texto)
                        Else
                            Dim EsHtml As Boolean = False
                            If InStr(texto.ToUpper, "<HTML") > 0 Then
                                EsHtml = True
                            End If
                            Dim Email As New __Email(EmailServidor, EmailDe, EmailPuerto, False, EmailUsuario, EmailPassword, EmailSSL)
                            If Email.Enviar(EmailDestino, EmailAsunto, texto, EmailCc, EmailCco, EmailAdjunto, EsHtml, Nothing, False) Then
                            Else
                                Throw New Exception("Fallo enviando eMail")
                            End If

                        End If

                    End If

                    ' PROGRAMA_OK is a command line with placeholders. For "C:\Out\fact.txt",
                    ' {RutaCompleta} is the full path, {Ruta} and <<RUTA>> are "C:\Out\", and
                    ' {Archivo} and <<ARCHIVO>> are "fact.txt". Shell waits for it to finish
                    ' because the third argument is True.
                    Dim ejecutar = Vc(33).ToString
                    If ejecutar <> "" Then

                        ejecutar = ReemplazarCondicion(ejecutar, condicion)
                        ejecutar = ejecutar.Replace("{RutaCompleta}", nombreArchivoPredeterminado)
                        ejecutar = ejecutar.Replace("{Ruta}", Path.GetDirectoryName(nombreArchivoPredeterminado) & "\")
                        ejecutar = ejecutar.Replace("<<RUTA>>", Path.GetDirectoryName(nombreArchivoPredeterminado) & "\")
                        ejecutar = ejecutar.Replace("{Archivo}", Path.GetFileName(nombreArchivoPredeterminado))
                        ejecutar = ejecutar.Replace("<<ARCHIVO>>", Path.GetFileName(nombreArchivoPredeterminado))
                        If FP IsNot Nothing Then FP.LInfo.Text = plantilla & vbCrLf & "Ejecutando: " & vbCrLf & ejecutar
                        Shell(ejecutar, AppWinStyle.MinimizedFocus, True)
                    End If
                    ' With BORRAR_VACIO set, a target whose whole content is "" is deleted, so a
                    ' run with no data leaves no file behind.
                    If Borrar_Vacio Then
                        If File.Exists(nombreArchivoPredeterminado) Then
                            If File.ReadAllText(nombreArchivoPredeterminado) = "" Then
                                File.Delete(nombreArchivoPredeterminado)
                                If FP IsNot Nothing Then FP.LInfo.Text = "Borrado el archivo por estar vacío"
                            End If
                        End If

                    End If
                    If FP IsNot Nothing Then FP.Close()


                    ' This success branch is the only path that returns True; the failure branch
                    ' below falls through to the function's default False.
                    Return True
                Else


                    ' The KO path runs only two statements; the third argument is always "".
                    EjecutarSentencias(db_Origen, condicion, Vc(7).ToString, Vc(8).ToString, "")


                    If Mensaje2 <> "" Then
                        Mensaje2 = Mensaje2.Replace("VarMensaje", varMensaje)
                        Mensaje2 = ReemplazarCondicion(Mensaje2, condicion)
                        If respMensaje = "?" Then
                            respMensaje = Mensaje2
                        Else
                            MsgBox(Mensaje2)
                        End If
                    End If
                    ' PROGRAMA_KO uses the same placeholders as PROGRAMA_OK but is started without
                    ' waiting.
                    Dim ejecutar = Vc(34).ToString
                    If ejecutar <> "" Then
                        ejecutar = ReemplazarCondicion(ejecutar, condicion)
                        ejecutar = ejecutar.Replace("{RutaCompleta}", nombreArchivoPredeterminado)
                        ejecutar = ejecutar.Replace("{Ruta}", Path.GetDirectoryName(nombreArchivoPredeterminado) & "\")
                        ejecutar = ejecutar.Replace("<<RUTA>>", Path.GetDirectoryName(nombreArchivoPredeterminado) & "\")
                        ejecutar = ejecutar.Replace("{Archivo}", Path.GetFileName(nombreArchivoPredeterminado))
                        ejecutar = ejecutar.Replace("<<ARCHIVO>>", Path.GetFileName(nombreArchivoPredeterminado))
                        If FP IsNot Nothing Then FP.LInfo.Text = plantilla & vbCrLf & "Ejecutando: " & vbCrLf & ejecutar
                        Shell(ejecutar, AppWinStyle.MinimizedFocus, False)
                    End If

                    ' On failure the progress window is left open, showing the template and
                    ' condition.
                    If FP IsNot Nothing Then FP.LInfo.Text = "Fallo ejecutando" & vbCrLf & plantilla & vbCrLf & condicion
                End If
            End If

        Else
            Throw New Exception("La conexión no es válida")

        End If
    End Function

    ''' <summary>
    ''' Fills the condition tokens, then repeatedly takes the first &lt;&lt;...&gt;&gt; text, runs
    ''' it as a query on the source connection, and replaces it with the first column of every
    ''' returned row joined by SeparadorLineas. For example, rows "A" and "B" give "A,B". A query
    ''' with no rows is replaced by "".
    ''' </summary>
    Private Function DimeExpresionMail(BBDD_Origen As __DB, Texto As String, Condicion As String, Optional SeparadorLineas As String = ",") As String
        If Texto <> "" Then
            Texto = Texto.Replace("<<CONDI>>", Condicion)
            Texto = Texto.Replace("<<WCONDI>>", " WHERE " & Condicion)
            Dim Expresion As String
            Dim rs As DataTable
            Dim Resp As String
            ' The loop ends when no "<<" remains or when the text between the markers is empty, so
            ' a lone "<<" cannot make it spin.
            Do
                If InStr(Texto, "<<") > 0 Then
                    Expresion = Texto.STR_TextoEntreTexto("<<", ">>", 0)
                    If Expresion <> "" Then
                        Resp = ""
                        rs = BBDD_Origen.DataTable(Expresion, Nothing, "Table", False)
                        If Not rs Is Nothing Then
                            If rs.Rows.Count > 0 Then
                                For Each r As DataRow In rs.Rows
                                    If Resp <> "" Then Resp &= SeparadorLineas
                                    Resp &= r(0).ToString
                                Next
                            End If
                        End If
                        Texto = Texto.Replace("<<" & Expresion & ">>", Resp)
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

    ''' <summary>
    ''' &lt;&lt;CONDI&gt;&gt; receives the condition as is, and &lt;&lt;WCONDI&gt;&gt; receives it
    ''' with " WHERE " in front. For example, "ID=5" gives " WHERE ID=5".
    ''' </summary>
    Private Function ReemplazarCondicion(Sql As String, Condicion As String) As String
        Try
            Sql = Sql.Replace("<<CONDI>>", Condicion)
            Sql = Sql.Replace("<<WCONDI>>", " WHERE " & Condicion)
            Return Sql
        Catch ex As Exception
            Return Sql
        End Try

    End Function

    ''' <summary>
    ''' EJECUTA SENTENCIAS SQL QUE SE HAN PUESTO EN EL DOCUMENTO
    ''' </summary>
    ''' <param name="BBDD_Origen">Base de datos DIRECTORIO (origen)</param>
    Private Function EjecutarSentencias(ByRef BBDD_Origen As __DB, Condicion As String,
                                        Sql1 As String, Sql2 As String, Sql3 As String) As Boolean
        ' A statement starting with "@" is a continuation: it is appended, without the "@", to the
        ' statement before it, and the two run as one. Sql3 is merged into Sql2 first and then
        ' Sql2 into Sql1, so three "@"-chained parts end up as a single Sql1. For example, "UPDATE
        ' T SET X=1" and "@ WHERE ID=2" run as "UPDATE T SET X=1 WHERE ID=2".
        Sql1 = ReemplazarCondicion(Sql1, Condicion)
        Sql2 = ReemplazarCondicion(Sql2, Condicion)
        Sql3 = ReemplazarCondicion(Sql3, Condicion)
        If Sql2 <> "" Then
            If Sql3 <> "" Then
                If Sql3.Substring(0, 1) = "@" Then
                    Sql2 &= Sql3.Substring(1)
                    Sql3 = ""
                End If
            End If

        End If
        If Sql1 <> "" Then
            If Sql2 <> "" Then
                If Sql2.Substring(0, 1) = "@" Then
                    Sql1 &= Sql2.Substring(1)
                    Sql2 = ""
                End If
            End If
        End If
        ' Empty statements are skipped. The results of EjecutarSql are not checked, and the method
        ' always returns True.
        If Sql1 <> "" Then
            BBDD_Origen.EjecutarSql(Sql1, False)
        End If
        If Sql2 <> "" Then
            BBDD_Origen.EjecutarSql(Sql2, False)
        End If
        If Sql3 <> "" Then
            BBDD_Origen.EjecutarSql(Sql3, False)
        End If
        Return True
    End Function


    ''' <summary>
    ''' Runs the template's sections with TIPO 'N' in ORDEN order. Other sections are reached only
    ''' when named as SUBSECCION by EjecutarLinea. Every section runs even after one fails, and the
    ''' result is False if any of them failed.
    ''' </summary>
    Private Function EjecutarSecciones(ByRef db_Definicion As __DB, ByRef db_Origen As __DB, ByRef db_Destino As __DB, ByRef DestinoBBDD As Boolean,
                                       ByRef SWR As StreamWriter, Plantilla As String, ByVal SepDecimal As String, Condicion As String, Optional ByRef NombreArchivo As String = "") As Boolean
        Dim Linea As String = ""
        Dim resultado As Boolean = True
        Dim SqlSecciones As String = "SELECT SECCION FROM ZE_EXPORT_SECC"
        SqlSecciones &= " WHERE CODIGO=" & db_Definicion.SQL.PonComillas(Plantilla)
        SqlSecciones &= " AND TIPO='N'"
        SqlSecciones &= " ORDER BY ORDEN"
        Dim rs = db_Definicion.DataTable(SqlSecciones, Nothing, "Table", False)
        If rs Is Nothing Then
        Else
            For Each dr As DataRow In rs.Rows
                Dim Seccion As Integer = db_Definicion.A_Integer(dr(0))
                ' Linea is shared by all sections, so a section that ends without a line break
                ' leaves its text in the buffer and the next section continues the same output
                ' line.
                If EjecutarSeccion(db_Definicion, db_Origen, db_Destino, DestinoBBDD, SWR, Plantilla, Seccion, Linea, SepDecimal, Condicion, NombreArchivo) Then
                Else
                    resultado = False
                End If
            Next
            ' Whatever is still in the buffer after the last section is written as a final line,
            ' but only to a file.
            If DestinoBBDD = False Then
                AdjuntarLinea(SWR, Linea)
            End If
            Linea = ""
        End If
        Return resultado
    End Function

    Private Function EjecutarSeccion(ByRef db_Definicion As __DB, ByRef db_Origen As __DB, ByRef BBDD_Destino As __DB,
                                    ByRef DestinoBBDD As Boolean, ByRef SW As StreamWriter,
                                    Plantilla As String, Seccion As Integer, ByRef Linea As String, SepDecimal As String, Condicion As String, Optional ByRef NombreArchivo As String = "") As Boolean

        ' Section settings are read by position: Vc(0) to Vc(2) are the field lists, Vc(3) the
        ' tables, Vc(8) TIPO_DATOS, Vc(10) the separator, Vc(13) to Vc(15) the subsection
        ' settings, Vc(17) CAMPO_UNICO, and Vc(18) to Vc(20) the line limits and ISQL.
        Dim SqlObjetos As String
        SqlObjetos = "SELECT CAMPOS1,CAMPOS2,CAMPOS3,TABLAS"
        SqlObjetos &= ",RELACION,CONDICION,AGRUPACION,ORDENACION,TIPO_DATOS,SALTO_LINEA,SEPARADOR_CAMPOS,SEP_INICIAL,SEP_FINAL,SUBSECCION,COND_SUBSECCION,COND_ACT_SUBSECC,NOMBRE,CAMPO_UNICO "
        SqlObjetos &= ",MIN_LINEAS,MAX_LINEAS,ISQL "
        SqlObjetos &= " FROM ZE_EXPORT_SECC "
        SqlObjetos &= " WHERE CODIGO=" & db_Definicion.SQL.PonComillas(Plantilla) & " AND SECCION=" & Seccion
        Dim Vc = db_Definicion.DimeValorCampos(SqlObjetos)
        ' A missing section row returns False, which EjecutarSecciones records as a failed
        ' section.
        If Vc Is Nothing Then
            Return False
        End If
        Dim SeparadorCampos As String
        SeparadorCampos = Vc(10).ToString
        Dim s As String
        s = SeparadorCampos.ToUpper
        ' The word "TAB", in any case, stands for a tab character as the field separator.
        If s = "TAB" Then
            SeparadorCampos = vbTab
        End If
        Dim sep_inicial As Boolean = db_Definicion.A_Boolean(Vc(11))
        Dim sep_final As Boolean = db_Definicion.A_Boolean(Vc(12))

        Dim SubSeccion As Integer = db_Definicion.A_Integer(Vc(13))
        Dim CondicionSubSeccion As String = Vc(14).ToString

        Dim ActivarCondicionSubSeccion As Boolean = db_Definicion.A_Boolean(Vc(15))

        Dim NombreTabla As String = Vc(16).ToString
        Dim DistinctSoloCampoUnico As String = Vc(17).ToString
        Dim minLineas As Integer = db_Definicion.A_Integer(Vc(18))
        Dim maxLineas As Integer = db_Definicion.A_Integer(Vc(19))
        Dim SqlSubSeccion As String = Vc(20).ToString

        ' With COND_ACT_SUBSECC set, the incoming condition is put before the subsection
        ' condition. For example, "A=1" and "B=##ID##" give "A=1 AND B=##ID##". The ##...## parts
        ' are filled per row in EjecutarLinea.
        If ActivarCondicionSubSeccion Then
            If Condicion <> "" Then
                If CondicionSubSeccion <> "" Then
                    CondicionSubSeccion = Condicion & " AND " & CondicionSubSeccion
                Else
                    CondicionSubSeccion = Condicion
                End If
            End If
        End If

        Dim SaltoLinea As Boolean = db_Definicion.A_Boolean(Vc(9))
        Dim CamposTablas As String = Vc(3).ToString

        ' A query is built only when TABLAS or ISQL is set. Otherwise the else branch at the end
        ' writes one line with no data row.
        If CamposTablas <> "" Or SqlSubSeccion <> "" Then
            Dim sql As String
            ' ISQL is free SQL in which @@C@@ receives the condition. An empty condition becomes
            ' "0<1", which is always true, so text such as "WHERE @@C@@" stays valid. Condicion is
            ' ByVal, so this change stays local.
            If SqlSubSeccion <> "" Then
                sql = SqlSubSeccion
                If Condicion.Trim = "" Then
                    Condicion = "0<1"
                End If
                sql = sql.Replace("@@C@@", Condicion)
            Else
                ' The three field chunks are concatenated after SELECT. RELACION and CONDICION are
                ' added to the WHERE clause with AND, and AGRUPACION and ORDENACION become GROUP
                ' BY and ORDER BY. For example, fields "A,B", table "T" and CONDICION "A>0", with
                ' no incoming condition, give "SELECT A,B ... FROM T WHERE A>0".
                sql = "SELECT " & Vc(0).ToString & " " & Vc(1).ToString & " " & Vc(2).ToString & " "
                sql &= " FROM " & CamposTablas
                If Vc(4).ToString <> "" Then
                    If Condicion <> "" Then Condicion &= " AND "
                    Condicion &= Vc(4).ToString
                End If
                If Vc(5).ToString <> "" Then
                    If Condicion <> "" Then Condicion &= " AND "
                    Condicion &= Vc(5).ToString
                End If

                If Condicion <> "" Then sql &= " WHERE " & Condicion
                If Vc(6).ToString <> "" Then
                    sql &= " GROUP BY " & Vc(6).ToString
                End If
                If Vc(7).ToString <> "" Then
                    sql &= " ORDER BY " & Vc(7).ToString
                End If
            End If
            ' Names shorter than three characters are padded so that Substring(0, 3) cannot throw.
            ' A NOMBRE starting with "XML" sends the query result to the output as XML, with the
            ' rest of the name used as the table name.
            If NombreTabla.Length < 3 Then NombreTabla = "   "
            If NombreTabla.Substring(0, 3) = "XML" Then
                NombreTabla = NombreTabla.Substring(3)
                Dim textoXML As String
                textoXML = db_Origen.XML_DimeContenido(sql, NombreTabla, False)
                AdjuntarLinea(SW, textoXML)
            Else


                Dim DT As DataTable
                If sql <> "" Then
                    DT = db_Origen.DataTable(sql, Nothing, "Table", False)


                Else
                    DT = Nothing
                End If



                If DT IsNot Nothing Then
                    ' TIPO_DATOS "L" writes one line per row; any other value writes only the
                    ' first row, and only when the query returned at least one row.
                    If Vc(8).ToString = "L" Then
                        ' This sentinel is unlikely to match a real value, so the first row always
                        ' counts as a change in CAMPO_UNICO.
                        Dim CampoOrdenSeccion As String = "---PRIMERO SIEMPRE##---"
                        Dim Campo As String
                        Dim Ejecutar As Boolean
                        Dim ContadorLineas As Integer
                        For Each dr As DataRow In DT.Rows
                            If NombreArchivo <> "" Then
                                ' @C{...} placeholders in the output name are filled from the
                                ' first row of the result, whatever row is current. After that no
                                ' "@C{" remains, so the replacement happens only once.
                                If InStr(NombreArchivo, "@C{") > 0 Then
                                    NombreArchivo = ReemplazarCamposEntreTexto(NombreArchivo, DT.Rows(0))
                                End If
                            End If
                            ' CAMPO_UNICO skips a row whose value equals the previous row's value.
                            ' Only adjacent duplicates are removed, so the section ordering
                            ' matters: values 1, 1, 2, 1 produce lines for the first, third and
                            ' fourth rows.
                            If DistinctSoloCampoUnico <> "" Then
                                Campo = dr(DistinctSoloCampoUnico).ToString
                                If Campo = CampoOrdenSeccion Then
                                    Ejecutar = False
                                Else
                                    Ejecutar = True
                                End If
                                CampoOrdenSeccion = Campo
                            Else
                                Ejecutar = True
                            End If
                            If Ejecutar Then
                                ' MAX_LINEAS counts only rows that were actually written. A value
                                ' of 0 means no limit.
                                If maxLineas > 0 Then
                                    If ContadorLineas >= maxLineas Then
                                        Exit For
                                    End If
                                End If
                                EjecutarLinea(db_Definicion, db_Origen, BBDD_Destino, DestinoBBDD, SW, Plantilla, Seccion, Linea, dr, SepDecimal, SeparadorCampos, sep_inicial, sep_final, SaltoLinea, SubSeccion, CondicionSubSeccion, DT)
                                ContadorLineas += 1

                            End If
                        Next
                        ' MIN_LINEAS pads the output with calls that have no data row, so "C"
                        ' fields come out empty. For example, 2 rows with a minimum of 5 add 3
                        ' padding lines.
                        If minLineas > 0 Then
                            If ContadorLineas < minLineas Then

                                For i As Integer = ContadorLineas To minLineas - 1
                                    EjecutarLinea(db_Definicion, db_Origen, BBDD_Destino, DestinoBBDD, SW, Plantilla, Seccion, Linea, Nothing, SepDecimal, SeparadorCampos, sep_inicial, sep_final, SaltoLinea, SubSeccion, CondicionSubSeccion, DT)
                                Next
                            End If
                        End If
                    Else
                        If DT.Rows.Count > 0 Then
                            If NombreArchivo <> "" Then
                                If InStr(NombreArchivo, "@C{") > 0 Then
                                    NombreArchivo = ReemplazarCamposEntreTexto(NombreArchivo, DT.Rows(0))
                                End If
                            End If

                            EjecutarLinea(db_Definicion, db_Origen, BBDD_Destino, DestinoBBDD, SW, Plantilla, Seccion, Linea, DT.Rows(0), SepDecimal, SeparadorCampos, sep_inicial, sep_final, SaltoLinea, SubSeccion, CondicionSubSeccion, DT)

                        End If
                    End If

                End If
            End If
        Else
            ' Without a query, the section writes one line with neither a row nor a table, which
            ' is enough for constant text, dates and line breaks.
            EjecutarLinea(db_Definicion, db_Origen, BBDD_Destino, DestinoBBDD, SW, Plantilla, Seccion, Linea, Nothing, SepDecimal, SeparadorCampos, sep_inicial, sep_final, SaltoLinea, SubSeccion, CondicionSubSeccion, Nothing)
        End If
        Return True
    End Function

    Private Function EjecutarLinea(ByRef db_Definicion As __DB, ByRef db_Origen As __DB, ByRef BBDD_Destino As __DB,
                                  ByRef DestinoBBDD As Boolean, ByRef SW As StreamWriter, Plantilla As String, Seccion As Integer,
                                  ByRef Linea As String, DR As DataRow, SepDecimal As String, SeparadorCampos As String, SepIni As Boolean, SepFin As Boolean, SaltarLinea As Boolean, SubSeccion As Integer, CondicionSubSeccion As String, DtOrigen As DataTable) As Boolean


        ' The objects of the section are processed in ORDEN and then OBJETO order, and their
        ' columns are read by position, from dr2(0) TIPO to dr2(11) ES_FECHA.
        Dim Sql As String = "SELECT TIPO,VALOR,FORMATO,ES_NUMERO,OMITIR_CERO,FMT_POSITIVO,FMT_NEGATIVO,LONGITUD,ALINEACION,CARACTER_RELLENO,CONDICION,ES_FECHA "
        Sql &= " FROM ZE_EXPORT_OBJ "
        Sql &= " WHERE CODIGO=" & db_Definicion.SQL.PonComillas(Plantilla) & " AND SECCION=" & Seccion
        Sql &= " ORDER BY ORDEN,OBJETO"
        Dim dt = db_Definicion.DataTable(Sql, Nothing, "Table", False)
        If dt Is Nothing Then Return False
        ' campoEnLinea records whether a field has already been placed on the current line,
        ' including an empty one, so that the separator rule further down keeps column positions.
        Dim campoEnLinea As Boolean = Linea <> ""
        For Each dr2 As DataRow In dt.Rows
            Dim ejecutar As Boolean = False
            Dim Texto = dr2(1).ToString
            Dim Formato = dr2(2).ToString
            Dim Condición = dr2(10).ToString

            Dim marcarCaracterVacio As Boolean = False
            ' When an object's condition fails, ejecutar stays False, so the object adds nothing
            ' to the line, not even a separator.
            If CumpleCondicion(Condición, DR, db_Origen) Then
                Select Case dr2(0).ToString
                    ' "A" reads the whole file named in VALOR, using FORMATO as the encoding name;
                    ' without a resolved encoding, File.ReadAllText's default applies.
                    Case "A" 'Abrir el archivo indicado
                        Dim unicode As System.Text.Encoding = DimeCodificacion(Formato)
                        If unicode Is Nothing Then
                            Texto = File.ReadAllText(Texto)
                        Else
                            Texto = File.ReadAllText(Texto, unicode)
                        End If

                        ejecutar = True
                    Case "T"
                        ejecutar = True
                    ' "C" treats VALOR as a column name of the current row. A padding line with no
                    ' row gives "".
                    Case "C" 'Un campo de la consulta
                        If DR Is Nothing Then
                            Texto = ""
                        Else
                            Texto = DR(Texto).ToString
                        End If
                        ejecutar = True
                    ' "V" runs VALOR as a query on the source connection after ##...##
                    ' placeholders from the row are handed to the replacement routine. The first
                    ' column of the first returned row becomes the text, and no row gives "".
                    Case "V"
                        Dim Sql2 = Texto
                        Texto = ""
                        SL.Datos.ReemplazarCamposEntreTexto(Sql2, DR, __DB.TiposConexion.SQLSERVER, "##", "##", False)
                        If Sql2 <> "" Then
                            Dim v = db_Origen.DimeValorCampos(Sql2)
                            If v Is Nothing Then
                                Texto = ""
                            Else
                                Texto = v(0).ToString
                            End If

                        End If
                        ejecutar = True
                    ' "S" flushes the line at once and resets campoEnLinea, so the next field
                    ' starts a new line without a leading separator. ejecutar stays False, so
                    ' nothing is appended.
                    Case "S" 'Irá un salto de línea
                        Texto = "" 'Los saltos de línea no envían valores... llegarían de un campo especial
                        SaltaLinea(SW, Linea, SeparadorCampos, SepIni, SepFin)
                        campoEnLinea = False

                    ' "X" turns the whole section result into XML. VALOR, when set, renames the
                    ' table, and the DocumentElement root takes the section's Nombre. FORMATO ""
                    ' keeps the NewDataSet wrapper, "<NULL>" removes it, and any other value
                    ' renames it.
                    Case "X" 'Valor que se creará en XML
                        If Texto <> "" Then
                            DtOrigen.TableName = Texto
                        End If

                        Texto = SL.Datos.XML.A_TextoXML(DtOrigen, False)

                        Dim SqlFinal = "SELECT Nombre"
                        SqlFinal &= " FROM ZE_EXPORT_SECC "
                        SqlFinal &= " WHERE CODIGO=" & db_Definicion.SQL.PonComillas(Plantilla) & " AND SECCION=" & Seccion
                        Dim v = db_Definicion.DimeValorCampos(SqlFinal)
                        If v Is Nothing Then
                        Else
                            Dim Nombre As String = v(0).ToString
                            Texto = Texto.Replace("<DocumentElement>", "<" & Nombre & ">")
                            Texto = Texto.Replace("</DocumentElement>", "</" & Nombre & ">")
                        End If

                        Select Case Formato.ToUpper
                            Case ""
                            Case "<NULL>"
                                If Texto.Substring(0, 12) = "<NewDataSet>" Then
                                    Texto = Texto.Replace("<NewDataSet>", "")
                                    Texto = Texto.Replace("</NewDataSet>", "")
                                End If
                            Case Else
                                Texto = Texto.Replace("<NewDataSet>", "<" & Formato & ">")
                                Texto = Texto.Replace("</NewDataSet>", "</" & Formato & ">")
                        End Select
                        ejecutar = True

                    ' "L" renders the whole section result in the spreadsheet XML form produced by
                    ' XML_DimeContenidoExcel. VALOR, when set, renames the table first.
                    Case "L"
                        If Texto <> "" Then
                            DtOrigen.TableName = Texto
                        End If
                        Texto = db_Origen.XML_DimeContenidoExcel(DtOrigen)
                        ejecutar = True
                    Case Else
                End Select
            Else
                Texto = ""
                marcarCaracterVacio = True
            End If
            If ejecutar Then


                ' @C<...>, @C{...} and @N{...} placeholders are filled from the current row before
                ' any numeric or date formatting is applied.
                Texto = ReemplazarCamposEntreTexto(Texto, DR, SeparadorDecimalWindows)
                Dim esNumero As Boolean = db_Definicion.A_Boolean(dr2(3))
                Dim esFecha As Boolean = db_Definicion.A_Boolean(dr2(11))
                ' For numbers, empty text counts as "0". A zero with OMITIR_CERO set becomes empty
                ' and unformatted. A negative value uses FMT_NEGATIVO and a positive one
                ' FMT_POSITIVO, each overriding FORMATO only when it is filled.
                If esNumero And marcarCaracterVacio = False Then
                    If Texto = "" Then Texto = "0"
                    Dim d As Double = db_Definicion.A_Double(Texto)
                    If d = 0 Then
                        If db_Definicion.A_Boolean(dr2(4)) Then
                            Texto = ""
                            Formato = ""
                        End If
                    ElseIf d < 0 Then
                        If dr2(6).ToString <> "" Then
                            Formato = dr2(6).ToString
                        End If
                    Else
                        If dr2(5).ToString <> "" Then Formato = dr2(5).ToString
                    End If
                End If
                If Formato <> "" And marcarCaracterVacio = False Then
                    ' {NOW} becomes the current date and time in FORMATO, or in dd/MM/yyyy when
                    ' there is no format. Text marked ES_FECHA that does not parse as a date
                    ' becomes empty.
                    If Texto = "{NOW}" Then
                        Texto = Format(Now, Formato)
                    Else
                        If esNumero Then
                            Texto = Format(CDbl(Texto), Formato)
                        End If
                        If esFecha Then
                            If IsDate(Texto) Then
                                Texto = Format(CDate(Texto), Formato)
                            Else
                                Texto = ""
                            End If
                        End If
                    End If
                Else
                    If Texto = "{NOW}" Then
                        Texto = Format(Now, "dd/MM/yyyy")
                    End If
                End If
                ' When the template's decimal separator differs from the culture's, the template
                ' separator is first removed as if it were a thousands mark, and then the culture
                ' separator is replaced by it. For example, with culture "," and SEP_DECIMAL ".",
                ' "1.234,5" becomes "1234,5" and then "1234.5".
                If esNumero And SepDecimal <> "" And Texto <> "" And SeparadorDecimalWindows <> "" Then
                    If SepDecimal <> SeparadorDecimalWindows Then
                        Texto = Texto.Replace(SepDecimal, "")
                        If InStr(Texto, SeparadorDecimalWindows) > 0 Then
                            Texto = Texto.Replace(SeparadorDecimalWindows, SepDecimal)
                        End If
                    End If

                End If


                'Compruebo la longitud
                Dim Longitud As Integer = db_Definicion.A_Integer(dr2(7))
                ' With LONGITUD set, longer text is cut and shorter text is padded with
                ' CARACTER_RELLENO (a space by default). For example, "AB" at length 5 with "*"
                ' gives "AB***" for "I", "***AB" for "D", and "**AB*" for "C", because CInt(1.5)
                ' rounds to 2. Other alignment values leave the text unpadded. A multi-character
                ' filler can overshoot the length.
                If Longitud > 0 Then
                    If Texto.Length <> Longitud Then
                        Dim Dif = Longitud - Texto.Length
                        If Dif < 0 Then
                            Texto = Texto.Substring(0, Longitud)
                        Else
                            Dim Relleno = dr2(9).ToString
                            If Relleno = "" Then Relleno = " "
                            Dim R As String = Relleno
                            Do Until R.Length >= Dif
                                R &= Relleno
                            Loop
                            Select Case dr2(8).ToString.ToUpper
                                Case "I"
                                    Texto &= R
                                Case "C"
                                    Dim R2, R1 As String
                                    Dim rp As Integer = CInt(R.Length / 2)

                                    R1 = R.Substring(0, rp)
                                    Dim rp2 = R.Length - rp
                                    R2 = R.Substring(R.Length - rp2)
                                    Texto = R1 & Texto & R2
                                Case "D"
                                    Texto = R & Texto
                            End Select
                        End If
                    End If

                End If
                ' The separator goes in after line text or an earlier field of the line, so an
                ' empty first field keeps its column. The first field of a line gets none.
                If SeparadorCampos <> "" Then
                    If Linea <> "" Or campoEnLinea Then Linea &= SeparadorCampos
                End If
                Linea &= Texto
                campoEnLinea = True
            End If
        Next
        ' With SALTO_LINEA set, the line is flushed after the last object of this row.
        If SaltarLinea Then
            SaltaLinea(SW, Linea, SeparadorCampos, SepIni, SepFin)
        End If
        ' For a subsection, ##...## placeholders in its condition are filled from the current row
        ' and the subsection runs with the same line buffer, so its output continues the current
        ' line unless it breaks. NombreArchivo is not passed on, so a subsection never renames the
        ' output.
        If SubSeccion > 0 Then
            If SL.Datos.ReemplazarCamposEntreTexto(CondicionSubSeccion, DR, __DB.TiposConexion.SQLSERVER, "##", "##", False) Then
                Return EjecutarSeccion(db_Definicion, db_Origen, BBDD_Destino, DestinoBBDD, SW, Plantilla, SubSeccion, Linea, SepDecimal, CondicionSubSeccion)
            Else
                Return False
            End If

        End If


        Return True
    End Function

    Private Function ReemplazarCamposEntreTexto(Valor As String, DR As DataRow, Optional SepDecimal As String = "") As String

        Dim contador As Integer
        Do
            contador += 1
            ' The counter stops the loop with an exception after 10000 passes, which happens when
            ' a placeholder such as "@C{}" is never removed from the text.
            If contador > 10000 Then
                Throw New Exception("ARCHIVO CAMPOS MAL DEFINIDO")
            End If
            If InStr(Valor, "@C<") > 0 Or InStr(Valor, "@C{") > 0 Or InStr(Valor, "@N{") > 0 Then


                Dim Campos As String
                Dim encodigo As Boolean = False

                Dim Resp As String = ""
                Dim esNumero = False
                Dim FormatoFinal As String


                Campos = STR_TextoEntreTexto(Valor, "@C<", ">", 0)
                If Campos = "" Then
                    Campos = STR_TextoEntreTexto(Valor, "@C{", "}", 0)
                    encodigo = True
                    If Campos = "" Then
                        Campos = STR_TextoEntreTexto(Valor, "@N{", "}", 0)
                        esNumero = True
                    End If
                End If
                FormatoFinal = Campos
                Dim CampoFinal = SL.Datos.VCad(FormatoFinal, "!")
                If CampoFinal <> "" Then
                    If DR Is Nothing Then
                        Resp = ""
                    Else
                        Resp = DR(CampoFinal).ToString
                        If FormatoFinal <> "" Then
                            Resp = Format(DR(CampoFinal), FormatoFinal)
                        End If
                    End If
                End If
                If encodigo Then
                    If esNumero Then
                        ' Only @N{...} values are adjusted: when a separator is passed and it
                        ' differs from SL.Sistema.SeparadorDecimal, the system separator in the
                        ' value is replaced by the given one.
                        Dim SepDecimal_Windows = SL.Sistema.SeparadorDecimal
                        If SepDecimal <> "" And SepDecimal <> SepDecimal_Windows Then
                            Resp = Resp.Replace(SepDecimal_Windows, SepDecimal)
                        End If
                        Valor = Valor.Replace("@N{" & Campos & "}", Resp)
                    Else
                        Valor = Valor.Replace("@C{" & Campos & "}", Resp)
                    End If
                Else
                    Valor = Valor.Replace("@C<" & Campos & ">", Resp)
                End If

            Else
                Exit Do
            End If
        Loop

        Return Valor
    End Function

    ''' <summary>
    ''' An empty condition always passes. Otherwise the ##...## placeholders from the row are handed
    ''' to the replacement routine, and the expression is evaluated against the source connection by
    ''' SL.Datos.ValidarExpresion.
    ''' </summary>
    Private Function CumpleCondicion(Condicion As String, DR As DataRow, db As SL.__DB) As Boolean
        Dim resp = True
        If Condicion <> "" Then
            SL.Datos.ReemplazarCamposEntreTexto(Condicion, DR, __DB.TiposConexion.SQLSERVER, "##", "##", False)
            resp = SL.Datos.ValidarExpresion(Condicion, db)
        End If
        Return resp


    End Function

    ''' <summary>
    ''' Writes nothing for an empty buffer, so no blank lines are produced. Otherwise it adds the
    ''' separator at the start and end when SEP_INICIAL and SEP_FINAL ask for it; for example, "A;B"
    ''' with both set and ";" becomes ";A;B;". The buffer is then cleared through ByRef.
    ''' </summary>
    Private Function SaltaLinea(ByRef SW As StreamWriter, ByRef Linea As String, SeparadorCampos As String, SepIni As Boolean, SepFin As Boolean) As Boolean
        If Linea.Length > 0 Then
            If SepIni Then
                Linea = SeparadorCampos & Linea
            End If
            If SepFin Then
                Linea &= SeparadorCampos
            End If


            AdjuntarLinea(SW, Linea)
            Linea = ""
        End If
    End Function
    ''' <summary>
    ''' ESCRIBE EN EL ARCHIVO LA LINEA INDICADA
    ''' </summary>
    Private Function AdjuntarLinea(ByVal SW As StreamWriter, ByVal Linea As String) As Boolean
        ' Empty text is skipped. Sequences between "@<" and ">" go through
        ' STR_ReemplazaCodigosAscii before WriteLine adds the line ending.
        If Linea <> "" Then
            Linea = Linea.STR_ReemplazaCodigosAscii("@<", ">")
            SW.WriteLine(Linea)
        End If
    End Function

End Class
