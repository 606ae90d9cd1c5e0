-- Advanced.sql: the access-control system "Advanced" (an outside SQL Server database, read by
-- ValroLio through its settings AdvTipoConexion/AdvCadena): the tables and columns its queries
-- read. Clock-ins at the attendance terminals (Marcajes), door and turnstile passes (Acc_Accesos)
-- and the terminals. The rows come from the access-control system itself.
-- Plain T-SQL; one statement per ';' at a line end.

CREATE TABLE Terminal (
    Terminal int NOT NULL PRIMARY KEY,
    Descripcion varchar(100)
);

CREATE TABLE Marcajes (
    Numero int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Empresa int NOT NULL,
    Productor varchar(50) NOT NULL,
    Terminal int,
    TipoMov char(1),
    Fecha datetime NOT NULL,
    Hora datetime NOT NULL,
    FechaHoraReal datetime
);

CREATE TABLE Acc_Accesos (
    Numero int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Empresa int NOT NULL,
    Productor varchar(50) NOT NULL,
    Terminal int,
    TipoMov char(1),
    Tarjeta varchar(50),
    Fecha datetime NOT NULL,
    Hora datetime NOT NULL
);
