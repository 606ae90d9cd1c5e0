' Turns time-clock punches into per-employee, per-day work and break breakdowns, held as SQL
' templates on top of NorsaNia.__Maestro, next to references to related __Jornadas* objects,
' structures, a logger, an edit form and DevExpress bar buttons. The calendar query reads one
' employee-day of schedule. The access query bounds each day with perimeter turnstile exits and
' entries, then pairs clock punches inside those bounds, while the other query pairs consecutive
' punches directly. Both punch queries emit one row per consecutive punch pair with Tipo, Horas
' and per-day totals. Brace tokens must become SQL text first, and {Condicion} follows WHERE 1 =
' 1, so it must start with AND or be empty.
Partial Public Class __Jornadas
    Inherits NorsaNia.__Maestro
    Private _JornadaIncidencias As __JornadasIncidencias
    Private _JornadaSolicitudes As __JornadasSolicitudes
    Private _JornadaAccesos As __JornadasAccesos
    Private _JornadaMarcajes As __JornadasMarcajes
    Private _Estructuras As __Estructuras
    Private _log As JalriLix.ILogger
    Private _Fichajes As __Fichajes
    Private _FEdicion As NorsaNia.FEdicion
    Private _BBI_Actual_Reprocesar As DevExpress.XtraBars.BarButtonItem
    Private _BBI_Actual_MarcarDefinitivo As DevExpress.XtraBars.BarButtonItem
    Private _BBI_Actual_MarcarPendiente As DevExpress.XtraBars.BarButtonItem
    Private _BBI_Seleccion_Reprocesar As DevExpress.XtraBars.BarButtonItem
    Private _BBI_Seleccion_MarcarDefinitivo As DevExpress.XtraBars.BarButtonItem
    Private _BBI_Seleccion_MarcarPendiente As DevExpress.XtraBars.BarButtonItem
    Private _BBI_ModificarHorario As DevExpress.XtraBars.BarButtonItem
    Private _FrmMaestroJornadas As FrmMaestro_Jornadas

    ''' <summary>
    ''' Reads one employee's calendar row for one day from V_RH_CalendarioEmpleados, returning
    ''' Calendario, Desde/Hasta, Jornada and TipoJornada alongside the hire, contract-end and leave
    ''' dates. {Empleado} and {Fecha} are not valid T-SQL, so they must be replaced with literal
    ''' values, quoting included, before the text runs. The WHERE uses plain equality, so a day with
    ''' no calendar row gives an empty result rather than an error.
    ''' </summary>
    Private Const _sSqlEmpleado As String = "SELECT Empleado
      ,NombreCompleto
      ,Mando
      ,Plaza
      ,Estructura
      ,FechaAlta
      ,FechaCrea
      ,FechaIngreso
      ,FechaFinContrato
      ,FechaBaja
      ,Fecha
      ,Calendario
      ,Desde
      ,Hasta
      ,Jornada
      ,TipoJornada
  FROM V_RH_CalendarioEmpleados
 WHERE Empleado = {Empleado}
   AND Fecha = {Fecha}"
    ''' <summary>
    ''' Each exit at a {TornosPerimetro} turnstile closes a window that opens one second after the
    ''' previous exit, or a day earlier if there is none. That exit counts for the date of the exit
    ''' minus two hours when this equals the window-start date, so a 01:30 exit after a 23:00 one
    ''' belongs to the earlier day. Punch pairs inside the day's first entry and last exit, or
    ''' same-day pairs touching {TerminalesTeletrabajo}, become rows. An odd row count alternating
    ''' E-S, S-E, such as 08-14, 14-15, 15-18, totals 9.00 h work and 1.00 h break. Any other
    ''' pattern makes FechaMotivo 'Error', with one tramo and first-to-last hours.
    ''' </summary>
    Private Const _sSqlMarcajesConAcceso As String = "WITH
  MARCAJES AS
  (
   SELECT Empresa
          ,Productor
          ,Fecha
          ,MIN(IdMarcaje) AS IdMarcaje
          ,Terminal
          ,TipoMov
          ,Fecha_Hora
          ,LEAD(MIN(IdMarcaje), 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS IdMarcaje_Sig
          ,LEAD(Terminal, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Terminal_Sig
          ,LEAD(TipoMov, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS TipoMov_Sig
          ,LEAD(Fecha, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Fecha_Sig
          ,LEAD(Fecha_Hora, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Fecha_Hora_Sig
     FROM V_RH_Marcajes
  WHERE FechaAnulacion IS NULL
  GROUP BY Empresa, Productor, Fecha, Terminal, TipoMov, Fecha_Hora
  ),
  ACCESOS_S AS
  (
   SELECT Empresa, Productor, IdAcceso, Fecha, Terminal, TipoMov, Fecha_Hora
     FROM V_RH_Accesos
    WHERE FechaAnulacion IS NULL
     AND Fecha BETWEEN DATEADD(Day, -1, {Desde}) AND DATEADD(Day, 1, {Hasta})
     AND Terminal IN ({TornosPerimetro})
     AND TipoMov = 'S'
  ),
  SALIDAS AS
  (
   SELECT S.Empresa
          ,S.Productor
          ,S.TipoMov
          ,S.Fecha
          ,MIN(Salida_Ant) as Salida_Ant
          ,COALESCE(MIN(REPLACE(CONVERT(varchar,E.Fecha_Hora, 20),'-','/') + '-' + CONVERT(varchar,E.IdAcceso)), MIN(REPLACE(CONVERT(varchar,Salida_Ant, 20),'-','/') + '-' + CONVERT(varchar,S.IdAcceso_Ant))) AS Min_IdAcceso_Entrada
          ,COALESCE(MIN(REPLACE(CONVERT(varchar,E.Fecha_Hora, 20),'-','/') + '-' + CONVERT(varchar,E.Terminal)), MIN(REPLACE(CONVERT(varchar,Salida_Ant, 20),'-','/') + '-' + CONVERT(varchar,S.Terminal_Ant))) AS Min_Terminal_Entrada
          ,COALESCE(MIN(E.Fecha_Hora), MIN(Salida_Ant)) AS Entrada
          ,MAX(Salida) as Salida
          ,MAX(REPLACE(CONVERT(varchar,Salida, 20),'-','/') + '-' + CONVERT(varchar,S.IdAcceso)) AS Max_IdAcceso_Salida
          ,MAX(REPLACE(CONVERT(varchar,Salida, 20),'-','/') + '-' + CONVERT(varchar,S.Terminal)) AS Max_Terminal_Salida
     FROM (
           SELECT Empresa
                  ,Productor
                  ,Terminal
                  ,TipoMov
                  --,Fecha
                  ,CASE
                     WHEN DATEADD(day, 0, DATEDIFF(day, 0, DATEADD(second, 1, LAG(Fecha_Hora, 1, DATEADD(day, -1, Fecha_Hora)) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora)))) = DATEADD(day, 0, DATEDIFF(day, 0, (DATEADD(hour, -2, Fecha_Hora)))) THEN
                       DATEADD(day, 0, DATEDIFF(day, 0, (DATEADD(hour, -2, Fecha_Hora))))
                     ELSE
                       DATEADD(day, 0, DATEDIFF(day, 0, Fecha_Hora))
                   END AS Fecha
                  ,LAG(IdAcceso, 1, Null) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS IdAcceso_Ant
                  ,LAG(Terminal, 1, Null) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Terminal_Ant
                  ,DATEADD(second, 1, LAG(Fecha_Hora, 1, DATEADD(day, -1, Fecha_Hora)) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora)) AS Salida_Ant
                  ,IdAcceso
                  ,Fecha_Hora AS Salida
             FROM ACCESOS_S
          ) S
     LEFT JOIN V_RH_Accesos E ON E.FechaAnulacion IS NULL
                             AND E.Terminal IN ({TornosPerimetro})
                             AND E.TipoMov = 'E'
                             AND E.Empresa = S.Empresa
                             AND E.Productor = S.Productor
                             AND E.Fecha_Hora BETWEEN Salida_Ant AND Salida
    WHERE S.Fecha BETWEEN {Desde} AND {Hasta}
    GROUP BY S.Empresa, S.Productor, S.TipoMov, S.Fecha
  ),
  FRANJAS AS
  (
   SELECT s.Empresa
          ,s.Productor
          ,s.Fecha
          ,CONVERT(integer, RIGHT(Min_IdAcceso_Entrada, LEN(Min_IdAcceso_Entrada) - PATINDEX('%-%', Min_IdAcceso_Entrada))) AS IdAcceso_Entrada
          ,CONVERT(integer, RIGHT(Min_Terminal_Entrada, LEN(Min_Terminal_Entrada) - PATINDEX('%-%', Min_Terminal_Entrada))) AS Terminal_Entrada
          ,s.Salida_Ant
          ,s.Entrada
          ,m.IdMarcaje
          ,m.Terminal
          ,m.TipoMov
          ,CASE
             WHEN COALESCE(m.TipoMov, '_') = '_' THEN
               CASE
                 WHEN (ROW_NUMBER() OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha ORDER BY s.Empresa, s.Productor, s.Fecha, Fecha_Hora)) % 2 = 1 THEN -- IMPAR
                   'E'
                 ELSE
                   'S'
                 END
             ELSE
               m.TipoMov
           END AS TipoMovT
          ,m.Fecha_Hora
          ,m.IdMarcaje_Sig
          ,m.Terminal_Sig
          ,m.TipoMov_Sig
          ,CASE
             WHEN COALESCE(m.TipoMov_Sig, '_') = '_' THEN
               CASE
                 WHEN (ROW_NUMBER() OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha ORDER BY s.Empresa, s.Productor, s.Fecha, Fecha_Hora)) % 2 = 1 THEN -- IMPAR
                   'S'
                 ELSE
                   'E'
               END
             ELSE
               m.TipoMov_Sig
           END AS TipoMov_SigT
          ,m.Fecha_Hora_Sig
          ,CONVERT(integer, RIGHT(Max_IdAcceso_Salida, LEN(Max_IdAcceso_Salida) - PATINDEX('%-%', Max_IdAcceso_Salida))) AS IdAcceso_Salida
          ,CONVERT(integer, RIGHT(Max_Terminal_Salida, LEN(Max_Terminal_Salida) - PATINDEX('%-%', Max_Terminal_Salida))) AS Terminal_Salida
          ,s.Salida
          ,CAST(DATEDIFF(minute, Fecha_Hora, Fecha_Hora_Sig) / 60.0 AS decimal(10,2)) AS Horas
          ,/*CASE
             WHEN m.Terminal IN ({TerminalesTeletrabajo}) THEN
               1
             ELSE
               SUM(CASE
                     WHEN m.Terminal IN ({TerminalesTeletrabajo}) THEN
                       0
                     ELSE
                       1
                   END) OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha ORDER BY s.Empresa, s.Productor, s.Fecha, Fecha_Hora)
           END AS Fecha_Fila*/
           ROW_NUMBER() OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha ORDER BY s.Empresa, s.Productor, s.Fecha, Fecha_Hora) AS Fecha_Fila
          ,/*CASE
             WHEN (SUM(CASE
                         WHEN m.Terminal IN ({TerminalesTeletrabajo}) THEN
                           0
                         ELSE
                           1
                       END) OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha) = 0) THEN
               CASE
                 WHEN m.Terminal IN ({TerminalesTeletrabajo}) THEN
                   1 -- Si sólo hay marcajes de Teletrabajo
                 ELSE
                   0 -- No hay marcajes
               END
             ELSE
               -- El resto de casos
               SUM(CASE
                     WHEN m.Terminal IN ({TerminalesTeletrabajo}) THEN
                       0
                     ELSE
                       1
                   END) OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha)
           END AS Fecha_NumFilas*/
           COUNT(*) OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha) AS Fecha_NumFilas
          ,MIN(m.Fecha_Hora) OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha) AS Fecha_MarcajeEntrada
          ,MAX(m.Fecha_Hora_Sig) OVER (PARTITION BY s.Empresa, s.Productor, s.Fecha) AS Fecha_MarcajeSalida
        FROM SALIDAS s
        LEFT JOIN MARCAJES m ON m.Empresa = s.Empresa AND m.Productor = s.Productor
                            AND (((m.Terminal IN ({TerminalesTeletrabajo}) or m.Terminal_Sig IN ({TerminalesTeletrabajo})) and m.Fecha = s.Fecha and m.Fecha_Sig = s.Fecha /*and m.TipoMov = 'E' and m.TipoMov_Sig = 'S'*/) OR
                                 (m.Fecha_Hora BETWEEN Entrada AND Salida AND m.Fecha_Hora_Sig BETWEEN Entrada AND Salida))
  )
 SELECT Empresa
       ,Productor
       ,Fecha
       ,IdAcceso_Entrada
       ,Terminal_Entrada
       ,Entrada
       ,IdMarcaje
       ,Terminal
       ,TipoMov
       ,TipoMovT
       ,Fecha_Hora
       ,IdMarcaje_Sig
       ,Terminal_Sig
       ,TipoMov_Sig
       ,TipoMov_SigT
       ,Fecha_Hora_Sig
       ,IdAcceso_Salida
       ,Terminal_Salida
       ,Salida
       ,Horas
       ,CASE
          WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
            CASE
              WHEN TipoMovT = 'E' AND TipoMov_SigT = 'S' AND Fecha_Fila % 2 = 1 THEN -- IMPAR -- JORNADA
                {JornadasMarcajes.Tipo.Jornada}
              WHEN TipoMovT = 'S' AND TipoMov_SigT = 'E' AND Fecha_Fila % 2 = 0 THEN -- PAR -- DESCANSO
                {JornadasMarcajes.Tipo.Descanso}
              ELSE
                {JornadasMarcajes.Tipo.Error}
            END
          ELSE
            {JornadasMarcajes.Tipo.Error}
        END AS Tipo
       ,CASE
          WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
            CASE
              WHEN (Fecha_Fila % 2 = 1 AND TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
              WHEN (Fecha_Fila % 2 = 1 AND TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
              ELSE
                NULL
            END
          ELSE
            'Error número marcajes por fecha'
        END AS Error
       ,Fecha_Fila
       ,Fecha_NumFilas
       ,Fecha_MarcajeEntrada
       ,Fecha_MarcajeSalida
       ,MIN(CASE
              WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
                CASE
                  WHEN (Fecha_Fila % 2 = 1 AND TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                    'Error' -- 'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
                  WHEN (Fecha_Fila % 2 = 1 And TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                    'Error' -- 'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
                  Else
                    'Sede' -- NULL
                End
              ELSE
                'Error' -- 'Error número marcajes por fecha'
            End) OVER (PARTITION BY Empresa, Productor, Fecha) As FechaMotivo
       ,MIN(CASE
              When Fecha_NumFilas % 2 = 1 Then -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
                CASE
                  When (Fecha_Fila % 2 = 1 And TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                    'Tipo Marcaje' -- 'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
                  WHEN (Fecha_Fila % 2 = 1 And TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                    'Tipo Marcaje' -- 'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
                  Else
                    NULL
                End
              ELSE
                'Num Marcajes' -- 'Error número marcajes por fecha'
            End) OVER (PARTITION BY Empresa, Productor, Fecha) As FechaTipoMotivo
       ,CASE
          WHEN (SUM(CASE
                      WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
                        CASE
                          WHEN (Fecha_Fila % 2 = 1 AND TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                            1 -- 'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
                          WHEN (Fecha_Fila % 2 = 1 And TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                            1 -- 'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
                          Else
                            0 -- NULL
                        End
                      ELSE
                        1 -- 'Error número marcajes por fecha'
                    End) OVER (PARTITION BY Empresa, Productor, Fecha)) > 0 THEN
            1
          ELSE
            SUM(CASE
                  WHEN TipoMovT = 'E' AND TipoMov_SigT = 'S' AND Fecha_Fila % 2 = 1 THEN -- IMPAR -- JORNADA
                    1
                  ELSE
                    0
                END) OVER (PARTITION BY Empresa, Productor, Fecha)
        END AS Fecha_NumTramos
       ,CASE
          WHEN (SUM(CASE
                      WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
                        CASE
                          WHEN (Fecha_Fila % 2 = 1 AND TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                            1 -- 'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
                          WHEN (Fecha_Fila % 2 = 1 And TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                            1 -- 'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
                          Else
                            0 -- NULL
                        End
                      ELSE
                        1 -- 'Error número marcajes por fecha'
                    End) OVER (PARTITION BY Empresa, Productor, Fecha)) > 0 THEN
            0
          ELSE
            SUM(CASE
                  WHEN TipoMovT = 'S' AND TipoMov_SigT = 'E' AND Fecha_Fila % 2 = 0 THEN -- PAR -- DESCANSO
                    1
                  ELSE
                    0
                END) OVER (PARTITION BY Empresa, Productor, Fecha)
        END AS Fecha_NumDescansos
       ,CASE
          WHEN (SUM(CASE
                      WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
                        CASE
                          WHEN (Fecha_Fila % 2 = 1 AND TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                            1 -- 'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
                          WHEN (Fecha_Fila % 2 = 1 And TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                            1 -- 'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
                          Else
                            0 -- NULL
                        End
                      ELSE
                        1 -- 'Error número marcajes por fecha'
                    End) OVER (PARTITION BY Empresa, Productor, Fecha)) > 0 THEN
            CAST(DATEDIFF(minute, Fecha_MarcajeEntrada, Fecha_MarcajeSalida) / 60.0 AS decimal(10,2))
          ELSE
            SUM(CASE
                  WHEN TipoMovT = 'E' AND TipoMov_SigT = 'S' AND Fecha_Fila % 2 = 1 THEN -- IMPAR -- JORNADA
                    Horas
                  ELSE
                    0
                END) OVER (PARTITION BY Empresa, Productor, Fecha)
        END AS Fecha_HorasJornada
       ,CASE
          WHEN (SUM(CASE
                      WHEN Fecha_NumFilas % 2 = 1 THEN -- Num_Filas Impar -- Jornada - Descanso - Jornada ...
                        CASE
                          WHEN (Fecha_Fila % 2 = 1 AND TipoMovT <> 'E') OR (Fecha_Fila % 2 = 0 AND TipoMovT <> 'S') THEN -- Error marcaje ENTRADA
                            1 -- 'Error tipo marcaje ENTRADA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje)
                          WHEN (Fecha_Fila % 2 = 1 And TipoMov_SigT <> 'S') OR (Fecha_Fila % 2 = 0 AND TipoMov_SigT <> 'E') THEN -- Error marcaje SALIDA
                            1 -- 'Error tipo marcaje SALIDA - IdMarcaje = ' + CONVERT(varchar, IdMarcaje_Sig)
                          Else
                            0 -- NULL
                        End
                      ELSE
                        1 -- 'Error número marcajes por fecha'
                    End) OVER (PARTITION BY Empresa, Productor, Fecha)) > 0 THEN
            0
          ELSE
            SUM(CASE
                  WHEN TipoMovT = 'S' AND TipoMov_SigT = 'E' AND Fecha_Fila % 2 = 0 THEN -- PAR -- DESCANSO
                    Horas
                  ELSE
                    0
                END) OVER (PARTITION BY Empresa, Productor, Fecha)
        END AS Fecha_HorasDescanso
  FROM FRANJAS F
 WHERE 1 = 1
   {Condicion}
 ORDER BY Productor, Fecha, Entrada, Fecha_Fila"
    ''' <summary>
    ''' This is used for days with no non-annulled turnstile access for that employee and Fecha.
    ''' The NOT EXISTS test is per day, so a mixed range can need both queries.
    ''' An entry-to-exit pair may span midnight and counts for the exit's day. Any other pair counts
    ''' only within one day, and an exit-to-entry pair there is a break only when that exit closes a
    ''' stretch begun the same day, so a night shift's morning exit and evening entry are no break.
    ''' </summary>
    Private Const _sSqlMarcajesSinAcceso As String = "WITH MARCAJES AS
  (
   SELECT Empresa
          ,Productor
          ,Fecha
          ,LAG(IdMarcaje, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS IdMarcaje_Ant
          ,LAG(Terminal, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Terminal_Ant
          ,LAG(TipoMov, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS TipoMov_Ant
          ,LAG(Fecha, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Fecha_Ant
          ,LAG(Fecha, 2, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Fecha_Ant2
          ,LAG(Fecha_Hora, 1, NULL) OVER (PARTITION BY Empresa, Productor ORDER BY Empresa, Productor, Fecha_Hora) AS Fecha_Hora_Ant
          ,IdMarcaje
          ,Terminal
          ,TipoMov
          ,Fecha_Hora
     FROM V_RH_Marcajes M WITH (NOLOCK)
    WHERE NOT EXISTS(SELECT * FROM V_RH_Accesos A WITH (NOLOCK) WHERE FechaAnulacion IS NULL AND A.Empresa = M.Empresa AND A.Productor = M.Productor AND A.Fecha = M.Fecha)
      AND FechaAnulacion IS NULL
      AND Fecha BETWEEN DATEADD(Day, -1, {Desde}) AND DATEADD(Day, 1, {Hasta})
  ),
  FRANJAS AS
  (
   SELECT Empresa
          ,Productor
          ,Fecha
          ,IdMarcaje_Ant AS IdMarcaje
          ,Terminal_Ant AS Terminal
          ,TipoMov_Ant AS TipoMov
          ,Fecha_Hora_Ant AS Fecha_Hora
          ,IdMarcaje AS IdMarcaje_Sig
          ,Terminal AS Terminal_Sig
          ,TipoMov AS TipoMov_Sig
          ,Fecha_Hora AS Fecha_Hora_Sig
          ,CAST(DATEDIFF(minute, Fecha_Hora_Ant, Fecha_Hora) / 60.0 AS decimal(10,2)) AS Horas
          ,ROW_NUMBER() OVER (PARTITION BY Empresa, Productor, Fecha ORDER BY Empresa, Productor, Fecha, Fecha_Hora) AS Fecha_Fila
          ,COUNT(*) OVER (PARTITION BY Empresa, Productor, Fecha) AS Fecha_NumFilas
          ,MIN(Fecha_Hora_Ant) OVER (PARTITION BY Empresa, Productor, Fecha) AS Entrada
          ,MIN(REPLACE(CONVERT(varchar,Fecha_Hora_Ant, 20),'-','/') + '-' + CONVERT(varchar,IdMarcaje_Ant)) OVER (PARTITION BY Empresa, Productor, Fecha) AS Min_IdMarcaje_Entrada
          ,MIN(REPLACE(CONVERT(varchar,Fecha_Hora_Ant, 20),'-','/') + '-' + CONVERT(varchar,Terminal_Ant)) OVER (PARTITION BY Empresa, Productor, Fecha) AS Min_Terminal_Entrada
          ,MAX(Fecha_Hora) OVER (PARTITION BY Empresa, Productor, Fecha) AS Salida
          ,MAX(REPLACE(CONVERT(varchar,Fecha_Hora, 20),'-','/') + '-' + CONVERT(varchar,IdMarcaje)) OVER (PARTITION BY Empresa, Productor, Fecha) AS Max_IdMarcaje_Salida
          ,MAX(REPLACE(CONVERT(varchar,Fecha_Hora, 20),'-','/') + '-' + CONVERT(varchar,Terminal)) OVER (PARTITION BY Empresa, Productor, Fecha) AS Max_Terminal_Salida
     FROM MARCAJES j
    WHERE ((TipoMov_Ant = 'E' AND TipoMov = 'S') OR (Fecha_Ant = Fecha AND (NOT (TipoMov_Ant = 'S' AND TipoMov = 'E') OR Fecha_Ant2 = Fecha)))
      AND Fecha BETWEEN {Desde} AND {Hasta}
  )
SELECT Empresa
       ,Productor
       ,Fecha
       ,CONVERT(integer, RIGHT(Min_IdMarcaje_Entrada, LEN(Min_IdMarcaje_Entrada) - PATINDEX('%-%', Min_IdMarcaje_Entrada))) AS IdMarcaje_Entrada
       ,CONVERT(integer, RIGHT(Min_Terminal_Entrada, LEN(Min_Terminal_Entrada) - PATINDEX('%-%', Min_Terminal_Entrada))) AS Terminal_Entrada
       ,Entrada
       ,IdMarcaje
       ,Terminal
       ,TipoMov
       ,Fecha_Hora
       ,IdMarcaje_Sig
       ,Terminal_Sig
       ,TipoMov_Sig
       ,Fecha_Hora_Sig
       ,CONVERT(integer, RIGHT(Max_IdMarcaje_Salida, LEN(Max_IdMarcaje_Salida) - PATINDEX('%-%', Max_IdMarcaje_Salida))) AS IdMarcaje_Salida
       ,CONVERT(integer, RIGHT(Max_Terminal_Salida, LEN(Max_Terminal_Salida) - PATINDEX('%-%', Max_Terminal_Salida))) AS Terminal_Salida
       ,Salida
       ,Horas
       ,CASE
          WHEN TipoMov = 'E' AND TipoMov_Sig = 'S' THEN -- JORNADA
            {JornadasMarcajes.Tipo.Jornada}
          WHEN TipoMov = 'S' AND TipoMov_Sig = 'E' THEN -- DESCANSO
            {JornadasMarcajes.Tipo.Descanso}
          ELSE
            {JornadasMarcajes.Tipo.Error}
        END AS Tipo
       ,CASE
          WHEN TipoMov = 'E' AND TipoMov_Sig = 'S' THEN -- JORNADA
            NULL -- {JornadasMarcajes.Tipo.Jornada}
          WHEN TipoMov = 'S' AND TipoMov_Sig = 'E' THEN -- DESCANSO
            NULL -- {JornadasMarcajes.Tipo.Descanso}
          ELSE
            'Tipo Marcaje' -- {JornadasMarcajes.Tipo.Error}
        END AS Error
       ,Fecha_Fila
       ,Fecha_NumFilas
       ,SUM(CASE
              WHEN TipoMov = 'E' AND TipoMov_Sig = 'S' THEN -- JORNADA
                1
              ELSE
                0
            END) OVER (PARTITION BY Empresa, Productor, Fecha) AS Fecha_NumTramos
       ,SUM(CASE
              WHEN TipoMov = 'S' AND TipoMov_Sig = 'E' THEN -- DESCANSO
                1
              ELSE
                0
            END) OVER (PARTITION BY Empresa, Productor, Fecha) AS Fecha_NumDescansos
       ,SUM(CASE
              WHEN TipoMov = 'E' AND TipoMov_Sig = 'S' THEN -- JORNADA
                Horas
              ELSE
                0
            END) OVER (PARTITION BY Empresa, Productor, Fecha) AS Fecha_HorasJornada
       ,SUM(CASE
              WHEN TipoMov = 'S' AND TipoMov_Sig = 'E' THEN -- DESCANSO
                Horas
              ELSE
                0
            END) OVER (PARTITION BY Empresa, Productor, Fecha) AS Fecha_HorasDescanso
  FROM FRANJAS F
 WHERE 1 = 1
   {Condicion}
 ORDER BY Productor, Fecha, Entrada, Fecha_Fila"
End Class
