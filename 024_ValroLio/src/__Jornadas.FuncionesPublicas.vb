' Builds and changes the state of workday records ("jornadas") in a partial class over a shared
' master base. WinRellenaLista adds the filter typed in the jornadas screen to the list query,
' then refreshes the state that depends on the selection. CambiarEstado moves one jornada to a new
' Estado and first brings its linked child rows into line with that state. RellenarPrevision
' drives a date range through these steps in order: jornadas without a contract, one forecast pass
' per day, incidents, then holidays and the hours bank, all under one optional progress bar.
Imports DevExpress.XtraEditors.Controls
Imports StrAuth.__Auth
Imports ValroLio.__Accesos.EnumEstados
Imports ValroLio.__Jornadas_Incidencias
Imports ValroLio.__Marcajes.EnumEstados
Imports ValroLio.__Personal_Contratos
Imports ValroLio.__JornadasMarcajes.EnumEstados
Partial Public Class __Jornadas
    Inherits NorsaNia.__Maestro

#Region "FUNCIONES PUBLICAS"

    ''' <summary>
    ''' Returns the base class result unchanged. The only extra work is merging the screen's search
    ''' filter into the SQL condition before the base fill runs.
    ''' </summary>
    Public Overrides Function WinRellenaLista(StrGrid As DorraLor.XtraGridManager, Optional CodigoLista As String = "", Optional CondicionSql As String = "", Optional OrdenSql As String = "",
                                              Optional TextoFiltro_DV As String = "",
                                              Optional FiltroAdicional_DV As String = "",
                                              Optional Anulacion_DV As Anulacion = Anulacion.NoAnulados, Optional Reiniciar As Boolean = False, Optional ByRef InstruccionSql As String = "",
                                              Optional tipoGrupo As String = "", Optional grupo As String = "") As Boolean
        Dim rtn As Boolean = False

        Dim _CondicionSql As String = CondicionSql

        ' With no jornadas screen attached, or an empty filter, the caller's condition goes
        ' through unchanged.
        If Not _FrmMaestroJornadas Is Nothing Then
            Dim CondFiltroJornada As String = _FrmMaestroJornadas.FiltroBusqueda
            If CondFiltroJornada <> "" Then
                ' Example: with CondicionSql "Activo = 1" and filter "TipoJornada = 'X'", the
                ' result is "Activo = 1", a newline, then " AND TipoJornada = 'X'". Neither part
                ' is wrapped in brackets, so a caller condition containing a top-level OR would
                ' bind differently.
                If _CondicionSql <> "" Then
                    _CondicionSql = _CondicionSql & vbNewLine & " AND " & CondFiltroJornada
                Else
                    _CondicionSql = CondFiltroJornada
                End If
            End If
        End If

        ' The merged condition replaces CondicionSql. Every other argument, including ByRef
        ' InstruccionSql, goes to the base fill as received.
        rtn = MyBase.WinRellenaLista(StrGrid, CodigoLista, _CondicionSql, OrdenSql, TextoFiltro_DV, FiltroAdicional_DV, Anulacion_DV, Reiniciar, InstruccionSql, tipoGrupo, grupo)
        ' Runs after every refill, even when the base fill returns False, so the
        ' selection-dependent state follows the new list; not yet while the screen is being built
        ' (its buttons come after its first fill).
        If _FrmMaestroJornadas IsNot Nothing Then FrmMaestroJornadas_SelectionChanged()
        Return rtn
    End Function

    ''' <summary>
    ''' Each state has its own branch, and each branch rewrites the child tables before the jornada
    ''' row. The return value comes only from the final MyBase.Actualizar call; the results of the
    ''' EjecutarSql calls before it are not checked.
    ''' </summary>
    Public Function CambiarEstado(IdJornada As Integer, Estado As __Jornadas.EnumEstados) As Boolean

        Dim rtn As Boolean = False
        Dim NombreFuncion As String = "CambiarEstado"


        Log.LogInfo(String.Format("{0}(IdJornada = {1}, Estado = {2}) - Inicio", NombreFuncion, A_SQL(DB, IdJornada), A_SQL(DB, Estado.ToString)))

        Dim Instruccion As String = ""
        Dim Campos As String() = {}
        Dim Valores As Object() = {}

        Dim ExtraInsert As String = ""
        Dim ExtraUpdate As String = ""

        ' Cases are matched by comparing the enum names as strings, so only the name of Estado
        ' decides the branch.
        Select Case Estado.ToString
            Case EnumEstados.Previsto.ToString
                ' Previsto returns the jornada to an unprocessed forecast: everything derived from
                ' it is removed and its source punches and accesses are released.
                Log.LogInfo(String.Format("{0} - Se borran todos los registros asociados a la jornada de las tablas: {1}, {2}, {3}, {4} y {5}",
                                          NombreFuncion, A_SQL(DB, JornadaMarcajes.Tabla), A_SQL(DB, JornadaAccesos.Tabla), A_SQL(DB, JornadaIncidencias.Tabla),
                                          A_SQL(DB, JornadaSolicitudes.Tabla), A_SQL(DB, Errores.Tabla)))
                ' This condition has no FechaAnulacion filter, unlike the other branches. The
                ' deletes and updates below therefore reach cancelled rows as well.
                ExtraUpdate = "IdJornada = " & DB.A_Texto(IdJornada)
                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", JornadaMarcajes.Tabla, ExtraUpdate))
                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", JornadaAccesos.Tabla, ExtraUpdate))
                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", JornadaIncidencias.Tabla, ExtraUpdate))
                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", JornadaSolicitudes.Tabla, ExtraUpdate))
                DB.EjecutarSql(String.Format("DELETE T FROM {0} T WHERE {1}", Errores.Tabla, ExtraUpdate))

                Log.LogInfo(String.Format("{0} - Se actualizan al estado {1} los registros asociados a la jornada de las tablas: {2} y {3}",
                                          NombreFuncion, A_SQL(DB, __Marcajes.EnumEstados.Insertado.ToString), A_SQL(DB, Marcajes.Tabla), A_SQL(DB, Accesos.Tabla)))
                ' IdJornada is cleared in the same statement whose WHERE selects by IdJornada.
                ' Once it runs, these Marcajes and Accesos rows are no longer tied to any jornada,
                ' and their state goes back to Insertado.
                Instruccion = String.Format("IdJornada = {0}, FechaJornada = {1}, Estado = {2}", "NULL", "NULL", DB.SQL.PonComillas(__Marcajes.EnumEstados.Insertado.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Marcajes.Tabla, Instruccion, ExtraUpdate))
                Instruccion = String.Format("IdJornada = {0}, FechaJornada = {1}, Estado = {2}", "NULL", "NULL", DB.SQL.PonComillas(__Accesos.EnumEstados.Insertado.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Accesos.Tabla, Instruccion, ExtraUpdate))

                ' Campos and Valores are matched by position, 14 entries each. The first sets
                ' Estado; the other 13 pass the text "NULL" for every computed field, from
                ' TipoJornada through NumDescansos.
                Campos = {"Estado", "TipoJornada", "Motivo", "TipoMotivo", "Errores", "AccesoEntrada", "AccesoSalida", "Temperatura", "NumTramos", "MarcajeEntrada", "MarcajeSalida", "HorasJornada", "HorasDescanso", "NumDescansos"}
                Valores = {Estado.ToString(), "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL", "NULL"}
                Log.LogInfo(String.Format("{0} - Se resetean los datos y se cambia el estado de la jornada: IdJornada = {1}, Estado = {2}", NombreFuncion, A_SQL(DB, IdJornada), A_SQL(DB, Estado.ToString)))
                rtn = MyBase.Actualizar(IdJornada, Campos, Valores, Nothing, "", False)

            Case EnumEstados.Pendiente.ToString
                ' Unlike Previsto, this branch leaves cancelled rows alone because of the
                ' FechaAnulacion IS NULL filter.
                ExtraUpdate = "IdJornada = " & DB.A_Texto(IdJornada) & " AND FechaAnulacion IS NULL"
                Log.LogInfo(String.Format("{0} - Se actualizan al estado {1} los registros asociados a la jornada de las tablas: {2}, {3}, {4}, {5} y {6}",
                                          NombreFuncion, A_SQL(DB, __JornadasMarcajes.EnumEstados.Pendiente.ToString), A_SQL(DB, JornadaMarcajes.Tabla),
                                          A_SQL(DB, JornadaAccesos.Tabla), A_SQL(DB, Marcajes.Tabla), A_SQL(DB, Accesos.Tabla), A_SQL(DB, Errores.Tabla)))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__JornadasMarcajes.EnumEstados.Pendiente.ToString))
                ' ExtraInsert adds "AND Estado <> 'Ko'" to the base condition. Rows already marked
                ' Ko keep that state, and only the other rows become Pendiente. The same pattern
                ' repeats for each of the four tables.
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__JornadasMarcajes.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", JornadaMarcajes.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__JornadasAccesos.EnumEstados.Pendiente.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__JornadasAccesos.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", JornadaAccesos.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__Marcajes.EnumEstados.Pendiente.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__Marcajes.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Marcajes.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__Accesos.EnumEstados.Pendiente.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__Accesos.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Accesos.Tabla, Instruccion, ExtraInsert))

                ' Errores is updated with the plain ExtraUpdate condition, with no Ko exclusion,
                ' so every non-cancelled error of the jornada becomes Pendiente.
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__Errores.EnumEstados.Pendiente.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Errores.Tabla, Instruccion, ExtraUpdate))

                Campos = {"Estado"}
                Valores = {Estado.ToString}
                Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada: IdJornada = {1}, Estado = {2}", NombreFuncion, A_SQL(DB, IdJornada), A_SQL(DB, Estado.ToString)))
                rtn = MyBase.Actualizar(IdJornada, Campos, Valores, Nothing, "", False)

            ' Definitivo follows the same order as Pendiente. Non-Ko child rows become Ok, and the
            ' jornada's errors become Acusado instead of Pendiente.
            Case EnumEstados.Definitivo.ToString
                ExtraUpdate = "IdJornada = " & DB.A_Texto(IdJornada) & " AND FechaAnulacion IS NULL"
                Log.LogInfo(String.Format("{0} - Se actualizan al estado {1} los registros asociados a la jornada de las tablas: {2}, {3}, {4}, {5} y {6}",
                                          NombreFuncion, A_SQL(DB, __JornadasMarcajes.EnumEstados.Ok.ToString), A_SQL(DB, JornadaMarcajes.Tabla),
                                          A_SQL(DB, JornadaAccesos.Tabla), A_SQL(DB, Marcajes.Tabla), A_SQL(DB, Accesos.Tabla), A_SQL(DB, Errores.Tabla)))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__JornadasMarcajes.EnumEstados.Ok.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__JornadasMarcajes.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", JornadaMarcajes.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__JornadasAccesos.EnumEstados.Ok.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__JornadasAccesos.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", JornadaAccesos.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__Marcajes.EnumEstados.Ok.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__Marcajes.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Marcajes.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__Accesos.EnumEstados.Ok.ToString))
                ExtraInsert = String.Format("{0} AND Estado <> {1}", ExtraUpdate, DB.SQL.PonComillas(__Accesos.EnumEstados.Ko.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Accesos.Tabla, Instruccion, ExtraInsert))
                Instruccion = String.Format("Estado = {0}", DB.SQL.PonComillas(__Errores.EnumEstados.Acusado.ToString))
                DB.EjecutarSql(String.Format("UPDATE {0} SET {1} WHERE {2}", Errores.Tabla, Instruccion, ExtraUpdate))

                Campos = {"Estado"}
                Valores = {Estado.ToString}
                Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada: IdJornada = {1}, Estado = {2}", NombreFuncion, A_SQL(DB, IdJornada), A_SQL(DB, Estado.ToString)))
                rtn = MyBase.Actualizar(IdJornada, Campos, Valores, Nothing, "", False)
            ' Any other state changes only the jornada's Estado column, and no child table is
            ' touched.
            Case Else
                Campos = {"Estado"}
                Valores = {Estado.ToString}
                Log.LogInfo(String.Format("{0} - Se cambia el estado de la jornada: IdJornada = {1}, Estado = {2}", NombreFuncion, A_SQL(DB, IdJornada), A_SQL(DB, Estado.ToString)))
                rtn = MyBase.Actualizar(IdJornada, Campos, Valores, Nothing, "", False)
        End Select

        Log.LogInfo(String.Format("{0}(IdJornada = {1}, Estado = {2}) - Fin", NombreFuncion, A_SQL(DB, IdJornada), A_SQL(DB, Estado.ToString)))
        Return rtn

    End Function


    ''' <summary>
    ''' Stops at the first failing step. The exception is caught below, so the caller always gets a
    ''' Boolean. Work finished by earlier steps is not undone here.
    ''' </summary>
    Public Function RellenarPrevision(Desde_ As Date, Hasta_ As Date, Optional bShowProgressBar As Boolean = False, Optional Titulo As String = "Rellenando previsión", Optional bMostrarError As Boolean = False) As Boolean

        Dim rtn As Boolean
        Dim NombreFuncion As String = "RellenarPrevision"

        Log.LogInfo(String.Format("{0}(Desde_ = {1}, Hasta_ = {2}) - Inicio", NombreFuncion, A_SQL(DB, Desde_), A_SQL(DB, Hasta_)))
        Log.LogInfo(NombreFuncion & " - Inicio")

        Dim BarraProgreso As DorraLor.XF_BarraProgreso = Nothing

        Try

            ' Jornadas without a contract are handled over the whole range before any per-day
            ' forecast. If this returns False, an exception sends control straight to the Catch
            ' block.
            rtn = Procesar_JornadasSinContrato(Desde_, Hasta_, bShowProgressBar, "Revisando Jornadas sin Contrato", bMostrarError)
            If Not rtn Then
                Throw New Exception(String.Format("Error en la llamada a la función __Jornadas.Procesar_JornadasSinContrato(Desde_ = {0}, Hasta_ = {1})", A_SQL(DB, Desde_), A_SQL(DB, Hasta_)))
            End If

            ' DateDiff counts whole days, and the loop runs from 0 to NumDias inclusive. Example:
            ' when Hasta_ is two days after Desde_, NumDias is 2 and three days are filled. If
            ' Hasta_ is before Desde_, NumDias is negative and no day is filled.
            Dim NumDias As Integer = CInt(DateDiff(DateInterval.Day, Desde_, Hasta_))
            If bShowProgressBar Then
                ' The bar maximum is NumDias + 4. The day steps use values 1 to NumDias + 1, and
                ' the two later steps use NumDias + 2 and NumDias + 3.
                BarraProgreso = New DorraLor.XF_BarraProgreso(Titulo, "", NumDias + 4, 75)
                BarraProgreso.Show()
            End If

            Dim Paso As Integer
            For Paso = 0 To NumDias
                Dim dt As Date = DateAdd(DateInterval.Day, Paso, Desde_)
                If BarraProgreso IsNot Nothing Then
                    BarraProgreso.Info = String.Format("Rellenando previsión del día {0}", A_SQL(DB, dt))
                    BarraProgreso.Valor(Paso + 1, "NULL")
                End If

                ' Calls the single-date overload, one call per day in ascending order. The first
                ' day that fails stops the loop.
                rtn = RellenarPrevision(dt)
                If Not rtn Then
                    Throw New Exception(String.Format("Error en la llamada a la función __Jornadas.RellenarPrevision({0})", A_SQL(DB, dt)))
                End If
            Next

            'Procesar Incidencias
            Paso = Paso + 1
            If BarraProgreso IsNot Nothing Then
                BarraProgreso.Info = "Procesando INCIDENCIAS"
                BarraProgreso.Valor(Paso, "NULL")
            End If
            Log.LogInfo(String.Format("{0} - Procesando INCIDENCIAS", NombreFuncion))
            ' Incidents run once over the full range, only after every day's forecast exists. A
            ' False result becomes an exception.
            If Not Procesar_Incidencias(Desde_, Hasta_, "", False, "Procesando incidencias", False) Then
                Throw New Exception("Error al procesar INCIDENCIAS.")
            End If


            'Procesar Vacaciones y Bolsa de Horas 
            Paso = Paso + 1
            If BarraProgreso IsNot Nothing Then
                BarraProgreso.Info = "Procesando VACACIONES y BOLSA DE HORAS"
                BarraProgreso.Valor(Paso, "NULL")
            End If
            Log.LogInfo(String.Format("{0} - Procesando VACACIONES y BOLSA DE HORAS", NombreFuncion))
            ' Holidays and the hours bank come last, over the same range. A failure here throws in
            ' the same way as the steps before it.
            If Not Procesar_VacacionesBolsa(Desde_, Hasta_, "", False, "Procesando solicitudes", False) Then
                Throw New Exception("Error al procesar VACACIONES y BOLSA DE HORAS.")
            End If

            ' On success the bar is closed here; on failure the Catch block closes it. Either way
            ' it does not stay open.
            If BarraProgreso IsNot Nothing Then BarraProgreso.Close()

            rtn = True
            Log.LogInfo(NombreFuncion & " - Previsión rellenada con éxito.")

        Catch ex As Exception
            rtn = False
            If BarraProgreso IsNot Nothing Then BarraProgreso.Close()
            Log.LogError(NombreFuncion & " - Error", ex)
            ' The error is always logged. It is shown to the user only when bMostrarError is True.
            If bMostrarError Then SW.Util.MostrarError(ex, "")
        End Try

        Log.LogInfo(String.Format("{0}(Desde_ = {1}, Hasta_ = {2}) - Fin", NombreFuncion, A_SQL(DB, Desde_), A_SQL(DB, Hasta_)))
        Return rtn

    End Function


#End Region

End Class
