-- ValroLio.sql: the database of the time and attendance program (024 ValroLio). Its menu (StrAuth)
-- and its workdays live in one database, as the program reads both through its principal
-- connection: the system tables (Sistema.sql, Sistema.Datos.sql) and the RH_ tables of the company
-- schema (Empresa.sql), then this script: the RH_ tables' remaining columns, the HR data workdays
-- are built from (employees, posts, calendars, incidences, holiday and hour-bank requests), the day
-- table UT_FECHAS and the views its queries name. Then ValroLio.Datos.sql.
-- Plain T-SQL; one statement per ';' at a line end.

ALTER TABLE RH_ERRORES ADD IdJornada int, FechaJornada datetime, ErrorCod varchar(20), ErrorMsg varchar(100), Estado varchar(20);
ALTER TABLE RH_MarcajesDet ADD IdMarcajeAdv int, Empresa int, Terminal int, TerminalDesc varchar(100), TipoMov char(1), FechaServidor datetime,
    IdJornMarc int, IdJornada int, FechaJornada datetime, EmpleadoManipula varchar(50), FechaManipula datetime, MotivoManipula varchar(50);
ALTER TABLE RH_AccesosDet ADD IdAccesoAdv int, Empresa int, Terminal int, TerminalDesc varchar(100), TipoMov char(1), Tarjeta varchar(50),
    FechaServidor datetime, IdJornAcc int, EmpleadoManipula varchar(50), FechaManipula datetime, MotivoManipula varchar(50);
ALTER TABLE RH_Inspecciones ADD IdAccesoAdv int, Empresa int, Terminal int, TipoMov char(1), Tarjeta varchar(50), FechaServidor datetime, Comentario varchar(100);
ALTER TABLE RH_JornadasMarcajes ADD IdJornada int, FechaJornada datetime, IdMarcajeEntrada int, TerminalEntrada int, EstructuraEntrada varchar(50),
    MarcajeEntrada datetime, IdMarcajeSalida int, TerminalSalida int, EstructuraSalida varchar(50), MarcajeSalida datetime, Tipo varchar(20),
    Estado varchar(20), Origen varchar(20);
ALTER TABLE RH_JornadasAccesos ADD IdJornada int, FechaJornada datetime, IdAccesoEntrada int, TerminalEntrada int, EstructuraEntrada varchar(50),
    AccesoEntrada datetime, IdAccesoSalida int, TerminalSalida int, EstructuraSalida varchar(50), AccesoSalida datetime, Estado varchar(20),
    Origen varchar(20);
ALTER TABLE RH_JornadasIncidencias ADD IdJornada int, FechaJornada datetime, IdIncidencia int, Descripcion varchar(50), TipoIncidencia varchar(20),
    Absentismo bit, Origen varchar(20);
ALTER TABLE RH_JornadasSolicitudes ADD IdJornada int, FechaJornada datetime, IdSol int, Numero decimal(18,4), Tipo varchar(5), Concepto varchar(50),
    Mando varchar(50), MandoFinal varchar(50), Origen varchar(20);

CREATE TABLE UT_FECHAS (
    Fecha datetime NOT NULL PRIMARY KEY
);

-- Employees: Calendario, or CalendarioForzado when set, gives their working days and hours; they
-- count from FechaCrea or FechaIngreso, the earlier, to FechaFinContrato or FechaBaja.
CREATE TABLE RH_Empleados (
    Empleado varchar(50) NOT NULL PRIMARY KEY,
    NombreCompleto varchar(100),
    Mando varchar(50),
    Plaza varchar(50),
    Calendario varchar(50),
    CalendarioForzado varchar(50),
    FechaIngreso datetime,
    FechaFinContrato datetime,
    FechaBaja datetime,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime
);

CREATE TABLE RH_Plazas (
    Plaza varchar(50) NOT NULL PRIMARY KEY,
    Nombre varchar(100),
    Estructura varchar(20)
);

CREATE TABLE RH_Calendarios (
    Calendario varchar(50) NOT NULL PRIMARY KEY,
    Nombre varchar(100)
);

-- One line per calendar day: the hours from Desde to Hasta (a Hasta before Desde ends the next
-- day) and the hours of work, Jornada; 0 or none is a rest day.
CREATE TABLE RH_CalendariosLin (
    IdCalendarioLin int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Calendario varchar(50) NOT NULL,
    Fecha datetime NOT NULL,
    Desde datetime,
    Hasta datetime,
    Jornada decimal(18,4),
    FechaAnulacion datetime
);

CREATE TABLE RH_TiposIncidencia (
    TipoIncidencia varchar(20) NOT NULL PRIMARY KEY,
    Descripcion varchar(100),
    Absentismo bit
);

-- Absences (sick leave, leave...): an open one, with no FechaFin, lasts its DiasPrevistos, or up
-- to today.
CREATE TABLE RH_Incidencias (
    IdIncidencia int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Empleado varchar(50) NOT NULL,
    Descripcion varchar(100),
    TipoIncidencia varchar(20),
    FechaInicio datetime NOT NULL,
    FechaFin datetime,
    DiasPrevistos int,
    Sustituto varchar(50),
    Observaciones text,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime
);

-- Holiday (Tipo V, Numero in days) and hour-bank (Tipo B, Numero in hours) requests, one row per
-- day taken.
CREATE TABLE RH_MovVacacionesBolsa (
    Id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Empleado varchar(50) NOT NULL,
    Tipo varchar(5) NOT NULL,
    Concepto varchar(50),
    FechaSol datetime,
    NumeroSol decimal(18,4),
    Fecha datetime NOT NULL,
    Numero decimal(18,4),
    Observaciones text,
    UsuarioCrea varchar(20),
    FechaCrea datetime,
    UsuarioModifica varchar(20),
    FechaModifica datetime,
    UsuarioAnulacion varchar(20),
    FechaAnulacion datetime
);

-- Each employee's days under contract, with the calendar line of the day.
CREATE VIEW V_RH_CalendarioEmpleados AS
SELECT E.Empleado, E.NombreCompleto, E.Mando, E.Plaza, P.Estructura,
       CASE WHEN E.FechaIngreso IS NULL OR E.FechaCrea < E.FechaIngreso THEN E.FechaCrea ELSE E.FechaIngreso END AS FechaAlta,
       E.FechaCrea, E.FechaIngreso, E.FechaFinContrato, E.FechaBaja, F.Fecha,
       COALESCE(E.CalendarioForzado, E.Calendario) AS Calendario,
       CASE WHEN L.Desde IS NULL THEN NULL ELSE DATEADD(MINUTE, DATEDIFF(MINUTE, '00:00', L.Desde), F.Fecha) END AS Desde,
       CASE WHEN L.Hasta IS NULL THEN NULL
            WHEN L.Hasta < L.Desde THEN DATEADD(DAY, 1, DATEADD(MINUTE, DATEDIFF(MINUTE, '00:00', L.Hasta), F.Fecha))
            ELSE DATEADD(MINUTE, DATEDIFF(MINUTE, '00:00', L.Hasta), F.Fecha) END AS Hasta,
       L.Jornada,
       CASE WHEN L.Fecha IS NULL THEN NULL WHEN COALESCE(L.Jornada, 0) = 0 THEN 'Descanso' ELSE 'Laboral' END AS TipoJornada
  FROM RH_Empleados E
  JOIN UT_FECHAS F ON F.Fecha >= CASE WHEN E.FechaIngreso IS NULL OR E.FechaCrea < E.FechaIngreso THEN E.FechaCrea ELSE E.FechaIngreso END
                  AND F.Fecha <= COALESCE(E.FechaFinContrato, F.Fecha) AND F.Fecha <= COALESCE(E.FechaBaja, F.Fecha)
  LEFT JOIN RH_Plazas P ON P.Plaza = E.Plaza
  LEFT JOIN RH_CalendariosLin L ON L.FechaAnulacion IS NULL AND L.Calendario = COALESCE(E.CalendarioForzado, E.Calendario) AND L.Fecha = F.Fecha
 WHERE E.FechaAnulacion IS NULL;

-- Clock-ins and accesses with the moment they happened (the day of Fecha at the time of Hora).
CREATE VIEW V_RH_Marcajes AS
SELECT IdMarcaje, Empresa, Productor, Terminal, TipoMov, Fecha, Hora,
       DATEADD(day, 0, DATEDIFF(day, 0, Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, Hora), Hora) AS Fecha_Hora,
       Estado, IdJornada, FechaAnulacion
  FROM RH_MarcajesDet;

CREATE VIEW V_RH_Accesos AS
SELECT IdAcceso, Empresa, Productor, Terminal, TipoMov, Fecha, Hora,
       DATEADD(day, 0, DATEDIFF(day, 0, Fecha)) + DATEADD(day, 0 - DATEDIFF(day, 0, Hora), Hora) AS Fecha_Hora,
       Estado, IdJornada, FechaAnulacion
  FROM RH_AccesosDet;

CREATE VIEW V_RH_Incidencias AS
SELECT I.IdIncidencia, I.Empleado, I.Descripcion, I.TipoIncidencia, T.Descripcion AS TipoDescripcion, I.FechaInicio, I.FechaFin,
       I.DiasPrevistos, COALESCE(I.FechaFin, DATEADD(day, I.DiasPrevistos - 1, I.FechaInicio), GETDATE()) AS FechaFinT,
       DATEDIFF(day, I.FechaInicio, COALESCE(I.FechaFin, DATEADD(day, I.DiasPrevistos - 1, I.FechaInicio), GETDATE())) + 1 AS DiasIT,
       COALESCE(T.Absentismo, 0) AS Absentismo, I.Sustituto, I.Observaciones, I.FechaAnulacion
  FROM RH_Incidencias I
  LEFT JOIN RH_TiposIncidencia T ON T.TipoIncidencia = I.TipoIncidencia;

-- The requests with the hours of the employee's working day on that date (Jornada) and the running
-- total of each kind (NumeroAcum).
CREATE VIEW V_RH_MovVacacionesBolsa AS
SELECT M.Empleado, M.Id, M.Tipo, M.Concepto, M.FechaSol, M.NumeroSol, M.Fecha,
       CASE WHEN M.Tipo = 'B' THEN 'Bolsa' ELSE 'Vacaciones' END AS Motivo,
       M.Numero, SUM(M.Numero) OVER (PARTITION BY M.Empleado, M.Tipo ORDER BY M.Fecha, M.Id) AS NumeroAcum,
       C.Jornada, M.UsuarioCrea, M.FechaCrea, M.UsuarioAnulacion, M.FechaAnulacion, M.UsuarioModifica, M.FechaModifica, M.Observaciones
  FROM RH_MovVacacionesBolsa M
  LEFT JOIN V_RH_CalendarioEmpleados C ON C.Empleado = M.Empleado AND C.Fecha = M.Fecha
 WHERE M.FechaAnulacion IS NULL;
