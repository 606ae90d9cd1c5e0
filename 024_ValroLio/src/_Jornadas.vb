' Defines the fixed string values used for workday records and the routines that settle those
' records once their date has passed. Procesar_JornadasDescanso closes a whole date range with two
' set-based UPDATEs. ReprocesarJornada handles one record: it resets the record to Previsto,
' reruns the four per-employee processing steps for that date, then classifies whatever is still
' Previsto. The nested __Estructuras builds the organization tree used to fill a combo. The four
' table classes at the end are bound to their own tables but reach the database through the
' __Jornadas instance passed to their constructors.
Imports NorsaNia
Imports DorraLor
Imports JalriLix
Imports StrExtensiones
Imports DevExpress.XtraEditors

Partial Public Class __Jornadas
  Inherits __Maestro

  ''' <summary>
  ''' Each of these string enums has a private constructor, so its only values are the shared
  ''' instances it declares. ToString returns the key that is written to and compared against the
  ''' database columns.
  ''' </summary>
  Public Class EnumOrigenes
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
    Public Shared ReadOnly Manual As New EnumOrigenes("Manual")
  End Class

  ''' <summary>
  ''' Previsto is the state the routines below start from. Procesar_JornadasDescanso moves past
  ''' Previsto records to Pendiente or Definitivo. ReprocesarJornada first puts a record back to
  ''' Previsto.
  ''' </summary>
  Public Class EnumEstados
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Previsto As New EnumEstados("Previsto")
    Public Shared ReadOnly EnProceso As New EnumEstados("EnProceso")
    Public Shared ReadOnly Pendiente As New EnumEstados("Pendiente")
    Public Shared ReadOnly Definitivo As New EnumEstados("Definitivo")
  End Class

  ''' <summary>
  ''' Has the same keys as EnumTiposJornada. Procesar_JornadasDescanso filters CalendarioTipo with
  ''' EnumTiposJornada, while ReprocesarJornada compares it with this enum, so the two key sets must
  ''' stay identical.
  ''' </summary>
  Public Class EnumCalendarioTipos
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Laboral As New EnumCalendarioTipos("Laboral")
    Public Shared ReadOnly Descanso As New EnumCalendarioTipos("Descanso")
  End Class

  Public Class EnumTiposJornada
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Laboral As New EnumTiposJornada("Laboral")
    Public Shared ReadOnly Descanso As New EnumTiposJornada("Descanso")
  End Class

  ''' <summary>
  ''' The default key "Sede" acts as a marker. The base constructor stores it, and it is then
  ''' replaced by the configuration parameter of the same name.
  ''' </summary>
  Public Class EnumMotivos
    Inherits EnumStringType

    Private Sub New(Optional Key_ As String = "Sede")
      MyBase.New(Key_)
      If Key = "Sede" Then
        ' This runs while the shared Sede field is initialized, so Sede keeps whatever the
        ' configuration returned on first use of this class. Later changes to the parameter are
        ' not seen.
        Key = SL.Sistema.Archivo.Configuracion.LeerParametro("Sede")
      End If
    End Sub

    Public Shared ReadOnly Sede As New EnumMotivos("Sede")
    Public Shared ReadOnly Teletrabajo As New EnumMotivos("Teletrabajo")
    Public Shared ReadOnly Vacaciones As New EnumMotivos("Vacaciones")
    Public Shared ReadOnly Bolsa As New EnumMotivos("Bolsa")
    Public Shared ReadOnly Baja As New EnumMotivos("Baja")
    Public Shared ReadOnly Absentismo As New EnumMotivos("Absentismo")
    Public Shared ReadOnly Error_ As New EnumMotivos("Error")
  End Class

End Class

Partial Public Class __Jornadas

  ''' <summary>
  ''' Returns True only when both UPDATEs have run. On any exception it logs the error, shows it if
  ''' bMostrarError is set, and returns False. The two statements run as separate commands, so if
  ''' the second one fails, the first stays applied.
  ''' </summary>
  Public Function Procesar_JornadasDescanso(FechaDesde As Date, FechaHasta As Date, Optional ByVal bShowProgressBar As Boolean = False, Optional Titulo As String = "Procesando Jornadas de Descanso", Optional bMostrarError As Boolean = False) As Boolean
    Dim bRdo As Boolean = False

    Dim sProcedimiento As String = "Procesar_JornadasDescanso"
    Log.LogInfo($"{sProcedimiento}(FechaDesde = {DB.A_SQL(FechaDesde)}, FechaHasta = {DB.A_SQL(FechaHasta)}) - Inicio")

    Dim bIniciadoTrans As Boolean = False
    'No poner Using'. Error al Actualizar.
    Dim oBarraProgreso As XF_BarraProgreso = Nothing
    Try

      Dim sSQL As String
      Dim sCampos As String

      Dim sWhereExceptuar As String = ""

      'PENDIENTES: Pasar a Laboral las Jornadas previstas de Laboral cuyo Motivo sea NULO, y que su Fecha sea anterior a la actual.
      Log.LogInfo($"{sProcedimiento} - Se actualizan a Estado = {DB.A_SQL(EnumEstados.Pendiente.ToString)} y TipoJornada = {DB.A_SQL(EnumTiposJornada.Laboral.ToString)} las Jornadas con Estado = {DB.A_SQL(EnumEstados.Previsto.ToString)}, CalendarioTipo = {DB.A_SQL(EnumTiposJornada.Laboral.ToString)}, Motivo = NULL, Fecha < GETDATE() y Fecha Between {DB.SQL.A_Fecha(FechaDesde)} AND {DB.SQL.A_Fecha(FechaHasta)}")

      ' Selects non-annulled Previsto rows with a Laboral calendar and no Motivo that lie strictly
      ' before today. CONVERT to DATE drops the time, so today's row is excluded. BETWEEN is
      ' inclusive. Example: a range from the 1st to the 10th, run on the 5th, touches the 1st
      ' through the 4th only.
      sWhereExceptuar = "FechaAnulacion IS NULL AND Estado = " & DB.SQL.PonComillas(EnumEstados.Previsto.ToString) &
        " AND CalendarioTipo = " & DB.SQL.PonComillas(EnumTiposJornada.Laboral.ToString) &
        " AND Motivo IS NULL" &
        " AND Fecha < CONVERT(DATE,GETDATE())" &
        " AND Fecha BETWEEN " & DB.SQL.A_Fecha(FechaDesde) & " AND " & DB.SQL.A_Fecha(FechaHasta)

      ' Puts the Marcajes error code first in the comma list and removes its other occurrences.
      ' With code C: NULL or 'C' gives 'C'. 'A,C,B' loses ',C' to become 'A,B', giving 'C,A,B'.
      ' 'C,A' loses 'C,' to become 'A', giving 'C,A'.
      sCampos = String.Format(" CASE
   WHEN Errores IS NULL OR Errores = '{0}' THEN
     '{0}'
   ELSE
     CONCAT('{0},',REPLACE(REPLACE(Errores, ',{0}', ''), '{0},', ''))
 END
", __Errores.EnumCodigos.Marcajes.ToString)
      ' The CASE text above is embedded as the value of Errores. TipoMotivo gets the fixed text
      ' 'Sin marcajes', and FechaModifica takes the server time.
      sCampos = $"Estado = {DB.SQL.PonComillas(EnumEstados.Pendiente.ToString)}, TipoJornada = {DB.SQL.PonComillas(EnumTiposJornada.Laboral.ToString)}, TipoMotivo = 'Sin marcajes', Errores = {sCampos}, FechaModifica = GETDATE()"

      sSQL = $"UPDATE {Tabla} SET {sCampos} WHERE {sWhereExceptuar}"

      ' The second UPDATE filters on Descanso and on Estado Previsto. Rows changed here no longer
      ' match it, so the order of the two statements does not change the result.
      DB.EjecutarSql(sSQL, False)

      'DESCANSOS: Pasar a Definitivo las Jornadas previstas de Descanso cuyo Motivo sea NULO, y que su Fecha sea anterior a la actual.
      Log.LogInfo($"{sProcedimiento} - Se actualizan a Estado = {DB.A_SQL(EnumEstados.Definitivo.ToString)} y TipoJornada = {DB.A_SQL(EnumTiposJornada.Descanso.ToString)} las Jornadas con Estado = {DB.A_SQL(EnumEstados.Previsto.ToString)}, CalendarioTipo = {DB.A_SQL(EnumTiposJornada.Descanso.ToString)}, Motivo = NULL, Fecha < GETDATE() y Fecha Between {DB.SQL.A_Fecha(FechaDesde)} AND {DB.SQL.A_Fecha(FechaHasta)}")

      ' Same filter as above, but for Descanso calendars. These rows go straight to Definitivo and
      ' their Errores is left untouched.
      sWhereExceptuar = "FechaAnulacion IS NULL AND Estado = " & DB.SQL.PonComillas(EnumEstados.Previsto.ToString) &
        " AND CalendarioTipo = " & DB.SQL.PonComillas(EnumTiposJornada.Descanso.ToString) &
        " AND Motivo IS NULL" &
        " AND Fecha < CONVERT(DATE,GETDATE())" &
        " AND Fecha BETWEEN " & DB.SQL.A_Fecha(FechaDesde) & " AND " & DB.SQL.A_Fecha(FechaHasta)

      sCampos = $"Estado = {DB.SQL.PonComillas(EnumEstados.Definitivo.ToString)}, TipoJornada = {DB.SQL.PonComillas(EnumTiposJornada.Descanso.ToString)}, FechaModifica = GETDATE()"

      sSQL = $"UPDATE {Tabla} SET {sCampos} WHERE {sWhereExceptuar}"

      DB.EjecutarSql(sSQL, False)

      bRdo = True

    Catch ex As Exception
      bRdo = False
      If bIniciadoTrans Then
        DB.Transaccion("R")
        bIniciadoTrans = False
      End If
      If oBarraProgreso IsNot Nothing Then oBarraProgreso.Close()
      Log.LogError(sProcedimiento & " - Error", ex)
      If bMostrarError Then SW.Util.MostrarError(ex)
    End Try

    Log.LogInfo($"{sProcedimiento}(FechaDesde = {DB.A_SQL(FechaDesde)}, FechaHasta = {DB.A_SQL(FechaHasta)}) - Fin")
    Return bRdo
  End Function

  ''' <summary>
  ''' Takes only the id from the given row and reloads the record, so stale values in the caller's
  ''' row are ignored. A Nothing row leaves IdJornada at 0 and ends in the "Debe indicar la jornada"
  ''' exception, returning False.
  ''' </summary>
  Public Function ReprocesarJornada(drJornadaIn As DataRow, Optional ByVal bShowProgressBar As Boolean = False, Optional Titulo As String = "Reprocesando Jornada", Optional bMostrarError As Boolean = False) As Boolean
    Dim bRdo As Boolean = False

    Dim sProcedimiento As String = "ReprocesarJornada"

    Dim IdJornada As Integer = 0
    Dim drJornada As DataRow = Nothing

    If drJornadaIn IsNot Nothing Then
      IdJornada = DB.A_Integer(drJornadaIn(CampoId))
      drJornada = DataRow(IdJornada)
    End If

    Log.LogInfo($"{sProcedimiento}(IdJornada = {DB.A_SQL(IdJornada)}) - Inicio")
    Log.LogInfo($"{sProcedimiento} - Inicio")

    Dim oBarraProgreso As XF_BarraProgreso = Nothing
    Try
      '------------
      '0.Comprobaciones
      If drJornada Is Nothing Then
        Throw New Exception("Error. Debe indicar la jornada.")
      End If

      Dim sEmpleado As String = DB.A_Texto(drJornada!Empleado)
      Dim dFecha As Date = DB.A_Fecha(drJornada!Fecha)
      ' Days from today onward are rejected, matching the strictly-past rule of
      ' Procesar_JornadasDescanso.
      If dFecha >= Now.Date Then
        Throw New Exception("Error. Sólo se pueden reprocesar jornadas anteriores al día en curso.")
      End If

      ' Resetting to Previsto first lets the check after the four steps tell whether any step
      ' moved the day off Previsto.
      CambiarEstado(IdJornada, EnumEstados.Previsto)

      ' The template's {Empleado} and {Fecha} placeholders are replaced with quoted literals.
      ' Whether the query returns a row decides the branch: with no row, the day is marked with
      ' the SinContrato error instead of being reprocessed.
      Dim sSql As String = _sSqlEmpleado
      sSql = Replace(sSql, "{Empleado}", DB.SQL.PonComillas(sEmpleado))
      sSql = Replace(sSql, "{Fecha}", DB.SQL.A_Fecha(dFecha))

      Dim drAEV As DataRow = Nothing
      Dim dtAEV As DataTable = DB.DataTable(sSql)

      If dtAEV IsNot Nothing AndAlso dtAEV.Rows.Count > 0 Then
        drAEV = dtAEV.Rows(0)

        Dim iProgreso As Integer = 0

        ' The bar is only created in this branch, and only when requested. Each of the four steps
        ' advances it by one.
        If bShowProgressBar Then
          oBarraProgreso = New XF_BarraProgreso(Titulo, , nStep:=5)
          oBarraProgreso.Show()
        End If

        '------------
        '1.Marcajes
        iProgreso += 1
        If oBarraProgreso IsNot Nothing Then oBarraProgreso.Valor(iProgreso)

        Log.LogInfo($"{sProcedimiento} - (1/4) Procesando MARCAJES CON ACCESO")

        ' Each step runs for this single date and employee. A False from any step throws, which
        ' skips the remaining steps and the final classification. The record keeps whatever the
        ' earlier steps wrote.
        If Not Procesar_MarcajesConAcceso(dFecha, dFecha, sEmpleado, , "Procesando marcajes con acceso") Then
          Throw New Exception("Error al procesar MARCAJES CON ACCESO.")
        End If

        '------------
        '2.Marcajes sin acceso
        iProgreso += 1
        If oBarraProgreso IsNot Nothing Then oBarraProgreso.Valor(iProgreso)

        Log.LogInfo($"{sProcedimiento} - (2/4) Procesando MARCAJES SIN ACCESO")

        If Not Procesar_MarcajesSinAcceso(dFecha, dFecha, sEmpleado, , "Procesando marcajes sin acceso") Then
          Throw New Exception("Error al procesar MARCAJES SIN ACCESO.")
        End If

        '------------
        '3.Incidencias
        iProgreso += 1
        If oBarraProgreso IsNot Nothing Then oBarraProgreso.Valor(iProgreso)

        Log.LogInfo($"{sProcedimiento} - (3/4) Procesando INCIDENCIAS")

        If Not Procesar_Incidencias(dFecha, dFecha, sEmpleado, , "Procesando incidencias") Then
          Throw New Exception("Error al procesar INCIDENCIAS.")
        End If


        '------------
        '4.Vacaciones y Bolsas
        iProgreso += 1
        If oBarraProgreso IsNot Nothing Then oBarraProgreso.Valor(iProgreso)

        Log.LogInfo($"{sProcedimiento} - (4/4) Procesando VACACIONES y BOLSA DE HORAS")

        If Not Procesar_VacacionesBolsa(dFecha, dFecha, sEmpleado, , "Procesando solicitudes") Then
          Throw New Exception("Error al procesar VACACIONES y BOLSA DE HORAS.")
        End If

        ' Reloaded because the four steps write to the database, and the check below needs their
        ' result.
        drJornada = DataRow(IdJornada)

        Dim sEstado As String = DB.A_Texto(drJornada("Estado"))
        Dim sCalendarioTipo As String = DB.A_Texto(drJornada("CalendarioTipo"))

        ' Only a day that no step classified is settled here. Comparisons ignore case. A Descanso
        ' calendar becomes Definitivo/Descanso; any other value becomes Pendiente/Laboral with
        ' 'Sin marcajes'. Unlike the batch routine, Errores is not changed here.
        If sEstado.ToUpper = EnumEstados.Previsto.ToString.ToUpper Then
          Dim sCampos() As String
          Dim vValores() As Object
          If sCalendarioTipo.ToUpper = EnumCalendarioTipos.Descanso.ToString.ToUpper Then
            sCampos = {"Estado",
                      "TipoJornada"}
            vValores = {EnumEstados.Definitivo.ToString,
                        EnumTiposJornada.Descanso.ToString}

            Log.LogInfo($"{sProcedimiento} - Se actualizan los datos de la jornada del empleado {DB.A_SQL(sEmpleado)} y fecha {DB.A_SQL(dFecha)} (IdJornada = {DB.A_SQL(IdJornada)}): Estado = {DB.A_SQL(EnumEstados.Definitivo.ToString)}, TipoJornada = {DB.A_SQL(EnumTiposJornada.Descanso.ToString)}")
          Else
            sCampos = {"Estado",
                      "TipoJornada",
                      "TipoMotivo"}
            vValores = {EnumEstados.Pendiente.ToString,
                        EnumTiposJornada.Laboral.ToString,
                        "Sin marcajes"}

            Log.LogInfo($"{sProcedimiento} - Se actualizan los datos de la jornada del empleado {DB.A_SQL(sEmpleado)} y fecha {DB.A_SQL(dFecha)} (IdJornada = {DB.A_SQL(IdJornada)}): Estado = {DB.A_SQL(EnumEstados.Pendiente.ToString)}, TipoJornada = {DB.A_SQL(EnumTiposJornada.Laboral.ToString)}, TipoMotivo = 'Sin marcajes'")
          End If
          ' sCampos and vValores are paired by position, so both arrays must keep the same length
          ' and order.
          Actualizar(IdJornada, sCampos, vValores)
        End If

      Else
        'Normalmente no tendrá contrato
        drAEV = Nothing

        ' The list starts with only the SinContrato code, and its ToString overwrites the whole
        ' Errores column rather than merging with earlier codes.
        Dim oError As New __Errores.ErrorList(__Errores.EnumCodigos.SinContrato.ToString, ","c)

        Dim sCampos() As String = {"Estado",
                                       "Errores",
                                       "Calendario",
                                       "CalendarioDesde",
                                       "CalendarioHasta",
                                       "CalendarioJornada",
                                       "CalendarioTipo"}

        ' Paired by position with sCampos above. Each value must stay at the same index as its
        ' field name.
        Dim vValores() As Object = {EnumEstados.Pendiente.ToString,
                                        oError.ToString,
                                        "NULL",
                                        "NULL",
                                        "NULL",
                                        "NULL",
                                        "NULL"}

        Log.LogInfo($"{sProcedimiento} - Se actualizan los datos de la jornada del empleado {DB.A_SQL(sEmpleado)} y fecha {DB.A_SQL(dFecha)} (IdJornada = {DB.A_SQL(IdJornada)}): Estado = {DB.A_SQL(EnumEstados.Pendiente.ToString)}, Errores = {DB.A_SQL(oError.ToString)}, Calendario = NULL, CalendarioDesde = NULL, CalendarioHasta = NULL, CalendarioJornada = NULL, CalendarioTipo = NULL")

        Actualizar(IdJornada, sCampos, vValores)
      End If

      'OK
      If oBarraProgreso IsNot Nothing Then oBarraProgreso.Close()

      bRdo = True
      Log.LogInfo($"{sProcedimiento} - Jornada reprocesada con éxito.")

    Catch ex As Exception
      bRdo = False
      If oBarraProgreso IsNot Nothing Then oBarraProgreso.Close()
      Log.LogError($"{sProcedimiento} - Error", ex)
      If bMostrarError Then SW.Util.MostrarError(ex)
    End Try

    Log.LogInfo($"{sProcedimiento}(IdJornada = {DB.A_SQL(IdJornada)}) - Fin")

    Return bRdo
  End Function


  ''' <summary>
  ''' A __Maestro over RH_Estructuras. It keeps the owning __Jornadas and runs its queries through
  ''' that instance's DB.
  ''' </summary>
  Protected Friend Class __Estructuras
    Inherits __Maestro

    Private _log As ILogger = Nothing
    Private _Jornadas As __Jornadas
    ''' <summary>
    ''' Created lazily. On the first access in each instance, the current logger factory is set, and
    ''' a logger typed on __Marcajes is taken from it.
    ''' </summary>
    Private ReadOnly Property Log As ILogger
      Get
        If _log Is Nothing Then
          ' Aquí establecemos el patrón para utilizar Log4Net.
          ' Podría ser cualquier otro que implemente las interfaces necesarias,
          ' con solo cambiar esta línea habría bastado.
          JalriLix.LoggerManager.SetCurrent(New Log4NetLoggerFactory())
          _log = LoggerManager.GetLogger(Of __Marcajes)()
        End If
        Return _log
      End Get
    End Property

    Public Sub New(Jornadas_ As __Jornadas)
      MyBase.New(Jornadas_.Conexion, "Estructuras", Crear_DD("RH_Estructuras", "E", "", "Estructura", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", False, 20), "Estructura de la organización", 300)
      _Jornadas = Jornadas_

      OmitirLogCrear = True
    End Sub

    ''' <summary>
    ''' Shadows the base method, so only calls made through an __Estructuras reference reach it. It
    ''' fills the combo from DatosComboSeleccion, passing the Estructura and Hijos columns.
    ''' </summary>
    Public Shadows Function WinRellenaCombo(ByVal Combo As DevExpress.XtraEditors.ComboBoxEdit,
                                            Optional Editable As Boolean = False,
                                            Optional ValorDefecto As String = "",
                                            Optional ColocarFilaEnBlanco As Boolean = False) As Boolean

      Dim dt As DataTable = DatosComboSeleccion()
      Return Comunes.ComboBoxEdit.WinComboRellenar(Combo, dt, Editable, "Estructura", "Hijos", ValorDefecto, False, False, ColocarFilaEnBlanco)
    End Function

    ''' <summary>
    ''' Returns Nothing when the query fails, after logging the error. Sorting by NivelRama first
    ''' lists every root, then every level-one node, and so on, with RutaOrd ordering within each
    ''' level. OPTION(MAXRECURSION 0) lifts SQL Server's default limit of 100 levels, so Padre links
    ''' must not form a cycle.
    ''' </summary>
    Public Function DatosComboSeleccion() As DataTable
      Dim dt As DataTable

      Try
        Dim sSQL As String

        ' Recursive tree starting from roots with no Padre. An annulled node is never joined, so
        ' its whole subtree is left out. Both the anchor and the recursive part CONVERT to
        ' nvarchar(2048) because SQL Server requires matching column types, and longer paths are
        ' cut off. For root A with child B, Ruta is '/A/B' and RutaOrd is '1 - A / 2 - B', taking
        ' Orden 1 and 2. Hijos for A is 'A','B': the node itself plus every node whose Ruta starts
        ' with its own followed by '/', ready for an IN list.
        sSQL = "WITH ARBOL AS (
SELECT 0 NivelRama
	  ,E.Padre
	  ,E.Orden
      ,E.Estructura
	  ,CONVERT(nvarchar(2048) , CONCAT('/', E.Estructura)) AS Ruta
	  ,CONVERT(nvarchar(2048) , CONCAT(E.Orden , ' - ' , E.Estructura)) AS RutaOrd
  FROM RH_Estructuras E
 WHERE E.FechaAnulacion IS NULL
   AND E.Padre IS NULL
UNION ALL
SELECT A.NivelRama + 1 AS NivelRama
	  ,E.Padre
	  ,E.Orden
	  ,E.Estructura
	  ,CONVERT(nvarchar(2048) , CONCAT(A.Ruta , '/', E.Estructura)) AS Ruta
	  ,CONVERT(nvarchar(2048), CONCAT(A.RutaOrd , ' / ' , E.Orden , ' - ' , E.Estructura)) AS RutaOrd
  FROM RH_Estructuras E
  JOIN ARBOL A ON A.Estructura = E.Padre
 WHERE E.FechaAnulacion IS NULL
)
SELECT Estructura
       ,Padre
       ,Ruta
       ,RutaOrd
       ,NivelRama
       ,Orden
       ,(SELECT CONCAT('''', STRING_AGG(Estructura, ''','''), '''') FROM ARBOL A1 WHERE A1.RUTA = A.RUTA OR A1.RUTA LIKE CONCAT(A.RUTA, '/%')) AS Hijos
 FROM ARBOL A
ORDER BY NivelRama, RutaOrd, Padre, Orden
OPTION(MAXRECURSION 0)"

        ' Runs through the parent's DB rather than through a connection of its own.
        dt = _Jornadas.DB.DataTable(sSQL)
      Catch ex As Exception
        dt = Nothing
        Log.LogError("DatosComboSeleccion - Error", ex)
      End Try
      Return dt
    End Function

  End Class

End Class

''' <summary>
''' Binds the RH_JornadasMarcajes table with key IdJornMarc. It keeps the owning __Jornadas only to
''' reach its DB.
''' </summary>
Public Class __JornadasMarcajes
  Inherits __Maestro

  Private _Jornadas As __Jornadas
  ''' <summary>
  ''' Returns the parent's DB object, so work done through it shares the parent's connection state.
  ''' </summary>
  Public ReadOnly Property DB As SW.__DB
    Get
      Return _Jornadas.DB
    End Get
  End Property

  Public Sub New(Jornadas_ As __Jornadas)
    MyBase.New(Jornadas_.Conexion, "RH_JornadasMarcajes", Crear_DD("RH_JornadasMarcajes", "JM", "IdJornMarc", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50), "Marcajes Jornada", 0)
    _Jornadas = Jornadas_

    OmitirLogCrear = True
  End Sub

  ''' <summary>
  ''' String values for the kind of a punch row. Error_ carries the trailing underscore because
  ''' Error is a reserved word in Visual Basic.
  ''' </summary>
  Public Class EnumTipos
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Jornada As New EnumTipos("Jornada")
    Public Shared ReadOnly Descanso As New EnumTipos("Descanso")
    Public Shared ReadOnly Error_ As New EnumTipos("Error")
  End Class

  ''' <summary>
  ''' Ok and Ko sit alongside EnProceso and Pendiente for rows of this table. They are separate from
  ''' __Jornadas.EnumEstados, which has no such values.
  ''' </summary>
  Public Class EnumEstados
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly EnProceso As New EnumEstados("EnProceso")
    Public Shared ReadOnly Pendiente As New EnumEstados("Pendiente")
    Public Shared ReadOnly Ok As New EnumEstados("Ok")
    Public Shared ReadOnly Ko As New EnumEstados("Ko")
  End Class

  Public Class EnumOrigenes
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
    Public Shared ReadOnly Manual As New EnumOrigenes("Manual")
  End Class

End Class

''' <summary>
''' Binds RH_JornadasIncidencias with key IdJornInc and shares the parent's DB in the same way as
''' __JornadasMarcajes.
''' </summary>
Public Class __JornadasIncidencias
  Inherits __Maestro

  Private _Jornadas As __Jornadas
  Public ReadOnly Property DB As SW.__DB
    Get
      Return _Jornadas.DB
    End Get
  End Property

  Public Sub New(Jornadas_ As __Jornadas)
    MyBase.New(Jornadas_.Conexion, "RH_JornadasIncidencias", Crear_DD("RH_JornadasIncidencias", "JI", "IdJornInc", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50), "Incidencias Jornada", 0)
    _Jornadas = Jornadas_

    OmitirLogCrear = True
  End Sub

  Public Class EnumOrigenes
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
    Public Shared ReadOnly Manual As New EnumOrigenes("Manual")
  End Class

End Class

''' <summary>
''' Binds RH_JornadasAccesos with key IdJornAcc. Its states repeat those of __JornadasMarcajes, but
''' they are separate types and are not interchangeable.
''' </summary>
Public Class __JornadasAccesos
  Inherits __Maestro

  Private _Jornadas As __Jornadas
  Public ReadOnly Property DB As SW.__DB
    Get
      Return _Jornadas.DB
    End Get
  End Property

  Public Sub New(Jornadas_ As __Jornadas)
    MyBase.New(Jornadas_.Conexion, "RH_JornadasAccesos", Crear_DD("RH_JornadasAccesos", "JA", "IdJornAcc", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50), "Accesos Jornada", 0)
    _Jornadas = Jornadas_

    OmitirLogCrear = True
  End Sub

  Public Class EnumEstados
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly EnProceso As New EnumEstados("EnProceso")
    Public Shared ReadOnly Pendiente As New EnumEstados("Pendiente")
    Public Shared ReadOnly Ok As New EnumEstados("Ok")
    Public Shared ReadOnly Ko As New EnumEstados("Ko")
  End Class

  Public Class EnumOrigenes
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
    Public Shared ReadOnly Manual As New EnumOrigenes("Manual")
  End Class

End Class

''' <summary>
''' Binds RH_JornadasSolicitudes with key IdJornSol and reaches the database through the parent
''' __Jornadas.
''' </summary>
Public Class __JornadasSolicitudes
  Inherits __Maestro

  Private _Jornadas As __Jornadas
  Public ReadOnly Property DB As SW.__DB
    Get
      Return _Jornadas.DB
    End Get
  End Property

  Public Sub New(Jornadas_ As __Jornadas)
    MyBase.New(Jornadas_.Conexion, "RH_JornadasSolicitudes", Crear_DD("RH_JornadasSolicitudes", "JS", "IdJornSol", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50), "Solicitudes Jornada", 0)
    _Jornadas = Jornadas_

    OmitirLogCrear = True
  End Sub

  ''' <summary>
  ''' The two keys are single letters, and the values written to the table are exactly these
  ''' letters.
  ''' </summary>
  Public Class EnumTipo
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly V As New EnumTipo("V")
    Public Shared ReadOnly B As New EnumTipo("B")
  End Class

  Public Class EnumOrigenes
    Inherits EnumStringType

    Private Sub New(key As String)
      MyBase.New(key)
    End Sub

    Public Shared ReadOnly Auto As New EnumOrigenes("Auto")
    Public Shared ReadOnly Manual As New EnumOrigenes("Manual")
  End Class

End Class
