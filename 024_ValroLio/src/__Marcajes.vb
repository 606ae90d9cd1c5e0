' Keeps punch-clock records in table RH_MarcajesDet: it lists and edits them through the generic
' maintenance base class, and it imports them one day at a time from the AdvSoftDB database. The
' __Fichajes object passed to the constructor supplies both connections, the company settings, the
' number of sync days and the current user. The edit form captured in WinForm_EdicionRelleno is
' held in _FEdicion, and while that form is open, Nuevo and ActualizarRegistro_C rewrite audit
' fields and move the Hora time onto the Fecha day before handing off to the base class. When
' drJornada is set, the list is narrowed to that workday and new records are prefilled from it. An
' import flows from the parameterless ImportarAdv, through the date-range overload, to the per-day
' overload, which inserts unseen punches and reassigns loaned cards inside a DB.Transaccion block.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports StrConfig
Imports DorraLor
Imports StrExtensiones
Imports JalriLix
Imports SW
Imports SW.EnumTiposDato
Imports DorraLor.Util
Imports Comunes = SW
Imports StrConfig.StrConfig


Public Class __Marcajes
    Inherits NorsaNia.__Maestro

    ''' <summary>
    ''' The logger is created lazily by the Log property, not in the constructor.
    ''' </summary>
    Private _log As ILogger = Nothing
    ''' <summary>
    ''' Optional workday row with IdJornada, Empleado and Fecha columns. When it is set,
    ''' WinRellenaLista filters by it and WinForm_EdicionRelleno prefills new records from it.
    ''' </summary>
    Public drJornada As DataRow = Nothing

    ''' <summary>
    ''' Every connection and setting property below reads through this object on each access, so the
    ''' constructor must receive a non-null __Fichajes.
    ''' </summary>
    Private _Fichajes As __Fichajes

    Public ReadOnly Property DB As __DB
        Get
            DB = _Fichajes.DB
        End Get
    End Property

    Public ReadOnly Property AdvSoftDB As __DB
        Get
            AdvSoftDB = _Fichajes.AdvSoftDB
        End Get
    End Property

    Public ReadOnly Property Empresa As Integer
        Get
            Empresa = _Fichajes.AdvSoftEmpresa
        End Get
    End Property

    Public ReadOnly Property EmpresasSincro As String
        Get
            EmpresasSincro = _Fichajes.AdvSoftEmpresasSincro
        End Get
    End Property

    Public ReadOnly Property DiasSincro As Integer
        Get
            DiasSincro = _Fichajes.AdvSoftDiasSincro
        End Get
    End Property

    Public ReadOnly Property Usuario As String
        Get
            Usuario = _Fichajes.Usuario
        End Get
    End Property

    ''' <summary>
    ''' The first access registers a Log4Net factory as the current one in LoggerManager. Later
    ''' accesses reuse the cached logger and do not touch the factory again.
    ''' </summary>
    Private ReadOnly Property Log As ILogger
        Get
            If _log Is Nothing Then
                LoggerManager.SetCurrent(New Log4NetLoggerFactory())
                _log = LoggerManager.GetLogger(Of __Marcajes)()
            End If
            Return _log
        End Get
    End Property

    Public Class EnumTiposMov
        Inherits EnumStringType

        Public Shared ReadOnly E As New EnumTiposMov("E")
        Public Shared ReadOnly S As New EnumTiposMov("S")

        Private Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    ''' <summary>
    ''' The string keys are written into the Estado column. Imported rows get Insertado, and the
    ''' loan-card UPDATE in ImportarAdv selects rows by that value.
    ''' </summary>
    Public Class EnumEstados
        Inherits EnumStringType

        Public Shared ReadOnly Insertado As New EnumEstados("Insertado")
        Public Shared ReadOnly EnProceso As New EnumEstados("EnProceso")
        Public Shared ReadOnly Pendiente As New EnumEstados("Pendiente")
        Public Shared ReadOnly Ok As New EnumEstados("Ok")
        Public Shared ReadOnly Ko As New EnumEstados("Ko")

        Private Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    ''' <summary>
    ''' Keys for the Origen column. Auto marks rows created by the import, Manual marks rows saved
    ''' from the edit form through Nuevo.
    ''' </summary>
    Public Class EnumOrigenes
        Inherits EnumStringType

        Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
        Public Shared ReadOnly Manual As New EnumOrigenes("Manual")

        Private Sub New(key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Sub New(Fichajes_ As __Fichajes)

        ' Binds the base maintenance class to table RH_MarcajesDet, aliased M, with IdMarcaje as
        ' its key. The remaining arguments name the audit columns for creator, modifier,
        ' cancellation and the observation field.
        MyBase.New(Fichajes_.Conexion, "RH_MarcajesDet", __Maestro.Crear_DD("RH_MarcajesDet", "M", "IdMarcaje", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50), "Marcajes", 0)
        _Fichajes = Fichajes_
        'Esta variable la hemos creado por si se quiere omitir el log en la creación. 
        OmitirLogCrear = True
    End Sub

    ''' <summary>
    ''' Adds the drJornada filters to any caller condition with AND, then forces a fixed ordering
    ''' before calling the base list loader. An IdJornada of 0 or an empty Empleado adds no filter
    ''' for that part.
    ''' </summary>
    Overrides Function WinRellenaLista(StrGrid As XtraGridManager, Optional CodigoLista As String = "", Optional CondicionSql As String = "", Optional OrdenSql As String = "", Optional TextoFiltro_DV As String = "", Optional FiltroAdicional_DV As String = "", Optional Anulacion_DV As Anulacion = Nothing, Optional Reiniciar As Boolean = False, Optional ByRef InstruccionSql As String = "", Optional tipoGrupo As String = "", Optional grupo As String = "") As Boolean
        Dim resultado As Boolean
        Dim condSql As String = CondicionSql



        'Si tenemos cargado el drJornada, añadimos el IdJornada y el Empleasdo a la clásula where
        If drJornada IsNot Nothing Then
            Dim CondAdicional As String
            Dim IdJornada As Integer = DB.A_Integer(drJornada("IdJornada"))
            Dim Empleado As String = DB.A_Texto(drJornada("Empleado"), "")

            If IdJornada <> 0 Then

                ' With IdJornada 57 this becomes "COALESCE(IdJornada,57) = 57". Rows of workday 57
                ' match, rows with a NULL IdJornada also match because the NULL is replaced by 57,
                ' and rows of workday 12 are excluded.
                CondAdicional = $"COALESCE(IdJornada,{DB.A_Texto(IdJornada, "")}) = {DB.A_Texto(IdJornada, "")}"
                If condSql <> "" Then
                    condSql = condSql + vbCrLf + " AND " + CondAdicional
                Else
                    condSql = CondAdicional
                End If
            End If
            If Empleado <> "" Then
                ' The employee code is quoted through PonComillas and compared against the
                ' Productor column, not an Empleado column.
                CondAdicional = $"Productor = {DB.SQL.PonComillas(Empleado)}"
                If condSql <> "" Then
                    condSql = condSql + vbCrLf + " AND " + CondAdicional
                Else
                    condSql = CondAdicional
                End If
            End If


        End If
        'Anulamos el criterio que venga por parámetro y lo hacemos con este
        OrdenSql = " CASE WHEN IdJornada IS NULL THEN 1 ELSE 0 END, Fecha, Hora "

        'Ejecutamos la lista normal con el fitro que venga pot parámetro más IdJornada
        resultado = MyBase.WinRellenaLista(StrGrid, CodigoLista, condSql, OrdenSql, TextoFiltro_DV,
                         FiltroAdicional_DV, Anulacion_DV, Reiniciar, InstruccionSql, tipoGrupo, grupo)

        Return resultado
    End Function
    ''' <summary>
    ''' The edit form currently open for this object. Nuevo and ActualizarRegistro_C only adjust
    ''' values while this field is non-null.
    ''' </summary>
    Private _FEdicion As NorsaNia.FEdicion = Nothing
    ''' <summary>
    ''' Detaches itself from the closing form. It clears _FEdicion only if that form is still the
    ''' current one, so closing an older form leaves a newer one registered.
    ''' </summary>
    Private Sub FEdicion_FormClosing(sender As Object, e As FormClosingEventArgs)
        RemoveHandler DirectCast(sender, NorsaNia.FEdicion).FormClosing, AddressOf FEdicion_FormClosing
        If _FEdicion Is sender Then _FEdicion = Nothing

    End Sub
    ''' <summary>
    ''' Formats the Hora editor and, for new records, fills defaults. Any exception is shown to the
    ''' user, and the method still returns True so the form goes on loading.
    ''' </summary>
    Overrides Function WinForm_EdicionRelleno(ff As NorsaNia.FEdicion) As Boolean

        'Cambiammos el formato de Hora en DateTimeEdit del control Hora. Por defecto aparece mm:ss y lo dejamos a hh:mm
        Try
            _FEdicion = ff
            ' One FormClosing subscription is added per call. FEdicion_FormClosing removes it
            ' again when the form closes.
            AddHandler _FEdicion.FormClosing, AddressOf FEdicion_FormClosing

            With _FEdicion

                Dim ctl As Control = Nothing

                ctl = .DimeControl("Hora")
                If Not ctl Is Nothing AndAlso TypeOf ctl Is DevExpress.XtraEditors.DateEdit Then
                    With CType(ctl, DevExpress.XtraEditors.DateEdit)
                        With .Properties
                            .CalendarDateEditing = False
                            .DisplayFormat.FormatString = "HH:mm"
                            .CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.True
                            .CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
                        End With

                        ' The mask matches the display format, so the user types hours and minutes
                        ' only. SpinWithCarry lets spinning past 59 minutes roll over into the
                        ' hour.
                        With .Properties.MaskSettings.Configure(Of DevExpress.XtraEditors.Mask.MaskSettings.DateTime)()
                            .MaskExpression = "HH:mm"
                            .SpinWithCarry = True
                        End With
                    End With
                End If
                ' These defaults apply only to new records. Existing records keep their stored
                ' values when edited.
                If .EsNuevo Then

                    ctl = .DimeControl("FechaServidor")
                    If Not ctl Is Nothing AndAlso TypeOf ctl Is DevExpress.XtraEditors.DateEdit Then
                        Dim ctlDE As DevExpress.XtraEditors.DateEdit = CType(ctl, DevExpress.XtraEditors.DateEdit)
                        ctlDE.DateTime = Now
                    End If

                    'Inicializamos los valores del drJornada en el formulario de edición
                    If drJornada IsNot Nothing Then
                        Dim cIdJornada As Integer = DB.A_Integer(drJornada("IdJornada"))
                        ctl = .DimeControl("IdJornada")
                        If Not ctl Is Nothing AndAlso TypeOf ctl Is DevExpress.XtraEditors.TextEdit Then
                            Dim ctlTE As DevExpress.XtraEditors.TextEdit = CType(ctl, DevExpress.XtraEditors.TextEdit)
                            ctlTE.Text = cIdJornada.ToString
                        End If

                        Dim cEmpleado As String = DB.A_Texto(drJornada("Empleado"), "")
                        ctl = .DimeControl("Productor")
                        If Not ctl Is Nothing AndAlso TypeOf ctl Is DevExpress.XtraEditors.TextEdit Then
                            Dim ctlTE As DevExpress.XtraEditors.TextEdit = CType(ctl, DevExpress.XtraEditors.TextEdit)
                            ctlTE.Text = cEmpleado
                        End If

                        Dim fJornada As Date = DB.A_Fecha(drJornada("Fecha"))
                        ctl = .DimeControl("FechaJornada")
                        If Not ctl Is Nothing AndAlso TypeOf ctl Is DevExpress.XtraEditors.DateEdit Then
                            Dim ctlDE As DevExpress.XtraEditors.DateEdit = CType(ctl, DevExpress.XtraEditors.DateEdit)
                            ctlDE.DateTime = fJornada
                        End If

                    End If
                End If
            End With
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return True


    End Function

    ''' <summary>
    ''' Before inserting, it walks the layout fields by index and assumes Campos and Valores line up
    ''' with those indexes. It forces FechaServidor and FechaManipula to now, EmpleadoManipula to
    ''' the current user and Origen to Manual. On any error it shows the message and returns
    ''' Nothing.
    ''' </summary>
    Public Overrides Function Nuevo(Campos() As String, Valores() As Object, Optional Comprobaciones() As String = Nothing) As Object

        Dim tResultado As Object = Nothing
        Dim strErrores As String = ""
        Try
            Dim esValido As Boolean = True

            'Al modificar el campo Hora, lo añadimos a la fecha del campo Fecha, si es que existe
            If _FEdicion IsNot Nothing AndAlso _FEdicion.StrLayout IsNot Nothing Then
                With _FEdicion.StrLayout
                    ' If the form sends no Fecha value, today's date is the day that Hora is
                    ' attached to.
                    Dim fdFecha As Date = Now.Date
                    Dim fdHora As Date = Nothing
                    Dim posCampoHora As Integer = -1
                    For indiceCampo As Integer = 0 To .NumeroCampos - 1
                        Dim campo As __DB.__Info.EvdebexCampos = .DefinicionCampo(indiceCampo)
                        Select Case campo.campo.ToUpper
                            Case "FechaServidor".ToUpper
                                Campos(indiceCampo) = campo.campo
                                Valores(indiceCampo) = Now()

                            Case "Fecha".ToUpper
                                If Valores(indiceCampo) IsNot Nothing Then
                                    fdFecha = CDate(Valores(indiceCampo))
                                End If

                            Case "Hora".ToUpper
                                If Valores(indiceCampo) IsNot Nothing Then
                                    posCampoHora = indiceCampo
                                    fdHora = CDate(Valores(indiceCampo))
                                End If

                            Case "EmpleadoManipula".ToUpper
                                Campos(indiceCampo) = campo.campo
                                Valores(indiceCampo) = Usuario

                            Case "FechaManipula".ToUpper
                                Campos(indiceCampo) = campo.campo
                                Valores(indiceCampo) = Now()

                            Case "Origen".ToUpper
                                Campos(indiceCampo) = campo.campo
                                Valores(indiceCampo) = EnumOrigenes.Manual.ToString

                        End Select
                    Next
                    'Modificamos el valor del campo DateTime a partir de los campos hora y fecha
                    If posCampoHora <> -1 Then
                        ' Only Hora's hour and minute are kept. An Hora of 08:45:30 on any date,
                        ' with Fecha day D, becomes D at 08:45; the seconds and Hora's own date
                        ' part are dropped.
                        fdHora = DateAdd(DateInterval.Minute, fdHora.Minute, DateAdd(DateInterval.Hour, fdHora.Hour, fdFecha.Date))
                        Valores(posCampoHora) = fdHora
                    End If
                End With

            End If

            If esValido Then
                tResultado = MyBase.Nuevo(Campos, Valores, Comprobaciones)
            Else
                Throw New Exception(strErrores)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return tResultado
    End Function


    ''' <summary>
    ''' Works like Nuevo but for updates. It refreshes EmpleadoManipula and FechaManipula and
    ''' rebuilds Hora on the Fecha day, while leaving FechaServidor and Origen untouched. Errors are
    ''' shown and the method returns False.
    ''' </summary>
    Public Overrides Function ActualizarRegistro_C(condicionUnica As String, campos() As String, valores() As Object, Optional comprobaciones() As String = Nothing, Optional ByRef instruccionSql As String = "", Optional noEjecutar As Boolean = False, Optional noComprobarPermisos As Boolean = False, Optional grabarLog As Boolean = True, Optional numMaxRegistrosUpdate As Integer = 0) As Boolean
        Dim resultado As Boolean = False
        Dim strErrores As String = ""
        Try
            Dim esValido As Boolean = True

            'Al modificar el campo Hora, lo añadimos a la fecha del campo Fecha, si es que existe
            If _FEdicion IsNot Nothing AndAlso _FEdicion.StrLayout IsNot Nothing Then
                With _FEdicion.StrLayout
                    ' The stored row provides the default Fecha. That way an edit that changes
                    ' only Hora keeps the record on its original day rather than moving it to
                    ' today.
                    Dim drAnterior As DataRow = MyBase.DataRow_C(condicionUnica, False)
                    Dim fdFecha As Date = DB.A_Fecha(drAnterior("Fecha"))
                    Dim fdHora As Date = Nothing
                    Dim posCampoHora As Integer = -1
                    For indiceCampo As Integer = 0 To .NumeroCampos - 1
                        Dim campo As __DB.__Info.EvdebexCampos = .DefinicionCampo(indiceCampo)
                        Select Case campo.campo.ToUpper
                            Case "Fecha".ToUpper
                                If valores(indiceCampo) IsNot Nothing Then
                                    fdFecha = CDate(valores(indiceCampo))
                                End If

                            Case "Hora".ToUpper
                                If valores(indiceCampo) IsNot Nothing Then
                                    posCampoHora = indiceCampo
                                    fdHora = CDate(valores(indiceCampo))
                                End If

                            Case "EmpleadoManipula".ToUpper
                                campos(indiceCampo) = campo.campo
                                valores(indiceCampo) = Usuario

                            Case "FechaManipula".ToUpper
                                campos(indiceCampo) = campo.campo
                                valores(indiceCampo) = Now()

                        End Select
                    Next
                    'Modificamos el valor del campo DateTime a partir de los campos hora y fecha
                    If posCampoHora <> -1 Then
                        fdHora = DateAdd(DateInterval.Minute, fdHora.Minute, DateAdd(DateInterval.Hour, fdHora.Hour, fdFecha.Date))
                        valores(posCampoHora) = fdHora
                    End If
                End With

            End If

            If esValido Then
                resultado = MyBase.ActualizarRegistro_C(condicionUnica, campos, valores, comprobaciones, instruccionSql, noEjecutar, noComprobarPermisos, grabarLog, numMaxRegistrosUpdate)
            Else
                Throw New Exception(strErrores)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return resultado

    End Function

    ''' <summary>
    ''' Imports the DiasSincro days ending yesterday. With DiasSincro = 3, run on day T, fHasta is
    ''' T-1 and fDesde is T-4, so four days are imported. With DiasSincro = 0, only yesterday is
    ''' imported.
    ''' </summary>
    Public Function ImportarAdv() As Boolean
        Dim resultado As Boolean = False
        Dim fHasta As Date = DateAdd(DateInterval.Day, -1, Now.Date)
        Dim fDesde As Date = DateAdd(DateInterval.Day, -1 * DiasSincro, fHasta)
        resultado = ImportarAdv(fDesde, fHasta, False, "Importando marcajes de Advanced", False)
        Return resultado
    End Function

    ''' <summary>
    ''' Runs the per-day import for each day from fDesde to fHasta, both inclusive, and stops at the
    ''' first day that returns False. Each day is handled by its own per-day call, so days finished
    ''' before a failure keep their data. Exceptions are logged, the bar is closed, and the
    ''' exception is rethrown.
    ''' </summary>
    Public Function ImportarAdv(fDesde As Date, fHasta As Date, Optional bShowProgressBar As Boolean = False, Optional Titulo As String = "Importando marcajes de Advanced", Optional ProcesarPendientes As Boolean = False) As Boolean
        Dim resultado As Boolean = False
        Dim nombreMetodo As String = "ImportarAdv"
        Dim barra As XF_BarraProgreso = Nothing
        Log.LogInfo(String.Format("{0}(fDesde = {1}, fHasta = {2}) - Inicio", nombreMetodo, Comunes.A_SQL(DB, fDesde), Comunes.A_SQL(DB, fHasta)))
        Try
            ' The newest allowed day is yesterday. Any fHasta of today or later throws before
            ' anything is imported.
            If fHasta > DateAdd(DateInterval.Day, -1, Now.Date) Then Throw New Exception("Error. No se pueden importar marcajes del día actual o posteriores.")
            ' From fDesde to fHasta three days later, numDias is 3 and the loop runs four times.
            ' If fDesde is after fHasta, numDias is negative, the loop never runs and the method
            ' returns False.
            Dim numDias As Integer = CInt(DateDiff(DateInterval.Day, fDesde, fHasta))
            If bShowProgressBar Then
                ' The bar's maximum is numDias + 2 while its value goes from 1 to numDias + 1, so
                ' the bar never reaches its end before it is closed.
                barra = New XF_BarraProgreso(Titulo, "", numDias + 2, 75)
                barra.Show()
            End If
            For indiceDia As Integer = 0 To numDias
                If barra IsNot Nothing Then barra.Valor(indiceDia + 1, "NULL")
                resultado = ImportarAdv(EmpresasSincro, DateAdd(DateInterval.Day, indiceDia, fDesde), ProcesarPendientes)
                If Not resultado Then
                    Exit For
                End If
            Next
            If barra IsNot Nothing Then barra.Close()
            Log.LogInfo(nombreMetodo & " - Marcajes importados con éxito.")
        Catch ex As Exception
            resultado = False
            Log.LogError(nombreMetodo & " - Error", ex)
            If barra IsNot Nothing Then barra.Close()
            Throw ex
        End Try
        Log.LogInfo(String.Format("{0}(fDesde = {1}, fHasta = {2}) - Fin", nombreMetodo, Comunes.A_SQL(DB, fDesde), Comunes.A_SQL(DB, fHasta)))
        Return resultado
    End Function

    ''' <summary>
    ''' Imports one day of punches for the listed companies. It inserts only punches whose source
    ''' number is not yet stored, then reassigns punches made with loaned cards. It returns True
    ''' when it completes, including when the source has no rows for that day, and otherwise
    ''' rethrows after the rollback call.
    ''' </summary>
    Public Function ImportarAdv(EmpresasSincro_ As String, Fecha_ As Date, Optional ProcesarPendientes As Boolean = False) As Boolean
        Dim dr As DataRow
        Dim resultado As Boolean = False
        Dim nombreMetodo As String = "ImportarAdv"
        Log.LogInfo(String.Format("{0}(EmpresasSincro_ = {1}, Fecha_ = {2}, ProcesarPendientes = {3}) - Inicio", nombreMetodo, Comunes.A_SQL(DB, EmpresasSincro_), Comunes.A_SQL(DB, Fecha_), Comunes.A_SQL(DB, ProcesarPendientes)))
        resultado = True
        Dim sql As String
        Dim dt As DataTable
        Try
            'La lista de empresas solo puede contener códigos numéricos separados por comas
            If Not Regex.IsMatch(If(EmpresasSincro_, ""), "^\s*-?\d+(\s*,\s*-?\d+)*\s*$") Then
                Throw New Exception("Error. La lista de empresas a sincronizar no es válida.")
            End If

            sql = "SELECT M.Numero" & vbCrLf &
                  "      ,M.Empresa" & vbCrLf &
                  "      ,M.Productor" & vbCrLf &
                  "      ,M.Terminal" & vbCrLf &
                  "      ,T.Descripcion AS TerminalDesc" & vbCrLf &
                  "      ,M.TipoMov" & vbCrLf &
                  "      ,NULL AS Tarjeta" & vbCrLf &
                  "      ,COALESCE(M.FechaHoraReal, DATEADD(day, 0, DATEDIFF(day, 0, M.Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, M.Hora), M.Hora)) AS FechaHoraReal" & vbCrLf &
                  "      ,M.Fecha" & vbCrLf &
                  "      ,M.Hora" & vbCrLf &
                  "  FROM Marcajes M WITH (NOLOCK)" & vbCrLf &
                  "  LEFT JOIN Terminal T WITH (NOLOCK) ON T.Terminal = M.Terminal" & vbCrLf &
                  " WHERE M.Empresa IN (" & EmpresasSincro_ & ")" & vbCrLf &
                  "   AND M.Fecha = " & AdvSoftDB.SQL.A_Fecha(Fecha_, False)
            Log.LogInfo(String.Format("{0} - Consulta de Marcajes en Advanced: {1}", nombreMetodo, vbCrLf & sql))
            Log.LogInfo(String.Format("{0} - Lanzamiento de la consulta", nombreMetodo))
            dt = AdvSoftDB.DataTable(sql, Nothing, "Table", False)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Log.LogInfo(String.Format("{0} - Se van a procesar {1} registros", nombreMetodo, Comunes.A_SQL(DB, dt.Rows.Count)))
                ' The transaction is only opened when there are rows to process. When the source
                ' is empty, no DB.Transaccion call is made and nothing is written.
                DB.Transaccion("B")
                For Each dr In dt.Rows
                    Dim idMarcajeAdv As Integer = DB.A_Integer(dr("Numero"))
                    Dim empresaMarcaje As Integer = DB.A_Integer(dr("Empresa"))
                    Dim productor As String = DB.A_Texto(dr("Productor"), "")
                    Dim terminal As Integer = DB.A_Integer(dr("Terminal"))
                    Dim terminalDesc As String = DB.A_Texto(dr("TerminalDesc"), "")
                    Dim tipoMov As String = DB.A_Texto(dr("TipoMov"), "")
                    Dim fechaHoraReal As Date = CDate(dr("FechaHoraReal"))
                    Dim fecha As Date = CDate(dr("Fecha"))
                    Dim hora As Date = CDate(dr("Hora"))
                    Dim camposMarcaje() As String = {"IdMarcajeAdv", "Empresa", "Productor", "Terminal", "TerminalDesc", "TipoMov", "FechaServidor", "Fecha", "Hora", "Origen", "Estado", "IdJornMarc", "FechaJornada", "EmpleadoManipula", "FechaManipula", "MotivoManipula"}
                    ' The values are positional and must stay in the same order as camposMarcaje:
                    ' 16 fields, from source number and company down to the five manipulation and
                    ' workday columns that are sent as "NULL".
                    Dim valoresMarcaje() As Object = {idMarcajeAdv, empresaMarcaje, productor, terminal, terminalDesc, tipoMov, fechaHoraReal, fecha, hora, EnumOrigenes.Auto.ToString, EnumEstados.Insertado.ToString, "NULL", "NULL", "NULL", "NULL", "NULL"}
                    Dim condicion As String = "IdMarcajeAdv = " & DB.A_Texto(idMarcajeAdv, "")
                    ' IdMarcajeAdv works as the duplicate check. Re-importing a day skips punches
                    ' that are already stored, and a skipped row leaves resultado as it was.
                    Dim drExistente As DataRow = MyBase.DataRow_C(condicion, False)
                    If drExistente Is Nothing Then
                        ' MyBase.Nuevo bypasses this class's Nuevo override. That keeps Origen as
                        ' Auto and FechaServidor as the source time even while an edit form is
                        ' open. A result of 0 aborts the whole day through the exception below.
                        Dim idNuevo As Integer = CInt(MyBase.Nuevo(camposMarcaje, valoresMarcaje, Nothing))
                        resultado = idNuevo <> 0
                    End If
                    If Not resultado Then Throw New Exception("Error al procesar el marcaje de Advaced número = " & DB.A_Texto(idMarcajeAdv, "") & ".")
                Next
                Log.LogInfo(String.Format("{0} - Registros procesados correctamente", nombreMetodo))
                Log.LogInfo(String.Format("{0} - Cambio del número de productor de los marcajes importados por el de las Tarjetas prestadas", nombreMetodo))
                ' For this day's Auto rows still in state Insertado, a punch whose Productor
                ' equals a loan's EmpleadoPrestamo, and whose Fecha plus Hora time falls between
                ' FechaPrestamo and FechaDevolucion (or now if not returned), is moved to the
                ' loan's Empleado. The loaned card code is written into Observacion.
                sql = "UPDATE M" & vbCrLf &
                      "   SET M.Productor = P.Empleado," & vbCrLf &
                      "       M.Observacion = CONCAT('Tarjeta Préstamo = ''', P.EmpleadoPrestamo, '''')" & vbCrLf &
                      "  FROM RH_MarcajesDet M" & vbCrLf &
                      "  JOIN RH_TarjetasPrestamo P ON P.FechaAnulacion IS NULL AND P.EmpleadoPrestamo = M.Productor AND DATEADD(day, 0, DATEDIFF(day, 0, M.Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, M.Hora), M.Hora) BETWEEN P.FechaPrestamo AND COALESCE(P.FechaDevolucion, GETDATE())" & vbCrLf &
                      " WHERE M.FechaAnulacion IS NULL" & vbCrLf &
                      "   AND M.Origen = {Origen}" & vbCrLf &
                      "   AND M.Estado = {Estado}" & vbCrLf &
                      "   AND M.Fecha = {Fecha}"
                ' Placeholders are filled with quoted constants and a formatted date. It also
                ' matches rows imported on earlier runs for the same date that are still Auto and
                ' Insertado.
                sql = Replace(sql, "{Origen}", DB.SQL.PonComillas(EnumOrigenes.Auto.ToString))
                sql = Replace(sql, "{Estado}", DB.SQL.PonComillas(EnumEstados.Insertado.ToString))
                sql = Replace(sql, "{Fecha}", DB.SQL.A_Fecha(Fecha_, False))
                DB.EjecutarSql(sql, False)
                DB.Transaccion("C")
            Else
                Log.LogInfo(nombreMetodo & " - No se encontraron registros.")
            End If
        Catch ex As Exception
            resultado = False
            Log.LogError(nombreMetodo & " - Error", ex)
            ' Undoes this day's inserts and the card update together. The exception is then
            ' rethrown, so the range overload stops and closes its progress bar.
            DB.Transaccion("R")
            Throw ex
        End Try
        Log.LogInfo(String.Format("{0}(EmpresasSincro_ = {1}, Fecha_ = {2}, ProcesarPendientes = {3}) - Fin", nombreMetodo, Comunes.A_SQL(DB, EmpresasSincro_), Comunes.A_SQL(DB, Fecha_), Comunes.A_SQL(DB, ProcesarPendientes)))
        Return resultado
    End Function


End Class
