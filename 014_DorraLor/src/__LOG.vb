''' <summary>
''' Writes audit rows to a log table and keeps a one-row settings table for retention, both through
''' the SW.__DB held in StrDB. Registrar builds an INSERT column by column. On its first failure per
''' instance, Registrar runs ComprobarEstructura, which describes both tables to SL.__Estructura,
''' and then retries once. DimeDatosConfiguracion reads or seeds the settings row with CODIGO '1'.
''' PantallaConfiguracion edits that row, and RecortarLog uses it to delete old log rows.
''' PantallaLogs opens FLog over this instance.
''' </summary>
<Serializable>
Public Class __Log

    ''' <summary>
    ''' Nombre de la tabla de log
    ''' </summary>
    Public Property TablaLog As String

    ''' <summary>
    ''' Nombre de la tabla de configuración
    ''' </summary>
    Public Property TablaCfg As String

    ''' <summary>
    ''' Instancia de la clase de acceso a la base de datos
    ''' </summary>
    Public Property StrDB As SW.__DB

    ''' <summary>
    ''' The signed-in user, written as USUARIO when Registrar is given none (the SQL window's runs)
    ''' </summary>
    Public Property Usuario As String = ""


    ''' <summary>
    ''' Set once the first failed insert has triggered a structure check, so Registrar retries at
    ''' most once per instance. It is never reset.
    ''' </summary>
    Private ComprobadoEstructura As Boolean

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Sub New(ByRef db_ As SW.__DB)
        Try

            ' These are the default table names. Being public properties, they can be changed
            ' before any call, since every query reads them.
            TablaLog = "G_LOG"
            TablaCfg = "G_LOG_CFG"

            StrDB = db_

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Comprueba la estructura de la base de datos para 
    ''' ver que estan todas las tablas y campos necesarios
    ''' </summary>
    Public Function ComprobarEstructura() As Boolean
        Try

            ' With no StrDB, or no connection, the method returns False and describes nothing.
            If StrDB?.Conectar Then

                Dim ee As New SL.__Estructura

                Dim esquema = "dbo"
                If esquema = "" Then
                    If StrDB.TipoConexion = SL.__DB.TiposConexion.SQLSERVER Or StrDB.TipoConexion = SL.__DB.TiposConexion.SQLSERVER_COMPACT Then
                        esquema = "dbo"
                    End If
                End If

                ' tabla de LOG
                With ee.IncrementarTablas(StrDB.Info.Database, esquema, TablaLog, "CODIGO")

                    ' The column widths match the truncation in Registrar: 50 for MAQUINA and 30
                    ' for USUARIO_WIN.
                    .IncrementarCampos(StrDB.TipoConexion, "CODIGO", "INT", , , , True, , False, True)
                    .IncrementarCampos(StrDB.TipoConexion, "FECHA", "DATETIME")
                    .IncrementarCampos(StrDB.TipoConexion, "ELEMENTO", "VARCHAR", 50)
                    .IncrementarCampos(StrDB.TipoConexion, "ID", "VARCHAR", 50)
                    .IncrementarCampos(StrDB.TipoConexion, "ACCION", "VARCHAR", 30)
                    .IncrementarCampos(StrDB.TipoConexion, "USUARIO", "VARCHAR", 30)
                    .IncrementarCampos(StrDB.TipoConexion, "USUARIO_WIN", "VARCHAR", 30)
                    .IncrementarCampos(StrDB.TipoConexion, "MAQUINA", "VARCHAR", 50)
                    .IncrementarCampos(StrDB.TipoConexion, "OBSERVACION", "TEXT")

                End With

                With ee.IncrementarTablas(StrDB.Info.Database, esquema, TablaCfg, "CODIGO")

                    .IncrementarCampos(StrDB.TipoConexion, "CODIGO", "VARCHAR", 1, , , True)
                    .IncrementarCampos(StrDB.TipoConexion, "DIAS", "INT")
                    .IncrementarCampos(StrDB.TipoConexion, "NUM_REGISTROS", "INT")

                End With

                Dim resp As Boolean = False

                ' The return value is the result of SL.__Estructura's check. Exceptions go to
                ' SW.Util.MostrarError and give False.
                If ee.ComprobarEstructura(StrDB) Then
                    resp = True
                End If

                Return resp

            Else
                Return False
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex)
            ComprobarEstructura = False
        End Try
    End Function

    ''' <summary>
    ''' Registra un movimiento en la tabla de auditoria
    ''' </summary>
    ''' <param name="Elemento">Hace referencia al grupo al que pertenece el registro.
    ''' Por ejemplo, nombre de la tabla</param>
    ''' <param name="Id">Identificador del registro, por ejemplo, el id de networking, el Código, etc.</param>
    ''' <param name="Usuario">Usuario actual del sistema</param>
    Public Function Registrar(Elemento As String, Id As String, Accion As String, Optional Usuario As String = "", Optional Observacion As String = "") As Boolean

        ' There is no Try here, so exceptions raised by StrDB reach the caller.
        If StrDB.Conectar Then

            ' An empty Usuario argument falls back to the instance's Usuario property.
            If Usuario = "" Then Usuario = Me.Usuario
            Dim maquina As String = My.Computer.Name
            If maquina.Length > 50 Then
                maquina = maquina.Substring(0, 50)
            End If

            ' Starts from empty column and value lists that each ColocarCampoINSERT call extends,
            ' and CODIGO is not supplied. FECHA is the only call whose last flag is False, because
            ' A_Fecha has already formatted its value.
            Dim sqlx As String = "INSERT INTO " & TablaLog & "() VALUES ()"
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "FECHA", StrDB.SQL.A_Fecha(Now, True), False)
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "ELEMENTO", Elemento, True)
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "ID", Id, True)
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "ACCION", Accion, True)

            ' The Windows user is cut to fit USUARIO_WIN, so a 35-character name keeps its first
            ' 30 characters.
            Dim UsWindows As String = System.Environment.UserName
            If UsWindows <> "" Then
                If UsWindows.Length > 30 Then
                    UsWindows = UsWindows.Substring(0, 30)
                End If
            End If

            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "USUARIO_WIN", UsWindows, True)
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "USUARIO", Usuario, True)
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "MAQUINA", maquina, True)
            sqlx = StrDB.SQL.ColocarCampoINSERT(sqlx, "OBSERVACION", Observacion, True)

            If StrDB.EjecutarSql(sqlx) Then
                Return True
            Else
                ' On the first failure, the structure is checked, the check is marked done, and
                ' the insert is retried with the same values, including the already-resolved user.
                ' A second failure returns False.
                If ComprobadoEstructura = False Then
                    Me.ComprobarEstructura()
                    ComprobadoEstructura = True
                    Return Registrar(Elemento, Id, Accion, Usuario, Observacion)
                Else
                    Return False
                End If
            End If

        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Muestra el formulario de configuracion del log (días, numero minimo de registros etc)
    ''' </summary>
    Public Function PantallaConfiguracion() As Boolean
        Try


            Dim Dias As Integer
            Dim NumRegistros As Integer

            ' The form opens with the clamped values, so it never shows fewer than 30 days or 5000
            ' records.
            If DimeDatosConfiguracion(Dias, NumRegistros) Then

                Dim f As New FLogCfg(Dias, NumRegistros)
                If f.ShowDialog = DialogResult.OK Then

                    ' actualizar
                    Dim sql As String = "UPDATE " & TablaCfg & " SET"
                    sql &= " DIAS=" & f.Dias.ToString
                    sql &= ",NUM_REGISTROS=" & f.NumeroMinimoRegistros.ToString
                    ' Updates the single row keyed by CODIGO '1', which DimeDatosConfiguracion
                    ' creates when it is missing.
                    sql &= " WHERE CODIGO=" & StrDB.SQL.PonComillas("1")

                    If StrDB.EjecutarSql(sql) Then
                        Return True
                    Else
                        MsgBox("Error actualizando registro")
                        Return False
                    End If

                Else
                    ' Cancelling the form changes nothing and still counts as success.
                    Return True
                End If


            Else
                MsgBox("Error leyendo configuración")
                Return False
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex)
            PantallaConfiguracion = False
        End Try
    End Function

    ''' <summary>
    ''' Muestra una ventana con la informacion del log (tabla log)
    ''' </summary>
    Public Function PantallaLogs() As Boolean
        Try

            ' The form receives this instance, so it works with the same StrDB and table names.
            Dim f As New FLog(Me)
            f.ShowDialog()

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function


    Private Function DimeDatosConfiguracion(ByRef Dias As Integer, ByRef NumRegistros As Integer) As Boolean
        Try

            Dim sAux = TablaCfg

            Dim sql As String = "SELECT DIAS,NUM_REGISTROS FROM " & TablaCfg
            sql &= " WHERE CODIGO=" & StrDB.SQL.PonComillas("1")

            Dim dr = StrDB.DimeValorCampos(sql)
            ' When no settings row exists, defaults of 90 days and 10000 records are inserted and
            ' returned. If that insert fails, the result is False.
            If dr Is Nothing Then

                sql = "INSERT INTO " & TablaCfg & " () VALUES ()"
                sql = StrDB.SQL.ColocarCampoINSERT(sql, "CODIGO", "1", True)
                sql = StrDB.SQL.ColocarCampoINSERT(sql, "DIAS", "90", False)
                sql = StrDB.SQL.ColocarCampoINSERT(sql, "NUM_REGISTROS", "10000", False)

                If StrDB.EjecutarSql(sql) Then
                    Dias = 90
                    NumRegistros = 10000
                    Return True
                Else
                    Return False
                End If

            Else
                ' Stored values are raised to floors of 30 days and 5000 records, so a stored DIAS
                ' of 7 yields 30 and a stored 120 stays 120.
                Dias = Math.Max(StrDB.A_Integer(dr(0)), 30)
                NumRegistros = Math.Max(StrDB.A_Integer(dr(1)), 5000)
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            DimeDatosConfiguracion = False
        End Try
    End Function

    ''' <summary>
    ''' Corta el log para eliminar los registros que sean antiguos
    ''' Por ejemplo, esta funcion se puede llamar al inicio de la aplicacion
    ''' </summary>
    Public Function RecortarLog(Optional ByRef RespNRegistrosEliminados As Integer = 0) As Boolean

        Dim Dias As Integer
        Dim NumRegistros As Integer

        If DimeDatosConfiguracion(Dias, NumRegistros) Then

            If Dias < 30 Then Dias = 30

            Dim FechaLimite As Date = DateAdd(DateInterval.Day, -Dias, Now)

            Dim sql As String = "SELECT COUNT(CODIGO) FROM " & TablaLog
            sql &= " WHERE FECHA>" & StrDB.SQL.A_Fecha(FechaLimite, False)
            Dim dr = StrDB.DimeValorCampos(sql)
            Dim nRegistros As Integer
            If dr Is Nothing Then
                nRegistros = 0
            Else
                nRegistros = StrDB.A_Integer(dr(0))
            End If

            ' If more rows than NumRegistros fall after the limit date, every row older than that
            ' date is deleted. Otherwise the newest NumRegistros rows by CODIGO are kept, whatever
            ' their date. For example, with 90 days and 10000 records, 12000 recent rows delete
            ' everything older than 90 days, while 3000 recent rows delete only the codes below
            ' the 10000th highest.
            If nRegistros > NumRegistros Then
                sql = "DELETE FROM " & TablaLog & " WHERE FECHA<" & StrDB.SQL.A_Fecha(FechaLimite, False)
            Else
                Dim UltimoCodigo As Integer = 0

                ' TOP with descending CODIGO lists the newest codes, and its last row is the
                ' smallest code to keep. An empty log returns False and deletes nothing.
                sql = "SELECT TOP(" & NumRegistros & ") CODIGO FROM " & TablaLog & " ORDER BY CODIGO DESC"
                Dim dt = StrDB.DataTable(sql)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    Return False
                Else
                    Dim dr2 As DataRow = dt.Rows(dt.Rows.Count - 1)
                    UltimoCodigo = StrDB.A_Integer(dr2(0))
                End If

                sql = "DELETE FROM " & TablaLog & " WHERE CODIGO<" & UltimoCodigo.ToString

            End If

            RespNRegistrosEliminados = StrDB.EjecutarSql(sql)

            Return True

        Else
            Return False
        End If

    End Function

End Class
