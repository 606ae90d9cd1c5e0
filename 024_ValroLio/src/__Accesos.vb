' Keeps access records in RH_AccesosDet on top of the NorsaNia.__Maestro base class. It lists them
' in a grid, sets up the edit form, stamps control fields on manual creates and updates, and
' imports raw accesses from the Advanced database one day at a time. Database handles and settings
' all come from the __Fichajes object given to the constructor. An optional drJornada row narrows
' the list and pre-fills new records. WinForm_EdicionRelleno stores the open edit form in
' _FEdicion, and Nuevo and ActualizarRegistro_C rewrite field values only while that form is held.
' The range import calls the single-day import once per day, and each day inserts unseen rows and
' then reassigns accesses made with lent cards between Transaccion calls.
Imports System.Windows.Forms
Imports DorraLor
Imports SW
Imports StrExtensiones
Imports NorsaNia
Imports JalriLix

Public Class __Accesos
    Inherits NorsaNia.__Maestro

    ''' <summary>
    ''' Stays Nothing until the Log property first runs.
    ''' </summary>
    Private _log As ILogger = Nothing
    Private ReadOnly Property Log() As ILogger
        Get
            ' On first use this sets LoggerManager's current factory to a Log4NetLoggerFactory
            ' before asking for a logger typed to __Accesos. Later reads return the cached
            ' instance without touching the manager again.
            If (_log Is Nothing) Then
                LoggerManager.SetCurrent(New Log4NetLoggerFactory)
                _log = LoggerManager.GetLogger(Of __Accesos)()
            End If
            Return _log
        End Get
    End Property

    ''' <summary>
    ''' Optional journey row set by the caller. Its IdJornada, Empleado and Fecha columns filter
    ''' WinRellenaLista and pre-fill new records in WinForm_EdicionRelleno. When it is Nothing,
    ''' neither happens.
    ''' </summary>
    Public drJornada As DataRow = Nothing

    ''' <summary>
    ''' Assigned only in the constructor. Every property below reads through it, so none of them
    ''' work before construction completes.
    ''' </summary>
    Private _Fichajes As __Fichajes
    Public ReadOnly Property DB() As __DB
        Get
            Return _Fichajes.DB
        End Get
    End Property
    Public ReadOnly Property AdvSoftDB() As __DB
        Get
            Return _Fichajes.AdvSoftDB
        End Get
    End Property
    Public ReadOnly Property Empresa() As Integer
        Get
            Return _Fichajes.AdvSoftEmpresa
        End Get
    End Property
    Public ReadOnly Property EmpresasSincro() As String
        Get
            Return _Fichajes.AdvSoftEmpresasSincro
        End Get
    End Property
    Public ReadOnly Property DiasSincro() As Integer
        Get
            Return _Fichajes.AdvSoftDiasSincro
        End Get
    End Property

    Public ReadOnly Property Usuario() As String
        Get
            Return _Fichajes.Usuario
        End Get
    End Property

    ''' <summary>
    ''' Fichajes_ is dereferenced in the MyBase.New call, so passing Nothing fails before any field
    ''' is set.
    ''' </summary>
    Public Sub New(ByVal Fichajes_ As __Fichajes)

        ' Binds the base class to the connection of Fichajes_ and to table RH_AccesosDet. Crear_DD
        ' builds the data definition from that table, key column IdAcceso and the creation,
        ' modification, annulment and observation column names, with the title "Accesos".
        MyBase.New(Fichajes_.Conexion, _
                   "RH_AccesosDet", _
                    Crear_DD("RH_AccesosDet", _
                             "A", _
                             "IdAcceso", _
                             "", "", _
                             "UsuarioCrea", "FechaCrea", _
                             "UsuarioModifica", "FechaModifica", _
                             "UsuarioAnulacion", "FechaAnulacion", _
                             "Observacion", False, 50), _
                   "Accesos")

        _Fichajes = Fichajes_

        ' Set after the base constructor returns, so it holds for every later insert through this
        ' instance, including the import.
        OmitirLogCrear = True

    End Sub

    ''' <summary>
    ''' Adds the journey filters to the caller's condition and forces a fixed ordering before the
    ''' base class fills the grid. Every other argument is passed through unchanged.
    ''' </summary>
    Public Overloads Overrides Function WinRellenaLista(ByVal StrGrid As XtraGridManager, _
                                                        Optional ByVal CodigoLista As String = "", _
                                                        Optional ByVal CondicionSql As String = "", _
                                                        Optional ByVal OrdenSql As String = "", _
                                                        Optional ByVal TextoFiltro_DV As String = "", _
                                                        Optional ByVal FiltroAdicional_DV As String = "", _
                                                        Optional ByVal Anulacion_DV As NorsaNia.__Maestro.Anulacion = Anulacion.SoloNoAnulados, _
                                                        Optional ByVal Reiniciar As Boolean = False, _
                                                        Optional ByRef InstruccionSql As String = "", _
                                                        Optional ByVal tipoGrupo As String = "", _
                                                        Optional ByVal grupo As String = "") As Boolean

        Dim WinRellenaLista_ As Boolean
        Dim Condicion As String

        Condicion = CondicionSql

        If Not drJornada Is Nothing Then

            Dim CondicionColumna As String
            Dim IdJornada As Integer
            Dim Productor As String

            ' A_Integer and A_Texto read the row's values. A zero IdJornada or an empty Empleado
            ' skips the matching filter, so a drJornada with neither adds nothing.
            IdJornada = DB.A_Integer(drJornada.Item("IdJornada"))
            Productor = DB.A_Texto(drJornada.Item("Empleado"), "")

            If IdJornada <> 0 Then

                ' COALESCE lets rows with no IdJornada match too, so unassigned accesses stay
                ' visible next to the journey's own. Example: IdJornada 15 gives
                ' "COALESCE(IdJornada,15) = 15", true for IdJornada 15 or NULL.
                CondicionColumna = String.Format("COALESCE(IdJornada,{0}) = {0}", DB.A_Texto(IdJornada, ""))

                If Condicion <> "" Then
                    ' Each filter is joined with AND on a new line. With CondicionSql "X",
                    ' IdJornada 15 and Empleado "0042", the result is X, then AND
                    ' COALESCE(IdJornada,15) = 15, then AND Productor with the value from
                    ' DB.SQL.PonComillas.
                    Condicion = Condicion & vbCrLf & " AND " & CondicionColumna
                Else
                    Condicion = CondicionColumna
                End If

            End If

            If Productor <> "" Then

                ' The employee text goes through DB.SQL.PonComillas, not straight into the string.
                CondicionColumna = String.Format("Productor = {0}", DB.SQL.PonComillas(Productor))

                If Condicion <> "" Then
                    Condicion = Condicion & vbCrLf & " AND " & CondicionColumna
                Else
                    Condicion = CondicionColumna
                End If

            End If

        End If

        ' Whatever OrdenSql the caller passed is replaced. The CASE gives 0 to rows with a journey
        ' and 1 to rows without, so assigned accesses come first and unassigned ones last, each
        ' group ordered by Fecha and then Hora.
        OrdenSql = " CASE WHEN IdJornada IS NULL THEN 1 ELSE 0 END, Fecha, Hora "

        WinRellenaLista_ = MyBase.WinRellenaLista(StrGrid, CodigoLista, Condicion, OrdenSql, TextoFiltro_DV, FiltroAdicional_DV, Anulacion_DV, Reiniciar, InstruccionSql, tipoGrupo, grupo)

        Return WinRellenaLista_

    End Function

#Region "Gestion del formulario de edición"

    ''' <summary>
    ''' The edit form last filled by WinForm_EdicionRelleno. Nuevo and ActualizarRegistro_C only
    ''' adjust values while this is set.
    ''' </summary>
    Private _FEdicion As NorsaNia.FEdicion = Nothing
    ''' <summary>
    ''' Unsubscribes itself so the closed form no longer holds this handler. It clears _FEdicion
    ''' only when the closing form is still the stored one, so a newer form opened meanwhile is not
    ''' lost.
    ''' </summary>
    Private Sub FEdicion_FormClosing(sender As Object, e As FormClosingEventArgs)
        RemoveHandler DirectCast(sender, NorsaNia.FEdicion).FormClosing, AddressOf FEdicion_FormClosing
        If _FEdicion Is sender Then _FEdicion = Nothing
    End Sub
    ''' <summary>
    ''' Remembers the form and hooks its closing before touching controls, so the later save
    ''' overrides can read its layout. Each control is looked up by field name and changed only when
    ''' it exists with the expected editor type. The function returns True whether or not any
    ''' control was found.
    ''' </summary>
    Public Overloads Overrides Function WinForm_EdicionRelleno(ff As NorsaNia.FEdicion) As Boolean

        Try

            _FEdicion = ff
            AddHandler _FEdicion.FormClosing, AddressOf FEdicion_FormClosing

            With _FEdicion

                Dim ctrl As Control = Nothing

                ctrl = .DimeControl("Hora")
                ' Turns the Hora editor into a time-only picker. The calendar's date part is not
                ' editable, the display and mask use 24-hour HH:mm, and the touch calendar edits
                ' the time.
                If Not ctrl Is Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.DateEdit Then
                    Dim ctrl_DE As DevExpress.XtraEditors.DateEdit = CType(ctrl, DevExpress.XtraEditors.DateEdit)
                    Dim MascaraHora As DevExpress.XtraEditors.Mask.MaskSettings.DateTime
                    With ctrl_DE.Properties
                        .CalendarDateEditing = False
                        .DisplayFormat.FormatString = "HH:mm"
                        .CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.True
                        .CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
                    End With
                    ' Configure returns the DateTime mask settings of the editor. SpinWithCarry
                    ' lets spinning minutes past 59 move into the next hour.
                    MascaraHora = ctrl_DE.Properties.MaskSettings.Configure(Of DevExpress.XtraEditors.Mask.MaskSettings.DateTime)()
                    MascaraHora.MaskExpression = "HH:mm"
                    MascaraHora.SpinWithCarry = True
                End If

                ' Defaults are written only for new records, so editing an existing access keeps
                ' its stored values.
                If .EsNuevo Then

                    ctrl = .DimeControl("FechaServidor")
                    If Not ctrl Is Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.DateEdit Then
                        Dim ctrl_DE As DevExpress.XtraEditors.DateEdit = CType(ctrl, DevExpress.XtraEditors.DateEdit)
                        ' Shows the local clock when the form opens. Nuevo replaces this value
                        ' with Now again at save time.
                        ctrl_DE.DateTime = Now
                    End If

                    ' Copies the journey id, the Empleado column (into Productor) and the
                    ' journey's Fecha (into FechaJornada), so a record created from a journey is
                    ' already linked to it.
                    If Not drJornada Is Nothing Then

                        Dim IdJornada As Integer
                        Dim Productor As String
                        Dim FechaJornada As Date

                        IdJornada = DB.A_Integer(drJornada.Item("IdJornada"))

                        ctrl = .DimeControl("IdJornada")
                        If Not ctrl Is Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.TextEdit Then
                            Dim ctrl_TE As DevExpress.XtraEditors.TextEdit = CType(ctrl, DevExpress.XtraEditors.TextEdit)
                            ctrl_TE.Text = IdJornada.ToString
                        End If

                        Productor = DB.A_Texto(drJornada.Item("Empleado"), "")

                        ctrl = .DimeControl("Productor")
                        If Not ctrl Is Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.TextEdit Then
                            Dim ctrl_TE As DevExpress.XtraEditors.TextEdit = CType(ctrl, DevExpress.XtraEditors.TextEdit)
                            ctrl_TE.Text = Productor
                        End If

                        FechaJornada = DB.A_Fecha(drJornada.Item("Fecha"))

                        ctrl = .DimeControl("FechaJornada")
                        If Not ctrl Is Nothing AndAlso TypeOf ctrl Is DevExpress.XtraEditors.DateEdit Then
                            Dim ctrl_DE As DevExpress.XtraEditors.DateEdit = CType(ctrl, DevExpress.XtraEditors.DateEdit)
                            ctrl_DE.DateTime = FechaJornada
                        End If

                    End If

                End If

            End With

        Catch ex As Exception

        End Try

        Return True

    End Function

#End Region

#Region "Gestion de Nuevo"

    ''' <summary>
    ''' Campos and Valores are indexed by the form layout's field positions. They must be at least
    ''' StrLayout.NumeroCampos long and in layout order, because entries are overwritten at index C.
    ''' </summary>
    Public Overrides Function Nuevo(ByVal Campos() As String, ByVal Valores() As Object, Optional ByVal Comprobaciones() As String = Nothing) As Object

        Dim Nuevo_ As Object = Nothing
        Dim Msg As String = ""

        Try

            Dim StrLayout As NorsaNia.__Layout

            Dim OK As Boolean = True

            ' Without a held form with a layout, the arrays reach the base insert untouched.
            If Not _FEdicion Is Nothing AndAlso Not _FEdicion.StrLayout Is Nothing Then

                StrLayout = _FEdicion.StrLayout

                ' Stays today's date when the layout has no Fecha value. The entered hour is then
                ' placed on today.
                Dim Fecha_Nuevo As Date = Now.Date
                Dim Hora_Nuevo As New Date
                Dim Index_Hora As Integer = -1

                For C As Integer = 0 To StrLayout.NumeroCampos - 1

                    Dim Dc As SL.__DB.__Info.EvdebexCampos
                    Dc = StrLayout.DefinicionCampo(C)

                    ' Field names are compared upper-cased, so the layout's casing does not
                    ' matter. FechaServidor and FechaManipula get the current time,
                    ' EmpleadoManipula gets Usuario, and Origen is marked Manual. The import marks
                    ' its rows Auto instead.
                    Select Case Dc.campo.ToUpper
                        Case "FechaServidor".ToUpper
                            Campos(C) = Dc.campo
                            Valores(C) = Now
                        Case "Fecha".ToUpper
                            ' A Nothing value leaves the default in place. A non-date value makes
                            ' CDate throw, and the exception is shown by Util.MostrarError, so
                            ' Nothing is returned.
                            If Not Valores(C) Is Nothing Then
                                Fecha_Nuevo = CDate(Valores(C))
                            End If
                        Case "Hora".ToUpper
                            If Not Valores(C) Is Nothing Then
                                Index_Hora = C
                                Hora_Nuevo = CDate(Valores(C))
                            End If
                        Case "EmpleadoManipula".ToUpper
                            Campos(C) = Dc.campo
                            Valores(C) = Usuario
                        Case "FechaManipula".ToUpper
                            Campos(C) = Dc.campo
                            Valores(C) = Now
                        Case "Origen".ToUpper
                            Campos(C) = Dc.campo
                            Valores(C) = EnumOrigenes.Manual.ToString
                    End Select

                Next

                If Index_Hora <> -1 Then
                    ' Rebuilds Hora on the record's own date. It starts at midnight of
                    ' Fecha_Nuevo, adds the picked hour, then the minutes. Example: Fecha of day D
                    ' and Hora 08:30:45 on any date gives D at 08:30:00, so seconds and the
                    ' picker's date part are dropped.
                    Hora_Nuevo = DateAdd(DateInterval.Minute, Hora_Nuevo.Minute, DateAdd(DateInterval.Hour, Hora_Nuevo.Hour, Fecha_Nuevo.Date))
                    Valores(Index_Hora) = Hora_Nuevo
                End If

            End If

            If OK Then
                ' Returns whatever the base insert returns. On any exception the error is shown
                ' and Nothing is returned.
                Nuevo_ = MyBase.Nuevo(Campos, Valores, Comprobaciones)
            Else
                Throw New Exception(Msg)
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

        Return Nuevo_

    End Function

#End Region

#Region "Gestion de Actualizar"

    ''' <summary>
    ''' Uses the same layout-indexed rewrite as Nuevo, but leaves FechaServidor and Origen alone, so
    ''' the server time and origin set at creation are kept on edit.
    ''' </summary>
    Public Overrides Function ActualizarRegistro_C(ByVal condicionUnica As String, ByVal campos() As String, ByVal valores() As Object, Optional ByVal comprobaciones() As String = Nothing, Optional ByRef instruccionSql As String = "", Optional ByVal noEjecutar As Boolean = False, Optional ByVal noComprobarPermisos As Boolean = False, Optional ByVal grabarLog As Boolean = True, Optional ByVal numMaxRegistrosUpdate As Integer = 0) As Boolean

        Dim ActualizarRegistro_C_ As Boolean = False
        Dim Msg As String = ""

        Try

            ' Si actualizamos de forma masiva no tocamos los valores introducidos.

            Dim OK As Boolean = True

            If Not _FEdicion Is Nothing AndAlso Not _FEdicion.StrLayout Is Nothing Then

                Dim StrLayout As NorsaNia.__Layout = _FEdicion.StrLayout
                ' The stored row supplies the default date, so a form that changes only Hora keeps
                ' the record on its existing day. If condicionUnica matches no row, reading its
                ' Fecha throws, the error is shown and False is returned.
                Dim DtOriginal As DataRow = DataRow_C(condicionUnica, False)

                Dim Fecha_Original As Date = DB.A_Fecha(DtOriginal.Item("Fecha"))
                Dim Fecha_Nuevo As Date = Fecha_Original
                Dim Hora_Nuevo As New Date
                Dim Index_Hora As Integer = -1

                For C As Integer = 0 To StrLayout.NumeroCampos - 1

                    Dim Dc As SL.__DB.__Info.EvdebexCampos
                    Dc = StrLayout.DefinicionCampo(C)

                    Select Case Dc.campo.ToUpper
                        Case "Fecha".ToUpper
                            If Not valores(C) Is Nothing Then
                                Fecha_Nuevo = CDate(valores(C))
                            End If
                        Case "Hora".ToUpper
                            If Not valores(C) Is Nothing Then
                                Index_Hora = C
                                Hora_Nuevo = CDate(valores(C))
                            End If
                        Case "EmpleadoManipula".ToUpper
                            campos(C) = Dc.campo
                            valores(C) = Usuario
                        Case "FechaManipula".ToUpper
                            campos(C) = Dc.campo
                            valores(C) = Now
                    End Select

                Next

                If Index_Hora <> -1 Then
                    ' Same date and hour combination as in Nuevo, but on Fecha_Nuevo, which is the
                    ' edited Fecha if one was sent and the stored Fecha otherwise.
                    Hora_Nuevo = DateAdd(DateInterval.Minute, Hora_Nuevo.Minute, DateAdd(DateInterval.Hour, Hora_Nuevo.Hour, Fecha_Nuevo.Date))
                    valores(Index_Hora) = Hora_Nuevo
                End If

            End If

            If OK Then
                ActualizarRegistro_C_ = MyBase.ActualizarRegistro_C(condicionUnica, campos, valores, comprobaciones, instruccionSql, noEjecutar, noComprobarPermisos, grabarLog, numMaxRegistrosUpdate)
            Else
                Throw New Exception(Msg)
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

        Return ActualizarRegistro_C_

    End Function

#End Region

#Region "Importar"

    ''' <summary>
    ''' Imports the DiasSincro days ending yesterday. Example: with DiasSincro = 3 and today T, the
    ''' range is T-4 to T-1, which is four days, because both ends are included.
    ''' </summary>
    Public Function ImportarAdv() As Boolean

        Dim ImportarAdv_ As Boolean = False

        Dim Fecha_Hasta As Date = DateAdd(DateInterval.Day, -1, Now.Date)
        Dim Fecha_Desde As Date = DateAdd(DateInterval.Day, -1 * (DiasSincro), Fecha_Hasta)

        ImportarAdv_ = ImportarAdv(Fecha_Desde, Fecha_Hasta, False, "Importando accesos de Advanced", False)

        Return ImportarAdv_

    End Function
    ''' <summary>
    ''' Checks the range, then calls the single-day overload once for each day from fDesde to
    ''' fHasta. It stops at the first day that returns False, and days already done stay imported.
    ''' An exception closes the progress bar, is logged and is thrown again to the caller.
    ''' </summary>
    Public Function ImportarAdv(ByVal fDesde As Date, ByVal fHasta As Date, Optional ByVal bShowProgressBar As Boolean = False, Optional ByVal Titulo As String = "Importando accesos de Advanced", Optional ByVal ProcesarPendientes As Boolean = False) As Boolean

        Dim ImportarAdv_ As Boolean = False
        Dim ProcedimientoActual As String = "ImportarAdv"

        Log.LogInfo(String.Format("{0}(fDesde = {1}, fHasta = {2}) - Inicio", _
                                  ProcedimientoActual, _
                                  Comunes.A_SQL(DB, fDesde), _
                                  Comunes.A_SQL(DB, fHasta)))

        Dim StrProgressBar As XF_BarraProgreso = Nothing

        Try

            ' Only days up to yesterday can be imported. Any fHasta of today or later throws
            ' before anything is read.
            If fHasta > DateAdd(DateInterval.Day, -1, Now.Date) Then
                Throw New Exception("Error. No se pueden importar marcajes del día actual o posteriores.")
            End If

            ' A day count, not a number of days. Example: fDesde = fHasta gives 0, so the loop
            ' below runs once. If fDesde is after fHasta, the count is negative and the loop does
            ' not run.
            Dim totalDiasBuclePrincipal As Integer = DateDiff(DateInterval.Day, fDesde, fHasta)

            If bShowProgressBar Then
                ' The maximum is the day count plus 2 and the loop sets d + 1, so the bar never
                ' reaches its end before it is closed.
                StrProgressBar = New XF_BarraProgreso(Titulo, "", totalDiasBuclePrincipal + 2, 75)
                StrProgressBar.Show()
            End If

            For d As Integer = 0 To totalDiasBuclePrincipal
                If Not StrProgressBar Is Nothing Then
                    StrProgressBar.Valor(d + 1, "NULL")
                End If
                ' Every day uses the EmpresasSincro setting rather than a parameter.
                ' ProcesarPendientes is passed through to each call.
                ImportarAdv_ = ImportarAdv(EmpresasSincro, DateAdd(DateInterval.Day, d, fDesde), ProcesarPendientes)
                If Not ImportarAdv_ Then
                    Exit For
                End If
            Next

            If Not StrProgressBar Is Nothing Then
                StrProgressBar.Close()
            End If

            Log.LogInfo(ProcedimientoActual & " - Accesos importados con éxito.")

        Catch ex As Exception

            ImportarAdv_ = False

            Log.LogError(ProcedimientoActual & " - Error", ex)

            If Not StrProgressBar Is Nothing Then
                StrProgressBar.Close()
            End If

            Throw ex

        End Try

        Log.LogInfo(String.Format("{0}(fDesde = {1}, fHasta = {2}) - Fin", _
                                  ProcedimientoActual, _
                                  Comunes.A_SQL(DB, fDesde), _
                                  Comunes.A_SQL(DB, fHasta)))

        Return ImportarAdv_

    End Function
    ''' <summary>
    ''' Imports one day of accesses for a comma-separated list of company numbers. It reads the
    ''' Advanced rows for that date, inserts those whose Numero is not stored yet as IdAccesoAdv,
    ''' then reassigns accesses made with lent cards. It returns True when nothing is found.
    ''' </summary>
    Public Function ImportarAdv(ByVal EmpresasSincro_ As String, ByVal Fecha_ As Date, Optional ByVal ProcesarPendientes As Boolean = False) As Boolean

        Dim ImportarAdv_ As Boolean = False
        Dim ProcedimientoActual As String = "ImportarAdv"

        Log.LogInfo(String.Format("{0}(EmpresasSincro_ = {1}, Fecha_ = {2}, ProcesarPendientes = {3}) - Inicio", _
                                  ProcedimientoActual, _
                                  Comunes.A_SQL(DB, EmpresasSincro_), _
                                  Comunes.A_SQL(DB, Fecha_), _
                                  Comunes.A_SQL(DB, ProcesarPendientes)))

        ImportarAdv_ = True

        Try

            Dim sql As String
            Dim dt As DataTable
            Dim ds As DataSet
            Dim dr As DataRow

            Dim EmpresasLista As New List(Of String)
            ' Each entry is trimmed, stripped of single quotes and kept only if it parses as an
            ' integer. Example: " '12', 7, x" gives 12 and 7, and x is dropped. Only plain numbers
            ' reach the IN list.
            For Each EmpresaTexto As String In Split(EmpresasSincro_, ",")
                Dim EmpresaNum As Integer
                If Integer.TryParse(Trim(EmpresaTexto).Trim("'"c), EmpresaNum) Then
                    EmpresasLista.Add(EmpresaNum.ToString)
                End If
            Next

            ' FechaHoraReal joins two columns. DATEADD(day, 0, DATEDIFF(day, 0, A.Fecha)) is Fecha
            ' at midnight. Subtracting the whole days of Hora leaves only its time of day, and the
            ' sum is Fecha's date with Hora's time. Example: Fecha on day D and Hora 14:05 on any
            ' date gives D at 14:05.
            sql = "SELECT A.Numero" & vbCrLf & _
                  "       ,A.Empresa" & vbCrLf & _
                  "       ,A.Productor" & vbCrLf & _
                  "       ,A.Terminal" & vbCrLf & _
                  "       ,T.Descripcion AS TerminalDesc" & vbCrLf & _
                  "       ,A.TipoMov" & vbCrLf & _
                  "       ,A.Tarjeta" & vbCrLf & _
                  "       ,A.Fecha" & vbCrLf & _
                  "       ,A.Hora" & vbCrLf & _
                  "       ,DATEADD(day, 0, DATEDIFF(day, 0, A.Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, A.Hora), A.Hora) AS FechaHoraReal" & vbCrLf & _
                  "  FROM Acc_Accesos A WITH (NOLOCK)" & vbCrLf & _
                  "  LEFT JOIN Terminal T WITH (NOLOCK) ON T.Terminal = A.Terminal" & vbCrLf & _
                  " WHERE A.Empresa IN (" & String.Join(",", EmpresasLista) & ")" & vbCrLf & _
                  "   AND A.Fecha = " & AdvSoftDB.SQL.A_Fecha(Fecha_, False)

            Log.LogInfo(String.Format("{0} - Consulta de Accesos en Advanced: {1}", ProcedimientoActual, vbCrLf & sql))

            Log.LogInfo(String.Format("{0} - Lanzamiento de la consulta", ProcedimientoActual))

            dt = AdvSoftDB.DataTable(sql, ds, "Table", False)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                Log.LogInfo(String.Format("{0} - Se van a procesar {1} registros", ProcedimientoActual, Comunes.A_SQL(DB, dt.Rows.Count)))

                ' The inserts and the lent-card UPDATE run between Transaccion("B") and
                ' Transaccion("C"). Any exception inside reaches the catch, which calls
                ' Transaccion("R") before throwing again.
                DB.Transaccion("B")

                Dim drExistente As DataRow

                ' CDate on FechaHoraReal, Fecha or Hora throws if the source value is NULL, which
                ' ends the whole day through the catch.
                For Each dr In dt.Rows

                    Dim IdAccesoAdv As Integer = DB.A_Integer(dr.Item("Numero"))
                    Dim Empresa As Integer = DB.A_Integer(dr.Item("Empresa"))
                    Dim Productor As String = DB.A_Texto(dr.Item("Productor"), "")
                    Dim Terminal As Integer = DB.A_Integer(dr.Item("Terminal"))
                    Dim TerminalDesc As String = DB.A_Texto(dr.Item("TerminalDesc"), "")
                    Dim TipoMov As String = DB.A_Texto(dr.Item("TipoMov"), "")
                    Dim Tarjeta As String = DB.A_Texto(dr.Item("Tarjeta"), "")
                    Dim FechaHoraReal As Date = CDate(dr.Item("FechaHoraReal"))
                    Dim Fecha As Date = CDate(dr.Item("Fecha"))
                    Dim Hora As Date = CDate(dr.Item("Hora"))

                    ' Names and values are matched by position, so the two arrays must keep the
                    ' same order and length. Imported rows start with Origen Auto and Estado
                    ' Insertado. The journey link and manipulation fields get the text "NULL".
                    Dim Campos_() As String = New String() {"IdAccesoAdv", _
                                                           "Empresa", _
                                                           "Productor", _
                                                           "Terminal", _
                                                           "TerminalDesc", _
                                                           "TipoMov", _
                                                           "Tarjeta", _
                                                           "FechaServidor", _
                                                           "Fecha", _
                                                           "Hora", _
                                                           "Origen", _
                                                           "Estado", _
                                                           "IdJornAcc", _
                                                           "FechaJornada", _
                                                           "EmpleadoManipula", _
                                                           "FechaManipula", _
                                                           "MotivoManipula"}

                    Dim Valores_() As Object = New Object() {IdAccesoAdv, _
                                                             Empresa, _
                                                             Productor, _
                                                             Terminal, _
                                                             TerminalDesc, _
                                                             TipoMov, _
                                                             Tarjeta, _
                                                             FechaHoraReal, _
                                                             Fecha, _
                                                             Hora, _
                                                             EnumOrigenes.Auto.ToString, _
                                                             EnumEstados.Insertado.ToString, _
                                                             "NULL", _
                                                             "NULL", _
                                                             "NULL", _
                                                             "NULL", _
                                                             "NULL"}

                    Dim condicion As String
                    ' The Advanced Numero is the duplicate key. Running the same day again finds
                    ' the earlier rows and inserts nothing new for them.
                    condicion = "IdAccesoAdv = " & DB.A_Texto(IdAccesoAdv, "")

                    drExistente = Me.DataRow_C(condicion, False)

                    ' An existing row is skipped and leaves ImportarAdv_ unchanged (True unless an
                    ' insert already failed). A zero id from the base insert fails the whole day.
                    If drExistente Is Nothing Then
                        ' Calls MyBase.Nuevo directly, so the form-based rewrite in this class's
                        ' Nuevo (Manual origin, manipulation stamps) does not apply to imported
                        ' rows.
                        Dim IdAcceso As Integer = MyBase.Nuevo(Campos_, Valores_)
                        ImportarAdv_ = (IdAcceso <> 0)
                    End If

                    If Not ImportarAdv_ Then
                        Throw New Exception("Error al procesar el acceso de Advaced número = " & DB.A_Texto(IdAccesoAdv, "") & ".")
                    End If

                Next

                Log.LogInfo(String.Format("{0} - Registros procesados correctamente", ProcedimientoActual))

                Log.LogInfo(String.Format("{0} - Cambio del número de productor de los accesos importados por el de las Tarjetas prestadas", ProcedimientoActual))

                ' For accesses of this day that are not annulled and still have Origen Auto and
                ' Estado Insertado, it finds a live loan whose EmpleadoPrestamo matches the stored
                ' Productor. The loan must also cover the access's combined date and time, and an
                ' open loan runs up to GETDATE(). Matching rows get Productor set to the loan's
                ' Empleado and Observacion set to the lent card's employee. Rows imported earlier
                ' that are still Insertado are also matched.
                sql = "UPDATE A" & vbCrLf & _
                      "   SET A.Productor = P.Empleado," & vbCrLf & _
                      "       A.Observacion = CONCAT('Tarjeta Préstamo = ''', P.EmpleadoPrestamo, '''')" & vbCrLf & _
                      "  FROM RH_AccesosDet A" & vbCrLf & _
                      "  JOIN RH_TarjetasPrestamo P ON P.FechaAnulacion IS NULL AND P.EmpleadoPrestamo = A.Productor AND DATEADD(day, 0, DATEDIFF(day, 0, A.Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, A.Hora), A.Hora) BETWEEN P.FechaPrestamo AND COALESCE(P.FechaDevolucion, GETDATE())" & vbCrLf & _
                      " WHERE A.FechaAnulacion IS NULL" & vbCrLf & _
                      "   AND A.Origen = {Origen}" & vbCrLf & _
                      "   AND A.Estado = {Estado}" & vbCrLf & _
                      "   AND A.Fecha = {Fecha}"

                ' Replace with count 1 swaps only the first occurrence of each placeholder, and
                ' each one appears exactly once in the statement.
                sql = Replace(sql, "{Origen}", DB.SQL.PonComillas(EnumOrigenes.Auto.ToString), 1)
                sql = Replace(sql, "{Estado}", DB.SQL.PonComillas(EnumEstados.Insertado.ToString), 1)
                sql = Replace(sql, "{Fecha}", DB.SQL.A_Fecha(Fecha_, False), 1)

                DB.EjecutarSql(sql, False)

                DB.Transaccion("C")

            Else

                Log.LogInfo(ProcedimientoActual & " - No se encontraron registros.")

            End If

        Catch ex As Exception

            ImportarAdv_ = False
            DB.Transaccion("R")

            Throw ex

        End Try

        Log.LogInfo(String.Format("{0}(EmpresasSincro_ = {1}, Fecha_ = {2}, ProcesarPendientes = {3}) - Fin", _
                                  ProcedimientoActual, _
                                  Comunes.A_SQL(DB, EmpresasSincro_), _
                                  Comunes.A_SQL(DB, Fecha_), _
                                  Comunes.A_SQL(DB, ProcesarPendientes)))

        Return ImportarAdv_

    End Function

#End Region

#Region "Clases enumeradoras"

    ''' <summary>
    ''' Fixed set of two string-keyed instances. The private constructor stops other code from
    ''' creating more.
    ''' </summary>
    Public Class EnumTiposMov
        Inherits EnumStringType

        Public Shared ReadOnly E As New EnumTiposMov("E")
        Public Shared ReadOnly S As New EnumTiposMov("S")

        Private Sub New(key As String)
            MyBase.New(key)
        End Sub

    End Class

    ''' <summary>
    ''' Record states. Insertado is written by the import and matched by the lent-card UPDATE
    ''' through its ToString result. The private constructor limits the set to these five.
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
    ''' Record origins. Auto marks imported rows and Manual marks rows created through Nuevo with a
    ''' form. Both are stored through their ToString result.
    ''' </summary>
    Public Class EnumOrigenes
        Inherits EnumStringType

        Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
        Public Shared ReadOnly Manual As New EnumOrigenes("Manual")

        Private Sub New(key As String)
            MyBase.New(key)
        End Sub

    End Class

#End Region

End Class
